' The view of Main, the menu window: its controls built and joined the plain designer way.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' The keys of the saved window layout (F폼조정Main, F환경저장) are texts no part holds: the hidden-string runtime's marker stands for them.
        str_FORMCFG = {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("str_FORMCFG")}
        InitializeComponent()
        F메뉴이름적용()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.Menu판매 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매1_23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매2_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매2_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매2_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매2_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매2_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu판매3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매3_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매3_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매3_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매3_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매3_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu판매4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매5_9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매6_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매6_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매6_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매7_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu판매8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu판매9_14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu판매10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu고객3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu고객5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객5_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객5_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객5_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객5_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객6_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객6_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객6_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객6_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu고객7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu고객9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객9_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객9_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu고객9_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu재고3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고3_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고3_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고3_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고3_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고3_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고4_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고4_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고4_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고4_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu재고5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu재고8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고9_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고9_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu재고10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고10_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu재고10_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장2_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장2_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장2_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장2_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장2_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu원장3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu원장5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장5_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장5_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장5_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장5_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장5_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu원장6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu원장9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장9_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장9_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장10_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu원장10_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu어음 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu어음1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu어음2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu어음3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu어음4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu어음5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu어음6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu기타3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu기타5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm계정과목변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm계정전기이월수정 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타5_16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타6_33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu기타7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu기타9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu기타10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu창 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win맨위로정렬기본크기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win계단식정렬기본크기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win계단식정렬 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu수직 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu수평 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.win모든창닫기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win모든창보기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win모든창감추기 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win모든창초기화 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win1024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.win1366 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu아이콘 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctm쪽지관리 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm메인화면전환0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm메인화면전환1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm메인화면전환2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctm날씨와환율 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu도움말 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu열린창목록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu현재창즐겨찾기추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu사용회사 = New System.Windows.Forms.ToolStripMenuItem()
        Me.즐겨찾기추가ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.즐겨찾기삭제ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip2019 = New System.Windows.Forms.ToolStrip()
        Me.ToolStrip2016 = New System.Windows.Forms.ToolStrip()
        Me.bt전체입력 = New System.Windows.Forms.ToolStripButton()
        Me.bt매출 = New System.Windows.Forms.ToolStripButton()
        Me.bt매입 = New System.Windows.Forms.ToolStripButton()
        Me.bt견적 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt거래처 = New System.Windows.Forms.ToolStripButton()
        Me.bt품목 = New System.Windows.Forms.ToolStripButton()
        Me.bt계산서 = New System.Windows.Forms.ToolStripButton()
        Me.bt거래장 = New System.Windows.Forms.ToolStripButton()
        Me.bt미수장 = New System.Windows.Forms.ToolStripButton()
        Me.bt품목장 = New System.Windows.Forms.ToolStripButton()
        Me.bt수불장 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt환경 = New System.Windows.Forms.ToolStripButton()
        Me.bt일정 = New System.Windows.Forms.ToolStripButton()
        Me.bt메신저 = New System.Windows.Forms.ToolStripButton()
        Me.bt도움말 = New System.Windows.Forms.ToolStripButton()
        Me.bt백업 = New System.Windows.Forms.ToolStripButton()
        Me.bt충전 = New System.Windows.Forms.ToolStripButton()
        Me.bt종료 = New System.Windows.Forms.ToolStripButton()
        Me.bt전체입력2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt매출2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt매입2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt견적2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt거래처2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt품목2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt계산서2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt거래장2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt미수장2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt품목장2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt수불장2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt환경2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt일정2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt메신저2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt도움말2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt백업2016 = New System.Windows.Forms.ToolStripButton()
        Me.bt충전2016 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt종료2016 = New System.Windows.Forms.ToolStripButton()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.tm_1sec = New System.Windows.Forms.Timer(Me.components)
        Me.tm_100ms = New System.Windows.Forms.Timer(Me.components)
        Me.tm가상시계 = New System.Windows.Forms.Timer(Me.components)
        Me.tm파워모드 = New System.Windows.Forms.Timer(Me.components)
        Me.imglst추억 = New System.Windows.Forms.ImageList(Me.components)
        Me.imglst추억2016 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ct즐겨찾기제거 = New System.Windows.Forms.ContextMenu()
        Me.ctm즐겨찾기제거 = New System.Windows.Forms.MenuItem()
        Me.ct즐겨찾기추가 = New System.Windows.Forms.ContextMenu()
        Me.ctm즐겨찾기추가 = New System.Windows.Forms.MenuItem()
        Me.cts즐겨찾기추가삭제 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.lb검색열지우기 = New System.Windows.Forms.Label()
        Me.fp즐겨찾기 = New FarPoint.Win.Spread.FpSpread()
        Me.fp즐겨찾기S = New FarPoint.Win.Spread.SheetView()
        Me.pb시디 = New System.Windows.Forms.PictureBox()
        Me.pn마감이월 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lb마감이월 = New System.Windows.Forms.Label()
        Me.bt마감이월 = New System.Windows.Forms.Button()
        Me.bt강제이월취소 = New System.Windows.Forms.Button()
        Me.bt이월도움말 = New System.Windows.Forms.Button()
        Me.MainMenuStrip.SuspendLayout()
        Me.ToolStrip2019.SuspendLayout()
        Me.ToolStrip2016.SuspendLayout()
        Me.cts즐겨찾기추가삭제.SuspendLayout()
        Me.pn마감이월.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매, Me.Menu고객, Me.Menu재고, Me.Menu원장, Me.Menu어음, Me.Menu기타, Me.Menu창, Me.Menu열린창목록, Me.Menu현재창즐겨찾기추가, Me.Menu사용회사})
        Me.MainMenuStrip.MdiWindowListItem = Me.Menu열린창목록
        Me.MainMenuStrip.Name = "MainMenuStrip"
        Me.MainMenuStrip.TabIndex = 0
        Me.Menu현재창즐겨찾기추가.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Menu사용회사.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Menu판매.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매1, Me.Menu판매2, Me.ToolStripSeparator5, Me.Menu판매3, Me.ToolStripSeparator6, Me.Menu판매4, Me.Menu판매5, Me.Menu판매6, Me.Menu판매7, Me.ToolStripSeparator7, Me.Menu판매8, Me.Menu판매9, Me.ToolStripSeparator8, Me.Menu판매10})
        Me.Menu판매.Name = "Menu판매"
        Me.Menu판매.Text = "판매(&S)"
        Me.Menu판매1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매1_1, Me.Menu판매1_2, Me.Menu판매1_3, Me.Menu판매1_4, Me.Menu판매1_5, Me.Menu판매1_6, Me.Menu판매1_7, Me.Menu판매1_8, Me.Menu판매1_9, Me.Menu판매1_10, Me.Menu판매1_11, Me.Menu판매1_12, Me.Menu판매1_13, Me.Menu판매1_14, Me.Menu판매1_15, Me.Menu판매1_16, Me.Menu판매1_17, Me.Menu판매1_18, Me.Menu판매1_19, Me.Menu판매1_20, Me.Menu판매1_21, Me.Menu판매1_22, Me.Menu판매1_23})
        Me.Menu판매1.Name = "Menu판매1"
        Me.Menu판매1_1.Name = "Menu판매1_1"
        Me.Menu판매1_2.Name = "Menu판매1_2"
        Me.Menu판매1_3.Name = "Menu판매1_3"
        Me.Menu판매1_4.Name = "Menu판매1_4"
        Me.Menu판매1_5.Name = "Menu판매1_5"
        Me.Menu판매1_6.Name = "Menu판매1_6"
        Me.Menu판매1_7.Name = "Menu판매1_7"
        Me.Menu판매1_8.Name = "Menu판매1_8"
        Me.Menu판매1_9.Name = "Menu판매1_9"
        Me.Menu판매1_10.Name = "Menu판매1_10"
        Me.Menu판매1_11.Name = "Menu판매1_11"
        Me.Menu판매1_12.Name = "Menu판매1_12"
        Me.Menu판매1_13.Name = "Menu판매1_13"
        Me.Menu판매1_14.Name = "Menu판매1_14"
        Me.Menu판매1_15.Name = "Menu판매1_15"
        Me.Menu판매1_16.Name = "Menu판매1_16"
        Me.Menu판매1_17.Name = "Menu판매1_17"
        Me.Menu판매1_18.Name = "Menu판매1_18"
        Me.Menu판매1_19.Name = "Menu판매1_19"
        Me.Menu판매1_20.Name = "Menu판매1_20"
        Me.Menu판매1_21.Name = "Menu판매1_21"
        Me.Menu판매1_22.Name = "Menu판매1_22"
        Me.Menu판매1_23.Name = "Menu판매1_23"
        Me.Menu판매2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매2_1, Me.Menu판매2_2, Me.Menu판매2_3, Me.Menu판매2_4, Me.Menu판매2_5})
        Me.Menu판매2.Name = "Menu판매2"
        Me.Menu판매2_1.Name = "Menu판매2_1"
        Me.Menu판매2_2.Name = "Menu판매2_2"
        Me.Menu판매2_3.Name = "Menu판매2_3"
        Me.Menu판매2_4.Name = "Menu판매2_4"
        Me.Menu판매2_5.Name = "Menu판매2_5"
        Me.Menu판매3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매3_1, Me.Menu판매3_2, Me.Menu판매3_3, Me.Menu판매3_4, Me.Menu판매3_5})
        Me.Menu판매3.Name = "Menu판매3"
        Me.Menu판매3_1.Name = "Menu판매3_1"
        Me.Menu판매3_2.Name = "Menu판매3_2"
        Me.Menu판매3_3.Name = "Menu판매3_3"
        Me.Menu판매3_4.Name = "Menu판매3_4"
        Me.Menu판매3_5.Name = "Menu판매3_5"
        Me.Menu판매4.Name = "Menu판매4"
        Me.Menu판매5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매5_1, Me.Menu판매5_2, Me.Menu판매5_3, Me.Menu판매5_4, Me.Menu판매5_5, Me.Menu판매5_6, Me.Menu판매5_7, Me.Menu판매5_8, Me.Menu판매5_9})
        Me.Menu판매5.Name = "Menu판매5"
        Me.Menu판매5_1.Name = "Menu판매5_1"
        Me.Menu판매5_2.Name = "Menu판매5_2"
        Me.Menu판매5_3.Name = "Menu판매5_3"
        Me.Menu판매5_4.Name = "Menu판매5_4"
        Me.Menu판매5_5.Name = "Menu판매5_5"
        Me.Menu판매5_6.Name = "Menu판매5_6"
        Me.Menu판매5_7.Name = "Menu판매5_7"
        Me.Menu판매5_8.Name = "Menu판매5_8"
        Me.Menu판매5_9.Name = "Menu판매5_9"
        Me.Menu판매6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매6_1, Me.Menu판매6_2, Me.Menu판매6_3})
        Me.Menu판매6.Name = "Menu판매6"
        Me.Menu판매6_1.Name = "Menu판매6_1"
        Me.Menu판매6_2.Name = "Menu판매6_2"
        Me.Menu판매6_3.Name = "Menu판매6_3"
        Me.Menu판매7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매7_1, Me.Menu판매7_2, Me.Menu판매7_3, Me.Menu판매7_4, Me.Menu판매7_5, Me.Menu판매7_6, Me.Menu판매7_7, Me.Menu판매7_8})
        Me.Menu판매7.Name = "Menu판매7"
        Me.Menu판매7_1.Name = "Menu판매7_1"
        Me.Menu판매7_2.Name = "Menu판매7_2"
        Me.Menu판매7_3.Name = "Menu판매7_3"
        Me.Menu판매7_4.Name = "Menu판매7_4"
        Me.Menu판매7_5.Name = "Menu판매7_5"
        Me.Menu판매7_6.Name = "Menu판매7_6"
        Me.Menu판매7_7.Name = "Menu판매7_7"
        Me.Menu판매7_8.Name = "Menu판매7_8"
        Me.Menu판매8.Name = "Menu판매8"
        Me.Menu판매9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu판매9_1, Me.Menu판매9_2, Me.Menu판매9_3, Me.Menu판매9_4, Me.Menu판매9_5, Me.Menu판매9_6, Me.Menu판매9_7, Me.Menu판매9_8, Me.Menu판매9_9, Me.Menu판매9_10, Me.Menu판매9_11, Me.Menu판매9_12, Me.Menu판매9_13, Me.Menu판매9_14})
        Me.Menu판매9.Name = "Menu판매9"
        Me.Menu판매9_1.Name = "Menu판매9_1"
        Me.Menu판매9_2.Name = "Menu판매9_2"
        Me.Menu판매9_3.Name = "Menu판매9_3"
        Me.Menu판매9_4.Name = "Menu판매9_4"
        Me.Menu판매9_5.Name = "Menu판매9_5"
        Me.Menu판매9_6.Name = "Menu판매9_6"
        Me.Menu판매9_7.Name = "Menu판매9_7"
        Me.Menu판매9_8.Name = "Menu판매9_8"
        Me.Menu판매9_9.Name = "Menu판매9_9"
        Me.Menu판매9_10.Name = "Menu판매9_10"
        Me.Menu판매9_11.Name = "Menu판매9_11"
        Me.Menu판매9_12.Name = "Menu판매9_12"
        Me.Menu판매9_13.Name = "Menu판매9_13"
        Me.Menu판매9_14.Name = "Menu판매9_14"
        Me.Menu판매10.Name = "Menu판매10"
        Me.Menu고객.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu고객1, Me.Menu고객2, Me.ToolStripSeparator9, Me.Menu고객3, Me.Menu고객4, Me.ToolStripSeparator10, Me.Menu고객5, Me.Menu고객6, Me.ToolStripSeparator11, Me.Menu고객7, Me.Menu고객8, Me.ToolStripSeparator12, Me.Menu고객9})
        Me.Menu고객.Name = "Menu고객"
        Me.Menu고객.Text = "고객(&C)"
        Me.Menu고객1.Name = "Menu고객1"
        Me.Menu고객2.Name = "Menu고객2"
        Me.Menu고객3.Name = "Menu고객3"
        Me.Menu고객4.Name = "Menu고객4"
        Me.Menu고객5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu고객5_1, Me.Menu고객5_2, Me.Menu고객5_3, Me.Menu고객5_4})
        Me.Menu고객5.Name = "Menu고객5"
        Me.Menu고객5_1.Name = "Menu고객5_1"
        Me.Menu고객5_2.Name = "Menu고객5_2"
        Me.Menu고객5_3.Name = "Menu고객5_3"
        Me.Menu고객5_4.Name = "Menu고객5_4"
        Me.Menu고객6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu고객6_1, Me.Menu고객6_2, Me.Menu고객6_3, Me.Menu고객6_4})
        Me.Menu고객6.Name = "Menu고객6"
        Me.Menu고객6_1.Name = "Menu고객6_1"
        Me.Menu고객6_2.Name = "Menu고객6_2"
        Me.Menu고객6_3.Name = "Menu고객6_3"
        Me.Menu고객6_4.Name = "Menu고객6_4"
        Me.Menu고객7.Name = "Menu고객7"
        Me.Menu고객8.Name = "Menu고객8"
        Me.Menu고객9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu고객9_1, Me.Menu고객9_2, Me.Menu고객9_3})
        Me.Menu고객9.Name = "Menu고객9"
        Me.Menu고객9_1.Name = "Menu고객9_1"
        Me.Menu고객9_2.Name = "Menu고객9_2"
        Me.Menu고객9_3.Name = "Menu고객9_3"
        Me.Menu재고.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu재고1, Me.Menu재고2, Me.ToolStripSeparator13, Me.Menu재고3, Me.Menu재고4, Me.ToolStripSeparator14, Me.Menu재고5, Me.Menu재고6, Me.Menu재고7, Me.ToolStripSeparator15, Me.Menu재고8, Me.Menu재고9, Me.ToolStripSeparator16, Me.Menu재고10})
        Me.Menu재고.Name = "Menu재고"
        Me.Menu재고.Text = "재고(&J)"
        Me.Menu재고1.Name = "Menu재고1"
        Me.Menu재고2.Name = "Menu재고2"
        Me.Menu재고3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu재고3_1, Me.Menu재고3_2, Me.Menu재고3_3, Me.Menu재고3_4, Me.Menu재고3_5})
        Me.Menu재고3.Name = "Menu재고3"
        Me.Menu재고3_1.Name = "Menu재고3_1"
        Me.Menu재고3_2.Name = "Menu재고3_2"
        Me.Menu재고3_3.Name = "Menu재고3_3"
        Me.Menu재고3_4.Name = "Menu재고3_4"
        Me.Menu재고3_5.Name = "Menu재고3_5"
        Me.Menu재고4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu재고4_1, Me.Menu재고4_2, Me.Menu재고4_3, Me.Menu재고4_4})
        Me.Menu재고4.Name = "Menu재고4"
        Me.Menu재고4_1.Name = "Menu재고4_1"
        Me.Menu재고4_2.Name = "Menu재고4_2"
        Me.Menu재고4_3.Name = "Menu재고4_3"
        Me.Menu재고4_4.Name = "Menu재고4_4"
        Me.Menu재고5.Name = "Menu재고5"
        Me.Menu재고6.Name = "Menu재고6"
        Me.Menu재고7.Name = "Menu재고7"
        Me.Menu재고8.Name = "Menu재고8"
        Me.Menu재고9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu재고9_1, Me.Menu재고9_2})
        Me.Menu재고9.Name = "Menu재고9"
        Me.Menu재고9_1.Name = "Menu재고9_1"
        Me.Menu재고9_2.Name = "Menu재고9_2"
        Me.Menu재고10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu재고10_1, Me.Menu재고10_2})
        Me.Menu재고10.Name = "Menu재고10"
        Me.Menu재고10_1.Name = "Menu재고10_1"
        Me.Menu재고10_2.Name = "Menu재고10_2"
        Me.Menu원장.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu원장1, Me.Menu원장2, Me.ToolStripSeparator17, Me.Menu원장3, Me.Menu원장4, Me.ToolStripSeparator18, Me.Menu원장5, Me.ToolStripSeparator19, Me.Menu원장6, Me.Menu원장7, Me.Menu원장8, Me.ToolStripSeparator20, Me.Menu원장9, Me.Menu원장10})
        Me.Menu원장.Name = "Menu원장"
        Me.Menu원장.Text = "원장(&W)"
        Me.Menu원장1.Name = "Menu원장1"
        Me.Menu원장2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu원장2_1, Me.Menu원장2_2, Me.Menu원장2_3, Me.Menu원장2_4, Me.Menu원장2_5})
        Me.Menu원장2.Name = "Menu원장2"
        Me.Menu원장2_1.Name = "Menu원장2_1"
        Me.Menu원장2_2.Name = "Menu원장2_2"
        Me.Menu원장2_3.Name = "Menu원장2_3"
        Me.Menu원장2_4.Name = "Menu원장2_4"
        Me.Menu원장2_5.Name = "Menu원장2_5"
        Me.Menu원장3.Name = "Menu원장3"
        Me.Menu원장4.Name = "Menu원장4"
        Me.Menu원장5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu원장5_1, Me.Menu원장5_2, Me.Menu원장5_3, Me.Menu원장5_4, Me.Menu원장5_5})
        Me.Menu원장5.Name = "Menu원장5"
        Me.Menu원장5_1.Name = "Menu원장5_1"
        Me.Menu원장5_2.Name = "Menu원장5_2"
        Me.Menu원장5_3.Name = "Menu원장5_3"
        Me.Menu원장5_4.Name = "Menu원장5_4"
        Me.Menu원장5_5.Name = "Menu원장5_5"
        Me.Menu원장6.Name = "Menu원장6"
        Me.Menu원장7.Name = "Menu원장7"
        Me.Menu원장8.Name = "Menu원장8"
        Me.Menu원장9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu원장9_1, Me.Menu원장9_2})
        Me.Menu원장9.Name = "Menu원장9"
        Me.Menu원장9_1.Name = "Menu원장9_1"
        Me.Menu원장9_2.Name = "Menu원장9_2"
        Me.Menu원장10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu원장10_1, Me.Menu원장10_2})
        Me.Menu원장10.Name = "Menu원장10"
        Me.Menu원장10_1.Name = "Menu원장10_1"
        Me.Menu원장10_2.Name = "Menu원장10_2"
        Me.Menu어음.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu어음1, Me.ToolStripSeparator21, Me.Menu어음2, Me.Menu어음3, Me.ToolStripSeparator22, Me.Menu어음4, Me.ToolStripSeparator23, Me.Menu어음5, Me.Menu어음6})
        Me.Menu어음.Name = "Menu어음"
        Me.Menu어음.Text = "어음(&E)"
        Me.Menu어음1.Name = "Menu어음1"
        Me.Menu어음2.Name = "Menu어음2"
        Me.Menu어음3.Name = "Menu어음3"
        Me.Menu어음4.Name = "Menu어음4"
        Me.Menu어음5.Name = "Menu어음5"
        Me.Menu어음6.Name = "Menu어음6"
        Me.Menu기타.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu기타1, Me.Menu기타2, Me.ToolStripSeparator24, Me.Menu기타3, Me.Menu기타4, Me.ToolStripSeparator25, Me.Menu기타5, Me.Menu기타6, Me.ToolStripSeparator26, Me.Menu기타7, Me.Menu기타8, Me.Menu기타9, Me.ToolStripSeparator27, Me.Menu기타10})
        Me.Menu기타.Name = "Menu기타"
        Me.Menu기타.Text = "기타(&U)"
        Me.Menu기타1.Name = "Menu기타1"
        Me.Menu기타2.Name = "Menu기타2"
        Me.Menu기타3.Name = "Menu기타3"
        Me.Menu기타4.Name = "Menu기타4"
        Me.Menu기타5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu기타5_1, Me.Menu기타5_2, Me.Menu기타5_3, Me.Menu기타5_4, Me.Menu기타5_5, Me.Menu기타5_6, Me.Menu기타5_7, Me.Menu기타5_8, Me.Menu기타5_9, Me.Menu기타5_10, Me.Menu기타5_11, Me.Menu기타5_12, Me.Menu기타5_13, Me.Menu기타5_14, Me.Menu기타5_15, Me.Menu기타5_16})
        Me.Menu기타5.Name = "Menu기타5"
        Me.Menu기타5_1.Name = "Menu기타5_1"
        Me.Menu기타5_2.Name = "Menu기타5_2"
        Me.Menu기타5_3.Name = "Menu기타5_3"
        Me.Menu기타5_4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm계정과목변경, Me.ctm계정전기이월수정})
        Me.Menu기타5_4.Name = "Menu기타5_4"
        Me.ctm계정과목변경.Name = "ctm계정과목변경"
        Me.ctm계정과목변경.Text = "계정과목변경"
        Me.ctm계정전기이월수정.Name = "ctm계정전기이월수정"
        Me.ctm계정전기이월수정.Text = "계정전기이월수정"
        Me.Menu기타5_5.Name = "Menu기타5_5"
        Me.Menu기타5_6.Name = "Menu기타5_6"
        Me.Menu기타5_7.Name = "Menu기타5_7"
        Me.Menu기타5_8.Name = "Menu기타5_8"
        Me.Menu기타5_9.Name = "Menu기타5_9"
        Me.Menu기타5_10.Name = "Menu기타5_10"
        Me.Menu기타5_11.Name = "Menu기타5_11"
        Me.Menu기타5_12.Name = "Menu기타5_12"
        Me.Menu기타5_13.Name = "Menu기타5_13"
        Me.Menu기타5_14.Name = "Menu기타5_14"
        Me.Menu기타5_15.Name = "Menu기타5_15"
        Me.Menu기타5_16.Name = "Menu기타5_16"
        Me.Menu기타6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu기타6_1, Me.Menu기타6_2, Me.Menu기타6_3, Me.Menu기타6_4, Me.Menu기타6_5, Me.Menu기타6_6, Me.Menu기타6_7, Me.Menu기타6_8, Me.Menu기타6_9, Me.Menu기타6_10, Me.Menu기타6_11, Me.Menu기타6_12, Me.Menu기타6_13, Me.Menu기타6_14, Me.Menu기타6_15, Me.Menu기타6_16, Me.Menu기타6_17, Me.Menu기타6_18, Me.Menu기타6_19, Me.Menu기타6_20, Me.Menu기타6_21, Me.Menu기타6_22, Me.Menu기타6_23, Me.Menu기타6_24, Me.Menu기타6_25, Me.Menu기타6_26, Me.Menu기타6_27, Me.Menu기타6_28, Me.Menu기타6_29, Me.Menu기타6_30, Me.Menu기타6_31, Me.Menu기타6_32, Me.Menu기타6_33})
        Me.Menu기타6.Name = "Menu기타6"
        Me.Menu기타6_1.Name = "Menu기타6_1"
        Me.Menu기타6_2.Name = "Menu기타6_2"
        Me.Menu기타6_3.Name = "Menu기타6_3"
        Me.Menu기타6_4.Name = "Menu기타6_4"
        Me.Menu기타6_5.Name = "Menu기타6_5"
        Me.Menu기타6_6.Name = "Menu기타6_6"
        Me.Menu기타6_7.Name = "Menu기타6_7"
        Me.Menu기타6_8.Name = "Menu기타6_8"
        Me.Menu기타6_9.Name = "Menu기타6_9"
        Me.Menu기타6_10.Name = "Menu기타6_10"
        Me.Menu기타6_11.Name = "Menu기타6_11"
        Me.Menu기타6_12.Name = "Menu기타6_12"
        Me.Menu기타6_13.Name = "Menu기타6_13"
        Me.Menu기타6_14.Name = "Menu기타6_14"
        Me.Menu기타6_15.Name = "Menu기타6_15"
        Me.Menu기타6_16.Name = "Menu기타6_16"
        Me.Menu기타6_17.Name = "Menu기타6_17"
        Me.Menu기타6_18.Name = "Menu기타6_18"
        Me.Menu기타6_19.Name = "Menu기타6_19"
        Me.Menu기타6_20.Name = "Menu기타6_20"
        Me.Menu기타6_21.Name = "Menu기타6_21"
        Me.Menu기타6_22.Name = "Menu기타6_22"
        Me.Menu기타6_23.Name = "Menu기타6_23"
        Me.Menu기타6_24.Name = "Menu기타6_24"
        Me.Menu기타6_25.Name = "Menu기타6_25"
        Me.Menu기타6_26.Name = "Menu기타6_26"
        Me.Menu기타6_27.Name = "Menu기타6_27"
        Me.Menu기타6_28.Name = "Menu기타6_28"
        Me.Menu기타6_29.Name = "Menu기타6_29"
        Me.Menu기타6_30.Name = "Menu기타6_30"
        Me.Menu기타6_31.Name = "Menu기타6_31"
        Me.Menu기타6_32.Name = "Menu기타6_32"
        Me.Menu기타6_33.Name = "Menu기타6_33"
        Me.Menu기타7.Name = "Menu기타7"
        Me.Menu기타8.Name = "Menu기타8"
        Me.Menu기타9.Name = "Menu기타9"
        Me.Menu기타10.Name = "Menu기타10"
        Me.Menu창.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.win맨위로정렬기본크기, Me.win계단식정렬기본크기, Me.win계단식정렬, Me.Menu수직, Me.Menu수평, Me.ToolStripSeparator28, Me.win모든창닫기, Me.win모든창보기, Me.win모든창감추기, Me.win모든창초기화, Me.ToolStripSeparator29, Me.ToolStripMenuItem6, Me.Menu아이콘, Me.ToolStripSeparator30, Me.ctm쪽지관리, Me.ToolStripMenuItem8, Me.ctm날씨와환율, Me.ToolStripSeparator31, Me.Menu도움말})
        Me.Menu창.Name = "Menu창"
        Me.Menu창.Text = "창"
        Me.win맨위로정렬기본크기.Name = "win맨위로정렬기본크기"
        Me.win계단식정렬기본크기.Name = "win계단식정렬기본크기"
        Me.win계단식정렬.Name = "win계단식정렬"
        Me.Menu수직.Name = "Menu수직"
        Me.Menu수평.Name = "Menu수평"
        Me.win모든창닫기.Name = "win모든창닫기"
        Me.win모든창보기.Name = "win모든창보기"
        Me.win모든창감추기.Name = "win모든창감추기"
        Me.win모든창초기화.Name = "win모든창초기화"
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.win600, Me.win800, Me.win1024, Me.win1366})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.win600.Name = "win600"
        Me.win600.Text = "1024 x 600"
        Me.win800.Name = "win800"
        Me.win800.Text = "1280 x 800"
        Me.win1024.Name = "win1024"
        Me.win1024.Text = "1024 x 768"
        Me.win1366.Name = "win1366"
        Me.win1366.Text = "1366 x 768"
        Me.Menu아이콘.Name = "Menu아이콘"
        Me.ctm쪽지관리.Name = "ctm쪽지관리"
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm메인화면전환0, Me.ctm메인화면전환1, Me.ctm메인화면전환2})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ctm메인화면전환0.Name = "ctm메인화면전환0"
        Me.ctm메인화면전환0.Text = "표준메뉴형 (MDI프로그램)"
        Me.ctm메인화면전환1.Name = "ctm메인화면전환1"
        Me.ctm메인화면전환1.Text = "표준메뉴형 (넓은독립창)"
        Me.ctm메인화면전환2.Name = "ctm메인화면전환2"
        Me.ctm메인화면전환2.Text = "간편메뉴 (버튼_신/구별경영정보팀)"
        Me.ctm날씨와환율.Name = "ctm날씨와환율"
        Me.Menu도움말.Name = "Menu도움말"
        Me.Menu열린창목록.Name = "Menu열린창목록"
        Me.Menu열린창목록.Text = "열린창"
        Me.Menu현재창즐겨찾기추가.Name = "Menu현재창즐겨찾기추가"
        Me.Menu사용회사.Name = "Menu사용회사"
        Me.즐겨찾기추가ToolStripMenuItem.Name = "즐겨찾기추가ToolStripMenuItem"
        Me.즐겨찾기추가ToolStripMenuItem.Text = "즐겨찾기 추가"
        Me.즐겨찾기삭제ToolStripMenuItem.Name = "즐겨찾기삭제ToolStripMenuItem"
        Me.즐겨찾기삭제ToolStripMenuItem.Text = "즐겨찾기 삭제"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        '
        'ToolStrip2019
        '
        Me.ToolStrip2019.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2019.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt전체입력, Me.bt매출, Me.bt매입, Me.bt견적, Me.ToolStripSeparator1, Me.bt거래처, Me.bt품목, Me.bt계산서, Me.bt거래장, Me.bt미수장, Me.bt품목장, Me.bt수불장, Me.ToolStripSeparator2, Me.bt환경, Me.bt일정, Me.bt메신저, Me.bt도움말, Me.bt백업, Me.bt충전, Me.bt종료})
        Me.ToolStrip2019.Name = "ToolStrip2019"
        Me.ToolStrip2019.TabIndex = 1
        Me.bt전체입력.Name = "bt전체입력"
        Me.bt전체입력.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt전체입력.ImageTransparentColor = System.Drawing.Color.White
        Me.bt전체입력.Text = "전체입력"
        Me.bt전체입력.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt매출.Name = "bt매출"
        Me.bt매출.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt매출.ImageTransparentColor = System.Drawing.Color.White
        Me.bt매출.Text = "매출"
        Me.bt매출.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt매입.Name = "bt매입"
        Me.bt매입.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt매입.ImageTransparentColor = System.Drawing.Color.White
        Me.bt매입.Text = "매입"
        Me.bt매입.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt견적.Name = "bt견적"
        Me.bt견적.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt견적.ImageTransparentColor = System.Drawing.Color.White
        Me.bt견적.Text = "견적"
        Me.bt견적.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt거래처.ImageTransparentColor = System.Drawing.Color.White
        Me.bt거래처.Text = "거래처"
        Me.bt거래처.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt품목.Name = "bt품목"
        Me.bt품목.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt품목.ImageTransparentColor = System.Drawing.Color.White
        Me.bt품목.Text = "품목"
        Me.bt품목.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt계산서.Name = "bt계산서"
        Me.bt계산서.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt계산서.ImageTransparentColor = System.Drawing.Color.White
        Me.bt계산서.Text = "계산서"
        Me.bt계산서.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt거래장.Name = "bt거래장"
        Me.bt거래장.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt거래장.ImageTransparentColor = System.Drawing.Color.White
        Me.bt거래장.Text = "거래장"
        Me.bt거래장.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt미수장.Name = "bt미수장"
        Me.bt미수장.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt미수장.ImageTransparentColor = System.Drawing.Color.White
        Me.bt미수장.Text = "미수장"
        Me.bt미수장.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt품목장.Name = "bt품목장"
        Me.bt품목장.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt품목장.ImageTransparentColor = System.Drawing.Color.White
        Me.bt품목장.Text = "품목장"
        Me.bt품목장.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt수불장.Name = "bt수불장"
        Me.bt수불장.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt수불장.ImageTransparentColor = System.Drawing.Color.White
        Me.bt수불장.Text = "수불장"
        Me.bt수불장.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.bt환경.Name = "bt환경"
        Me.bt환경.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt환경.ImageTransparentColor = System.Drawing.Color.White
        Me.bt환경.Text = "환경"
        Me.bt환경.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt일정.Name = "bt일정"
        Me.bt일정.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt일정.ImageTransparentColor = System.Drawing.Color.White
        Me.bt일정.Text = "일정"
        Me.bt일정.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt메신저.Name = "bt메신저"
        Me.bt메신저.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt메신저.ImageTransparentColor = System.Drawing.Color.White
        Me.bt메신저.Text = "메신저"
        Me.bt메신저.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt도움말.ImageTransparentColor = System.Drawing.Color.White
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt백업.Name = "bt백업"
        Me.bt백업.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt백업.ImageTransparentColor = System.Drawing.Color.White
        Me.bt백업.Text = "백업"
        Me.bt백업.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt충전.Name = "bt충전"
        Me.bt충전.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt충전.ImageTransparentColor = System.Drawing.Color.White
        Me.bt충전.Text = "충전"
        Me.bt충전.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Image = New System.Drawing.Bitmap(32, 32)
        Me.bt종료.ImageTransparentColor = System.Drawing.Color.White
        Me.bt종료.Text = "종료"
        Me.bt종료.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStrip2016
        '
        Me.ToolStrip2016.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2016.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt전체입력2016, Me.bt매출2016, Me.bt매입2016, Me.bt견적2016, Me.bt거래처2016, Me.bt품목2016, Me.bt계산서2016, Me.bt거래장2016, Me.bt미수장2016, Me.bt품목장2016, Me.bt수불장2016, Me.bt환경2016, Me.bt일정2016, Me.bt메신저2016, Me.bt도움말2016, Me.bt백업2016, Me.bt충전2016, Me.ToolStripSeparator32, Me.bt종료2016})
        Me.ToolStrip2016.Name = "ToolStrip2016"
        Me.ToolStrip2016.TabIndex = 2
        Me.ToolStrip2016.Visible = False
        Me.bt전체입력2016.Name = "bt전체입력2016"
        Me.bt전체입력2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt전체입력2016.Text = "전체입력"
        Me.bt전체입력2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt매출2016.Name = "bt매출2016"
        Me.bt매출2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt매출2016.Text = "매출"
        Me.bt매출2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt매입2016.Name = "bt매입2016"
        Me.bt매입2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt매입2016.Text = "매입"
        Me.bt매입2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt견적2016.Name = "bt견적2016"
        Me.bt견적2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt견적2016.Text = "견적"
        Me.bt견적2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt거래처2016.Name = "bt거래처2016"
        Me.bt거래처2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt거래처2016.Text = "거래처"
        Me.bt거래처2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt품목2016.Name = "bt품목2016"
        Me.bt품목2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt품목2016.Text = "품목"
        Me.bt품목2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt계산서2016.Name = "bt계산서2016"
        Me.bt계산서2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt계산서2016.Text = "계산서"
        Me.bt계산서2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt거래장2016.Name = "bt거래장2016"
        Me.bt거래장2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt거래장2016.Text = "거래장"
        Me.bt거래장2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt미수장2016.Name = "bt미수장2016"
        Me.bt미수장2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt미수장2016.Text = "미수장"
        Me.bt미수장2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt품목장2016.Name = "bt품목장2016"
        Me.bt품목장2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt품목장2016.Text = "품목장"
        Me.bt품목장2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt수불장2016.Name = "bt수불장2016"
        Me.bt수불장2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt수불장2016.Text = "수불장"
        Me.bt수불장2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt환경2016.Name = "bt환경2016"
        Me.bt환경2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt환경2016.Text = "환경"
        Me.bt환경2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt일정2016.Name = "bt일정2016"
        Me.bt일정2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt일정2016.Text = "일정"
        Me.bt일정2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt메신저2016.Name = "bt메신저2016"
        Me.bt메신저2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt메신저2016.Text = "메신저"
        Me.bt메신저2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt도움말2016.Name = "bt도움말2016"
        Me.bt도움말2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt도움말2016.Text = "도움말"
        Me.bt도움말2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt백업2016.Name = "bt백업2016"
        Me.bt백업2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt백업2016.Text = "백업"
        Me.bt백업2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bt충전2016.Name = "bt충전2016"
        Me.bt충전2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt충전2016.Text = "충전"
        Me.bt충전2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.bt종료2016.Name = "bt종료2016"
        Me.bt종료2016.ImageTransparentColor = System.Drawing.Color.White
        Me.bt종료2016.Text = "종료"
        Me.bt종료2016.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusBar1
        '
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.TabIndex = 3
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 860
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 140
        '
        'timers: tm_1sec is started by Main_Load, tm파워모드 on resume; the virtual clock runs from the start
        '
        Me.tm_1sec.Interval = 1000
        Me.tm_100ms.Interval = 100
        Me.tm가상시계.Enabled = True
        Me.tm가상시계.Interval = 1000
        '
        'imglst추억, imglst추억2016, NotifyIcon1
        '
        Me.imglst추억.ImageSize = New System.Drawing.Size(32, 32)
        Me.imglst추억2016.ImageSize = New System.Drawing.Size(32, 32)
        Me.NotifyIcon1.Icon = System.Drawing.SystemIcons.Application
        '
        'ct즐겨찾기제거, ct즐겨찾기추가
        '
        Me.ct즐겨찾기제거.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm즐겨찾기제거})
        Me.ctm즐겨찾기제거.Index = 0
        Me.ctm즐겨찾기제거.Text = "즐겨찾기 제거"
        Me.ct즐겨찾기추가.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm즐겨찾기추가})
        Me.ctm즐겨찾기추가.Index = 0
        Me.ctm즐겨찾기추가.Text = "즐겨찾기 추가"
        '
        'cts즐겨찾기추가삭제
        '
        Me.cts즐겨찾기추가삭제.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.즐겨찾기추가ToolStripMenuItem, Me.즐겨찾기삭제ToolStripMenuItem})
        Me.cts즐겨찾기추가삭제.Name = "cts즐겨찾기추가삭제"
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색.ForeColor = System.Drawing.Color.DarkGray
        Me.tb검색.Location = New System.Drawing.Point(760, 90)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(200, 21)
        Me.tb검색.TabIndex = 4
        '
        'lb검색열지우기
        '
        Me.lb검색열지우기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb검색열지우기.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lb검색열지우기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb검색열지우기.Location = New System.Drawing.Point(962, 92)
        Me.lb검색열지우기.Name = "lb검색열지우기"
        Me.lb검색열지우기.Size = New System.Drawing.Size(16, 16)
        Me.lb검색열지우기.TabIndex = 5
        Me.lb검색열지우기.Text = "X"
        '
        'fp즐겨찾기
        '
        Me.fp즐겨찾기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp즐겨찾기.Location = New System.Drawing.Point(760, 112)
        Me.fp즐겨찾기.Name = "fp즐겨찾기"
        Me.fp즐겨찾기.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fp즐겨찾기S})
        Me.fp즐겨찾기.Size = New System.Drawing.Size(218, 300)
        Me.fp즐겨찾기.TabIndex = 6
        Me.fp즐겨찾기.Visible = False
        '
        'fp즐겨찾기S
        '
        Me.fp즐겨찾기S.SheetName = "Sheet1"
        Me.fp즐겨찾기S.ColumnCount = 1
        Me.fp즐겨찾기S.RowCount = 0
        '
        'pb시디
        '
        Me.pb시디.Location = New System.Drawing.Point(470, 250)
        Me.pb시디.Name = "pb시디"
        Me.pb시디.Size = New System.Drawing.Size(60, 60)
        Me.pb시디.TabIndex = 7
        Me.pb시디.TabStop = False
        '
        'pn마감이월
        '
        Me.pn마감이월.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pn마감이월.BackColor = System.Drawing.Color.LightYellow
        Me.pn마감이월.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn마감이월.Controls.Add(Me.Label1)
        Me.pn마감이월.Controls.Add(Me.Label2)
        Me.pn마감이월.Controls.Add(Me.lb마감이월)
        Me.pn마감이월.Controls.Add(Me.bt마감이월)
        Me.pn마감이월.Controls.Add(Me.bt강제이월취소)
        Me.pn마감이월.Controls.Add(Me.bt이월도움말)
        Me.pn마감이월.Location = New System.Drawing.Point(4, 520)
        Me.pn마감이월.Name = "pn마감이월"
        Me.pn마감이월.Size = New System.Drawing.Size(420, 70)
        Me.pn마감이월.TabIndex = 8
        Me.pn마감이월.Visible = False
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 18)
        Me.Label1.Text = "마감이월"
        Me.Label2.Location = New System.Drawing.Point(6, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.Text = "전월이월"
        Me.lb마감이월.Location = New System.Drawing.Point(110, 6)
        Me.lb마감이월.Name = "lb마감이월"
        Me.lb마감이월.Size = New System.Drawing.Size(300, 18)
        Me.bt마감이월.Location = New System.Drawing.Point(110, 34)
        Me.bt마감이월.Name = "bt마감이월"
        Me.bt마감이월.Size = New System.Drawing.Size(90, 28)
        Me.bt마감이월.TabIndex = 0
        Me.bt마감이월.Text = "전월이월"
        Me.bt강제이월취소.Location = New System.Drawing.Point(206, 34)
        Me.bt강제이월취소.Name = "bt강제이월취소"
        Me.bt강제이월취소.Size = New System.Drawing.Size(90, 28)
        Me.bt강제이월취소.TabIndex = 1
        Me.bt강제이월취소.Text = "마감취소"
        Me.bt이월도움말.Location = New System.Drawing.Point(302, 34)
        Me.bt이월도움말.Name = "bt이월도움말"
        Me.bt이월도움말.Size = New System.Drawing.Size(90, 28)
        Me.bt이월도움말.TabIndex = 2
        Me.bt이월도움말.Text = "도움말"
        '
        'Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(984, 600)
        Me.Controls.Add(Me.pn마감이월)
        Me.Controls.Add(Me.pb시디)
        Me.Controls.Add(Me.fp즐겨찾기)
        Me.Controls.Add(Me.lb검색열지우기)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ToolStrip2016)
        Me.Controls.Add(Me.ToolStrip2019)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.IsMdiContainer = True
        MyBase.MainMenuStrip = Me.MainMenuStrip
        Me.Name = "Main"
        Me.ShowInTaskbar = False
        Me.Text = "Main"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb시디, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn마감이월.ResumeLayout(False)
        Me.cts즐겨찾기추가삭제.ResumeLayout(False)
        Me.ToolStrip2016.ResumeLayout(False)
        Me.ToolStrip2016.PerformLayout()
        Me.ToolStrip2019.ResumeLayout(False)
        Me.ToolStrip2019.PerformLayout()
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
        '
        'the form's own events, whose handlers carry no Handles clause
        '
        AddHandler Me.Load, AddressOf Main_Load
        AddHandler Me.Shown, AddressOf F로고정리
        AddHandler Me.KeyDown, AddressOf Main_KeyDown
        AddHandler Me.Resize, AddressOf Main_Resize
        AddHandler Me.MdiChildActivate, AddressOf F메인창조정
        AddHandler Me.MdiChildActivate, AddressOf F현재창즐겨찾기아이콘표시
        AddHandler Me.FormClosing, AddressOf Main_FormClosing
        AddHandler Me.FormClosed, AddressOf Main_FormClosed
    End Sub

End Class
