Imports dbClass
Imports FarPoint.Win.Spread
Imports System.IO

''' <summary>
''' A PrintDocument whose OnBeginPrint measures the grids once per job and whose OnPrintPage
''' runs once per page, sending each page to the quote, statement or multi-sheet routine or to
''' the general layout at the end. Each routine draws every element twice, once on the printer
''' Graphics and once on an off-screen bitmap, so a page can also be saved as an image. The page
''' counters in config.Page and config.TotalPage persist between calls and go back to 0 on the
''' last page, which readies the object for the next job.
''' </summary>
Public Class ListDoc
    Inherits System.Drawing.Printing.PrintDocument
#Region "설정정보"
    ''' <summary>
    ''' When set, PR계산서 drops the computed title and approval offsets and places the list at the
    ''' page bounds plus only the outer margins, covering the whole page size.
    ''' </summary>
    Public is그대로찍기모드 As Boolean

    ''' <summary>
    ''' OnPrintPage reads these flags in a fixed order: is계산서 wins over is견적서, a quote without
    ''' is계산서 goes to PR견적서, then is일반멀티쉬트; anything else uses the general layout.
    ''' </summary>
    Public is견적서 As Boolean  '견적서,계산서,청구서,일반
    Public is청구서 As Boolean
    Public is계산서 As Boolean
    Public is일반멀티쉬트 As Boolean  '일반프린트중 여러개
    '쉬트를 한꺼번에 프린트

    Public is헤더 As Boolean '타이틀,일자,공급자,고객
    Public is인쇄일시표시 As Boolean '인쇄한 시간 표시
    ''' <summary>
    ''' is미니프린터 blocks auto-shrink in OnBeginPrint and makes PR견적서 use a fixed narrow list
    ''' rectangle at the page origin.
    ''' </summary>
    Public is미니프린터 As Boolean  '영수증출력
    ''' <summary>
    ''' is이메일 and is문자발송 decide whether each page bitmap is saved as a "도식화" PNG or an "mms"
    ''' JPEG, with the page number in the name.
    ''' </summary>
    Public is이메일 As Boolean   '이메일발송모드
    Public is팩스 As Boolean   '팩스발송모드
    Public is문자발송 As Boolean   '문자발송모드
    ''' <summary>
    ''' When set, OnBeginPrint passes n거래처별_복수공급자 instead of 0 to VatUtil.sv공급자대체 when it builds
    ''' the small caption str쇠제목.
    ''' </summary>
    Public is복수공급자로표시 As Boolean
    ''' <summary>
    ''' With is이메일 in PR일반멀티쉬트, the collected page PNGs of each sheet are combined into one PDF
    ''' through util.PDF만들기.
    ''' </summary>
    Public isPDF작성only As Boolean
    Public p이메일거래처 As Integer
    Public p상호 As String
    Public p휴대폰 As String
    Public n거래처별_복수공급자 As Int32
    ''' <summary>
    ''' A non-empty value prints a barcode plus the number as text at the top left of the list
    ''' on quotes and statements, but only when the config key 주문번호바코드출력 is 1.
    ''' </summary>
    Public p주문번호 As String

    Public Title As String
    ''' <summary>
    ''' Read as index 0 to Length-1 for centring and drawing; PR일반멀티쉬트 replaces it with a
    ''' three-element array and refills it for each sheet.
    ''' </summary>
    Public SubTitle() As String
    ''' <summary>
    ''' One entry per sheet, chosen by iLSIFTECOUNT; item 0 is the title and items 1 to 3 are
    ''' the three subtitles.
    ''' </summary>
    Public a복수쉬트Title As ArrayList
    ''' <summary>
    ''' Also swaps paper width and height in OnBeginPrint; in landscape, centred layouts move
    ''' left by three character widths when there is room.
    ''' </summary>
    Public isLandScape As Boolean
    Public pWidth As Integer
    ''' <summary>
    ''' autoCenter centres the list only when the page is wider than nColSHRINK; otherwise the
    ''' list starts at page X plus nHeadW plus nOutMargH.
    ''' </summary>
    Public autoCenter As Boolean
    Public autoShrink As Boolean
    Public is결재란인쇄 As Boolean
    Public is공급자인쇄 As Boolean
    ''' <summary>
    ''' Limits the seal and the approval box in PR계산서 to the first page.
    ''' </summary>
    Public is갑지을지 As Boolean

    ''' <summary>
    ''' Outer margins: V is added below the page top, H is added to the left edge, B is taken
    ''' off the list height at the bottom.
    ''' </summary>
    Public nOutMargV As Double
    Public nOutMargH As Double
    Public nOutMargB As Double
    ''' <summary>
    ''' Only its Count is read: the seal image is drawn once per entry. OnBeginPrint swaps in an
    ''' empty list when no seal image was loaded, which turns the seal off.
    ''' </summary>
    Public al도장 As ArrayList

    ''' <summary>
    ''' Line height and character width, both taken from fntSAngja in OnBeginPrint; almost every
    ''' offset on the page is a multiple of nCharV or nCharH.
    ''' </summary>
    Public nCharH, nCharV As Decimal
    Public nLineMax As Integer
    Public nRowPosi, nColPosi As Integer
    Public is소제목공통폰트적용 As Boolean

    ''' <summary>
    ''' spLIST is the printed list, spDEST the approval box grid and spCOMP the supplier block
    ''' grid; all are drawn with OwnerPrintDraw, and OnBeginPrint reads them and fntSAngja
    ''' without null checks.
    ''' </summary>
    Private spLIST, spDEST, spCOMP As FpSpread
    Private fntTitle, fntSAngja, fntSubTitle, fntClass As Font
    ''' <summary>
    ''' Used for subtitles longer than 70 units of util.prtLEN when the common subtitle font is
    ''' off.
    ''' </summary>
    Private fntSAngjaX As Font
    Private bsh As SolidBrush

    ''' <summary>
    ''' pList is the list to print, p결재 the approval box grid and p공급자 the supplier block. The
    ''' fonts follow the list's own font family: title 18 pt bold, text 10 pt.
    ''' </summary>
    Public Sub New(ByVal pList As FpSpread, ByVal p결재 As FpSpread, ByVal p공급자 As FpSpread)
        MyBase.New()
        spLIST = pList
        spDEST = p결재
        spCOMP = p공급자
        Dim ff As FontFamily = spLIST.Font.FontFamily
        fntTitle = New Font(ff, 18, FontStyle.Bold)
        fntSAngja = New Font(ff, 10, FontStyle.Regular)
        fntSubTitle = New Font(ff, 11, FontStyle.Regular)
        fntClass = New Font(ff, 10, FontStyle.Regular)
        fntSAngjaX = New Font(ff, 9, FontStyle.Regular)
        bsh = New SolidBrush(Color.Black)
    End Sub

