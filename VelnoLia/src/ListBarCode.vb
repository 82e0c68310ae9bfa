Imports VelnoLia.util

Public Class ListBarCode
    Inherits System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Gives the column index for a named header. OnPrintPage reads every spreadsheet-driven box
    ''' with f.pos(name, True, True).
    ''' </summary>
    Public f As fp유틸
    ''' <summary>
    ''' When True, OnPrintPage draws the Fp바코드 spread and fills each label with fixed sample numbers
    ''' and the literal box keys. When False, it reads FpS rows and applies the PageStart..PageEnd
    ''' range.
    ''' </summary>
    Public is테스트 As Boolean

    ''' <summary>
    ''' Added to the top of every page, together with nTopMargin, before any slot offset is applied.
    ''' </summary>
    Public nOutMargV As Double
    Public nOutMargH As Double
    Public nOutMargB As Double

    ''' <summary>
    ''' Set in OnBeginPrint to 0.74 times the base font size. A 10-point oBaseFont gives 7.4.
    ''' </summary>
    Public nCharH As Decimal
    ''' <summary>
    ''' Set in OnBeginPrint to the paper height divided by 100. PaperSize is in hundredths of an
    ''' inch, so a height of 1100 gives 11.
    ''' </summary>
    Public nCharV As Decimal

    ''' <summary>
    ''' Each row gives one label, and RowCount fixes how many labels are printed in normal mode.
    ''' </summary>
    Public FpS As FarPoint.Win.Spread.SheetView
    Public Fp바코드 As FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Holds one entry per label slot on a sheet. Entry (0) is the left offset and entry (1) is the
    ''' top offset. Count is the number of labels per page.
    ''' </summary>
    Public al전체좌표 As ArrayList

    ''' <summary>
    ''' Key for each of the six boxes on a label. It selects a barcode type, a column lookup, a
    ''' computed value or "빈칸" for nothing. Unmatched keys are read as a column header name.
    ''' </summary>
    Public a라벨내용() As String
    ''' <summary>
    ''' Box position relative to the slot's corner, plus its size. Indexes 0 to 5 must exist because
    ''' both drawing loops read six boxes.
    ''' </summary>
    Public a사각형() As RectangleF
    ''' <summary>
    ''' Text alignment for each box: 1 centres, 2 right-aligns, and any other value left-aligns.
    ''' </summary>
    Public p정렬() As Integer

    ''' <summary>
    ''' First slot used on the first page, so a partly used sheet can be reused. OnPrintPage
    ''' overwrites it from alPageStart for every page.
    ''' </summary>
    Public n시작위치 As Integer
    ''' <summary>
    ''' Extra left shift applied only to barcode boxes, never to text boxes.
    ''' </summary>
    Public p바코드좌우여백 As Integer

    Public oFont() As Font
    ''' <summary>
    ''' Base number for "행번호". It is added to the 0-based row index, so a value of 1 numbers the
    ''' labels from 1.
    ''' </summary>
    Public p라벨순번 As Integer

    Public al사원박스순번 As ArrayList

#Region "INTERNAL VARIABLES"

    Private nUnitH, nUnitV As Decimal

    Private oBaseFont As Font
    Private oBrush As SolidBrush

    Private aColX() As Integer
    Private aRowY() As Integer

    Private nTopMargin, nLeftMargin, nGap, nCurRow, nRowCount As Integer
    ''' <summary>
    ''' One entry per printed page, indexed from 0, holding {first row index, first slot index}.
    ''' OnBeginPrint builds it and OnPrintPage reads it.
    ''' </summary>
    Private alPageStart As ArrayList

    Private nPageCount As Integer
    Private nPaperHeight As Integer
    Private nPaperWidth As Integer

    Private sfNear As StringFormat

    Private sfCenter As StringFormat

    Private sfFar As StringFormat

#End Region

