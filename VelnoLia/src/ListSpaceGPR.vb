Imports FarPoint.Win.Spread
Imports FarPoint.Win

''' <summary>
''' Prints one statement per page as a PrintDocument. The caller sets the public fields before
''' printing: the source sheet FpS, the two layout grids, f, the flags and the supplier text.
''' OnBeginPrint measures the grids and reads font settings once per job. Each OnPrintPage then
''' advances the shared config.Page counter, refills both grids from one FpS row, and draws an upper
''' copy and, depending on the seal settings, a lower copy stacked below it.
''' </summary>
Friend Class ListSpaceGPR
    Inherits System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' When True, OnPrintPage skips Do거래표내용입력, so the grids print with whatever they already hold.
    ''' </summary>
    Public is테스트 As Boolean
    ''' <summary>
    ''' When True, Do거래표내용입력 returns right after the supplier block is filled, provided cfgFGONGGUB
    ''' is 0 or 1. Customer and item cells then stay cleared, but s거래번호 is already set, so the
    ''' number barcode still prints.
    ''' </summary>
    Public is공거래표인쇄 As Boolean
    ''' <summary>
    ''' Chooses the footer row's text: False gives the fixed recycled-paper notice, and True gives
    ''' the record's 프린터확장1 column.
    ''' </summary>
    Public is정품용지 As Boolean
    ''' <summary>
    ''' Do거래표내용입력 overwrites this whenever 라인48 is False and cfgPRINT_PR is not 3, so a value set by
    ''' the caller lasts only until the first page is filled.
    ''' </summary>
    Public p거래표광고문구 As String

    ''' <summary>
    ''' Added to the page's top bound, together with n상단여백, to give the top of the upper copy.
    ''' </summary>
    Public nOutMargV As Double '//상단여백
    Public nOutMargH As Double '//좌측여백
    Public nOutMargB As Double '//하단여백
    ''' <summary>
    ''' OnBeginPrint recomputes both units from the paper and barcode font, so values set before
    ''' printing are replaced.
    ''' </summary>
    Public nCharH As Decimal '//10.8
    Public nCharV As Decimal '//8.5


    ''' <summary>
    ''' When True, the second footer row (nLine + 2) is left as cleared.
    ''' </summary>
    Public 라인48 As Boolean
    ''' <summary>
    ''' Source sheet, one row per statement. The page number minus one selects the row, and columns
    ''' are located through f.pos by field name.
    ''' </summary>
    Public FpS As SheetView

    ''' <summary>
    ''' Supplier and customer layout grid. Its cells are cleared and refilled on every printed page,
    ''' and it is drawn with OwnerPrintDraw.
    ''' </summary>
    Public Fp거래_상호 As FpSpread
    ''' <summary>
    ''' Item layout grid. Row 0 is the header, rows 1 to nLine hold items, and rows nLine + 1 and
    ''' nLine + 2 hold totals and footer text.
    ''' </summary>
    Public Fp거래_품목 As FpSpread

    Public al거래_상호 As ArrayList
    Public al거래_품목 As ArrayList
    Public f As fp유틸

    ''' <summary>
    ''' Supplier key passed to VatUtil.sv공급자대체 when the record has no branch number (e1 is 0).
    ''' </summary>
    Public p지점이동공급자 As String

    ''' <summary>
    ''' Drawn into the square rc공급자 (and rc공급자S for the lower copy) when is확인인쇄 is True.
    ''' </summary>
    Public pb확인 As Image
    Public is확인인쇄 As Boolean
    Public is미리보기 As Boolean

    Public is공급자란인쇄 As Boolean
    Public is도장인쇄 As Boolean

    ''' <summary>
    ''' Text removed from the customer name cell through util.STRT. An empty value skips that step.
    ''' </summary>
    Public p대표비고1_삭제용 As String
    Private nCharH기본 As Decimal '//10.8
    Private nCharV기본 As Decimal '//8.5
    ''' <summary>
    ''' Font for the document number under its barcode; OnBeginPrint also derives nCharH from its
    ''' size.
    ''' </summary>
    Private fnt바코드 As Font
    Private fnt보조 As Font
    Private br글자 As SolidBrush
    ''' <summary>
    ''' Index 0 holds the measure of the supplier grid and index 1 that of the item grid.
    ''' </summary>
    Private n시트폭() As Integer
    Private n시트높이() As Integer
    Private n상단여백 As Integer
    Private n여백2 As Integer
    Private n여백3 As Integer
    ''' <summary>
    ''' Seal X for both copies, set each page from n도장기준X plus the page's left edge and the config
    ''' offset.
    ''' </summary>
    Private n도장X As Integer
    Private n도장기준X As Integer
    Private n도장기준Y As Integer
    Private n인쇄Y As Integer
    ''' <summary>
    ''' PaperSize values are in hundredths of an inch.
    ''' </summary>
    Private n용지높이 As Integer
    Private n용지폭 As Integer
    ''' <summary>
    ''' Passed to MainUt.F도장읽기 while filling each record. It is drawn only when it is not Nothing.
    ''' </summary>
    Private img도장 As Image
    Private img로고 As Image
    ''' <summary>
    ''' Comma-separated spec read as X, Y, width, height and file name relative to config.XDIR.
    ''' </summary>
    Private s특수로고 As String
    ''' <summary>
    ''' Document number built per record and printed as a CODE128 barcode on both copies.
    ''' </summary>
    Private s거래번호 As String
    ''' <summary>
    ''' Concatenated extended-item header text. Whenever it is non-empty it is drawn over the item
    ''' grid, and the first footer row is switched to F확장품목문자.
    ''' </summary>
    Private s확장헤더 As String
    Private n확장X As Integer
    Private n확장Y As Integer
    ''' <summary>
    ''' Length threshold above which an item's 매출구분 text switches to the smaller item font. Zero
    ''' turns the switch off.
    ''' </summary>
    Private n품목글자수 As Integer
    Private s품목폰트 As String
    Private fnt계약명 As Font
    Private n계약명X As Integer
    Private n계약명Y As Integer
    Private fnt품목 As Font
    Private fnt품목작게 As Font
    ''' <summary>
    ''' One entry per item row, in row order and including blanks, so Do품목바코드인쇄 can step down the
    ''' rows in step with it. It is reset by Do시트지우기.
    ''' </summary>
    Private al품목바코드 As ArrayList

    ''' <summary>
    ''' Runs once per print job, before any page. It fixes the measuring units and the grid sizes
    ''' that OnPrintPage uses to place both copies and the seals.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(ev)
        Me.n용지높이 = MyBase.DefaultPageSettings.PaperSize.Height
        Me.n용지폭 = MyBase.DefaultPageSettings.PaperSize.Width

        ' The vertical unit is one hundredth of the paper height, e.g. A4 at 1169 hundredths of an
        ' inch gives 11.69. The barcode, seal and contract-name offsets are all multiples of it.
        nCharV = n용지높이 / 100
        ' The horizontal unit is 0.74 times the barcode font size, e.g. a size of 10 gives 7.4.
        nCharH = fnt바코드.Size * 0.74

        ' The sums below add onto these arrays, so they are zeroed first for the case where the
        ' same document is printed again.
        util.arrIntFILL(Me.n시트폭, 0)
        util.arrIntFILL(Me.n시트높이, 0)
        Dim i As Integer
        For i = 0 To Fp거래_상호.Sheets(0).ColumnCount - 1
            Me.n시트폭(0) += Fp거래_상호.Sheets(0).Columns(i).Width
        Next
        For i = 0 To Fp거래_품목.Sheets(0).ColumnCount - 1
            Me.n시트폭(1) += Fp거래_품목.Sheets(0).Columns(i).Width
        Next

        ' Each row counts its height plus one. For example, three rows of 20 give 63. These
        ' heights size the draw rectangles and decide where the lower copy starts.
        For i = 0 To Fp거래_상호.Sheets(0).RowCount - 1
            Me.n시트높이(0) += Fp거래_상호.Sheets(0).Rows(i).Height + 1
        Next
        For i = 0 To Fp거래_품목.Sheets(0).RowCount - 1
            Me.n시트높이(1) += Fp거래_품목.Sheets(0).Rows(i).Height + 1
        Next

        ' The seal's reference X is the span of columns 0 through 7, each width plus one, so the
        ' supplier grid must have at least eight columns.
        Me.n도장기준X = 0
        For i = 0 To 7
            Me.n도장기준X += Fp거래_상호.Sheets(0).Columns(i).Width + 1
        Next

        ' The seal's reference Y is the span of rows 0 through 3, each height plus one, so the
        ' supplier grid needs at least four rows.
        Me.n도장기준Y = 0
        For i = 0 To 3
            Me.n도장기준Y += Fp거래_상호.Sheets(0).Rows(i).Height + 1
        Next


        ' Headers already beginning with 확 are passed through util.STRT against "확:", and others
        ' get "확:" prepended. All parts are concatenated with no separator.
        If util.cfg숫자(config.cfg가_나_품목란확장_여부, "확장형", "") = 1 And config.x품목란확장_헤더.Count > 0 Then
            Me.s확장헤더 = ""
            For i = 0 To config.x품목란확장_헤더.Count - 1
                If util.drLEFT(config.x품목란확장_헤더(i)(0), 1) = "확" Then
                    Me.s확장헤더 += util.STRT(config.x품목란확장_헤더(i)(0), "확:", "")
                Else
                    Me.s확장헤더 &= "확" + ":" + config.x품목란확장_헤더(i)(0)
                End If
            Next
        End If
        ' Item fonts are built once per job from the configured face. The first argument is a size
        ' code passed unchanged to F폰트객체생성.
        Me.s품목폰트 = util.cfgRead("거래표품목", "", "")
        Me.fnt계약명 = util.F폰트객체생성(31, s품목폰트)
        Me.n품목글자수 = Convert.ToInt32(util.cfg숫자(config.cfg거래표_LNG, config.cfg거래표_LNG_PRTYN, ""))
        Me.fnt품목 = util.F폰트객체생성(24, s품목폰트)
        Me.fnt품목작게 = util.F폰트객체생성(32, s품목폰트)
    End Sub

    ''' <summary>
    ''' Called once per physical page. It advances the shared page counter, fills the grids for
    ''' in-range pages, draws both copies, and decides whether another page follows.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Dim nMARGIN_V As Integer = e.PageBounds.Y + Me.n상단여백 + Me.nOutMargV '//위

        Dim nW_I As Integer, nH As Integer, nW_U As Integer, nLEFT As Integer, nTOP As Integer
        Dim n도장Y As Integer, n도장Y2 As Integer
        Dim ra거래_상호 As Rectangle, ra거래_품목 As Rectangle, ra거래_상호S As Rectangle, ra거래_품목S As Rectangle
        Dim rc공급자 As Rectangle, rc공급자S As Rectangle

        Dim sP대표비고1 As String = util.cfgRead("대표비고1", "", "").Trim

        ' config.Page is shared and incremented before any check, so the first call sees 1. The
        ' FpS row used is Page − 1.
        config.Page = config.Page + 1

        ' The left edge is two horizontal units in from the page, plus the configured offset.
        nLEFT = Convert.ToInt32(e.PageBounds.X + Me.nCharH * 2 + config.cfgGPR_LEFT)
        nTOP = Convert.ToInt32(nMARGIN_V + Me.nCharV * 0)

        nW_I = Me.n용지폭 '//공용폭
        ' nH is the top of the lower copy, three vertical units above where the upper copy ends.
        ' For example, nTOP 50 with grid heights 300 and 400 and nCharV 11.69 gives 750 − 35.07,
        ' which rounds to 715.
        nW_U = Me.n시트높이(0) + Me.n시트높이(1)
        nH = Convert.ToInt32(nTOP + nW_U - Me.nCharV * 3)

        ' The seals sit 35 left of and 7 above the reference corner, plus config offsets. Both
        ' copies share the X, and their Y differs by nH − nTOP.
        Me.n도장X = Me.n도장기준X + nLEFT - 35 + config.cfgFGLEFT
        n도장Y = nTOP + Me.n도장기준Y - 7 + config.cfgFGUPLN
        n도장Y2 = nH + Me.n도장기준Y - 7 + config.cfgFGUPLN

        ' Only the item grid height is quartered, by operator precedence. With heights 300 and 400
        ' the mark sits at nH + 300 + 100, a cfgFDOJBIG-sided square.
        rc공급자S = New Rectangle(nLEFT, CInt(nH + Me.n시트높이(0) + Me.n시트높이(1) / 4), config.cfgFDOJBIG, config.cfgFDOJBIG) '//도장인쇄 SPECIAL
        rc공급자 = New Rectangle(nLEFT, CInt(nTOP + Me.n시트높이(0) + Me.n시트높이(1) / 4), config.cfgFDOJBIG, config.cfgFDOJBIG)

        ' The supplier grid spans the full paper width at the copy's top, with the item grid
        ' directly beneath it. The lower-copy pair repeats this at nH.
        ra거래_상호 = New Rectangle(nLEFT, nTOP, nW_I, Me.n시트높이(0))
        ra거래_품목 = New Rectangle(nLEFT, nTOP + Me.n시트높이(0), nW_I, Me.n시트높이(1))

        ra거래_상호S = New Rectangle(nLEFT, nH, nW_I, Me.n시트높이(0))
        ra거래_품목S = New Rectangle(nLEFT, nH + Me.n시트높이(0), nW_I, Me.n시트높이(1))


        Dim Rc As Rectangle = New Rectangle(Me.n도장X, n도장Y, config.cfgFDOJBIG, config.cfgFDOJBIG)  '//도장인쇄 SPECIAL
        Dim Rc2 As Rectangle = New Rectangle(Me.n도장X, n도장Y2, config.cfgFDOJBIG, config.cfgFDOJBIG)  '//도장인쇄 SPECIAL

        Dim pt As Point = New System.Drawing.Point(Me.n도장X, n도장Y)  '//도장인쇄 SPECIAL
        Dim pt2 As Point = New System.Drawing.Point(Me.n도장X, n도장Y2)  '//도장인쇄 SPECIAL

        ' When there is nothing to print, the counter is reset and the job ends without drawing.
        If (config.TotalPage = 0) Then
            config.Page = 0
            e.HasMorePages = False
            Exit Sub
        End If

        ' Only pages from PageStart to PageEnd are filled and drawn. Earlier pages go through this
        ' call with nothing drawn and HasMorePages set to True.
        If (config.Page >= config.PageStart And config.Page <= config.PageEnd) Then
            Dim nPage As Integer = config.Page - 1
            If Not Me.is테스트 Then
                Me.Do거래표내용입력(nPage)
            End If

            ' The lower copy is enabled when the seal setting is 0. Otherwise it is enabled only
            ' when the special setting is 3, MainUt.VIP유료 returns True, and the special number is
            ' 2.
            Dim i_도장인쇄 As Boolean = False
            If util.cfg숫자(config.cfg거래표_도장, config.cfg거래표_도장_PRTYN, "") = 0 Then
                i_도장인쇄 = True
            ElseIf util.cfg숫자(config.cfg거래표_도장SPL, config.cfg거래표_도장SPL_PRTYN, "") = 3 Then
                If MainUt.VIP유료(False) Then
                    If util.cfg숫자(config.cfg거래표_도장SPL_NO, config.cfg거래표_도장SPL_NO_PRTYN, "") = 2 Then i_도장인쇄 = True
                End If
            End If

            ' The whole lower copy (seal, mark, grids, item barcodes and header) is drawn only
            ' when enabled and the seal position setting is 0.
            If (i_도장인쇄 And util.cfg숫자(config.cfg거래표_도장위치, config.cfg거래표_도장위치_PRTYN, "") = 0) Then
                If (Not Me.img도장 Is Nothing) Then
                    Dim n_도장 As Integer = util.cfg숫자(config.cfg거래표_도장인쇄, config.cfg거래표_도장인쇄_PRTYN, "")
                    ' Setting values 0 and 2 both draw the seal image. Other values leave it off.
                    If (n_도장 = 0 Or n_도장 = 2) Then e.Graphics.DrawImage(Me.img도장, Rc2)
                End If

                If (Me.is확인인쇄) Then e.Graphics.DrawImage(Me.pb확인, rc공급자S)

                ' The seal and mark are drawn first, so the grid painting lands on top of them
                ' where they overlap.
                Me.Fp거래_상호.OwnerPrintDraw(e.Graphics, ra거래_상호S, 0, 1)
                Me.Fp거래_품목.OwnerPrintDraw(e.Graphics, ra거래_품목S, 0, 1)
                Me.Do품목바코드인쇄(ra거래_품목S, e)

                If Me.s확장헤더.Length > 0 Then
                    ' The header is placed after column 0's width plus one. Its Y is the grid top
                    ' plus row 0's height minus row 1's height, e.g. 30 − 20 puts it 10 below the
                    ' grid top.
                    Me.n확장X = CInt(ra거래_품목S.X + (Me.Fp거래_품목.Sheets(0).Columns(0).Width + 1))
                    Me.n확장Y = CInt(ra거래_품목S.Y + Me.Fp거래_품목.Sheets(0).Rows(0).Height - Me.Fp거래_품목.Sheets(0).Rows(1).Height + 0)
                    e.Graphics.DrawString(Me.s확장헤더, Me.Fp거래_품목.Sheets(0).Columns(1).Font, Brushes.Black, Me.n확장X, Me.n확장Y)
                End If
            End If


            ' The upper copy's seal depends only on the image and the seal-print setting, not on
            ' the enable decision above.
            If (Not Me.img도장 Is Nothing) Then
                Dim n_도장 As Integer = util.cfg숫자(config.cfg거래표_도장인쇄, config.cfg거래표_도장인쇄_PRTYN, "")
                If (n_도장 = 0 Or n_도장 = 2) Then e.Graphics.DrawImage(Me.img도장, Rc)
            End If

            If (Me.is확인인쇄) Then e.Graphics.DrawImage(Me.pb확인, rc공급자)


            ' Logo coordinates are absolute on the page, not offset by nLEFT or nTOP. A missing
            ' file is skipped, and any parse or load exception is swallowed so the page still
            ' prints.
            If MainUt.F특수업종(5) AndAlso Me.s특수로고 <> "" Then
                Try
                    Dim s거래표_특수 As String() = util.drSPLIT(Me.s특수로고, ",", 5, 1000)

                    Dim n_H As Integer = util.drVAL(s거래표_특수(0), 1)
                    Dim n_V As Integer = util.drVAL(s거래표_특수(1), 1)
                    Dim n_W As Integer = util.drVAL(s거래표_특수(2), 1)
                    Dim n_H2 As Integer = util.drVAL(s거래표_특수(3), 1)

                    Dim rect As New Rectangle(n_H, n_V, n_W, n_H2)
                    If System.IO.File.Exists(config.XDIR + s거래표_특수(4).Trim) Then
                        Dim i특수로고 As Image = Image.FromFile(config.XDIR + s거래표_특수(4).Trim)
                        e.Graphics.DrawImage(i특수로고, rect)
                    End If
                Catch err As Exception
                End Try
            End If

            ' The upper copy is always drawn for in-range pages, after its seal, mark and logo.
            Me.Fp거래_상호.OwnerPrintDraw(e.Graphics, ra거래_상호, 0, 1)

            Me.Fp거래_품목.OwnerPrintDraw(e.Graphics, ra거래_품목, 0, 1)
            Me.Do품목바코드인쇄(ra거래_품목, e)

            If Me.s확장헤더.Length > 0 Then
                Me.n확장X = CInt(ra거래_품목.X + (Me.Fp거래_품목.Sheets(0).Columns(0).Width + 1))
                Me.n확장Y = CInt(ra거래_품목.Y + Me.Fp거래_품목.Sheets(0).Rows(0).Height - Me.Fp거래_품목.Sheets(0).Rows(1).Height + 0)
                e.Graphics.DrawString(Me.s확장헤더, Me.Fp거래_품목.Sheets(0).Columns(1).Font, Brushes.Black, Me.n확장X, Me.n확장Y)
            End If

            '>>여기서 열심히 바코드 인쇄
            If (Me.s거래번호 <> "" AndAlso util.cfg숫자(config.cfg거래표_거래번호바코드2D, config.cfg거래표_거래번호바코드2D_PRTYN, "") >= 1) Then
                ' The bars sit four vertical units above the bottom of supplier row 0. For
                ' example, a row of 40 with a unit of 11.69 gives −6.76, stored as −7. The value
                ' is zeroed only if it would lift the bars above the page top.
                Dim nBARCODE숫자_VSIZE As Integer = Me.Fp거래_상호.Sheets(0).Rows(0).Height - Convert.ToSingle(Me.nCharV * 4)
                ' The offset between the two copies. Adding it places the lower-copy barcode at
                ' the same relative spot.
                Dim nRC_H As Integer = nH - nTOP
                If (nTOP + nBARCODE숫자_VSIZE) < 0 Then
                    nBARCODE숫자_VSIZE = 0
                End If
                ' The default bar width is columns 3 and 4 together.
                Dim nW2 As Integer = Me.Fp거래_상호.Sheets(0).Columns(3).Width + Me.Fp거래_상호.Sheets(0).Columns(4).Width
                Dim 바코드높이 As Integer = CInt(Me.nCharV * 1.9)
                Dim nL As Integer = Convert.ToInt32(nLEFT + Me.nCharH * 2)
                Dim nT_BARCODE As Integer = Convert.ToInt32(nTOP + nBARCODE숫자_VSIZE + Me.nCharV * 1)

                ' Position setting 2 enlarges width and height by 1.3 (e.g. 200 becomes 260),
                ' moves the barcode 67 units right, and raises it by one unit.
                If util.cfg숫자(config.cfg거래표_거래번호바코드2D_POS, config.cfg거래표_거래번호바코드2D_POS_PRTYN, "") = 2 Then
                    nW2 = CInt(nW2 * 1.3)
                    바코드높이 = CInt(바코드높이 * 1.3)
                    nL = Convert.ToInt32(nLEFT + Me.nCharH * 67)
                    nT_BARCODE = nTOP + nBARCODE숫자_VSIZE
                End If

                Dim nX_BARCODE As Integer = Convert.ToInt32(nL + Me.nCharH * 2)
                ' The number text goes half a unit below the bars and two units right of their
                ' left edge.
                Dim nT_TXT As Integer = CInt(nT_BARCODE + 바코드높이 + Me.nCharV * 0.5)
                ' The lower-copy barcode and text are drawn whether or not the lower copy's grids
                ' were.
                BarCodeFunctions.Print128(Me.s거래번호, e.Graphics, nL, nT_BARCODE + nRC_H, nW2, 바코드높이, False, Nothing, "CODE128", "Alpha_Numeric")
                e.Graphics.DrawString(Me.s거래번호, Me.fnt바코드, Brushes.Black, nX_BARCODE, nT_TXT + nRC_H)

                BarCodeFunctions.Print128(Me.s거래번호, e.Graphics, nL, nT_BARCODE, nW2, 바코드높이, False, Nothing, "CODE128", "Alpha_Numeric")
                e.Graphics.DrawString(Me.s거래번호, Me.fnt바코드, Brushes.Black, nX_BARCODE, nT_TXT)
            End If

            ' The contract name is read from config and drawn 18 units in on the upper copy and 20
            ' units in on the lower copy, both 2.5 units down.
            If util.cfg숫자(config.cfg거래표_계약명, config.cfg거래표_계약명_PRTYN, "") = 1 Then
                If util.cfgRead("계약명", "", "") <> "" Then
                    Me.n계약명X = Convert.ToInt32(ra거래_상호.X + Me.nCharH * 18) '//135.6
                    Me.n계약명Y = CInt(ra거래_상호.Y + Me.nCharV * 2.5) '//69.5
                    e.Graphics.DrawString(util.cfgRead("계약명", "", ""), Me.fnt계약명, Brushes.Black, Me.n계약명X, Me.n계약명Y)
                    Me.n계약명X = Convert.ToInt32(ra거래_상호S.X + nCharH * 20)
                    Me.n계약명Y = CInt(ra거래_상호S.Y + nCharV * 2.5)
                    e.Graphics.DrawString(util.cfgRead("계약명", "", ""), Me.fnt계약명, Brushes.Black, Me.n계약명X, Me.n계약명Y)
                End If
            End If
        End If

        ' Printing stops at TotalPage or PageEnd, whichever comes first. The counter is reset to 0
        ' so the next job starts again at page 1.
        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
            config.Page = 0
            e.HasMorePages = False
            Exit Sub
        End If
        e.HasMorePages = True
    End Sub

    ''' <summary>
    ''' Clears cell data in both grids with the data-only flag set, so spans, fonts, alignment and
    ''' colours set for earlier records remain unless overwritten. It also starts a new item-barcode
    ''' list.
    ''' </summary>
    Private Sub Do시트지우기()
        Dim shv As SheetView
        shv = Me.Fp거래_상호.Sheets(0)

        shv.ClearRange(0, 0, shv.RowCount, shv.ColumnCount, True)
        shv = Nothing

        shv = Me.Fp거래_품목.Sheets(0)

        shv.ClearRange(0, 0, shv.RowCount, shv.ColumnCount, True)
        shv = Nothing

        Me.al품목바코드 = New ArrayList
    End Sub

    ''' <summary>
    ''' Fills both grids from FpS row nX in this order: supplier block, customer block, item rows,
    ''' reserved bottom rows, then the footer rows. Later steps test cell text written by earlier
    ''' ones.
    ''' </summary>
    Private Sub Do거래표내용입력(ByVal nX As Integer)
        Dim i As Integer, nLine As Integer, stemp As String
        Dim nPrtCnt As Integer
        Dim nVAL As Decimal

        Dim e1 As Integer = 0

        '//쉬트 클리어
        Me.Do시트지우기()

        With Me.Fp거래_상호.Sheets(0)
            Dim n거래번호_월 As Integer = util.drVAL(Me.FpS.Cells(nX, f.pos("거래번호_월", True, True)).Text, True)
            Dim n거래번호_번 As Integer = util.drVAL(Me.FpS.Cells(nX, f.pos("거래번호_번", True, True)).Text, True)
            ' The number joins the 거래번호 text, after util.STRT with "-" and util.SUBS from position
            ' 3, with a "-" and the 월 value passed to util.STRZERO with width 5.
            Me.s거래번호 = util.SUBS(util.STRT(Me.FpS.Cells(nX, f.pos("거래번호", True, True)).Text, "-", ""), 3, 10000000) + "-" + util.STRZERO(n거래번호_월, 5)

            .Cells(1, 1).Text = Me.FpS.Cells(nX, f.pos("거래처_상호", True, True)).Text
            If (Me.p대표비고1_삭제용 <> "") Then
                .Cells(1, 1).Text = util.STRT(.Cells(1, 1).Text, Me.p대표비고1_삭제용, "")
            End If

            ' A branch record is looked up only for a positive 번 value, with svRCOMP set and
            ' MainUt.VIP유료 returning True. Otherwise e1 stays 0 and the default supplier is used.
            If (n거래번호_번 > 0) And config.svRCOMP > 0 And MainUt.VIP유료(False) Then
                e1 = DBUtil.GuraeRead("거래처_지점", n거래번호_번, False, False)
            End If

            If (e1 > 0) Then
                ' Both branches fill the same supplier cells. When cfgFGONGGUB is neither 0 nor 1,
                ' the supplier cells stay cleared and img도장 keeps its previous value.
                If (config.cfgFGONGGUB = 0 Or config.cfgFGONGGUB = 1) Then
                    ' A non-zero replacement setting leaves the supplier name cell empty.
                    If (util.cfg숫자(config.cfg거래표_공급자대체, config.cfg거래표_공급자대체_PRTYN, "") = 0) Then
                        .Cells(2, 3).Text = VatUtil.sv공급자대체("사업자상호", "", "", False, e1)
                    End If

                    MainUt.F도장읽기(Me.img도장, VatUtil.sv공급자대체("도장로고", "", "", False, e1))

                    .Cells(4, 3).Text = VatUtil.sv공급자대체("대표자", "", "", False, e1)
                    .Cells(4, 7).Text = VatUtil.sv공급자대체("사업자등록번호", "", "", False, e1)
                    .Cells(6, 3).Text = VatUtil.sv공급자대체("업태", "", "", False, e1)
                    .Cells(7, 3).Text = VatUtil.sv공급자대체("사업장주소", "", "", False, e1)
                    .Cells(7, 6).Text = VatUtil.sv공급자대체("전화번호", "", "", False, e1)

                    If (Me.is공거래표인쇄) Then Exit Sub
                End If
            Else
                If (config.cfgFGONGGUB = 0 Or config.cfgFGONGGUB = 1) Then
                    If (util.cfg숫자(config.cfg거래표_공급자대체, config.cfg거래표_공급자대체_PRTYN, "") = 0) Then
                        .Cells(2, 3).Text = VatUtil.sv공급자대체("사업자상호", Me.p지점이동공급자, "", False, 0)
                    End If

                    MainUt.F도장읽기(Me.img도장, VatUtil.sv공급자대체("도장로고", Me.p지점이동공급자, "", False, 0))

                    .Cells(4, 3).Text = VatUtil.sv공급자대체("대표자", Me.p지점이동공급자, "", False, 0)
                    .Cells(4, 7).Text = VatUtil.sv공급자대체("사업자등록번호", Me.p지점이동공급자, "", False, 0)
                    .Cells(6, 3).Text = VatUtil.sv공급자대체("업태", Me.p지점이동공급자, "", False, 0)

                    .Cells(7, 3).Text = VatUtil.sv공급자대체("사업장주소", Me.p지점이동공급자, "", False, 0)
                    .Cells(7, 6).Text = VatUtil.sv공급자대체("전화번호", Me.p지점이동공급자, "", False, 0)

                    If (Me.is공거래표인쇄) Then Exit Sub
                End If
            End If


            ' The customer block fills columns 10 through 14 with trailing spaces trimmed.
            .Cells(2, 10).Text = Me.FpS.Cells(nX, f.pos("사업자상호", True, True)).Text.TrimEnd
            .Cells(4, 10).Text = Me.FpS.Cells(nX, f.pos("대표자", True, True)).Text.TrimEnd

            ' Setting 1 widens the representative cell over five columns and omits the
            ' registration number.
            If config.svGUMSOSU = 1 Then
                .Cells(4, 10).ColumnSpan = 5
            Else
                .Cells(4, 14).Text = Me.FpS.Cells(nX, f.pos("사업자등록번호", True, True)).Text.TrimEnd
            End If

            .Cells(6, 10).Text = Me.FpS.Cells(nX, f.pos("업태", True, True)).Text.TrimEnd
            .Cells(7, 10).Text = Me.FpS.Cells(nX, f.pos("사업장주소", True, True)).Text.TrimEnd
            .Cells(7, 13).Text = Me.FpS.Cells(nX, f.pos("전화_핸드폰", True, True)).Text.TrimEnd

            '//20080204
            If util.cfg숫자(config.cfg거래표_임대료표시, config.cfg거래표_임대료표시_PRTYN, "") = 3 AndAlso MainUt.VIP유료(False) Then
                If util.cfg숫자(config.cfg거래표_임대숨김, config.cfg거래표_임대숨김_PRTYN, "") = 2 Then
                    .Cells(4, 10).ColumnSpan = 5
                    .Cells(7, 10).ColumnSpan = 5
                    .Cells(7, 10).Text = Me.FpS.Cells(nX, f.pos("전화번호1", True, True)).Text.TrimEnd
                End If
            End If

            '//20080203
            If util.cfg숫자(config.cfg거래표_사업자, config.cfg거래표_사업자_PRTYN, "") = 47 Then
                .Cells(4, 10).ColumnSpan = 5
                .Cells(2, 10).Text = util.drSPLIT(Me.FpS.Cells(nX, f.pos("사업자상호", True, True)).Text, " ", 2, 1000)(0)
                .Cells(4, 10).Text = util.drSPLIT(Me.FpS.Cells(nX, f.pos("대표자", True, True)).Text, " ", 2, 1000)(1)
                .Cells(6, 10).Text = Me.FpS.Cells(nX, f.pos("업태", True, True)).Text.TrimEnd
                .Cells(7, 10).Text = ""
                .Cells(7, 13).Text = ""
            End If

            If (config.cfgFPJAN = 1) Then
                .Cells(2, 16).Text = Me.FpS.Cells(nX, f.pos("고객분류", True, True)).Text
                .Cells(5, 16).Text = Me.FpS.Cells(nX, f.pos("운송", True, True)).Text

                .Cells(3, 16).Text = Me.FpS.Cells(nX, f.pos("계약번호", True, True)).Text
                .Cells(4, 16).Text = Me.FpS.Cells(nX, f.pos("영수증번호", True, True)).Text
            End If

            If config.cfgFWORK <> 38 Then
                ' Unit text cell: 1 gives 원, 2 gives 장, 3 blank, anything else the record's 목적물.
                Select Case config.cfgGPR_YONGSU
                    Case 1 : .Cells(6, 15).Text = "원"
                    Case 2 : .Cells(6, 15).Text = "장"
                    Case 3 : .Cells(6, 15).Text = ""
                    Case Else : .Cells(6, 15).Text = Me.FpS.Cells(nX, f.pos("목적물", True, True)).Text
                End Select

                Select Case config.cfgDANGA_PR
                    Case 1
                    Case Else : .Cells(7, 16).Text = Me.FpS.Cells(nX, f.pos("담당", True, True)).Text
                End Select
            End If


        End With


        ' nLine is the item-row count per page, and j is the number of rows filled from the
        ' record.
        nLine = MainUt.GPR_PageLine()
        Dim BLANKIT As Boolean = False
        Dim KS행 As ArrayList = New ArrayList

        Dim j As Integer = nLine

        ' Up to three configured line texts are collected. Each is taken only when the matching
        ' character of 거래표KSBLANK is "1", e.g. "101" keeps the first and third. Mode 2 keeps those
        ' rows from item data: with nLine 10 and two texts, items fill rows 1 to 8.
        If config.cfgKSINIT >= 1 Then
            Dim KSPAGE As String = util.cfgRead("거래표KSBLANK", "", "")
            If (config.cfgFCOMPB1 <> "") AndAlso (config.cfgFCOMPB1 <> "미지정") Then
                If util.SUBS(KSPAGE, 1, 1) = "1" Then KS행.Add(config.cfgFCOMPB1)
            End If

            If (config.cfgFCOMPB2 <> "") AndAlso (config.cfgFCOMPB2 <> "미지정") Then
                If util.SUBS(KSPAGE, 2, 1) = "1" Then KS행.Add(config.cfgFCOMPB2)
            End If

            If (config.cfgFCOMPB3 <> "") AndAlso (config.cfgFCOMPB3 <> "미지정") Then
                If util.SUBS(KSPAGE, 3, 1) = "1" Then KS행.Add(config.cfgFCOMPB3)
            End If

            If config.cfgKSINIT = 2 Then j = nLine - KS행.Count
        End If

        Dim 매출구분 As String = ""
        Dim GPR_매출구분빈칸 As String = util.cfgRead("GPR_매출구분빈칸", "", "").Trim
        With Me.Fp거래_품목.Sheets(0)
            For i = 1 To j
                매출구분 = Me.FpS.Cells(nX, f.pos("매출구분" + util.PSTR(i), True, True)).Text
                stemp = Me.FpS.Cells(nX, f.pos("품명란20자" + util.PSTR(i), True, True)).Text
                ' Blank names are queued too, so barcode positions stay aligned with grid rows.
                Me.al품목바코드.Add(stemp)

                ' With 매출구분빈칸 set, rows whose 매출구분 is "세금" show an empty name.
                If (GPR_매출구분빈칸.Length > 0) Then
                    If (매출구분.Trim = "세금") Then
                        .Cells(i, 1).Text = ""
                    Else
                        .Cells(i, 1).Text = 매출구분
                    End If
                Else
                    .Cells(i, 1).Text = 매출구분
                End If

                매출구분 = util.STRT(매출구분, " ", "")  '//공백을 없애서

                ' For example, with a threshold of 20, a 24-long text gets fnt품목작게.
                If Me.n품목글자수 > 0 Then
                    If util.prtLEN(매출구분) > Me.n품목글자수 Then
                        .Cells(i, 1).Font = Me.fnt품목작게
                    Else
                        .Cells(i, 1).Font = Me.fnt품목
                    End If
                End If

                ' A row turns red when either 수량 or 수량2 is negative. Black is set explicitly
                ' otherwise because row colours are not cleared between records.
                If (util.cfg숫자(config.cfg거래표_수량마이너스표시빨강, config.cfg거래표_수량마이너스표시빨강_PRTYN, "") = 1) Then
                    If util.drVAL(Me.FpS.Cells(nX, f.pos("수량" + util.PSTR(i), True, True)).Text, 1) < 0 OrElse util.drVAL(Me.FpS.Cells(nX, f.pos("수량2" + util.PSTR(i), True, True)).Text, 1) < 0 Then
                        .Rows(i).ForeColor = Color.Red
                    Else
                        .Rows(i).ForeColor = Color.Black
                    End If
                Else
                    .Rows(i).ForeColor = Color.Black
                End If


                ' Standard layout: column 3 length, 4 quantity or price, 5 unit, 6 tax.
                If (config.cfgGITEM_EXT = 0) Then
                    Dim n수량 As Decimal, n단가 As Decimal, n급액 As Decimal, n세액 As Decimal
                    Dim bUS세액 As Boolean

                    .Cells(i, 3).Text = Me.FpS.Cells(nX, f.pos("길이" + util.PSTR(i), True, True)).Text '//길이
                    n수량 = CDec(util.drVAL(Me.FpS.Cells(nX, f.pos("수량" + util.PSTR(i), True, True)).Text, 1))
                    n단가 = CDec(util.drVAL(Me.FpS.Cells(nX, f.pos("단가" + util.PSTR(i), True, True)).Text, 1))
                    n급액 = CDec(util.drVAL(Me.FpS.Cells(nX, f.pos("금액" + util.PSTR(i), True, True)).Text, 1))
                    Dim s세액 As String = Me.FpS.Cells(nX, f.pos("세액" + util.PSTR(i), True, True)).Text
                    n세액 = CDec(util.drVAL(s세액, 1))
                    bUS세액 = (n세액 <> 0)

                    ' This tax display is written before the Select Case and applies for every
                    ' cfgDANGA_PR value.
                    If (util.cfg숫자(config.cfg거래표_수량및단가표시N, config.cfg거래표_수량및단가표시N_PRTYN, "") = 0) AndAlso (util.cfg숫자(config.cfg거래표_수량및단가표시Y, config.cfg거래표_수량및단가표시Y_PRTYN, "") >= 1) Then
                        .Cells(i, 6).Text = s세액
                    End If


                    Select Case config.cfgDANGA_PR
                        Case 1
                            If util.cfg숫자(config.cfg거래표_수량단가표시, config.cfg거래표_수량단가표시_PRTYN, "") = 47 Then
                                .Cells(i, 4).ColumnSpan = 3
                                .Cells(i, 4).HorizontalAlignment = CellHorizontalAlignment.Left
                                .Cells(i, 4).Text = s세액
                            End If
                        ' A unit price including tax is derived. For example, 금액 10000 and 세액 1000
                        ' over 수량 4 gives 2750, formatted by util.TRA with xxPICPR. A quantity of
                        ' zero gives 0, and a row with an empty name is skipped.
                        Case 3
                            If Me.FpS.Cells(nX, f.pos("품명란20자" + util.PSTR(i), True, True)).Text = "" Then
                            Else
                                If (n수량 = 0) Then
                                    n단가 = 0
                                Else
                                    n단가 = (n급액 + n세액) / n수량
                                End If
                                .Cells(i, 4).Text = util.TRA(n단가, config.xxPICPR, "", -1, -1)
                                .Cells(i, 5).Text = Me.FpS.Cells(nX, f.pos("단위" + util.PSTR(i), True, True)).Text '//수량
                                If (bUS세액) Then
                                    .Cells(i, 6).Text = s세액
                                End If
                            End If
                        Case 4 '//수량 단가 제외
                            .Cells(i, 5).Text = Me.FpS.Cells(nX, f.pos("단위" + util.PSTR(i), True, True)).Text '//수량
                            If (bUS세액) Then
                                .Cells(i, 6).Text = s세액
                            End If
                        Case Else
                            .Cells(i, 4).Text = Me.FpS.Cells(nX, f.pos("수량" + util.PSTR(i), True, True)).Text '//수량
                            .Cells(i, 5).Text = Me.FpS.Cells(nX, f.pos("단위" + util.PSTR(i), True, True)).Text '//수량
                            If (bUS세액) Then
                                .Cells(i, 6).Text = s세액
                            End If
                    End Select

                    ' The four raw texts are concatenated. When all are empty the row is text only
                    ' and its name spans every column; otherwise the name spans two.
                    If Me.FpS.Cells(nX, f.pos("수량" + util.PSTR(i), True, True)).Text + Me.FpS.Cells(nX, f.pos("단가" + util.PSTR(i), True, True)).Text _
                            + Me.FpS.Cells(nX, f.pos("금액" + util.PSTR(i), True, True)).Text + Me.FpS.Cells(nX, f.pos("세액" + util.PSTR(i), True, True)).Text = "" Then
                        .Cells(i, 1).ColumnSpan = .ColumnCount - 1
                    Else
                        .Cells(i, 1).ColumnSpan = 2
                    End If

                Else '//간편형 길이 확장형(가)
                    .Cells(i, 1).ColumnSpan = .ColumnCount - 1
                End If

                ' Only the first row whose columns 1 to 5 are all empty gets the marker text, or
                ' cfgFORROW_EMP when that is longer than one character after trimming. Later empty
                ' rows stay untouched.
                Dim n내용빈칸이면 As Boolean = Not (BLANKIT)

                If n내용빈칸이면 And (.Cells(i, 1).Text + .Cells(i, 2).Text + .Cells(i, 3).Text + .Cells(i, 4).Text + .Cells(i, 5).Text).Trim = "" Then
                    If config.cfgFORROW_EMP.Trim.Length <= 1 Then
                        .Cells(i, 1).Text = "이하 빈칸"
                    Else
                        .Cells(i, 1).Text = config.cfgFORROW_EMP
                    End If
                    BLANKIT = True
                End If
            Next

            If config.cfgKSINIT >= 1 Then '//장부설정에서 "가로줄 사용 하단1,2,3행 지정". 
                '//장부설정에서 지정한  가로줄 항목의 문자를  계산서 하단1,2,3행에 표시
                For i = 0 To KS행.Count - 1
                    ' Texts map to the last rows: with nLine 10 and two texts, they go to rows 9
                    ' and 10. The default marker is still present at this point, so a marker row
                    ' counts as filled and gets no line text.
                    nPrtCnt = nLine - (KS행.Count - 1 - i)
                    If (.Cells(nPrtCnt, 1).Text + .Cells(nPrtCnt, 2).Text + .Cells(nPrtCnt, 3).Text + .Cells(nPrtCnt, 4).Text).Trim = "" Then
                        .Cells(nPrtCnt, 1).ColumnSpan = .ColumnCount - 1
                        .Cells(nPrtCnt, 1).Text = CStr(KS행(i))
                        .Cells(nPrtCnt, 1).Font = util.F폰트객체생성(0, util.cfgRead("거래표KS폰트", "", ""))
                        .Cells(nPrtCnt, 1).ForeColor = util.F컬러변환(util.cfgRead("거래표KS색", "", ""), Color.Black)
                    Else
                        ' A filled row keeps the item font, and in the standard layout it gets a
                        ' two-column span again.
                        .Cells(nPrtCnt, 1).Font = util.F폰트객체생성(24, util.cfgRead("거래표품목", "", ""))

                        If config.cfgGITEM_EXT = 0 Then
                            .Cells(nPrtCnt, 1).ColumnSpan = 2
                        End If
                    End If
                Next
            End If

            ' First footer row. Work type 38 shows only the 거래출고금액 and 기초금액 amounts, each
            ' right-aligned over two columns. The extended layout shows F확장품목문자 across the row.
            ' Otherwise the row holds note text and amounts.
            If (config.cfgFWORK = 38) Then
                .Cells(nLine + 1, 5).ColumnSpan = 2
                .Cells(nLine + 1, 5).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(nLine + 1, 5).Text = Me.FpS.Cells(nX, f.pos("거래출고금액", True, True)).Text
                .Cells(nLine + 1, 3).ColumnSpan = 2
                .Cells(nLine + 1, 3).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(nLine + 1, 3).Text = Me.FpS.Cells(nX, f.pos("기초금액", True, True)).Text
            ElseIf Me.s확장헤더.Length > 0 Then
                .Cells(nLine + 1, 1).ColumnSpan = .ColumnCount - 1
                .Cells(nLine + 1, 1).Text = Me.F확장품목문자(nX)
                .Cells(nLine + 1, 1).HorizontalAlignment = CellHorizontalAlignment.Left
            Else
                ' When both 증지공급가액 and 공급가액 are non-zero, the note shows 거래종류구분 with supply and
                ' tax. Otherwise it shows 기타, with 운송비 appended after " / " when non-zero.
                If (util.drVAL(Me.FpS.Cells(nX, f.pos("증지공급가액", True, True)).Text, 1) <> 0 And util.drVAL(Me.FpS.Cells(nX, f.pos("공급가액", True, True)).Text, 1) <> 0) Then
                    .Cells(nLine + 1, 1).Text = Me.FpS.Cells(nX, f.pos("거래종류구분", True, True)).Text + "(공급가액:" + Me.FpS.Cells(nX, f.pos("공급가액", True, True)).Text.Trim + " 세액:" + Me.FpS.Cells(nX, f.pos("세액", True, True)).Text.Trim
                Else
                    If util.drVAL(Me.FpS.Cells(nX, f.pos("운송비", True, True)).Text.Trim, 1) <> 0 Then
                        .Cells(nLine + 1, 1).Text = Me.FpS.Cells(nX, f.pos("기타", True, True)).Text + " / " + Me.FpS.Cells(nX, f.pos("운송비", True, True)).Text.Trim
                    Else
                        .Cells(nLine + 1, 1).Text = Me.FpS.Cells(nX, f.pos("기타", True, True)).Text
                    End If
                End If

                .Cells(nLine + 1, 3).Text = Me.FpS.Cells(nX, f.pos("기초금액", True, True)).Text
                Select Case config.cfgDANGA_PR
                    Case 1
                    Case Else
                        .Cells(nLine + 1, 5).Text = Me.FpS.Cells(nX, f.pos("거래출고금액", True, True)).Text
                        ' The recovered amount is shown only when it is non-zero.
                        nVAL = CDec(util.drVAL(Me.FpS.Cells(nX, f.pos("거래회수금액", True, True)).Text, 1))
                        If util.drVAL(CStr(nVAL), 1) <> 0 Then .Cells(nLine + 1, 6).Text = Me.FpS.Cells(nX, f.pos("거래회수금액", True, True)).Text
                End Select

            End If


            ' The second footer row holds a contact line when cfgPRINT_PR is 3. Otherwise it holds
            ' the notice text, which is also stored in p거래표광고문구.
            If Not Me.라인48 Then
                If config.cfgPRINT_PR = 3 Then
                    .Cells(nLine + 2, 1).Text = "( PHONE " + Me.FpS.Cells(nX, f.pos("전화", True, True)).Text.Trim + " HP " + Me.FpS.Cells(nX, f.pos("핸드폰", True, True)).Text.Trim + " ) MAIL : " + Me.FpS.Cells(nX, f.pos("이메일주소", True, True)).Text.Trim + "" + Me.FpS.Cells(nX, f.pos("팩스", True, True)).Text.Trim
                Else
                    If (Not Me.is정품용지) Then
                        Me.p거래표광고문구 = "이 거래표는 건강과 환경을 지키기 위해 환경부 승인 재생용지(은행 70%, 동사 50%) 사용"
                    Else
                        Me.p거래표광고문구 = Me.FpS.Cells(nX, f.pos("프린터확장1", True, True)).Text
                    End If

                    .Cells(nLine + 2, 1).Text = Me.p거래표광고문구
                End If
            End If

            ' The default marker only served the empty-row and line-text tests above. It is erased
            ' here, while a custom cfgFORROW_EMP marker stays.
            For i = 0 To .RowCount - 1
                If .Cells(i, 1).Text = "이하 빈칸" Then .Cells(i, 1).Text = ""
            Next
        End With
    End Sub

    ''' <summary>
    ''' Builds the first footer row's text for the extended layout, one padded field per header
    ''' entry in header order. Each field's width comes from util.prtLEN of its header text.
    ''' </summary>
    Private Function F확장품목문자(ByVal nX As Integer) As String
        Dim i As Integer, nL As Integer, s단위 As String, s수량 As String, s길이 As String, s단가 As String, s금액 As String
        s단위 = Me.FpS.Cells(nX, f.pos("거래_단위", True, True)).Text
        s수량 = Me.FpS.Cells(nX, f.pos("거래_수량", True, True)).Text
        s길이 = Me.FpS.Cells(nX, f.pos("거래_길이", True, True)).Text
        s단가 = Me.FpS.Cells(nX, f.pos("거래_단가", True, True)).Text
        s금액 = Me.FpS.Cells(nX, f.pos("거래_금액", True, True)).Text
        Dim RVAL As String = ""

        For i = 0 To config.x품목란확장_헤더.Count - 1
            nL = util.prtLEN(config.x품목란확장_헤더(i)(0).ToString)
            ' Entries starting with 확 contribute blank padding only. Others put a one-character
            ' tag before the record's value, chosen by the type in column 3; an unknown type gets
            ' "?" and no value.
            If util.drLEFT(config.x품목란확장_헤더(i)(0), 1) = "확" Then
                RVAL = RVAL + util.prtRSPACE("", nL)
            Else
                Select Case config.x품목란확장_헤더(i)(3).ToString.Trim
                    Case "단위"
                        RVAL = RVAL + "/" + util.prtRSPACE(s단위, nL)
                    Case "수량"
                        RVAL = RVAL + ":" + util.prtRSPACE(s수량, nL)
                    Case "길이"
                        RVAL = RVAL + "^" + util.prtRSPACE(s길이, nL)
                    Case "단가"
                        RVAL = RVAL + "#" + util.prtRSPACE(s단가, nL)
                    Case "금액"
                        RVAL = RVAL + "$" + util.prtRSPACE(s금액, nL)
                    Case Else
                        RVAL = RVAL + "?" + util.prtRSPACE("", nL)
                End Select
            End If
        Next
        Return RVAL
    End Function

    ''' <summary>
    ''' Draws one barcode per queued item name inside rc, stepping down the item rows. The spec
    ''' comes from the colon-separated 품목바코드방식 setting: column offset, row offset, width, height,
    ''' extra gap, then type.
    ''' </summary>
    Private Sub Do품목바코드인쇄(ByVal rc As Rectangle, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim bVAL(9) As String
        Dim i As Integer, j As Integer, nCol As Integer, nROW As Integer, nW2 As Integer, nH2 As Integer, nY As Integer _
           , sBarCode종류 As String
        nY = rc.Y
        Dim s바코드 As String = util.cfgRead("품목바코드방식", "", "").Trim
        ' An empty setting turns item barcodes off.
        If s바코드.Length = 0 Then Exit Sub

        bVAL = util.drSPLIT(s바코드, ":", 10, 1000)

        nCol = util.drVAL(bVAL(0), 1)
        nROW = util.drVAL(bVAL(1), 1)
        nW2 = util.drVAL(bVAL(2), 1)
        nH2 = util.drVAL(bVAL(3), 1)
        j = util.drVAL(bVAL(4), 1)
        Dim s바코드번호 As String
        sBarCode종류 = bVAL(5)

        ' A zero or missing row offset, width or height falls back to 11, 70 or 16. The column
        ' offset and gap may stay 0.
        If nROW < 1 Then nROW = 11
        nY = nY + nROW
        If nW2 < 1 Then nW2 = 70
        If nH2 < 1 Then nH2 = 16

        For i = 0 To Me.al품목바코드.Count - 1
            s바코드번호 = CStr(Me.al품목바코드(i))
            With Me.Fp거래_품목.Sheets(0)
                If s바코드번호.Length > 0 Then
                    ' The type is compared in upper case: "39" and "KAN" pick those symbologies,
                    ' and anything else gives CODE128.
                    Select Case sBarCode종류.ToUpper
                        Case "39" : BarCodeFunctions.Print바코드39new(s바코드번호, e.Graphics, rc.X + nCol, nY, nW2, nH2, False, Nothing)      '//품목 바코드 바로 찍기
                        Case "KAN" : BarCodeFunctions.Print바코드KAN(s바코드번호, e.Graphics, rc.X + nCol, nY, nW2, nH2, False, Nothing)      '//품목 바코드 바로 찍기
                        Case Else : BarCodeFunctions.Print128(s바코드번호, e.Graphics, rc.X + nCol, nY, nW2, nH2, False, Nothing, "CODE128", "Alpha_Numeric")      '//품목 바코드 바로 찍기
                    End Select
                End If
                ' Y advances by the height of grid row i + 2 plus the gap, even for empty names.
                ' For example, rows of 20 with a gap of 2 move each barcode 22 lower.
                nY = nY + (.Rows(i + 2).Height + j)
            End With
        Next

    End Sub

End Class
