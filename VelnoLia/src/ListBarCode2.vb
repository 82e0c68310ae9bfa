''' <summary>
''' Prints one sheet of labels per data row: each page takes the next row of FpS and fills it into a
''' label template held in a FarPoint spread, either Fp바코드 or, when config.cfgFWORK is 14 and that
''' row's htx출력 column is empty, Fp로트양식1. OnBeginPrint caches cell fonts, reads the paper size,
''' resets the row cursor and copies every template cell's text into backup sheets. OnPrintPage
''' walks the p세로갯수 by p가로갯수 template grid and treats each cell's text as a keyword or an FpS column
''' name. It draws barcodes straight onto the page graphics or writes field values into the cell,
''' renders the template with OwnerPrintDraw, then calls 바코드셀복구 to put the keywords back for the
''' next page. The row printed is config.Page minus one, so config.Page must be 0 when printing
''' starts, and config.TotalPage and config.PageEnd bound the run.
''' </summary>
Public Class ListBarCode2
    Inherits System.Drawing.Printing.PrintDocument
#Enable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.
    ''' <summary>
    ''' Column locator: every data lookup in OnPrintPage reads FpS.Cells(nCurRow, f.pos(key, True,
    ''' True)), so a template keyword or column name must resolve through it.
    ''' </summary>
    Public f As fp유틸
    ''' <summary>
    ''' When True, OnPrintPage draws the template with fixed sample barcode values instead of FpS
    ''' data, and OnBeginPrint leaves nCurRow and nRowCount as they were.
    ''' </summary>
    Public is테스트 As Boolean
    ''' <summary>
    ''' Extra vertical offset, added with nTopMarg to the page top before the template origin is
    ''' placed.
    ''' </summary>
    Public nOutMargV As Double
    Public nOutMargH As Double
    Public nOutMargB As Double
    ''' <summary>
    ''' Set in OnBeginPrint: nCharH is 0.74 times the fontDefault size and nCharV is one hundredth
    ''' of the paper height, so a 1169 high paper gives 11.69.
    ''' </summary>
    Public nCharH As Decimal
    Public nCharV As Decimal

    ''' <summary>
    ''' Data sheet: each of its rows becomes one printed page of labels.
    ''' </summary>
    Public FpS As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Only its first column width and first row height are read, as the left and top offset of the
    ''' template on the page.
    ''' </summary>
    Public Fp전체여백 As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Label template whose cell texts are keywords or FpS column names; its column widths and row
    ''' heights size every label rectangle, even when Fp로트양식1 is the sheet rendered.
    ''' </summary>
    Public Fp바코드 As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Alternate template, rendered only when config.cfgFWORK is 14 and the row's htx출력 text is
    ''' empty; it receives the same value as Fp바코드 cell by cell.
    ''' </summary>
    Public Fp로트양식1 As FarPoint.Win.Spread.FpSpread

    '바코드,로트양식1 보정값
    Public p바코드좌우여백 As Int32
    ''' <summary>
    ''' Insets for direct barcode drawing: the horizontal one is added to x and taken off the width;
    ''' the vertical one is added to y and taken off the height once in test mode and twice
    ''' otherwise.
    ''' </summary>
    Public p바코드상하여백 As Int32
    ''' <summary>
    ''' Template grid size in rows and columns; every cell loop runs over this grid, and span sums
    ''' stop at its edge.
    ''' </summary>
    Public p가로갯수, p세로갯수 As Int32

    '바코드 인쇄시 코드를 같이 인쇄해야하는경우 True로 설정
    Public is코드인쇄 As Boolean
    '바코드 인쇄시 수량을 같이 인쇄해야하는경우 True로 설정 is수량단위인쇄
    Public is수량단위인쇄 As Boolean

    '로트양식 인쇄시 라벨순번을 시작하는경우값을 설정
    Public p라벨순번 As Int32

    Public al사원박스순번 As ArrayList

#Disable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.
    ''' <summary>
    ''' Text snapshots taken in OnBeginPrint; OnPrintPage overwrites the template cells on each
    ''' page, and 바코드셀복구 copies these texts back.
    ''' </summary>
    Dim sv바코드백업 As FarPoint.Win.Spread.SheetView
    Dim sv로트백업 As FarPoint.Win.Spread.SheetView
    Dim nWork1 As Decimal
    Dim nWork2 As Decimal
    ''' <summary>
    ''' Per-cell font cache filled in OnBeginPrint, one entry for each grid cell.
    ''' </summary>
    Dim aCellFont(,) As Drawing.Font
    Dim fontHead As Drawing.Font
    Dim fontDefault As Drawing.Font
    Dim brushText As SolidBrush
    Dim aColPos() As Integer
    Dim aRowPos() As Integer
    Dim nTopMarg As Integer
    Dim nLeftMarg As Integer
    Dim nLineGap As Integer
    ''' <summary>
    ''' FpS row printed on the current page; OnPrintPage recomputes it from config.Page before use.
    ''' </summary>
    Dim nCurRow As Integer
    ''' <summary>
    ''' FpS row count captured at print start; reaching it ends the job, and (OFFER)POJ2HMG prints
    ''' it as the total.
    ''' </summary>
    Dim nRowCount As Integer
#Enable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.
    Dim alPage As ArrayList
    Dim nWorkRow As Integer
    Dim nPaperH As Integer
    Dim nPaperW As Integer
    Dim sfNear As System.Drawing.StringFormat
    Dim sfCenter As System.Drawing.StringFormat
    Dim sfFar As System.Drawing.StringFormat

#Disable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.
    ''' <summary>
    ''' Prepares one print job; it must run before any page so the backups and row count exist.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
#Enable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.
        MyBase.OnBeginPrint(ev)
        Dim iRow, iCol As Integer

        '가로,세로 갯수만큼을 적용하여 초기화한다.
        ReDim aCellFont(p세로갯수 - 1, p가로갯수 - 1)
        For iRow = 0 To p세로갯수 - 1
            For iCol = 0 To p가로갯수 - 1
                aCellFont(iRow, iCol) = Fp바코드.Sheets(0).Cells(iRow, iCol).Font
                ' Cells without their own font fall back to fontDefault, so no entry stays
                ' Nothing.
                If aCellFont(iRow, iCol) Is Nothing Then aCellFont(iRow, iCol) = fontDefault
            Next
        Next

        sfNear.Alignment = System.Drawing.StringAlignment.Near
        sfCenter.Alignment = System.Drawing.StringAlignment.Center
        sfFar.Alignment = System.Drawing.StringAlignment.Far

        ' PaperSize is in hundredths of an inch, so A4 portrait gives 827 by 1169.
        nPaperH = DefaultPageSettings.PaperSize.Height
        nPaperW = DefaultPageSettings.PaperSize.Width
        nCharV = nPaperH / 100.0
        nCharH = fontDefault.Size * 0.74
        ' In test mode the row cursor and count are kept, since test pages read no FpS data.
        If Not is테스트 Then
            nCurRow = 0
            nRowCount = FpS.RowCount
        End If

        ' Clones keep the template formatting; the loops then copy each cell's text so the
        ' keywords survive being overwritten during page rendering.
        sv바코드백업 = fpUTIL.fpClone(Fp바코드.Sheets(0))
        sv로트백업 = fpUTIL.fpClone(Fp로트양식1.Sheets(0))
        For iRow = 0 To Fp바코드.Sheets(0).RowCount - 1
            For iCol = 0 To Fp바코드.Sheets(0).ColumnCount - 1
                sv바코드백업.Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
            Next
        Next
        For iRow = 0 To Fp로트양식1.Sheets(0).RowCount - 1
            For iCol = 0 To Fp로트양식1.Sheets(0).ColumnCount - 1
                sv로트백업.Cells(iRow, iCol).Text = Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text
            Next
        Next
    End Sub
    ''' <summary>
    ''' Restores both templates after a page: each cell goes back to a word-wrap text cell, which
    ''' also undoes image cells, and gets its backed-up keyword. Both sheets are walked with the
    ''' Fp바코드 row and column counts.
    ''' </summary>
    Private Sub 바코드셀복구()
        Dim iRow, iCol As Integer
        For iRow = 0 To Fp바코드.Sheets(0).RowCount - 1
            For iCol = 0 To Fp바코드.Sheets(0).ColumnCount - 1
                Fp바코드.Sheets(0).Cells(iRow, iCol).CellType = util_Farpoint.TxtCellWordwrap
                Fp바코드.Sheets(0).Cells(iRow, iCol).Text = sv바코드백업.Cells(iRow, iCol).Text
                Fp로트양식1.Sheets(0).Cells(iRow, iCol).CellType = util_Farpoint.TxtCellWordwrap
                Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = sv로트백업.Cells(iRow, iCol).Text
            Next
        Next
    End Sub