#Region "PrintDocument Event 메소드"

    ''' <summary>
    ''' The Alignment settings and page table made here must exist before the first OnPrintPage
    ''' call. oBaseFont must already be set.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(ev)
        sfNear.Alignment = StringAlignment.Near
        sfCenter.Alignment = StringAlignment.Center
        sfFar.Alignment = StringAlignment.Far

        nPaperHeight = Me.DefaultPageSettings.PaperSize.Height
        nPaperWidth = Me.DefaultPageSettings.PaperSize.Width

        nCharV = nPaperHeight / 100
        nCharH = oBaseFont.Size * 0.74


        ' Test mode keeps whatever row counters it already had.
        If Not is테스트 Then
            nCurRow = 0 : nRowCount = FpS.RowCount
        End If

        Dim i, j, k As Integer
        Dim n시작 As Integer = n시작위치
        alPageStart.Clear()

        ' Fills slots page by page to record where each page starts. With 10 slots, start slot 3
        ' and 20 rows, the pages are {0,3} for rows 0–6, {7,0} for rows 7–16 and {17,0} for rows
        ' 17–19. Because i is tested before a new page is recorded, a sheet that ends exactly on
        ' the last row adds no empty page.
        Do
            For k = n시작 To al전체좌표.Count - 1
                ' The starting row is recorded only at the first slot a page uses.
                If k = n시작 Then alPageStart.Add(New Integer() {j, n시작})

                i = i + 1
                If i > FpS.RowCount - 1 Then Exit Sub
                j = j + 1
            Next
            ' Every page after the first starts at slot 0.
            n시작 = 0
        Loop
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ty As Integer
        Dim i, j As Integer

        Dim br As New RectangleF

        MyBase.OnPrintPage(e)
        ' Page top plus both vertical margins. All slot offsets are measured from this point.
        ty = e.PageBounds.Y + nTopMargin + nOutMargV
        ' Resets the reused RectangleF to its zero value. Every field is then set again per box.
        br = Nothing
        Dim tmp As New Rectangle(e.PageBounds.X, ty, nPaperWidth, nPaperHeight)

        ' Page becomes 1-based here and selects entry Page - 1 of alPageStart. This restores the
        ' row and slot where the page begins, even when earlier pages were outside the range.
        Page = Page + 1

        nCurRow = alPageStart(Page - 1)(0)
        n시작위치 = alPageStart(Page - 1)(1)

        If is테스트 Then
            ' Prints the Fp바코드 spread into the page rectangle under the sample labels.
            Fp바코드.OwnerPrintDraw(e.Graphics, tmp, 0, 1)

            For i = n시작위치 To al전체좌표.Count - 1
                Dim l, t As Integer
                l = al전체좌표(i)(0)
                t = al전체좌표(i)(1)

                For j = 0 To 5
                    br.X = tmp.X + l + a사각형(j).X
                    br.Y = tmp.Y + t + a사각형(j).Y
                    br.Width = a사각형(j).Width
                    br.Height = a사각형(j).Height

                    ' Fixed sample values. The check-digit barcode uses the ten-digit one, and the
                    ' Code 39 and Code 128 barcodes use the six-digit one.
                    Dim s원번호 As String = "1234567890"
                    Dim s바코드번호 As String = "123456"
                    Select Case a라벨내용(j)
                        Case "바코드39"
                            ' Test barcodes sit 2 units further right than real ones.
                            Print바코드39(s바코드번호, e.Graphics, br.X + 2 + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                        Case "KAN128A"
                            Print바코드KAN(F바코드체크(s원번호), e.Graphics, br.X + 2 + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                        Case "128A"
                            Print128(s바코드번호, e.Graphics, br.X + 2 + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                        Case "빈칸"
                        Case Else
                            Select Case p정렬(j)
                                Case 1
                                    ' Draws the key text itself, so the layout can be checked
                                    ' against the configured keys.
                                    e.Graphics.DrawString(a라벨내용(j), oFont(j), Brushes.Black, br, sfCenter)
                                Case 2
                                    e.Graphics.DrawString(a라벨내용(j), oFont(j), Brushes.Black, br, sfFar)
                                Case Else
                                    e.Graphics.DrawString(a라벨내용(j), oFont(j), Brushes.Black, br, sfNear)
                            End Select
                    End Select

                Next
            Next

        Else
            For i = n시작위치 To al전체좌표.Count - 1
                ' Pages outside PageStart..PageEnd still pass through this loop and advance the
                ' rows, but nothing is drawn on them.
                If Page >= PageStart And Page <= PageEnd Then
                    Dim l, t As Integer
                    l = al전체좌표(i)(0)
                    t = al전체좌표(i)(1)

                    Dim s번호 As String

                    For j = 0 To 5
                        br.X = tmp.X + l + a사각형(j).X
                        br.Y = tmp.Y + t + a사각형(j).Y
                        br.Width = a사각형(j).Width
                        br.Height = a사각형(j).Height

                        Select Case a라벨내용(j)
                            Case "사번BC"
                                ' All barcode keys read the current row's cell for the named
                                ' column.
                                s번호 = FpS.Cells(nCurRow, f.pos("사원번호", True, True)).Text
                                Print바코드39(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "사번BC39"
                                s번호 = FpS.Cells(nCurRow, f.pos("사원번호", True, True)).Text
                                Print바코드39(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "주민번호BC39"
                                s번호 = FpS.Cells(nCurRow, f.pos("주민등록번호", True, True)).Text
                                Print바코드39(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "KAN128A_사번"
                                s번호 = FpS.Cells(nCurRow, f.pos("사원번호", True, True)).Text
                                Print바코드KAN(F바코드체크(s번호), e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "에깐사번"
                                s번호 = FpS.Cells(nCurRow, f.pos("자체사번", True, True)).Text
                                Print바코드KAN(F바코드체크(s번호), e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "BC128사번"
                                s번호 = FpS.Cells(nCurRow, f.pos("사원번호", True, True)).Text
                                Print128(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "BC128주민번호"
                                s번호 = FpS.Cells(nCurRow, f.pos("주민등록번호", True, True)).Text
                                Print128(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "주민번호BC"
                                s번호 = FpS.Cells(nCurRow, f.pos("주민등록번호", True, True)).Text
                                ' A trimmed value of exactly 6 characters becomes Code 39. Any
                                ' other length becomes a check-digit barcode built from F바코드체크.
                                If s번호.Trim.Length = 6 Then
                                    Print바코드39(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                                Else
                                    Print바코드KAN(F바코드체크(s번호), e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                                End If
                            Case "담당사번BC"
                                s번호 = FpS.Cells(nCurRow, f.pos("담당자사번", True, True)).Text
                                Print128(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "송금과사번BC"
                                s번호 = FpS.Cells(nCurRow, f.pos("담당자사번", True, True)).Text
                                Print128(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "원천징수_성명BC"
                                s번호 = FpS.Cells(nCurRow, f.pos("담당자성명", True, True)).Text
                                ' Name values are run through STRT with "/" and an empty string,
                                ' then trimmed, before being encoded as Code 128.
                                s번호 = STRT(s번호, "/", "").Trim
                                Print128(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "송금과_성명BC"
                                s번호 = FpS.Cells(nCurRow, f.pos("담당자성명", True, True)).Text
                                s번호 = STRT(s번호, "/", "").Trim
                                Print128(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "연말_성명BC"
                                s번호 = FpS.Cells(nCurRow, f.pos("담당자성명", True, True)).Text
                                s번호 = STRT(s번호, "/", "").Trim
                                Print128(s번호, e.Graphics, br.X + p바코드좌우여백, br.Y, br.Width, br.Height, False, Nothing)
                            Case "빈칸"
                            Case Else
                                Select Case a라벨내용(j)
                                    Case "ENT_CODE"
                                        ' All three company keys print the same value: the "회사코드"
                                        ' result from VatUtil.sv공급자대체, passed to STRT with "-" and
                                        ' an empty string.
                                        s번호 = STRT(VatUtil.sv공급자대체("회사코드", "", "", False, 0), "-", "")
                                    Case "업체코드"
                                        s번호 = STRT(VatUtil.sv공급자대체("회사코드", "", "", False, 0), "-", "")
                                    Case "사업자번호"
                                        s번호 = STRT(VatUtil.sv공급자대체("회사코드", "", "", False, 0), "-", "")
                                    Case "사번목록"
                                        ' Row text goes through drLEFT with 10, followed by a
                                        ' position. For row index 4 of 20 rows, the text ends in
                                        ' ": 5 of 20".
                                        s번호 = drLEFT(FpS.Cells(nCurRow, f.pos(a라벨내용(j), True, True)).Text, 10) & ": " & (nCurRow + 1) & " of " & nRowCount
                                    Case "사원순번"
                                        s번호 = drLEFT(FpS.Cells(nCurRow, f.pos(a라벨내용(j), True, True)).Text, 10)
                                    Case "행번호"
                                        ' Assigning a number converts it to text. With p라벨순번 = 1,
                                        ' row index 0 prints "1".
                                        s번호 = p라벨순번 + nCurRow
                                    Case Else
                                        s번호 = FpS.Cells(nCurRow, f.pos(a라벨내용(j), True, True)).Text
                                End Select

                                Select Case p정렬(j)
                                    Case 1
                                        e.Graphics.DrawString(s번호, oFont(j), Brushes.Black, br, sfCenter)
                                    Case 2
                                        e.Graphics.DrawString(s번호, oFont(j), Brushes.Black, br, sfFar)
                                    Case Else
                                        e.Graphics.DrawString(s번호, oFont(j), Brushes.Black, br, sfNear)
                                End Select

                        End Select

                    Next
                End If

                ' The row advances even on skipped pages, so later labels still line up with their
                ' rows.
                nCurRow = nCurRow + 1
                ' The last row ends the job at once. Page goes back to 0 so the next print starts
                ' again at entry 0.
                If nCurRow >= nRowCount Then
                    TotalPage = Page
                    Page = 0
                    e.HasMorePages = False
                    Exit Sub
                End If

            Next

            ' Any following slots loop from slot 0.
            n시작위치 = 0
        End If

        ' The job ends at TotalPage or PageEnd, whichever comes first. Resetting Page lets the
        ' document be printed again.
        If Page >= TotalPage Or Page >= PageEnd Then
            Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

    End Sub

#End Region

End Class