#End Region
#Region "진단코드"
    ''' <summary>
    ''' Scale factors for subtitle layout: divRay2 sets the width of the first subtitle (or all
    ''' of them with the common font), divRay4 subtitles over 70 units, divRay3 the rest;
    ''' divRay1 sets the line offset of the long ones.
    ''' </summary>
    Const divRay1 As Decimal = 1.9
    Const divRay2 As Decimal = 7.3
    Const divRay3 As Decimal = 6.2
    Const divRay4 As Decimal = 4.5
#End Region

    ''' <summary>
    ''' nTitleH is the space above the title, nHeadW an extra left offset and nDestH the space
    ''' kept below the list; OnBeginPrint sets nTitleH and nHeadW only for documents that are
    ''' neither statements nor quotes.
    ''' </summary>
    Private nTitleH, nHeadW, nDestH As Integer
    ''' <summary>
    ''' Row index where the next page starts, refreshed after each page; PR견적서 uses element 0 as
    ''' RowStart from page 2 on.
    ''' </summary>
    Private nRowPageBreak() As Integer
    ''' <summary>
    ''' Multi-sheet cursor: iLSIFTECOUNT is the current sheet, iLSIFTEPAGE the page within it
    ''' and iLSIFTE the page count of each sheet; all three go back to 0 on the last page.
    ''' </summary>
    Private iLSIFTECOUNT As Integer
    Private iLSIFTEPAGE As Integer
    Private iLSIFTE() As Integer

    ''' <summary>
    ''' prnPosi.ShowRowHeaders decides whether row header widths count toward nColSHRINK.
    ''' </summary>
    Private prnPosi As PrintInfo
    Private prnMarg As PrintMargin

    ''' <summary>
    ''' nColSHRINK is the printed width (visible columns plus row headers) that every centring
    ''' and right alignment uses; vSHRINKCOUNT is the first column index past the page width, or
    ''' -1 when everything fits.
    ''' </summary>
    Private nColSHRINK As Integer
    Private vSHRINKCOUNT As Integer
    ''' <summary>
    ''' nH_상단행 is the height of the first list rows, used to place the supplier block and seal
    ''' below them; nCompH and nCompW are the zoomed size of the supplier grid.
    ''' </summary>
    Private nH_상단행 As Integer
    Private nCompH As Integer
    Private nCompW As Integer

    Private img도장 As Image

    ''' <summary>
    ''' nSUMW_결재란 is the full approval box width in character units (multiplied by nCharH);
    ''' nUseW_결재란 is that width cut down for fewer columns; nPOW is how many lines the box is
    ''' raised.
    ''' </summary>
    Private nSUMW_결재란, nUseW_결재란, nPOW As Decimal

    ''' <summary>
    ''' Caption drawn one line above the list at its left edge on general and multi-sheet pages.
    ''' </summary>
    Private str쇠제목 As String
    ''' <summary>
    ''' Page image file names of the current sheet, waiting to become one PDF; emptied after
    ''' each PDF.
    ''' </summary>
    Private al이메일첨부Temp As ArrayList
    '-------------------------------------------------------------------
    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        ' Always True, so the size block below runs for every document type, not only quotes.
        Dim is사이즈계산 As Boolean = True
        Dim i As Integer
        Dim nX_STD, nY_STD As Integer
        Dim nW_POSI_CHK As Decimal
        Dim nRowHeadW As Integer

        MyBase.OnBeginPrint(ev)
        ' The supplier caption is built once per job and used on every page.
        If is복수공급자로표시 Then
            '복수 공급업체 지원하는 경우
            str쇠제목 = VatUtil.sv공급자대체("사업자", "", "", False, n거래처별_복수공급자)
        Else
            str쇠제목 = VatUtil.sv공급자대체("사업자", "", "", False, 0)
        End If

        nW_POSI_CHK = 1

        ' nY_STD is the value the summed column widths are checked against: the paper height
        ' in landscape and the paper width otherwise.
        If isLandScape Then
            nX_STD = DefaultPageSettings.PaperSize.Width
            nY_STD = DefaultPageSettings.PaperSize.Height
        Else
            nX_STD = DefaultPageSettings.PaperSize.Height
            nY_STD = DefaultPageSettings.PaperSize.Width
        End If

        ' Example: a 10 pt fntSAngja gives nCharV = 16 and nCharH = 7.4.
        nCharV = fntSAngja.Size * 1.6
        nCharH = fntSAngja.Size * 0.74

        ' For quotes and statements nTitleH and nHeadW keep whatever values they already had;
        ' they are never set here.
        If Not is계산서 And Not is견적서 Then
            nTitleH = nCharV * 5
            nHeadW = 0
        End If

        nDestH = nCharV * 5

        '--------------------------------------------------------
        '행헤더 넓이
        '--------------------------------------------------------
        If prnPosi.ShowRowHeaders Then
            ' Row header widths are added only when row headers print, because they take space
            ' to the left of the columns.
            For i = 0 To spLIST.Sheets(0).RowHeaderColumnCount - 1
                nRowHeadW = nRowHeadW + spLIST.Sheets(0).RowHeader.Columns(i).Width
            Next
        End If

        nColSHRINK = 0
        vSHRINKCOUNT = -1
        ' Running sum of visible widths. Example: widths 100, 200, 300, a page of 450 and no
        ' row header: after column 1 the sum is 303, under the limit; after column 2 it is
        ' 603, so vSHRINKCOUNT = 2. The -1 check keeps the first overflow only.
        For i = 0 To spLIST.Sheets(0).ColumnCount - 1
            If spLIST.Sheets(0).Columns(i).Visible Then nColSHRINK = nColSHRINK + spLIST.Sheets(0).Columns(i).Width
            If vSHRINKCOUNT = -1 And nColSHRINK + nRowHeadW + 3 > nY_STD Then
                vSHRINKCOUNT = i
            End If
        Next i

        ' Shades the first column header row of every sheet, not only sheet 0.
        For i = 0 To spLIST.Sheets.Count - 1
            spLIST.Sheets(i).ColumnHeader.Rows(0).BackColor = Color.WhiteSmoke
        Next i

        '-------------------------------------------------
        '이하 shrink 경우에만 처리
        '-------------------------------------------------

        If autoShrink And vSHRINKCOUNT > 0 And Not is미니프린터 Then
            For i = vSHRINKCOUNT To spLIST.Sheets(0).ColumnCount - 1
                spLIST.Sheets(0).Columns.Get(i).Visible = False
                ' Warns once, naming only the first cut column; e-mail mode uses util.SIGN
                ' instead of a message box that waits for the user.
                If i = vSHRINKCOUNT Then
                    If is이메일 Then
                        Call util.SIGN("범위에 포함되지 못하는 컬럼들", 10, "출력제외", False, False, True)
                    Else
                        MsgBox("범위에 포함되지 못하는 컬럼 [" & spLIST.Sheets(0).ColumnHeader.Cells(0, i).Text & "]" & vbCr & vbCr & _
                        "출력시 제외됩니다", MsgBoxStyle.Exclamation, "경고")
                    End If
                End If
            Next i

            ' Rebuilds the width from the visible columns before the cut.
            nColSHRINK = 0
            For i = 0 To vSHRINKCOUNT - 1
                If spLIST.Sheets(0).Columns(i).Visible Then nColSHRINK = nColSHRINK + spLIST.Sheets(0).Columns(i).Width
            Next
        End If
        '---------------------------------------------------------------
        '넓이 결정
        '---------------------------------------------------------------
        nColSHRINK = nColSHRINK + nRowHeadW

        ' The seal image is loaded by representative name only for quotes and statements, so
        ' other documents never get one.
        If is견적서 Or is계산서 Then
            MainUt.F도장읽기(img도장, VatUtil.sv공급자대체("대표자명", "", "", False, 0))
        End If
        ' With no image, the seal loop in PR견적서 runs zero times and PR계산서 skips the seal block
        ' entirely.
        If img도장 Is Nothing Then al도장 = New ArrayList

        '사이즈 계산
        nH_상단행 = 0
        nCompH = 0
        nCompW = 0
        ' nH_상단행 adds up to the first three list rows plus 2. The supplier size adds one unit
        ' per row or column, subtracts 2, then applies the zoom: 4 rows of 20 at zoom 0.9 give
        ' (80 + 4 - 2) * 0.9 = 73.8, stored as 74.
        If is견적서 Or is사이즈계산 Then
            For i = 0 To 2
                If spLIST.Sheets(0).RowCount > i Then
                    nH_상단행 = nH_상단행 + spLIST.Sheets(0).Rows(i).Height
                End If
            Next
            For i = 0 To spCOMP.Sheets(0).RowCount - 1
                nCompH = nCompH + spCOMP.Sheets(0).Rows(i).Height
            Next
            For i = 0 To spCOMP.Sheets(0).ColumnCount - 1
                nCompW = nCompW + spCOMP.Sheets(0).Columns(i).Width
            Next
            nH_상단행 = nH_상단행 + 2
            nCompH = (nCompH + spCOMP.Sheets(0).RowCount - 2) * spCOMP.Sheets(0).PrintInfo.ZoomFactor
            nCompW = (nCompW + spCOMP.Sheets(0).ColumnCount - 2) * spCOMP.Sheets(0).PrintInfo.ZoomFactor
        End If

        '결재란 컬럼수에 따른 넓이
        With spDEST.Sheets(0)
            ' Three columns use 3/5 of the full approval width, four use 4/5 and any other
            ' count uses all of it; with nSUMW_결재란 = 20 that is 12, 16 or 20.
            If .ColumnCount = 3 Then
                nUseW_결재란 = nSUMW_결재란 - nSUMW_결재란 / 5 * 2
            ElseIf .ColumnCount = 4 Then
                nUseW_결재란 = nSUMW_결재란 - nSUMW_결재란 / 5 * 1
            Else
                nUseW_결재란 = nSUMW_결재란
            End If
        End With

    End Sub
    '---------------------------------------------------------------
    ' <<견적서 출력관련>>
    '---------------------------------------------------------------
    Private Sub PR견적서(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nSUbTitleX() As Integer
        Dim str폴더 As String
        Dim iTOPY As Integer
        Dim e2, c2 As Integer
        '-----------------------------------------------------------------------
        Dim str윈폼 As String = util.cfgRead("인쇄기본", "", "").Trim
        '문자열 분리 처리 좌표,폭,높이,이미지경로
        '-----------------------------------------------------------------------
        Dim nH목록 As Integer
        Dim nBary As Decimal
        Dim nW목록, nLeft, nY목록 As Integer
        Dim nX_결재란, nX_공급자 As Decimal
        Dim p목록, p결재란, p공급자, p그림 As Rectangle
        Dim c As Integer
        Dim bISOK As Boolean

        ' Top of the title area; the list itself starts five lines lower.
        iTOPY = e.PageBounds.Y + nTitleH + nOutMargV
        ReDim nSUbTitleX(SubTitle.Length)

        ' config.Page is the 1-based number of the page being printed and carries over between
        ' PrintPage calls.
        config.Page = config.Page + 1
        ' The length of the print time text times nCharH right-aligns it to the list's right
        ' edge in nBary.
        str폴더 = util.F인쇄시각(-1)

        ' Example: page 850 wide and nColSHRINK 650 give nLeft = 100; in landscape, with 100
        ' more than three characters, it moves left by 3 * nCharH; cfgEST_CENTER is added only
        ' if the result stays positive.
        If autoCenter And e.PageBounds.Width > nColSHRINK Then
            '용지 사이즈에서 컬럼 사이즈 뺀 절반
            nLeft = (e.PageBounds.Width - nColSHRINK) / 2
            If isLandScape And nLeft > nCharH * 3 Then nLeft = nLeft - nCharH * 3

            If nLeft + config.cfgEST_CENTER > 0 Then nLeft = nLeft + config.cfgEST_CENTER
            ' Print time, approval box and supplier block all end at nLeft + nColSHRINK, the
            ' list's right edge.
            nBary = nLeft + nColSHRINK - nCharH * util.LEN(str폴더)
            '결재란 시작 위치 용지사이즈에서 컬럼사이즈 뺀 절반 + 컬럼 사이즈 - 결재란사이즈
            nX_결재란 = nLeft + nColSHRINK - nCharH * nUseW_결재란
            nX_공급자 = nLeft + nColSHRINK - nCompW + 2
        Else
            ' Too-wide lists are cut to page width less three characters; nColSHRINK is a
            ' field, so the cut also holds for later pages.
            If nColSHRINK > e.PageBounds.Width Then
                nColSHRINK = e.PageBounds.Width - nCharH * 3
            End If
            nLeft = e.PageBounds.X + nHeadW + nOutMargH
            nBary = nLeft + nColSHRINK - nCharH * util.LEN(str폴더)
            nX_결재란 = nLeft + nColSHRINK - nCharH * nUseW_결재란
            nX_공급자 = nLeft + nColSHRINK - nCompW + 2
        End If

        ' The list takes the rest of the page below the title area, less nDestH and the bottom
        ' margin.
        nY목록 = iTOPY + nCharV * 5
        nW목록 = e.PageBounds.Width - nLeft
        nH목록 = e.PageBounds.Height - nY목록 - nDestH - nOutMargB
        ' Mini printer mode ignores the layout above and uses a fixed rectangle at the origin.
        If is미니프린터 Then
            nLeft = 0
            nY목록 = 0
            nW목록 = 293
            nH목록 = 11813
        End If

        p목록 = New Rectangle(nLeft, nY목록, nW목록, nH목록)
        ' The approval box sits (nPOW - 1.15) lines above the list top and is 40 characters
        ' wide by 7.15 lines high.
        p결재란 = New Rectangle(nX_결재란, nY목록 - nCharV * (nPOW - 1.15), nCharH * 40, nCharV * 7.15)
        ' The supplier block is right-aligned, just below the first list rows measured in
        ' nH_상단행.
        p공급자 = New Rectangle(nX_공급자, nY목록 + nH_상단행, nCompW, nCompH)
        ' The seal is a square of side cfgFDOJBIG, set 62 units left of the supplier block's
        ' right edge.
        p그림 = New Rectangle(nX_공급자 + nCompW - 62, nY목록 + nH_상단행 + 1, config.cfgFDOJBIG, config.cfgFDOJBIG)

        ' Only the current page of sheet 0 is drawn. Page 1 starts at row 0 without column
        ' headers; later pages start at the break saved by the previous call and show headers
        ' when is헤더 is set.
        With spLIST.Sheets(0).PrintInfo
            .PrintType = PrintType.CurrentPage
            .Opacity = 0

            If config.Page = 1 Then
                .ShowColumnHeaders = False
                .RowStart = 0
            Else
                .ShowColumnHeaders = is헤더
                .RowStart = nRowPageBreak(0)
            End If
        End With

        str폴더 = util.F인쇄시각(-1)

        ' Pages outside PageStart to PageEnd still move the counter and the breaks forward but
        ' draw nothing.
        If config.Page >= config.PageStart And config.Page <= config.PageEnd Then

            'create an image, the same size as your PageBounds rectangle
            Dim w As Integer = e.PageBounds.Width
            Dim h As Integer = e.PageBounds.Height
            ' A zero PageBounds width falls back to the printable area for the bitmap size.
            If w = 0 Then
                w = e.PageSettings.PrintableArea.Width
                h = e.PageSettings.PrintableArea.Height
            End If

            ' Every element drawn on e.Graphics is repeated on g so the bitmap matches the
            ' page; the barcode and order number are drawn on the printer only.
            Dim img As New Bitmap(w, h)
            'create a graphics context for that image
            Dim g As Graphics = Graphics.FromImage(img)

            'fill it with the background color of your choice (white)
            g.FillRectangle(Brushes.White, New Rectangle(0, 0, w, h))

            '첫째장
            If config.Page = 1 Then

                ' Config key 결재란출력방법 controls the seal: 0 always, 1 only for bills, 2 only for
                ' non-bills, 4 only when sending by e-mail, fax or text, any other value
                ' never.
                c = util.cfg숫자("인쇄기본", "결재란출력방법", "")
                If (c = 0) Or (is청구서 And c = 1) Or (Not is청구서 And c = 2) Or ((is이메일 Or is팩스 Or is문자발송) And c = 4) Then
                    ' Draws the seal once per al도장 entry, every time in the same rectangle.
                    For e2 = 0 To al도장.Count - 1
                        If Not img도장 Is Nothing Then
                            e.Graphics.DrawImage(img도장, p그림)
                            g.DrawImage(img도장, p그림)
                        End If
                    Next
                End If
                ' The barcode is half the approval box wide and two lines high, 5 units in
                ' from the list corner; the number text is four characters in and 2.4 lines
                ' down.
                If p주문번호 <> "" AndAlso util.cfg숫자("인쇄기본", "주문번호바코드출력", "") = 1 Then
                    BarCodeFunctions.Print128(p주문번호, e.Graphics, p목록.X + 5, p목록.Y + 5, p결재란.Width / 2, nCharV * 2, False, Nothing, "S", "NONE", "")
                    e.Graphics.DrawString(p주문번호, fntSAngja, Brushes.Black, p목록.X + (nCharH * 4), p목록.Y + ((nCharV * 2.4)))
                End If

                If is결재란인쇄 Then
                    spDEST.OwnerPrintDraw(e.Graphics, p결재란, 0, 1)
                    spDEST.OwnerPrintDraw(g, p결재란, 0, 1)
                End If

                If is공급자인쇄 Then
                    spCOMP.Sheets(0).PrintInfo.Opacity = 0
                    spCOMP.OwnerPrintDraw(e.Graphics, p공급자, 0, 1)
                    spCOMP.OwnerPrintDraw(g, p공급자, 0, 1)
                End If
            ElseIf is헤더 AndAlso is인쇄일시표시 Then
                e.Graphics.DrawString(str폴더, fntSAngja, Brushes.Black, nBary, nY목록 - nCharV * 1)
                g.DrawString(str폴더, fntSAngja, Brushes.Black, nBary, nY목록 - nCharV * 1)
            End If

            ' Page 1 of the current PrintInfo is always the next unprinted slice, because
            ' RowStart was moved to the saved break.
            spLIST.OwnerPrintDraw(e.Graphics, p목록, 0, 1)
            spLIST.OwnerPrintDraw(g, p목록, 0, 1)

            ' Optional overlay for special business type 5: the config string gives x, y,
            ' width, height and a file under config.XDIR; any parse or load error is caught,
            ' so the page still prints without the overlay.
            If MainUt.F특수업종(5) Then
                If str윈폼 <> "" Then
                    Try
                        Dim str좌표() As String
                        Dim x, y, w1, h1 As Integer
                        Dim p윈폼 As Rectangle

                        str좌표 = util.drSPLIT(str윈폼, ",", 5, 1000)
                        x = util.drVAL(str좌표(0), True)
                        y = util.drVAL(str좌표(1), True)
                        w1 = util.drVAL(str좌표(2), True)
                        h1 = util.drVAL(str좌표(3), True)
                        p윈폼 = New Rectangle(x, y, w1, h1)

                        If File.Exists(config.XDIR & str좌표(4).Trim) Then
                            Using img2 As Image = Image.FromFile(config.XDIR & str좌표(4).Trim)
                                e.Graphics.DrawImage(img2, p윈폼)
                                g.DrawImage(img2, p윈폼)
                            End Using
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If

            ' In e-mail mode every page is saved only for paid VIP use, otherwise only page 1;
            ' files go to the working directory.
            If is이메일 And (MainUt.VIP유료(False) Or config.Page <= 1) Then
                img.Save("도식화" & util.STRZERO(config.Page, 3) & ".png", System.Drawing.Imaging.ImageFormat.Png)
            ElseIf is문자발송 Then
                img.Save("mms" & util.STRZERO(config.Page, 3) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
            g.Dispose()
            img.Dispose()

        End If

        ' PageEnd ends the job. Otherwise the next page's breaks come from the current
        ' rectangle; no breaks means this was the last page, and TotalPage is recorded.
        If config.Page >= config.PageEnd Then
            config.Page = 0
            e.HasMorePages = False
        Else
            nRowPageBreak = spLIST.GetOwnerPrintRowPageBreaks(e.Graphics, p목록, 0, True)

            If nRowPageBreak.Length = 0 Then
                config.TotalPage = config.Page
                config.Page = 0
                e.HasMorePages = False
            Else
                '-------------------------------------------------------------------------------------
                '제일 마지막 라인 한번 더 프린팅 되는것 check
                bISOK = True
                ' Scans from the next break row to the last row; if every cell is blank after
                ' Trim, the job ends here so no page of empty rows follows.
                For e2 = nRowPageBreak(0) To spLIST.Sheets(0).RowCount - 1
                    For c2 = 0 To spLIST.Sheets(0).ColumnCount - 1
                        If spLIST.Sheets(0).Cells(e2, c2).Text.Trim <> "" Then
                            bISOK = False
                            Exit For
                        End If
                    Next c2
                    If Not bISOK Then Exit For
                Next e2
                If bISOK Then
                    config.TotalPage = config.Page
                    config.Page = 0
                    e.HasMorePages = False
                Else
                    e.HasMorePages = True
                End If
            End If

        End If

    End Sub

    '---------------------------------------------------------------
    ' <<계산서 출력관련>>
    '---------------------------------------------------------------
    Private Sub PR계산서(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Same title area offset as the quote layout, so both place the list at the same
        ' height.
        Dim iTOPY As Integer = ev.PageBounds.Y + nTitleH + nOutMargV
        Dim e2 As Integer
        Dim str윈폼 As String = util.cfgRead("인쇄기본", "", "").Trim

        ' One page per sheet: page N prints sheet N-1, so TotalPage is the sheet count.
        config.TotalPage = spLIST.Sheets.Count
        config.Page = config.Page + 1

        Dim nH목록, nW목록, nLeft, nY목록 As Integer
        Dim nX_결재란, nX_공급자 As Decimal
        Dim p목록, p결재란, p그림 As Rectangle
        Dim c As Integer

        '--------------------------------------------
        ' 출력위치 계산
        '--------------------------------------------
        If autoCenter And ev.PageBounds.Width > nColSHRINK Then
            '용지 사이즈에서 컬럼 사이즈 뺀 절반
            nLeft = (ev.PageBounds.Width - nColSHRINK) / 2
            If isLandScape And nLeft > nCharH * 3 Then nLeft = nLeft - nCharH * 3

            ' cfgEST_CENTER is added here only when is견적서 is also set; the approval box sits
            ' one unit further left than in PR견적서.
            If is견적서 AndAlso nLeft + config.cfgEST_CENTER > 0 Then nLeft = nLeft + config.cfgEST_CENTER
            '결재란 시작 위치 용지사이즈에서 컬럼사이즈 뺀 절반 + 컬럼 사이즈 - 결재란사이즈
            nX_결재란 = nLeft + nColSHRINK - nCharH * nUseW_결재란 - 1
            nX_공급자 = nLeft + nColSHRINK - nCompW + 2
        Else
            If nColSHRINK > ev.PageBounds.Width Then
                nColSHRINK = ev.PageBounds.Width - nCharH * 3
            End If
            nLeft = ev.PageBounds.X + nHeadW + nOutMargH
            nX_결재란 = nLeft + nColSHRINK - nCharH * nUseW_결재란 - 1
            nX_공급자 = nLeft + nColSHRINK - nCompW + 2
        End If

        nY목록 = iTOPY + nCharV * 5
        nW목록 = ev.PageBounds.Width - nLeft
        nH목록 = ev.PageBounds.Height - nY목록 - nDestH - nOutMargB
        ' Full-bleed mode overwrites the list rectangle after the normal calculation, so the
        ' title area and nDestH no longer apply.
        If is그대로찍기모드 Then
            nLeft = ev.PageBounds.X + nOutMargH
            nY목록 = ev.PageBounds.Y + nOutMargV
            nW목록 = ev.PageBounds.Width
            nH목록 = ev.PageBounds.Height
        End If

        ' Pages outside PageStart to PageEnd draw nothing but still count toward the end test.
        If config.Page >= config.PageStart And config.Page <= config.PageEnd Then
            Dim w As Integer = ev.PageBounds.Width
            Dim h As Integer = ev.PageBounds.Height
            If w = 0 Then
                w = ev.PageSettings.PrintableArea.Width
                h = ev.PageSettings.PrintableArea.Height
            End If

            Dim img As New Bitmap(w, h)
            Dim g As Graphics = Graphics.FromImage(img)
            g.FillRectangle(Brushes.White, New Rectangle(0, 0, w, h))

            p목록 = New Rectangle(nLeft, nY목록, nW목록, nH목록)
            p결재란 = New Rectangle(nX_결재란, nY목록 - nCharV * (nPOW - 1.15), nCharH * 40, nCharV * 7.15)

            ' Seal only when al도장 has entries and, for 갑지을지 documents, only on page 1; the
            ' same 결재란출력방법 rules as PR견적서 then apply.
            If al도장.Count > 0 And (Not is갑지을지 Or config.Page = 1) Then
                p그림 = New Rectangle(nX_공급자 + nCompW - 62, nY목록 + nH_상단행 + 1, config.cfgFDOJBIG, config.cfgFDOJBIG)
                c = util.cfg숫자("인쇄기본", "결재란출력방법", "")
                If c = 0 Or (is청구서 And c = 1) Or (Not is청구서 And c = 2) Or ((is이메일 Or is팩스 Or is문자발송) And c = 4) Then
                    For e2 = 0 To al도장.Count - 1
                        If Not img도장 Is Nothing Then
                            ev.Graphics.DrawImage(img도장, p그림)
                            g.DrawImage(img도장, p그림)
                        End If
                    Next
                End If
            End If

            spLIST.Sheets(config.Page - 1).PrintInfo.Opacity = 0 '인쇄일경우 투명도 안통함

            ' Only page 1 of each sheet is drawn, so rows past one page of a sheet do not
            ' print.
            spLIST.OwnerPrintDraw(ev.Graphics, p목록, config.Page - 1, 1)
            spLIST.OwnerPrintDraw(g, p목록, config.Page - 1, 1)
            ' Drawn after the list, so the barcode lands on top of it; printer only.
            If p주문번호 <> "" AndAlso util.cfg숫자("인쇄기본", "주문번호바코드출력", "") = 1 Then
                BarCodeFunctions.Print128(p주문번호, ev.Graphics, p목록.X + 5, p목록.Y + 5, p결재란.Width / 2, nCharV * 2, False, Nothing, "S", "NONE", "")
                ev.Graphics.DrawString(p주문번호, fntSAngja, Brushes.Black, p목록.X + (nCharH * 4), p목록.Y + ((nCharV * 2.4)))
            End If

            If is결재란인쇄 And (Not is갑지을지 Or config.Page = 1) Then
                spDEST.OwnerPrintDraw(ev.Graphics, p결재란, 0, 1)
                spDEST.OwnerPrintDraw(g, p결재란, 0, 1)
            End If

            ' Same config-driven overlay as in PR견적서, with errors caught.
            If MainUt.F특수업종(5) Then
                If str윈폼 <> "" Then
                    Try
                        Dim str좌표() As String
                        Dim x, y, w1, h1 As Integer
                        Dim p윈폼 As Rectangle

                        str좌표 = util.drSPLIT(str윈폼, ",", 5, 1000)
                        x = util.drVAL(str좌표(0), True)
                        y = util.drVAL(str좌표(1), True)
                        w1 = util.drVAL(str좌표(2), True)
                        h1 = util.drVAL(str좌표(3), True)
                        p윈폼 = New Rectangle(x, y, w1, h1)

                        If System.IO.File.Exists(config.XDIR & str좌표(4).Trim) Then
                            Using img2 As Image = Image.FromFile(config.XDIR & str좌표(4).Trim)
                                ev.Graphics.DrawImage(img2, p윈폼)
                                g.DrawImage(img2, p윈폼)
                            End Using
                        End If

                    Catch ex As Exception

                    End Try
                End If
            End If

            If is이메일 And (MainUt.VIP유료(False) Or config.Page <= 1) Then
                img.Save("도식화" & util.STRZERO(config.Page, 3) & ".png", System.Drawing.Imaging.ImageFormat.Png)
            ElseIf is문자발송 Then
                img.Save("mms" & util.STRZERO(config.Page, 3) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
            g.Dispose()
            img.Dispose()
        End If
        ' Stops after the last sheet or at PageEnd and resets the counter for the next job.
        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
            config.Page = 0
            ev.HasMorePages = False
        Else
            ev.HasMorePages = True
        End If
    End Sub
    '---------------------------
    ' <<일반출력관련>>
    '---------------------------
    Private Sub PR일반멀티쉬트(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '멀티쉬트 프린트

        Dim nSUbTitleX(2) As Integer
        Dim str폴더, str As String
        Dim iTOPY As Integer = e.PageBounds.Y + nTitleH + nOutMargV
        ' Replaces the caller's SubTitle with three slots, refilled below from the current
        ' sheet's titles.
        ReDim SubTitle(2)

        config.TotalPage = spLIST.Sheets.Count
        config.Page = config.Page + 1
        ' Advances the page within the current sheet; the rollover check below moves to the
        ' next sheet when this passes that sheet's page count.
        iLSIFTEPAGE = iLSIFTEPAGE + 1
        str폴더 = util.F인쇄시각(0)

        Dim i, nH목록, s As Integer
        Dim nAry, nTitleX As Decimal
        Dim nW목록, nLeft, nY목록 As Integer
        Dim nX_결재란 As Decimal
        Dim p목록, p결재란 As Rectangle

        If autoCenter And e.PageBounds.Width > nColSHRINK Then
            '용지 사이즈에서 컬럼 사이즈 뺀 절반
            nLeft = (e.PageBounds.Width - nColSHRINK) / 2
            If isLandScape And nLeft > nCharH * 3 Then nLeft = nLeft - nCharH * 3

            If nLeft + config.cfgPR_CENTER > 0 Then nLeft = nLeft + config.cfgPR_CENTER
            '결재란 시작 위치 용지사이즈에서 컬럼사이즈 뺀 절반 + 컬럼 사이즈 - 결재란사이즈
            nX_결재란 = nLeft + nColSHRINK - nCharH * nUseW_결재란
        Else
            If nColSHRINK > e.PageBounds.Width Then
                nColSHRINK = e.PageBounds.Width - nCharH * 3
            End If
            nLeft = e.PageBounds.X + nHeadW + nOutMargH
            nX_결재란 = nLeft + nColSHRINK - nCharH * nUseW_결재란
        End If

        nY목록 = iTOPY + nCharV * 5
        nW목록 = e.PageBounds.Width - nLeft
        nH목록 = e.PageBounds.Height - nY목록 - nDestH - nOutMargB
        p목록 = New Rectangle(nLeft, nY목록, nW목록, nH목록)
        ' Unlike the quote layout, the approval box is placed from iTOPY rather than the list
        ' top.
        p결재란 = New Rectangle(nX_결재란, iTOPY - nCharV * nPOW, nCharH * 40, nCharV * 7.15)

        config.TotalPage = 0
        ' Every sheet's page count is measured again on each call, and TotalPage becomes their
        ' sum. Example: sheets of 2, 1 and 3 pages give 6; on call 3 iLSIFTEPAGE reaches 3 >
        ' 2, so printing moves to sheet 1, page 1.
        ReDim iLSIFTE(spLIST.Sheets.Count - 1)

        For i = 0 To spLIST.Sheets.Count - 1
            ' Column headers are turned off on every sheet when is헤더 is off, before the
            ' counts, so the page counts match what prints.
            If Not is헤더 Then
                spLIST.Sheets(i).PrintInfo.ShowColumnHeaders = False
            End If

            s = spLIST.GetOwnerPrintPageCount(e.Graphics, p목록, i)
            iLSIFTE(i) = s
            config.TotalPage = config.TotalPage + s
        Next i

        ' On rollover in PDF-only mode, the finished sheet's saved pages become one PDF named
        ' after that sheet before the cursor moves on.
        If iLSIFTEPAGE > iLSIFTE(iLSIFTECOUNT) Then
            '파일을 한개로 하는 경우
            If al이메일첨부Temp.Count > 0 And isPDF작성only Then
                util.PDF만들기(spLIST.Sheets(iLSIFTECOUNT).SheetName, False, util.alTOarr(al이메일첨부Temp), spLIST.Sheets(iLSIFTECOUNT).SheetName)
                al이메일첨부Temp = New ArrayList
            End If

            iLSIFTEPAGE = 1
            iLSIFTECOUNT = iLSIFTECOUNT + 1
        End If

        If config.Page >= config.PageStart And config.Page <= config.PageEnd Then

            Dim w1 As Integer = e.PageBounds.Width
            Dim h1 As Integer = e.PageBounds.Height
            If w1 = 0 Then
                w1 = e.PageSettings.PrintableArea.Width
                h1 = e.PageSettings.PrintableArea.Height
            End If
            Dim img1 As New Bitmap(w1, h1)
            Dim g1 As Graphics = Graphics.FromImage(img1)
            g1.FillRectangle(Brushes.White, New Rectangle(0, 0, w1, h1))

            ' Title and subtitles come from the sheet now being printed, so each sheet gets
            ' its own heading.
            Title = a복수쉬트Title(iLSIFTECOUNT)(0)
            For i = 0 To 2
                SubTitle(i) = a복수쉬트Title(iLSIFTECOUNT)(i + 1)
            Next

            ' The print time text includes the total page count just measured.
            str폴더 = util.F인쇄시각(config.TotalPage)

            '--- 타이틀 --------
            If autoCenter And e.PageBounds.Width > nColSHRINK Then
                ' Example: a title with prtLEN 20 is taken as 206 wide; on an 850 page nTitleX
                ' = (850 - 206) / 2 = 322.
                nTitleX = (e.PageBounds.Width - util.prtLEN(Title) * 10.3) / 2

                ' Subtitle 0, or all subtitles with the common font, use fntSubTitle scaled by
                ' divRay2; others over 70 units use fntSAngjaX and divRay4; the rest use
                ' fntClass and divRay3.
                For i = 0 To SubTitle.Length - 1
                    If i = 0 OrElse is소제목공통폰트적용 Then
                        nSUbTitleX(i) = (e.PageBounds.Width - util.prtLEN(SubTitle(i)) * divRay2) / 2
                    ElseIf util.prtLEN(SubTitle(i)) > 70 Then
                        nSUbTitleX(i) = (e.PageBounds.Width - util.prtLEN(SubTitle(i)) * divRay4) / 2
                    Else
                        nSUbTitleX(i) = (e.PageBounds.Width - util.prtLEN(SubTitle(i)) * divRay3) / 2
                    End If
                Next
                nAry = nLeft + nColSHRINK - nCharH * util.LEN(str폴더)

                ' In landscape, titles and print time move left by three characters when
                ' nLeft, already shifted above, is still more than three characters.
                If isLandScape And nLeft > nCharH * 3 Then
                    nTitleX = nTitleX - nCharH * 3
                    For i = 0 To SubTitle.Length - 1
                        nSUbTitleX(i) = nSUbTitleX(i) - nCharH * 3
                    Next
                    nAry = nAry - nCharH * 3
                End If
            Else
                nTitleX = nLeft + (nColSHRINK - util.prtLEN(Title) * 10.3) / 2

                For i = 0 To SubTitle.Length - 1
                    If i = 0 OrElse is소제목공통폰트적용 Then
                        nSUbTitleX(i) = nLeft + (nColSHRINK - util.prtLEN(SubTitle(i)) * divRay2) / 2
                    ElseIf util.prtLEN(SubTitle(i)) > 70 Then
                        nSUbTitleX(i) = nLeft + (nColSHRINK - util.prtLEN(SubTitle(i)) * divRay4) / 2
                    Else
                        nSUbTitleX(i) = nLeft + (nColSHRINK - util.prtLEN(SubTitle(i)) * divRay3) / 2
                    End If
                Next

                nAry = nLeft + nColSHRINK - nCharH * util.LEN(str폴더)
            End If

            ' Title at iTOPY, subtitle i at (i + 1.7) lines below it; subtitles after the
            ' first drop 0.2 lines further, long ones using divRay1 instead of 1.7.
            e.Graphics.DrawString(Title, fntTitle, Brushes.Black, nTitleX, CSng(iTOPY))
            g1.DrawString(Title, fntTitle, Brushes.Black, nTitleX, CSng(iTOPY))

            For i = 0 To SubTitle.Length - 1
                If i = 0 OrElse is소제목공통폰트적용 Then
                    e.Graphics.DrawString(SubTitle(i), fntSubTitle, Brushes.Black, nSUbTitleX(i), CSng(iTOPY + nCharV * (i + 1.7)))
                    g1.DrawString(SubTitle(i), fntSubTitle, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * (i + 1.7))
                ElseIf util.prtLEN(SubTitle(i)) > 70 Then
                    e.Graphics.DrawString(SubTitle(i), fntSAngjaX, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * 0.2 + nCharV * (i + divRay1))
                    g1.DrawString(SubTitle(i), fntSAngjaX, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * 0.2 + nCharV * (i + divRay1))
                Else
                    e.Graphics.DrawString(SubTitle(i), fntClass, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * 0.2 + nCharV * (i + 1.7))
                    g1.DrawString(SubTitle(i), fntClass, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * 0.2 + nCharV * (i + 1.7))
                End If
            Next

            e.Graphics.DrawString(str쇠제목, fntSAngja, Brushes.Black, CSng(nLeft), nY목록 - nCharV * 1)
            g1.DrawString(str쇠제목, fntSAngja, Brushes.Black, CSng(nLeft), nY목록 - nCharV * 1)

            If is인쇄일시표시 Then
                e.Graphics.DrawString(str폴더, fntSAngja, Brushes.Black, nAry, nY목록 - nCharV * 1)
                g1.DrawString(str폴더, fntSAngja, Brushes.Black, nAry, nY목록 - nCharV * 1)
            End If

            ' Draws page iLSIFTEPAGE of sheet iLSIFTECOUNT.
            spLIST.OwnerPrintDraw(e.Graphics, p목록, iLSIFTECOUNT, iLSIFTEPAGE)
            spLIST.OwnerPrintDraw(g1, p목록, iLSIFTECOUNT, iLSIFTEPAGE)

            If is결재란인쇄 Then
                spDEST.OwnerPrintDraw(e.Graphics, p결재란, 0, 1)
                spDEST.OwnerPrintDraw(g1, p결재란, 0, 1)
            End If

            ' The file name is also queued in al이메일첨부Temp so the sheet's PDF can gather it.
            If is이메일 And (MainUt.VIP유료(False) Or config.Page <= 1) Then
                str = "도식화" & util.STRZERO(config.Page, 3) & ".png"
                img1.Save(str, System.Drawing.Imaging.ImageFormat.Png)
                al이메일첨부Temp.Add(str)

            ElseIf is문자발송 Then
                img1.Save("mms" & util.STRZERO(config.Page, 3) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)

            End If
            g1.Dispose()
            img1.Dispose()

        End If

        nRowPageBreak = spLIST.GetOwnerPrintRowPageBreaks(e.Graphics, p목록, iLSIFTECOUNT, True)

        ' On the last page the remaining pages become the final sheet's PDF, and all counters
        ' reset so the next job starts at sheet 0.
        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
            If al이메일첨부Temp.Count > 0 And isPDF작성only Then

                util.PDF만들기(spLIST.Sheets(iLSIFTECOUNT).SheetName, False, util.alTOarr(al이메일첨부Temp), spLIST.Sheets(iLSIFTECOUNT).SheetName)
                al이메일첨부Temp = New ArrayList
            End If

            config.Page = 0
            iLSIFTEPAGE = 0
            iLSIFTECOUNT = 0
            e.HasMorePages = False

        Else
            e.HasMorePages = True
        End If

    End Sub
    '------------------------------------------------------------------
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' The base call raises the PrintPage event first; then the document flags send the
        ' page to a dedicated routine, and only the general layout continues past the
        ' dispatch.
        MyBase.OnPrintPage(e)

        '----------------------------
        '출력모드 결정
        '----------------------------
        If is견적서 AndAlso Not is계산서 Then
            Call PR견적서(e)
            Exit Sub

        ElseIf is계산서 Then
            Call PR계산서(e)
            Exit Sub

        ElseIf is일반멀티쉬트 Then
            Call PR일반멀티쉬트(e)
            Exit Sub

        End If

        ' General layout: prints sheet 0 page by page, with config.Page as the sheet page
        ' number.
        If Not is헤더 Then
            spLIST.Sheets(0).PrintInfo.ShowColumnHeaders = False
        End If

        Dim nSUbTitleX() As Integer
        Dim str폴더 As String
        Dim iTOPY, i As Integer
        Dim str윈폼 As String = util.cfgRead("인쇄기본", "", "").Trim
        iTOPY = e.PageBounds.Y + nTitleH + nOutMargV

        ReDim nSUbTitleX(SubTitle.Length)

        config.Page = config.Page + 1
        str폴더 = util.F인쇄시각(0)

        Dim nH목록 As Integer
        Dim nAry, nTitleX As Decimal
        Dim nW목록, nLeft, nY목록 As Integer
        Dim nX_결재란 As Decimal
        Dim p목록, p결재란 As Rectangle
        Dim str좌표() As String

        '--- 타이틀 --------
        If autoCenter And e.PageBounds.Width > nColSHRINK Then
            '용지 사이즈에서 컬럼 사이즈 뺀 절반
            nLeft = (e.PageBounds.Width - nColSHRINK) / 2
            ' Here cfgPR_CENTER moves the list, title and subtitles together, but only while
            ' the moved list left stays positive.
            nTitleX = (e.PageBounds.Width - util.prtLEN(Title) * 10.3) / 2
            Dim is중앙이동 As Boolean = nLeft + config.cfgPR_CENTER > 0
            If is중앙이동 Then
                nLeft = nLeft + config.cfgPR_CENTER
                nTitleX = nTitleX + config.cfgPR_CENTER
            End If
            For i = 0 To SubTitle.Length - 1
                If i = 0 OrElse is소제목공통폰트적용 Then
                    nSUbTitleX(i) = (e.PageBounds.Width - util.prtLEN(SubTitle(i)) * divRay2) / 2
                ElseIf util.prtLEN(SubTitle(i)) > 70 Then
                    nSUbTitleX(i) = (e.PageBounds.Width - util.prtLEN(SubTitle(i)) * divRay4) / 2
                Else
                    nSUbTitleX(i) = (e.PageBounds.Width - util.prtLEN(SubTitle(i)) * divRay3) / 2

                End If
                If is중앙이동 Then
                    nSUbTitleX(i) = nSUbTitleX(i) + config.cfgPR_CENTER
                End If
            Next

            ' Print time and approval box positions are taken before the landscape shift and
            ' then moved with everything else.
            nAry = nLeft + nColSHRINK - nCharH * util.LEN(str폴더)
            '결재란 시작 위치 용지사이즈에서 컬럼사이즈 뺀 절반 + 컬럼 사이즈 - 결재란사이즈
            nX_결재란 = nLeft + nColSHRINK - nCharH * nUseW_결재란
            If isLandScape And nLeft > nCharH * 3 Then
                nLeft = nLeft - nCharH * 3
                nTitleX = nTitleX - nCharH * 3
                For i = 0 To SubTitle.Length - 1
                    nSUbTitleX(i) = nSUbTitleX(i) - nCharH * 3
                Next
                nAry = nAry - nCharH * 3
                nX_결재란 = nX_결재란 - nCharH * 3
            End If
        Else

            ' Same clamp as the other layouts; it also changes the width used for later pages.
            If nColSHRINK > e.PageBounds.Width Then
                nColSHRINK = e.PageBounds.Width - nCharH * 3
            End If
            nLeft = e.PageBounds.X + nHeadW + nOutMargH

            nTitleX = nLeft + (nColSHRINK - util.prtLEN(Title) * 10.3) / 2
            For i = 0 To SubTitle.Length - 1
                If i = 0 OrElse is소제목공통폰트적용 Then
                    nSUbTitleX(i) = nLeft + (nColSHRINK - util.prtLEN(SubTitle(i)) * divRay2) / 2
                ElseIf util.prtLEN(SubTitle(i)) > 70 Then
                    nSUbTitleX(i) = nLeft + (nColSHRINK - util.prtLEN(SubTitle(i)) * divRay4) / 2
                Else
                    nSUbTitleX(i) = nLeft + (nColSHRINK - util.prtLEN(SubTitle(i)) * divRay3) / 2

                End If
            Next

            nAry = nLeft + nColSHRINK - nCharH * util.LEN(str폴더)
            nX_결재란 = nLeft + nColSHRINK - nCharH * nUseW_결재란

        End If
        nY목록 = iTOPY + nCharV * 5
        nW목록 = e.PageBounds.Width - nLeft
        nH목록 = e.PageBounds.Height - nY목록 - nDestH - nOutMargB
        p목록 = New Rectangle(nLeft, nY목록, nW목록, nH목록)
        ' The approval box is placed from iTOPY, as in the multi-sheet layout.
        p결재란 = New Rectangle(nX_결재란, iTOPY - nCharV * nPOW, nCharH * 40, nCharV * 7.15)

        ' The page count is measured again on each call from the current rectangle; zero pages
        ' ends the job at once without drawing.
        config.TotalPage = spLIST.GetOwnerPrintPageCount(e.Graphics, p목록, 0)
        If config.TotalPage = 0 Then
            config.Page = 0
            e.HasMorePages = False
            Exit Sub
        End If

        str폴더 = util.F인쇄시각(config.TotalPage)
        If config.Page >= config.PageStart And config.Page <= config.PageEnd Then

            'create an image, the same size as your PageBounds rectangle
            Dim w2 As Integer = e.PageBounds.Width
            Dim h2 As Integer = e.PageBounds.Height
            If w2 = 0 Then
                w2 = e.PageSettings.PrintableArea.Width
                h2 = e.PageSettings.PrintableArea.Height
            End If
            Dim img As New Bitmap(w2, h2)

            'create a graphics context for that image
            Dim g2 As Graphics = Graphics.FromImage(img)
            'fill it with the background color of your choice (white)
            g2.FillRectangle(Brushes.White, New Rectangle(0, 0, w2, h2))

            e.Graphics.DrawString(Title, fntTitle, Brushes.Black, nTitleX, CSng(iTOPY))
            g2.DrawString(Title, fntTitle, Brushes.Black, nTitleX, CSng(iTOPY))

            For i = 0 To SubTitle.Length - 1
                If i = 0 OrElse is소제목공통폰트적용 Then
                    e.Graphics.DrawString(SubTitle(i), fntSubTitle, Brushes.Black, nSUbTitleX(i), CSng(iTOPY + nCharV * (i + 1.7)))
                    g2.DrawString(SubTitle(i), fntSubTitle, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * (i + 1.7))
                ElseIf util.prtLEN(SubTitle(i)) > 70 Then
                    e.Graphics.DrawString(SubTitle(i), fntSAngjaX, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * 0.2 + nCharV * (i + divRay1))
                    g2.DrawString(SubTitle(i), fntSAngjaX, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * 0.2 + nCharV * (i + divRay1))
                Else
                    e.Graphics.DrawString(SubTitle(i), fntClass, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * 0.2 + nCharV * (i + 1.7))
                    g2.DrawString(SubTitle(i), fntClass, Brushes.Black, nSUbTitleX(i), iTOPY + nCharV * 0.2 + nCharV * (i + 1.7))
                End If
            Next
            ' The printer caption uses spLIST.Font while the bitmap uses fntSAngja; the print
            ' time is drawn only when is인쇄일시표시 is set.
            e.Graphics.DrawString(str쇠제목, spLIST.Font, Brushes.Black, CSng(nLeft), nY목록 - nCharV * 1)
            g2.DrawString(str쇠제목, fntSAngja, Brushes.Black, CSng(nLeft), nY목록 - nCharV * 1)

            If is인쇄일시표시 Then
                e.Graphics.DrawString(str폴더, fntSAngja, Brushes.Black, nAry, nY목록 - nCharV * 1)
                g2.DrawString(str폴더, fntSAngja, Brushes.Black, nAry, nY목록 - nCharV * 1)
            End If

            ' Draws page config.Page of sheet 0.
            spLIST.OwnerPrintDraw(e.Graphics, p목록, 0, config.Page)
            spLIST.OwnerPrintDraw(g2, p목록, 0, config.Page)

            If is결재란인쇄 Then
                spDEST.OwnerPrintDraw(e.Graphics, p결재란, 0, 1)
                spDEST.OwnerPrintDraw(g2, p결재란, 0, 1)
            End If

            If MainUt.F특수업종(5) Then
                If str윈폼 <> "" Then
                    Try
                        Dim x, y, w1, h1 As Integer
                        Dim p그림 As Rectangle

                        str좌표 = util.drSPLIT(str윈폼, ",", 5, 1000)
                        x = util.drVAL(str좌표(0), True)
                        y = util.drVAL(str좌표(1), True)
                        w1 = util.drVAL(str좌표(2), True)
                        h1 = util.drVAL(str좌표(3), True)
                        p그림 = New Rectangle(x, y, w1, h1)

                        If File.Exists(config.XDIR & str좌표(4).Trim) Then
                            Using img2 As Image = Image.FromFile(config.XDIR & str좌표(4).Trim)
                                e.Graphics.DrawImage(img2, p그림)
                                g2.DrawImage(img2, p그림)
                            End Using

                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If

            ' Same saving rules as the other layouts; the bitmap is disposed right after.
            If is이메일 And (MainUt.VIP유료(False) Or config.Page <= 1) Then
                img.Save("도식화" & util.STRZERO(config.Page, 3) & ".png", System.Drawing.Imaging.ImageFormat.Png)
            ElseIf is문자발송 Then
                img.Save("mms" & util.STRZERO(config.Page, 3) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
            img.Dispose()

        End If

        ' Ends at the measured last page or at PageEnd and resets config.Page for the next
        ' job.
        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
            config.Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

    End Sub
End Class