#Disable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.
    ''' <summary>
    ''' Renders one page for one FpS row, or one sample page in test mode, and decides whether
    ''' another page follows.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
#Enable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.
        MyBase.OnPrintPage(e)
        Dim x1 As Int32
        Dim x2 As Int32 ' px단위
        Dim y1 As Int32
        Dim y2 As Int32 ' px단위

        Dim nPosX As Int32
        Dim nPosY As Int32

        Dim iRow As Int32
        Dim iCol As Int32
        Dim iPos As Int32

        Dim aPrintFont As Drawing.Font
        Dim sCode1 As String
        Dim sCode2 As String
        Dim tcode As String

        ' Origin is the page top plus nTopMarg and nOutMargV; the 전체여백 sheet's first column and
        ' first row (plus 1) then shift it right and down.
        nPosY = CInt(e.PageBounds.Y + nTopMarg + nOutMargV)

        Dim rect As System.Drawing.RectangleF
#Disable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.
        Dim fontPage As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        aPrintFont = fontPage
        Dim sValue As String
        nPosX = CInt(e.PageBounds.X)
        nPosX = CInt(nPosX + Fp전체여백.Sheets(0).Columns(0).Width)
        nPosY = CInt(nPosY + (Fp전체여백.Sheets(0).Rows(0).Height + 1))
        ' Area handed to OwnerPrintDraw; its size is the paper size, not the template size.
        Dim prtArea As New Rectangle(nPosX, nPosY, nPaperW, nPaperH)

        ' config.Page counts pages from 1, so the first page prints FpS row 0.
        config.Page += 1
        nCurRow = config.Page - 1

        If is테스트 Then
            ' Sample values: Code39 and Code128 cells draw JOJO, and the KAN cell draws the value
            ' util.F바코드체크 returns for CODE39.
            tcode = "CODE39"
            Dim tbase As String
            tbase = "JOJO"
            For iRow = 0 To p세로갯수 - 1
                For iCol = 0 To p가로갯수 - 1
                    '라벨을 기준으로 그린다.
                    sCode1 = Fp바코드.Sheets(0).Cells(iRow, iCol).Text.Trim
                    Fp바코드.Sheets(0).Cells(iRow, iCol).Text = ""
                    ' Label rectangle: x adds the widths of the columns left of the cell and y the
                    ' heights of the rows above. With widths 100 and 120, the cell in column 2
                    ' starts at nPosX plus 220, and a span running past the last grid column
                    ' counts only the columns inside it.
                    rect.X = nPosX
                    rect.Y = nPosY
                    For iPos = 0 To iCol - 1
                        rect.X += Fp바코드.Sheets(0).Columns(iPos).Width
                    Next
                    For iPos = 0 To iRow - 1
                        rect.Y += Fp바코드.Sheets(0).Rows(iPos).Height
                    Next
                    rect.Width = 0
                    For iPos = iCol To iCol + Fp바코드.Sheets(0).Cells(iRow, iCol).ColumnSpan - 1
                        If iPos <= p가로갯수 - 1 Then rect.Width += Fp바코드.Sheets(0).Columns(iPos).Width
                    Next
                    rect.Height = 0
                    For iPos = iRow To iRow + Fp바코드.Sheets(0).Cells(iRow, iCol).RowSpan - 1
                        If iPos <= p세로갯수 - 1 Then rect.Height += Fp바코드.Sheets(0).Rows(iPos).Height
                    Next

                    Fp바코드.Sheets(0).Cells(iRow, iCol).CellType = util_Farpoint.TxtCellWordwrap
                    ' Barcode box: origin moved in by 2 plus the horizontal inset and down by the
                    ' vertical inset, size shrunk by each inset once.
                    x1 = rect.X + 2 + p바코드좌우여백
                    y1 = rect.Y + p바코드상하여백
                    x2 = CInt(rect.Width - p바코드좌우여백)  'Bar Code
                    y2 = CInt(rect.Height - p바코드상하여백)  'Bar Code
                    Select Case sCode1
                        Case "바코드39"
                            BarCodeFunctions.Print바코드39(tbase, e.Graphics, x1, y1, x2, y2, False, Nothing)
                        Case "완제품KAN"
                            BarCodeFunctions.Print바코드KAN(util.F바코드체크(tcode), e.Graphics, x1, y1, x2, y2, False, Nothing)
                        Case "128계열"
                            BarCodeFunctions.Print128(tbase, e.Graphics, x1, y1, x2, y2, False, Nothing, "F7", "HOJINTXT", "HOJINTXT")
                        Case "(공백)"
                        Case Else
                            ' Unmatched keywords are checked for a prefix; the text after it
                            ' becomes the cell text or the picture path, and any other text is
                            ' printed as written.
                            Select Case util.drLEFT(sCode1, 7)
                                Case "바코드39-"
                                    sCode2 = util.SUBS(sCode1, 8, 10000000)
                                    Fp바코드.Sheets(0).Cells(iRow, iCol).Text = sCode2
                                Case "그림-"
                                    sCode2 = util.SUBS(sCode1, 8, 10000000)
                                    ' Loads the picture from the path and places it in the cell as
                                    ' an image; the htx그림보정 gbn setting picks the render style, 1
                                    ' for Tile, 2 for Normal and anything else for Stretch. A load
                                    ' failure shows a message box with the file path.
                                    Try
                                        Dim fileImage As New PictureBox
                                        fileImage.ImageLocation = sCode2
                                        fileImage.Load()
                                        Dim gbn As Decimal = util.cfg숫자("htx그림보정", "gbn", "")
                                        If gbn = 1 Then
                                            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Tile
                                        ElseIf gbn = 2 Then
                                            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Normal
                                        Else
                                            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Stretch
                                        End If
                                        Fp바코드.Sheets(0).Cells(iRow, iCol).CellType = util_Farpoint.ImgCell
                                        Fp바코드.Sheets(0).Cells(iRow, iCol).Value = fileImage.Image

                                    Catch ex As Exception
                                        MsgBox(ex.Message, vbCritical, "콤포즈 그림파일 읽다가 에러가 발생했습니다. 파일명-" & sCode2)
                                        e.HasMorePages = False
                                    End Try
                                Case Else
                                    Fp바코드.Sheets(0).Cells(iRow, iCol).Text = sCode1
                            End Select
                    End Select
                Next
            Next
            ' Renders sheet 0 of the template over the page, then the keywords are restored so the
            ' next page starts from the same template.
            Fp바코드.OwnerPrintDraw(e.Graphics, prtArea, 0, 1)
            바코드셀복구()
            fontPage.Dispose()
        Else
            For iRow = 0 To p세로갯수 - 1
                For iCol = 0 To p가로갯수 - 1
                    '라벨을 기준으로 그린다.
                    If config.cfgFWORK = 14 Then
                        Dim htx출력 As String = FpS.Cells(nCurRow, f.pos("htx출력", True, True)).Text.Trim
                        If htx출력.Length > 0 Then
                            sCode1 = Fp바코드.Sheets(0).Cells(iRow, iCol).Text.Trim
                        Else
                            sCode1 = Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text.Trim
                        End If

                    Else
                        sCode1 = Fp바코드.Sheets(0).Cells(iRow, iCol).Text.Trim
                    End If


                    ' Both templates are cleared together, so whichever one is rendered shows
                    ' nothing for cells whose value is drawn straight onto the page.
                    Fp바코드.Sheets(0).Cells(iRow, iCol).Text = ""
                    Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = ""

                    rect.X = nPosX
                    rect.Y = nPosY
                    For iPos = 0 To iCol - 1
                        rect.X += Fp바코드.Sheets(0).Columns(iPos).Width
                    Next
                    For iPos = 0 To iRow - 1
                        rect.Y += Fp바코드.Sheets(0).Rows(iPos).Height
                    Next
                    rect.Width = 0
                    For iPos = iCol To iCol + Fp바코드.Sheets(0).Cells(iRow, iCol).ColumnSpan - 1
                        If iPos <= p가로갯수 - 1 Then rect.Width += Fp바코드.Sheets(0).Columns(iPos).Width
                    Next
                    rect.Height = 0
                    For iPos = iRow To iRow + Fp바코드.Sheets(0).Cells(iRow, iCol).RowSpan - 1
                        If iPos <= p세로갯수 - 1 Then rect.Height += Fp바코드.Sheets(0).Rows(iPos).Height
                    Next

                    ' Code128 human-readable text uses the template cell's font, or the 8 point
                    ' Arial page font when the cell has none.
                    aPrintFont = Fp바코드.Sheets(0).Cells(iRow, iCol).Font

                    If aPrintFont Is Nothing Then aPrintFont = fontPage

                    Fp바코드.Sheets(0).Cells(iRow, iCol).CellType = util_Farpoint.TxtCellWordwrap
                    Fp로트양식1.Sheets(0).Cells(iRow, iCol).CellType = util_Farpoint.TxtCellWordwrap
                    x1 = CInt(rect.X + p바코드좌우여백)
                    y1 = CInt(rect.Y + p바코드상하여백)
                    x2 = CInt(rect.Width - p바코드좌우여백)   'Bar Code
                    ' Here the vertical inset is taken off the height twice, once for the top and
                    ' once for the bottom.
                    y2 = CInt(rect.Height - p바코드상하여백 * 2)  'Bar Code
                    ' Barcode keywords: NO1 to NO3 draw Code39 and the rest draw Code128 from a
                    ' fixed FpS column of the current row. These cells stay empty in the rendered
                    ' sheet.
                    Select Case sCode1
                        Case "NO1" '자동바코드
                            sValue = FpS.Cells(nCurRow, f.pos("H314_BCORD1", True, True)).Text
                            BarCodeFunctions.Print바코드39(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, Nothing)

                        Case "NO2" '공정리스트수량
                            sValue = FpS.Cells(nCurRow, f.pos("htx_LOTCHR", True, True)).Text
                            BarCodeFunctions.Print바코드39(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, Nothing)
                        Case "NO3" '공정리스트담당자
                            sValue = FpS.Cells(nCurRow, f.pos("LIST_MADE", True, True)).Text
                            BarCodeFunctions.Print바코드39(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, Nothing)
                        Case "HD1"
                            sValue = FpS.Cells(nCurRow, f.pos("HDORD1", True, True)).Text
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "F7", "HOJINTXT", "HOJINTXT")
                        Case "HD2"
                            sValue = FpS.Cells(nCurRow, f.pos("HDORD2", True, True)).Text
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "F7", "HOJINTXT", "HOJINTXT")
                        Case "TEC1"
                            sValue = FpS.Cells(nCurRow, f.pos("TECCODE_ORD1", True, True)).Text
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "F7", "HOJINTXT", "HOJINTXT")
                        Case "TEC2"
                            sValue = FpS.Cells(nCurRow, f.pos("TECCODE_ORD2", True, True)).Text
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "F7", "HOJINTXT", "DBCSTXT")
                        Case "CUS1" '고객 obj/ord 바코드
                            sValue = FpS.Cells(nCurRow, f.pos("CUSTCODE_ORD1", True, True)).Text
                            ' Customer codes shorter than 12 characters after trimming get F4 as
                            ' the seventh argument; longer ones get the BBBBBBBBBBB argument.
                            If sValue.Trim.Length < 12 Then
                                BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "F4", "HOJINTXT", "HOJINTXT")
                            Else
                                BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "BBBBBBBBBBB", "HOJINTXT", "HOJINTXT")
                            End If
                        Case "CUS2"
                            sValue = FpS.Cells(nCurRow, f.pos("CUSTCODE_ORD2", True, True)).Text
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "BBBBBBBBBBB", "HOJINTXT", "DBCSTXT")
                        Case "N거래처"
                            sValue = FpS.Cells(nCurRow, f.pos("CUST_CODE", True, True)).Text
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "BBBBBBBBBBB", "HOJINTXT", "DBCSTXT")
                        Case "CUSTITLE1" '고객 바코드에서 suf-*** 접두사 없애버린다.
                            ' The code passes through util.STRT with suf- and an empty
                            ' replacement, and is drawn with False for the code-text flag and no
                            ' font, whatever is코드인쇄 is set to.
                            sValue = FpS.Cells(nCurRow, f.pos("CUSTCODE_ORD1", True, True)).Text
                            sValue = util.STRT(sValue, "suf-", "").Trim
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, False, Nothing, "F4", "HOJINTXT", "HOJINTXT")
                        Case "CUSTITLE2"
                            sValue = FpS.Cells(nCurRow, f.pos("CUSTCODE_ORD2", True, True)).Text
                            sValue = util.STRT(sValue, "SUF-", "").Trim
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "F4", "HOJINTXT", "HOJINTXT")
                        Case "POJ1"
                            sValue = FpS.Cells(nCurRow, f.pos("POJ1", True, True)).Text
                            sValue = util.STRT(sValue, "pojangBARCODE-,pojang", "").Trim
                            BarCodeFunctions.Print128(sValue, e.Graphics, x1, y1, x2, y2, is코드인쇄, aPrintFont, "F4", "HOJINTXT", "HOJINTXT")
                        ' POJ2 draws nothing, so the label cell prints blank.
                        Case "POJ2"
                        Case Else
                            ' Text keywords: the value is written into both templates so it prints
                            ' whichever sheet is rendered; an empty template cell stays empty.
                            If sCode1 <> "" Then
                                '품목자료및 offer자료
                                Select Case sCode1
                                    Case "공급자"
                                        ' The three 공급자 keywords produce the same text: the
                                        ' VatUtil.sv공급자대체 result passed through util.STRT with the
                                        ' full-width Ｈ and an empty replacement.
                                        Fp바코드.Sheets(0).Cells(iRow, iCol).Text = util.STRT(VatUtil.sv공급자대체("H", "", "", False, 0), "Ｈ", "")
                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
                                    Case "공급자ML"
                                        Fp바코드.Sheets(0).Cells(iRow, iCol).Text = util.STRT(VatUtil.sv공급자대체("H", "", "", False, 0), "Ｈ", "")
                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
                                    Case "공급자OD16015"
                                        Fp바코드.Sheets(0).Cells(iRow, iCol).Text = util.STRT(VatUtil.sv공급자대체("H", "", "", False, 0), "Ｈ", "")
                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
                                    Case "(OFFER)POJ2HMG"
                                        ' The value gets a page-of-total suffix: for the third of
                                        ' five rows (nCurRow 2, nRowCount 5) the drLEFT result is
                                        ' followed by " -3/5".
                                        Fp바코드.Sheets(0).Cells(iRow, iCol).Text = util.drLEFT(FpS.Cells(nCurRow, f.pos(sCode1, True, True)).Text, 10) & " -" & nCurRow + 1 & "/" & nRowCount
                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text

                                    Case "(OFFER)POJ2"
                                        Fp바코드.Sheets(0).Cells(iRow, iCol).Text = util.drLEFT(FpS.Cells(nCurRow, f.pos(sCode1, True, True)).Text, 10)
                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
                                    Case "PHOTO인식"
                                        ' ItemUT.PHOTO인식 receives the template sheet, the cell
                                        ' position and the row's SHEET_NO and SHEET_ROW texts, and
                                        ' fills the cell itself; only Fp바코드 is passed.
                                        ItemUT.PHOTO인식(Fp바코드.Sheets(0), iRow, iCol, FpS.Cells(nCurRow, f.pos("SHEET_NO", True, True)).Text, FpS.Cells(nCurRow, f.pos("SHEET_ROW", True, True)).Text)
                                    Case "라벨순번"
                                        ' Sequence number counts from p라벨순번 by data row, so with
                                        ' p라벨순번 100 the third row prints 102.
                                        Fp바코드.Sheets(0).Cells(iRow, iCol).Text = p라벨순번 + nCurRow
                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
                                    Case "수량단위", "수량"
                                        If is수량단위인쇄 Then
                                            ' With is수량단위인쇄, the keyword's own column value is
                                            ' joined to 개 and the 단위 column, so 5 and EA give
                                            ' 5개EA.
                                            Fp바코드.Sheets(0).Cells(iRow, iCol).Text = FpS.Cells(nCurRow, f.pos(sCode1, True, True)).Text & "개" & FpS.Cells(nCurRow, f.pos("단위", True, True)).Text
                                        Else
                                            Fp바코드.Sheets(0).Cells(iRow, iCol).Text = FpS.Cells(nCurRow, f.pos(sCode1, True, True)).Text
                                        End If
                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
                                    Case Else
                                        ' Prefix cells: the Code39 prefixes write the text after
                                        ' them as the cell text, and 그림- loads a picture from the
                                        ' path after it into both templates.
                                        If util.drLEFT(sCode1, 7) = "바코드39-" Or util.drLEFT(sCode1, 7) = "Code39-" Or util.drLEFT(sCode1, 3) = "그림-" Then
                                            sCode2 = util.SUBS(sCode1, 8, 10000000)
                                            Select Case util.drLEFT(sCode1, 7)
                                                Case "바코드39-", "Code39-"
                                                    Fp바코드.Sheets(0).Cells(iRow, iCol).Text = sCode2
                                                    Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
                                                Case Else '그림-
                                                    sCode2 = util.SUBS(sCode1, 4, 10000000)
                                                    Try
                                                        Dim fileImage As New PictureBox
                                                        fileImage.ImageLocation = sCode2
                                                        fileImage.Load()
                                                        Dim gbn As Decimal = util.cfg숫자("htx그림보정", "gbn", "")
                                                        If gbn = 1 Then
                                                            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Tile
                                                        ElseIf gbn = 2 Then
                                                            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Normal
                                                        Else
                                                            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Stretch
                                                        End If
                                                        Fp바코드.Sheets(0).Cells(iRow, iCol).CellType = util_Farpoint.ImgCell
                                                        Fp바코드.Sheets(0).Cells(iRow, iCol).Value = fileImage.Image
                                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).CellType = util_Farpoint.ImgCell
                                                        Fp로트양식1.Sheets(0).Cells(iRow, iCol).Value = fileImage.Image

                                                    Catch ex As Exception
                                                        MsgBox(ex.Message, vbCritical, "콤포즈 그림파일 읽다가 에러가 발생했습니다. 파일명-" & sCode2)
                                                        e.HasMorePages = False
                                                    End Try
                                            End Select
                                        Else
                                            ' Any other text is taken as an FpS column name, and
                                            ' that column's value for the current row is copied
                                            ' into both templates.
                                            Fp바코드.Sheets(0).Cells(iRow, iCol).Text = FpS.Cells(nCurRow, f.pos(sCode1, True, True)).Text
                                            Fp로트양식1.Sheets(0).Cells(iRow, iCol).Text = Fp바코드.Sheets(0).Cells(iRow, iCol).Text
                                        End If
                                End Select
                            End If

                    End Select
                Next
            Next

            ' Renders the same template whose keywords were read for this row.
            If config.cfgFWORK = 14 Then
                Dim htx출력 As String = FpS.Cells(nCurRow, f.pos("htx출력", True, True)).Text.Trim
                If htx출력.Length > 0 Then
                    Fp바코드.OwnerPrintDraw(e.Graphics, prtArea, 0, 1)
                Else
                    Fp로트양식1.OwnerPrintDraw(e.Graphics, prtArea, 0, 1)
                End If

            Else
                Fp바코드.OwnerPrintDraw(e.Graphics, prtArea, 0, 1)
            End If

            바코드셀복구()
            ' The Arial page font is created on each page, so it is disposed on each page.
            fontPage.Dispose()

            ' Advancing the cursor here only serves the end check below; the next page recomputes
            ' it from config.Page.
            nCurRow += 1

            ' After the last data row, TotalPage is set to the pages printed and Page reset to 0
            ' for the next job; with 3 rows this happens on page 3.
            If nCurRow >= nRowCount Then
                config.TotalPage = config.Page
                config.Page = 0
                e.HasMorePages = False
                Return
            End If
        End If

        ' Test pages, and data pages before the last row, stop once config.Page reaches TotalPage
        ' or PageEnd, which resets Page to 0; otherwise another page is requested.
        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
            config.Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
        Return
    End Sub
#Enable Warning BC42105, BC42105 ' 함숫값이 사용되는 모든 경로에서 값을 반환하지는 않습니다.


End Class
