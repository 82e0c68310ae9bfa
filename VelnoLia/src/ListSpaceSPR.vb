Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

Friend Class ListSpaceSPR

  Inherits System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Source sheet with one invoice record per row. Print_page reads row Page - 1, and finds each
    ''' column through f.pos by its header text.
    ''' </summary>
    Public FpS As SheetView
    ' - 기타 원장피.가지고 있는 속성들
    Public f As fp유틸
    ''' <summary>
    ''' When True, OnPrintPage skips Print_page, so the five sheets are drawn with whatever they
    ''' already hold.
    ''' </summary>
    Public is테스트 As Boolean
    ''' <summary>
    ''' Written into the totals sheet at cell (2,0) on every page.
    ''' </summary>
    Public c광고문구 As String
    Public nOutMargV As Double
    Public nOutMargH As Double
    Public nOutMargB As Double
    ''' <summary>
    ''' Set in OnBeginPrint. nCharH is the horizontal unit for the left offset and nCharV is one
    ''' hundredth of the paper height.
    ''' </summary>
    Public nCharH, nCharV As Decimal

    ''' <summary>
    ''' Five sheets stacked top to bottom on each page in this order. The same order is used for
    ''' indices 0 to 4 of 시트폭 and 시트높이.
    ''' </summary>
    Public Fp세금_책번호 As FpSpread
    Public Fp세금_상호 As FpSpread
    Public Fp세금_작성일 As FpSpread
    Public Fp세금_품목 As FpSpread
    Public Fp세금_합계금액 As FpSpread

    Public al세금_책번호 As ArrayList
    Public al세금_상호 As ArrayList
    Public al세금_작성일 As ArrayList
    Public al세금_품목 As ArrayList
    Public al세금_합계금액 As ArrayList

    ''' <summary>
    ''' Purchase mode puts the record's party on the supplier side and the substitution values on
    ''' the buyer side. It also suppresses the seal image.
    ''' </summary>
    Public is매입 As Boolean
    Public is개별환경적용 As Boolean
    Public is미리보기 As Boolean
    Public is공급자란인쇄 As Boolean
    Public is도장인쇄 As Boolean

    ''' <summary>
    ''' Totals of the row being printed, reloaded by Print_page for every page.
    ''' </summary>
    Dim n총공급가, n총부가세 As Decimal
    ''' <summary>
    ''' 단가폰트 is captured from column 6 of the item sheet in OnBeginPrint, so each page can switch
    ''' between it and 기본폰트.
    ''' </summary>
    Dim 기본폰트, 단가폰트 As Font
    Dim 글자브러시 As SolidBrush

    Dim 시트폭() As Integer
    ''' <summary>
    ''' Per-sheet sums from OnBeginPrint. Heights include one extra unit per row, so three 20-high
    ''' rows give 63.
    ''' </summary>
    Dim 시트높이() As Integer
    Dim n상단여백 As Integer
    Dim n작업1 As Integer
    Dim n작업2 As Integer
    Dim n도장X As Integer
    ''' <summary>
    ''' Width of the first eight supplier-name columns plus one each, used to place the seal
    ''' horizontally.
    ''' </summary>
    Dim n상호폭 As Integer
    ''' <summary>
    ''' Book-number sheet height plus the first two name rows, used to place the seal vertically.
    ''' </summary>
    Dim n상호높이 As Integer
    Dim n작업3 As Integer
    ''' <summary>
    ''' Read from PaperSize, so they are in hundredths of an inch.
    ''' </summary>
    Dim n용지높이 As Integer
    Dim n용지폭 As Integer

    ''' <summary>
    ''' Stays Nothing when no seal could be read, and OnPrintPage then draws no seal.
    ''' </summary>
    Private img도장 As Image

    ''' <summary>
    ''' Runs once per print job before any page. It loads the seal, derives the scaling units and
    ''' caches the sheet sizes used to lay out every page.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        Dim a상호 As String

        MyBase.OnBeginPrint(ev)

        단가폰트 = Fp세금_품목.Sheets(0).Columns(6).Font

        ' Default name key from the substitution setting. When f is set, it is replaced by the
        ' first 12 characters of row 0's 상호, and that name selects which seal image is read.
        a상호 = VatUtil.sv공급자대체("DW_FARPOINT.SANG", "", "", False, 0)
        If Not f Is Nothing Then
            a상호 = drLEFT(FpS.Cells(0, f.pos("상호", True, True)).Text, 12)
        End If
        Call MainUt.F도장읽기(img도장, VatUtil.sv공급자대체("DW_FARPOINT.DOJANG", "", a상호, False, 0))

        n용지높이 = Me.DefaultPageSettings.PaperSize.Height
        n용지폭 = Me.DefaultPageSettings.PaperSize.Width

        '------------------------------------------------------------------
        Me.nCharV = n용지높이 / 100 ' 세로출력배율/ 100 ==> 행높이를 조절
        ' Horizontal unit follows the base font size, so a 10 pt font gives 7.4.
        Me.nCharH = 기본폰트.Size * 0.74
        '------------------------------------------------------------------

        arrIntFILL(시트폭, 0)
        arrIntFILL(시트높이, 0)
        Dim i As Integer
        For i = 0 To Fp세금_책번호.Sheets(0).ColumnCount - 1
          시트폭(0) += Fp세금_책번호.Sheets(0).Columns(i).Width
        Next

        For i = 0 To Fp세금_상호.Sheets(0).ColumnCount - 1
          시트폭(1) += Fp세금_상호.Sheets(0).Columns(i).Width
        Next

        For i = 0 To Fp세금_작성일.Sheets(0).ColumnCount - 1
          시트폭(2) += Fp세금_작성일.Sheets(0).Columns(i).Width
        Next

        For i = 0 To Fp세금_품목.Sheets(0).ColumnCount - 1
          시트폭(3) += Fp세금_품목.Sheets(0).Columns(i).Width
        Next

        For i = 0 To Fp세금_합계금액.Sheets(0).ColumnCount - 1
          시트폭(4) += Fp세금_합계금액.Sheets(0).Columns(i).Width
        Next


        ' One unit is added per row on top of its height, matching the spacing used to stack the
        ' sheets.
        For i = 0 To Fp세금_책번호.Sheets(0).RowCount - 1
          시트높이(0) += Fp세금_책번호.Sheets(0).Rows(i).Height + 1
        Next

        For i = 0 To Fp세금_상호.Sheets(0).RowCount - 1
          시트높이(1) += Fp세금_상호.Sheets(0).Rows(i).Height + 1
        Next

        For i = 0 To Fp세금_작성일.Sheets(0).RowCount - 1
          시트높이(2) += Fp세금_작성일.Sheets(0).Rows(i).Height + 1
        Next

        For i = 0 To Fp세금_품목.Sheets(0).RowCount - 1
          시트높이(3) += Fp세금_품목.Sheets(0).Rows(i).Height + 1
        Next

        For i = 0 To Fp세금_합계금액.Sheets(0).RowCount - 1
          시트높이(4) += Fp세금_합계금액.Sheets(0).Rows(i).Height + 1
        Next

        '도장 위치(width+height)
        n상호폭 = 0
        ' Columns 0 to 7 are read unconditionally, so the name sheet needs at least eight columns.
        For i = 0 To 7
          n상호폭 += (Fp세금_상호.Sheets(0).Columns(i).Width + 1)
        Next

        n상호높이 = 시트높이(0)
        For i = 0 To 1
          n상호높이 += (Fp세금_상호.Sheets(0).Rows(i).Height + 1)
        Next
    End Sub

    ''' <summary>
    ''' Each call prints one form. Page counts every call, but only pages between PageStart and
    ''' PageEnd are filled and drawn.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nPage As Integer
        Dim nLeft, nUp, nLnUp As Integer
        Dim nLfup, rCimage1 As Rectangle
        Dim Rectangle1, Rectangle2, Rectangle3, Rectangle4, Rectangle5 As Rectangle
        Dim Rectangle11, Rectangle22, Rectangle33, Rectangle44, Rectangle55 As Rectangle

        Dim h, w, ww As Integer
        Dim n도장위치 As Integer

        MyBase.OnPrintPage(e)

        nUp = e.PageBounds.Y + n상단여백 + Me.nOutMargV

        ' Page is incremented before use, so the first call is page 1, and grid row nPage is one
        ' less.
        Page = Page + 1

        ' Menu 5 indents by 2 units instead of 15. With nCharH = 7.4 that is about 15 instead of
        ' 111, plus cfgSPR_LEFT.
        If cfgFS_CD_MENU = 5 Then
          nLeft = System.Convert.ToInt32((e.PageBounds.X + (Me.nCharH * 2) + cfgSPR_LEFT))
        Else
          nLeft = System.Convert.ToInt32((e.PageBounds.X + (Me.nCharH * 15) + cfgSPR_LEFT))
        End If

        nLnUp = System.Convert.ToInt32(nUp + (Me.nCharV * 0))

        w = n용지폭
        ' Total height of one stacked copy of the five sheets.
        h = 시트높이(0) + 시트높이(1) + 시트높이(2) + 시트높이(3) + 시트높이(4)

        ' Top of the second copy: directly below the first, shifted by the configured Y position.
        ww = System.Convert.ToInt32(nLnUp + h - (Me.nCharV * 0) + cfg숫자("DW_FARPOINT.SANG", "Y위치", "")) '상호 Yposition

        ' Seal X sits at the end of the supplier-name columns, moved 35 left and by cfgFGLEFT.
        n도장X = n상호폭 + nLeft - 35 + cfgFGLEFT
        ' Square seal box of side cfgFDOJBIG for the first copy. rCimage1 is the same box placed
        ' on the second copy.
        nLfup = New Rectangle(n도장X, nLnUp + n상호높이 - 7 + cfgFGUPLN, cfgFDOJBIG, cfgFDOJBIG)

        rCimage1 = New Rectangle(n도장X, ww + n상호높이 - 7 + cfgFGUPLN, cfgFDOJBIG, cfgFDOJBIG)

        ' Each rectangle starts where the previous sheets' heights end, and all are as wide as the
        ' paper.
        Rectangle1 = New Rectangle(nLeft, nLnUp, w, 시트높이(0))
        Rectangle2 = New Rectangle(nLeft, nLnUp + 시트높이(0), w, 시트높이(1))
        Rectangle3 = New Rectangle(nLeft, nLnUp + 시트높이(0) + 시트높이(1), w, 시트높이(2))
        Rectangle4 = New Rectangle(nLeft, nLnUp + 시트높이(0) + 시트높이(1) + 시트높이(2), w, 시트높이(3))
        Rectangle5 = New Rectangle(nLeft, nLnUp + 시트높이(0) + 시트높이(1) + 시트높이(2) + 시트높이(3), w, 시트높이(4))

        ' Same stack offset to ww, used only when menu 11 prints a second copy.
        Rectangle11 = New Rectangle(nLeft, ww, w, 시트높이(0))
        Rectangle22 = New Rectangle(nLeft, ww + 시트높이(0), w, 시트높이(1))
        Rectangle33 = New Rectangle(nLeft, ww + 시트높이(0) + 시트높이(1), w, 시트높이(2))
        Rectangle44 = New Rectangle(nLeft, ww + 시트높이(0) + 시트높이(1) + 시트높이(2), w, 시트높이(3))
        Rectangle55 = New Rectangle(nLeft, ww + 시트높이(0) + 시트높이(1) + 시트높이(2) + 시트높이(3), w, 시트높이(4))

        ' With nothing to print, the counter is reset so a later job starts from page 1.
        If TotalPage = 0 Then
          Page = 0
          e.HasMorePages = False
          Exit Sub
        End If

        If (Page >= PageStart) And (Page <= PageEnd) Then

          nPage = Page - 1
          If Not is테스트 Then
            Call Print_page(nPage)
          End If

          ' The seal is drawn only for sales, only when an image loaded and only when the X
          ' position setting is 0 or 1. Menu 11 stamps it on both copies.
          If Not is매입 Then
            If Not img도장 Is Nothing Then
              n도장위치 = CInt(cfg숫자("DW_FARPOINT.DOJANG", "X위치", ""))
              If n도장위치 = 0 Or n도장위치 = 1 Then
                e.Graphics.DrawImage(Me.img도장, nLfup)
                If cfgFS_CD_MENU = 11 Then
                  e.Graphics.DrawImage(img도장, rCimage1)
                End If
              End If
            End If
          End If

          ' Sheets are drawn after the seal, so their cells print over the image.
          Me.Fp세금_책번호.OwnerPrintDraw(e.Graphics, Rectangle1, 0, 1)
          Me.Fp세금_상호.OwnerPrintDraw(e.Graphics, Rectangle2, 0, 1)
          Me.Fp세금_작성일.OwnerPrintDraw(e.Graphics, Rectangle3, 0, 1)
          Me.Fp세금_품목.OwnerPrintDraw(e.Graphics, Rectangle4, 0, 1)
          Me.Fp세금_합계금액.OwnerPrintDraw(e.Graphics, Rectangle5, 0, 1)

          If cfgFS_CD_MENU = 11 Then
            Me.Fp세금_책번호.OwnerPrintDraw(e.Graphics, Rectangle11, 0, 1)
            Me.Fp세금_상호.OwnerPrintDraw(e.Graphics, Rectangle22, 0, 1)
            Me.Fp세금_작성일.OwnerPrintDraw(e.Graphics, Rectangle33, 0, 1)
            Me.Fp세금_품목.OwnerPrintDraw(e.Graphics, Rectangle44, 0, 1)
            Me.Fp세금_합계금액.OwnerPrintDraw(e.Graphics, Rectangle55, 0, 1)
          End If

        End If

        ' Reaching TotalPage or PageEnd ends the job and resets Page, so the next print starts
        ' again from page 1.
        If (Page >= TotalPage) Or (Page >= PageEnd) Then
          Page = 0
          e.HasMorePages = False
          Exit Sub
        Else
          e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the data in each sheet's fixed range before refilling, so a shorter value cannot
    ''' leave digits from the previous invoice. The True argument keeps formatting.
    ''' </summary>
    Private Sub Clear_page()
        Fp세금_책번호.Sheets(0).ClearRange(0, 0, 3, 9, True)
        Fp세금_상호.Sheets(0).ClearRange(0, 0, 5, 11, True)
        Fp세금_작성일.Sheets(0).ClearRange(0, 0, 3, 28, True)
        Fp세금_품목.Sheets(0).ClearRange(0, 0, 5, 10, True)
        Fp세금_합계금액.Sheets(0).ClearRange(0, 0, 3, 9, True)
    End Sub

    ''' <summary>
    ''' Fills the five sheets from source row a. It also records the printed invoice in the work log
    ''' through its own connection.
    ''' </summary>
    Private Sub Print_page(ByVal a As Integer)
        Dim kk1 As Integer

        Dim s1, s2, addr1 As String '거래처 주소
        Dim i As Integer

        Dim a사업자번호 As Integer
        Dim n분사번호 As Integer = 0

        Clear_page()
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(ConnStr)
        conn.Open()
        ' Log text joins management number, customer, date, item and total with "=" separators.
        MainUt.F작업로그기록(conn, FpS.Cells(a, f.pos("관리번호", True, True)).Text & "=작성=" & FpS.Cells(a, f.pos("거래처", True, True)).Text & "=" & FpS.Cells(a, f.pos("작성일", True, True)).Text & "=" & FpS.Cells(a, f.pos("품목", True, True)).Text & "=" & FpS.Cells(a, f.pos("합계금액", True, True)).Text, "", False, "", 0, "")
        conn.Close()

        n총공급가 = drVAL(FpS.Cells(a, f.pos("공급가", True, True)).Text, True)
        n총부가세 = drVAL(FpS.Cells(a, f.pos("부가세", True, True)).Text, True)
        ' Used as the lookup key for branch data. Only a value above zero triggers the lookup.
        a사업자번호 = drVAL(FpS.Cells(a, f.pos("사업자번호", True, True)).Text, True)

        '   ( 책번호 1Page )
        With Fp세금_책번호.Sheets(0)
          ' Year part is the first five characters of 책번호.
          .Cells(1, 3).Text = drLEFT(FpS.Cells(a, f.pos("책번호", True, True)).Text, 5)    ' 년도(책번호)
          .Cells(1, 6).Text = FpS.Cells(a, f.pos("권", True, True)).Text   ' 권(책번호)
          s1 = FpS.Cells(a, f.pos("호", True, True)).Text     ' 호(책번호)
          ' Writes one character per cell. Cells 3 to 9 take characters 1 to 7, so "0001234" puts
          ' "0" in cell 3 and "4" in cell 9.
          For i = 3 To 9  ' 호
            .Cells(2, i).Text = SUBS(s1, (i - 2), 1)
          Next
        End With

        '   ( 상호 1Page )
        s2 = FpS.Cells(a, f.pos("상호", True, True)).Text.TrimEnd()
        ' Address cut to 12 characters is passed as the argument to the substitution lookups.
        addr1 = drLEFT(FpS.Cells(a, f.pos("주소", True, True)).Text, 12)

        With Fp세금_상호.Sheets(0)
          ' Purchase mode fills all six buyer cells with the same COMP_ADDR substitution and puts
          ' the record on the supplier side.
          If Me.is매입 Then
            .Cells(1, 10).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_ADDR", "", addr1, False, 0)
            .Cells(2, 10).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_ADDR", "", addr1, False, 0)
            .Cells(2, 14).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_ADDR", "", addr1, False, 0)
            .Cells(3, 10).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_ADDR", "", addr1, False, 0)
            .Cells(4, 10).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_ADDR", "", addr1, False, 0)
            .Cells(4, 12).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_ADDR", "", addr1, False, 0)

            .Cells(1, 3).Text = s2
            .Cells(2, 3).Text = FpS.Cells(a, f.pos("대표자", True, True)).Text.TrimEnd
            .Cells(2, 7).Text = FpS.Cells(a, f.pos("사업자번호", True, True)).Text.TrimEnd
            .Cells(3, 3).Text = FpS.Cells(a, f.pos("업태", True, True)).Text.TrimEnd
            .Cells(4, 3).Text = FpS.Cells(a, f.pos("업종", True, True)).Text.TrimEnd
            .Cells(4, 5).Text = FpS.Cells(a, f.pos("주소", True, True)).Text.TrimEnd

          Else
            ' Branch lookup runs only with a positive business number, a positive svRCOMP and a
            ' true VIP유료 result.
            If a사업자번호 > 0 And (svRCOMP > 0 And MainUt.VIP유료(False)) Then
              '분사일 경우
              n분사번호 = CInt(DBUtil.GuraeRead("매출_list.DB", a사업자번호, False, False))
            End If
            ' A branch number selects branch-specific supplier values. Otherwise the address-keyed
            ' defaults are used. With cfgFGONGGUB other than 0 or 2, the supplier side stays
            ' blank.
            If n분사번호 > 0 Then
              If cfgFGONGGUB = 0 Or cfgFGONGGUB = 2 Then
                .Cells(1, 3).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_SANG", "", "", False, n분사번호)
                .Cells(2, 3).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_NAME", "", "", False, n분사번호)
                .Cells(2, 7).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_NUM", "", "", False, n분사번호)
                .Cells(3, 3).Text = VatUtil.sv공급자대체("DW_FARPOINT.UPTA", "", "", False, n분사번호)
                .Cells(4, 3).Text = VatUtil.sv공급자대체("DW_FARPOINT.JONG", "", "", False, n분사번호)
                .Cells(4, 5).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_ADDR", "", "", False, n분사번호)
              End If
            Else
              If cfgFGONGGUB = 0 Or cfgFGONGGUB = 2 Then
                .Cells(1, 3).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_SANG", "", addr1, False, 0)
                .Cells(2, 3).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_NAME", "", addr1, False, 0)
                .Cells(2, 7).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_NUM", "", addr1, False, 0)
                .Cells(3, 3).Text = VatUtil.sv공급자대체("DW_FARPOINT.UPTA", "", addr1, False, 0)
                .Cells(4, 3).Text = VatUtil.sv공급자대체("DW_FARPOINT.JONG", "", addr1, False, 0)
                .Cells(4, 5).Text = VatUtil.sv공급자대체("DW_FARPOINT.COMP_ADDR", "", addr1, False, 0)
              End If
            End If
            ' In sales mode the record fills the buyer side.
            .Cells(1, 10).Text = s2
            .Cells(2, 10).Text = FpS.Cells(a, f.pos("대표자", True, True)).Text  ' 대표자입력
            .Cells(2, 14).Text = FpS.Cells(a, f.pos("사업자번호", True, True)).Text  ' 사업자번호 입력
            .Cells(3, 10).Text = FpS.Cells(a, f.pos("업태", True, True)).Text    ' 업태 
            .Cells(4, 10).Text = FpS.Cells(a, f.pos("업종", True, True)).Text    ' 업종 입력
            .Cells(4, 12).Text = FpS.Cells(a, f.pos("주소", True, True)).Text     ' 주소 
          End If

        End With

        '   ( 작성일 1Page )
        Dim day1, s금액1, s금액2 As String

        day1 = FpS.Cells(a, f.pos("작성일", True, True)).Text
        Dim ddt1 As Date
        ddt1 = CTOD(day1)
        ' Fixed widths of 11 and 10 characters match the per-digit cells written below.
        s금액1 = drSTR(n총공급가, 11)   ' 공급가
        s금액2 = drSTR(n총부가세, 10)   ' 부가세
        With Fp세금_작성일.Sheets(0)
          ' An empty date or a "환출" record leaves all three date cells blank.
          If EMPTY(day1) Or FpS.Cells(a, f.pos("매출/매입", True, True)).Text = "환출" Then
            .Cells(2, 1).Text = ""
            .Cells(2, 2).Text = ""
            .Cells(2, 3).Text = ""
          Else
            .Cells(2, 1).Text = ddt1.Year             ' 년도 반영
            ' Setting 2 prints the month only and setting 3 prints neither. Any other value prints
            ' both month and day, and the year is always printed.
            Select Case cfgFPGDATE
              Case 2
                .Cells(2, 2).Text = STRZERO(ddt1.Month, 2)
                .Cells(2, 3).Text = ""
              Case 3
                .Cells(2, 2).Text = ""
                .Cells(2, 3).Text = ""
              Case Else
                .Cells(2, 2).Text = STRZERO(ddt1.Month, 2)
                .Cells(2, 3).Text = STRZERO(ddt1.Day, 2)
            End Select
          End If
          ' Supply digits go to cells 5 to 15. kk1 counts the characters equal to "0" and starts
          ' at zero on each call.
          For i = 1 To 11
            .Cells(2, i + 4).Text = SUBS(s금액1, i, 1)
            If SUBS(s금액1, i, 1) = "0" Then
              kk1 = kk1 + 1
            End If
          Next

          ' VAT digits go to cells 16 to 25, written only for nonzero VAT or a "카드" record.
          If n총부가세 <> 0 Or FpS.Cells(a, f.pos("매출구분", True, True)).Text = "카드" Then
            For i = 1 To 10
              .Cells(2, i + 17 - 1).Text = SUBS(s금액2, i, 1)
            Next
          End If
          ' With Option Strict Off, a nonzero total converts to True, so the zero count is written
          ' only then.
          If n총공급가 Then
            .Cells(2, 4).Text = kk1
          End If
          .Cells(1, 27).Text = FpS.Cells(a, f.pos("세금계산서번호", True, True)).Text
        End With

        '   ( 품목 1Page )
        Dim ddt As Date
        Dim n품목이름 As String
        Dim As품명 As String
        Dim nCnt수량, nCnt단가, nCnt공급가, nCnt부가세, nCnt합계 As Decimal

        With Fp세금_품목.Sheets(0)
          ' Four item lines, rows 1 to 4, each read from source columns suffixed with its number.
          For i = 1 To 4
            If FpS.Cells(a, f.pos("월" & PSTR(i), True, True)).Text <> "" Then   ' 월
              ddt = CTOD(FpS.Cells(a, f.pos("월" & PSTR(i), True, True)).Text)
              Select Case cfgFPGDATE
                Case 2
                  .Cells(i, 1).Text = STRZERO(ddt.Month, 2)
                  .Cells(i, 2).Text = ""
                Case 3
                  .Cells(i, 1).Text = ""
                  .Cells(i, 2).Text = ""
                Case Else
                  .Cells(i, 1).Text = STRZERO(ddt.Month, 2)
                  .Cells(i, 2).Text = STRZERO(ddt.Day, 2)
              End Select
            End If
            n품목이름 = FpS.Cells(a, f.pos("품목" & PSTR(i), True, True)).Text.TrimEnd
            As품명 = FpS.Cells(a, f.pos("품명" & PSTR(i), True, True)).Text.TrimEnd
            ' The name cell widens to 3 columns when both name and spec are empty, and to 2 when
            ' only the name is empty.
            If EMPTY(As품명) And EMPTY(FpS.Cells(a, f.pos("규격" & PSTR(i), True, True)).Text) Then
              .Cells(i, 3).ColumnSpan = 3
            ElseIf EMPTY(As품명) Then
              .Cells(i, 3).ColumnSpan = 2
            Else
              .Cells(i, 3).ColumnSpan = 1
            End If
            ' With cfgSEITEMGYU = 1 and a name present, item and name are joined as "item:name" in
            ' one two-column cell.
            If cfgSEITEMGYU = 1 And As품명 <> "" Then
              .Cells(i, 3).ColumnSpan = 2
              .Cells(i, 3).Text = n품목이름 & ":" & As품명
            Else
              .Cells(i, 3).Text = n품목이름
              .Cells(i, 4).Text = As품명
            End If

            nCnt수량 = drVAL(FpS.Cells(a, f.pos("수량" & PSTR(i), True, True)).Value, True)
            nCnt단가 = drVAL(FpS.Cells(a, f.pos("단가" & PSTR(i), True, True)).Value, True)
            nCnt공급가 = drVAL(FpS.Cells(a, f.pos("공급가" & PSTR(i), True, True)).Value, True)
            nCnt부가세 = drVAL(FpS.Cells(a, f.pos("부가세" & PSTR(i), True, True)).Value, True)
            .Cells(i, 5).Text = TRG(nCnt수량, xxPICEA, "10")
            .Cells(i, 6).Text = TRG(nCnt단가, xxPICPR, "11")
            ' Prices of 1,000,000 or more switch to 기본폰트. Smaller ones restore the cached 단가폰트, so
            ' no font carries over from a previous page.
            If drVAL(.Cells(i, 6).Text, True) >= 1000000 Then
              .Cells(i, 6).Font = 기본폰트
            Else
              .Cells(i, 6).Font = 단가폰트
            End If
            .Cells(i, 7).Text = TRG(nCnt공급가, xxPICGUM, "12")
            ' The line total shows only when VAT applies and the line's own VAT is nonzero.
            ' Otherwise the cell stays empty.
            If n총부가세 <> 0 Or FpS.Cells(a, f.pos("매출구분", True, True)).Text = "세금" Then
              nCnt부가세 = drVAL(FpS.Cells(a, f.pos("부가세" & PSTR(i), True, True)).Value, True)
              nCnt합계 = drVAL(FpS.Cells(a, f.pos("합계금액" & PSTR(i), True, True)).Value, True)
              If nCnt부가세 <> 0 Then
                .Cells(i, 8).Text = TRG(nCnt합계, xxPICGUM, "12")
              Else
                .Cells(i, 8).Text = ""
              End If
            End If
            .Cells(i, 9).Text = FpS.Cells(a, f.pos("비고" & PSTR(i), True, True)).Text
          Next
        End With

        ' 합계금액 ( 합계금액 1Page )
        With Fp세금_합계금액.Sheets(0)
          ' Grand total is supply plus VAT. For example, 100000 and 10000 print 110000.
          .Cells(1, 1).Text = TRG(n총공급가 + n총부가세, xxPICGUM, "13")   '꺽쇠 합계금액

          For i = 1 To 4
            ' Reads the 합계금액1 column and the next three by position offset, so those four source
            ' columns must be adjacent.
            .Cells(1, i + 1).Text = TRG(drVAL(FpS.Cells(a, f.pos("합계금액1", True, True) + (i - 1)).Value, True), xxPICGUM, "14")
          Next
          ' Card sales print no remark.
          If FpS.Cells(a, f.pos("매출구분", True, True)).Text = "카드" Then
            .Cells(0, 7).Text = ""
          Else
            .Cells(0, 7).Text = FpS.Cells(a, f.pos("비고", True, True)).Text      ' 비고
          End If
          .Cells(2, 0).Text = c광고문구
          .Cells(2, 0).VerticalAlignment = CellVerticalAlignment.Top
          .Cells(2, 0).ForeColor = Color.Black
        End With
    End Sub

End Class
