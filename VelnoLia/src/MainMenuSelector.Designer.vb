Option Strict Off
Option Explicit On

Partial Class MainMenuSelector
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        MainMenuDR = New System.Windows.Forms.MainMenu(components)
        Menu판매 = New System.Windows.Forms.MenuItem
        Menu판매1 = New System.Windows.Forms.MenuItem
        Menu판매1_1 = New System.Windows.Forms.MenuItem
        Menu판매1_2 = New System.Windows.Forms.MenuItem
        Menu판매1_3 = New System.Windows.Forms.MenuItem
        Menu판매1_4 = New System.Windows.Forms.MenuItem
        Menu판매1_5 = New System.Windows.Forms.MenuItem
        Menu판매1_6 = New System.Windows.Forms.MenuItem
        Menu판매1_7 = New System.Windows.Forms.MenuItem
        Menu판매1_8 = New System.Windows.Forms.MenuItem
        Menu판매1_9 = New System.Windows.Forms.MenuItem
        Menu판매1_10 = New System.Windows.Forms.MenuItem
        Menu판매1_11 = New System.Windows.Forms.MenuItem
        Menu판매1_12 = New System.Windows.Forms.MenuItem
        Menu판매1_13 = New System.Windows.Forms.MenuItem
        Menu판매1_14 = New System.Windows.Forms.MenuItem
        Menu판매1_15 = New System.Windows.Forms.MenuItem
        Menu판매1_16 = New System.Windows.Forms.MenuItem
        Menu판매1_17 = New System.Windows.Forms.MenuItem
        Menu판매1_18 = New System.Windows.Forms.MenuItem
        Menu판매1_19 = New System.Windows.Forms.MenuItem
        Menu판매1_20 = New System.Windows.Forms.MenuItem
        Menu판매1_21 = New System.Windows.Forms.MenuItem
        Menu판매1_22 = New System.Windows.Forms.MenuItem
        Menu판매1_23 = New System.Windows.Forms.MenuItem
        Menu판매2 = New System.Windows.Forms.MenuItem
        Menu판매2_1 = New System.Windows.Forms.MenuItem
        Menu판매2_2 = New System.Windows.Forms.MenuItem
        Menu판매2_3 = New System.Windows.Forms.MenuItem
        Menu판매2_4 = New System.Windows.Forms.MenuItem
        MenuItem7 = New System.Windows.Forms.MenuItem
        Menu판매2_5 = New System.Windows.Forms.MenuItem
        MenuBar1_2 = New System.Windows.Forms.MenuItem
        Menu판매3 = New System.Windows.Forms.MenuItem
        Menu판매3_1 = New System.Windows.Forms.MenuItem
        Menu판매3_2 = New System.Windows.Forms.MenuItem
        Menu판매3_3 = New System.Windows.Forms.MenuItem
        MenuItem51 = New System.Windows.Forms.MenuItem
        Menu판매3_4 = New System.Windows.Forms.MenuItem
        MenuItem53 = New System.Windows.Forms.MenuItem
        Menu판매3_5 = New System.Windows.Forms.MenuItem
        MenuBar1_3 = New System.Windows.Forms.MenuItem
        Menu판매4 = New System.Windows.Forms.MenuItem
        Menu판매5 = New System.Windows.Forms.MenuItem
        Menu판매5_1 = New System.Windows.Forms.MenuItem
        Menu판매5_2 = New System.Windows.Forms.MenuItem
        Menu판매5_3 = New System.Windows.Forms.MenuItem
        Menu판매5_4 = New System.Windows.Forms.MenuItem
        Menu판매5_5 = New System.Windows.Forms.MenuItem
        Menu판매5_6 = New System.Windows.Forms.MenuItem
        Menu판매5_7 = New System.Windows.Forms.MenuItem
        Menu판매5_8 = New System.Windows.Forms.MenuItem
        Menu판매5_9 = New System.Windows.Forms.MenuItem
        Menu판매6 = New System.Windows.Forms.MenuItem
        Menu판매6_1 = New System.Windows.Forms.MenuItem
        Menu판매6_2 = New System.Windows.Forms.MenuItem
        Menu판매6_3 = New System.Windows.Forms.MenuItem
        Menu판매7 = New System.Windows.Forms.MenuItem
        Menu판매7_1 = New System.Windows.Forms.MenuItem
        Menu판매7_2 = New System.Windows.Forms.MenuItem
        Menu판매7_3 = New System.Windows.Forms.MenuItem
        Menu판매7_4 = New System.Windows.Forms.MenuItem
        Menu판매7_5 = New System.Windows.Forms.MenuItem
        Menu판매7_6 = New System.Windows.Forms.MenuItem
        Menu판매7_7 = New System.Windows.Forms.MenuItem
        Menu판매7_8 = New System.Windows.Forms.MenuItem
        MenuBar1_7 = New System.Windows.Forms.MenuItem
        Menu판매8 = New System.Windows.Forms.MenuItem
        Menu판매9 = New System.Windows.Forms.MenuItem
        Menu판매9_1 = New System.Windows.Forms.MenuItem
        Menu판매9_2 = New System.Windows.Forms.MenuItem
        Menu판매9_3 = New System.Windows.Forms.MenuItem
        Menu판매9_4 = New System.Windows.Forms.MenuItem
        Menu판매9_5 = New System.Windows.Forms.MenuItem
        Menu판매9_6 = New System.Windows.Forms.MenuItem
        Menu판매9_7 = New System.Windows.Forms.MenuItem
        Menu판매9_8 = New System.Windows.Forms.MenuItem
        Menu판매9_9 = New System.Windows.Forms.MenuItem
        Menu판매9_10 = New System.Windows.Forms.MenuItem
        Menu판매9_11 = New System.Windows.Forms.MenuItem
        Menu판매9_12 = New System.Windows.Forms.MenuItem
        Menu판매9_13 = New System.Windows.Forms.MenuItem
        Menu판매9_14 = New System.Windows.Forms.MenuItem
        MenuBar1_9 = New System.Windows.Forms.MenuItem
        Menu판매10 = New System.Windows.Forms.MenuItem
        Menu고객 = New System.Windows.Forms.MenuItem
        Menu고객1 = New System.Windows.Forms.MenuItem
        Menu고객2 = New System.Windows.Forms.MenuItem
        MenuBar2_2 = New System.Windows.Forms.MenuItem
        Menu고객3 = New System.Windows.Forms.MenuItem
        Menu고객4 = New System.Windows.Forms.MenuItem
        MenuBar2_4 = New System.Windows.Forms.MenuItem
        Menu고객5 = New System.Windows.Forms.MenuItem
        Menu고객5_1 = New System.Windows.Forms.MenuItem
        Menu고객5_2 = New System.Windows.Forms.MenuItem
        Menu고객5_3 = New System.Windows.Forms.MenuItem
        Menu고객5_4 = New System.Windows.Forms.MenuItem
        Menu고객6 = New System.Windows.Forms.MenuItem
        Menu고객6_1 = New System.Windows.Forms.MenuItem
        Menu고객6_2 = New System.Windows.Forms.MenuItem
        Menu고객6_3 = New System.Windows.Forms.MenuItem
        Menu고객6_4 = New System.Windows.Forms.MenuItem
        MenuBar2_6 = New System.Windows.Forms.MenuItem
        Menu고객7 = New System.Windows.Forms.MenuItem
        Menu고객8 = New System.Windows.Forms.MenuItem
        MenuBar2_8 = New System.Windows.Forms.MenuItem
        Menu고객9 = New System.Windows.Forms.MenuItem
        Menu고객9_1 = New System.Windows.Forms.MenuItem
        Menu고객9_2 = New System.Windows.Forms.MenuItem
        Menu고객9_3 = New System.Windows.Forms.MenuItem
        Menu재고 = New System.Windows.Forms.MenuItem
        Menu재고1 = New System.Windows.Forms.MenuItem
        Menu재고2 = New System.Windows.Forms.MenuItem
        MenuBar3_2 = New System.Windows.Forms.MenuItem
        Menu재고3 = New System.Windows.Forms.MenuItem
        Menu재고3_1 = New System.Windows.Forms.MenuItem
        Menu재고3_2 = New System.Windows.Forms.MenuItem
        Menu재고3_3 = New System.Windows.Forms.MenuItem
        Menu재고3_4 = New System.Windows.Forms.MenuItem
        Menu재고3_5 = New System.Windows.Forms.MenuItem
        Menu재고4 = New System.Windows.Forms.MenuItem
        Menu재고4_1 = New System.Windows.Forms.MenuItem
        Menu재고4_2 = New System.Windows.Forms.MenuItem
        Menu재고4_3 = New System.Windows.Forms.MenuItem
        Menu재고4_4 = New System.Windows.Forms.MenuItem
        MenuBar3_4 = New System.Windows.Forms.MenuItem
        Menu재고5 = New System.Windows.Forms.MenuItem
        Menu재고6 = New System.Windows.Forms.MenuItem
        Menu재고7 = New System.Windows.Forms.MenuItem
        MenuBar3_7 = New System.Windows.Forms.MenuItem
        Menu재고8 = New System.Windows.Forms.MenuItem
        Menu재고9 = New System.Windows.Forms.MenuItem
        Menu재고9_1 = New System.Windows.Forms.MenuItem
        Menu재고9_2 = New System.Windows.Forms.MenuItem
        MenuBar3_9 = New System.Windows.Forms.MenuItem
        Menu재고10 = New System.Windows.Forms.MenuItem
        Menu재고10_1 = New System.Windows.Forms.MenuItem
        Menu재고10_2 = New System.Windows.Forms.MenuItem
        Menu원장 = New System.Windows.Forms.MenuItem
        Menu원장1 = New System.Windows.Forms.MenuItem
        Menu원장2 = New System.Windows.Forms.MenuItem
        Menu원장2_1 = New System.Windows.Forms.MenuItem
        Menu원장2_2 = New System.Windows.Forms.MenuItem
        Menu원장2_3 = New System.Windows.Forms.MenuItem
        Menu원장2_4 = New System.Windows.Forms.MenuItem
        Menu원장2_5 = New System.Windows.Forms.MenuItem
        MenuBar4_2 = New System.Windows.Forms.MenuItem
        Menu원장3 = New System.Windows.Forms.MenuItem
        Menu원장4 = New System.Windows.Forms.MenuItem
        MenuBar4_4 = New System.Windows.Forms.MenuItem
        Menu원장5 = New System.Windows.Forms.MenuItem
        Menu원장5_1 = New System.Windows.Forms.MenuItem
        Menu원장5_2 = New System.Windows.Forms.MenuItem
        Menu원장5_3 = New System.Windows.Forms.MenuItem
        Menu원장5_4 = New System.Windows.Forms.MenuItem
        Menu원장5_5 = New System.Windows.Forms.MenuItem
        MenuBar4_5 = New System.Windows.Forms.MenuItem
        Menu원장6 = New System.Windows.Forms.MenuItem
        Menu원장7 = New System.Windows.Forms.MenuItem
        Menu원장8 = New System.Windows.Forms.MenuItem
        MenuBar4_8 = New System.Windows.Forms.MenuItem
        Menu원장9 = New System.Windows.Forms.MenuItem
        Menu원장9_1 = New System.Windows.Forms.MenuItem
        Menu원장9_2 = New System.Windows.Forms.MenuItem
        Menu원장10 = New System.Windows.Forms.MenuItem
        Menu원장10_1 = New System.Windows.Forms.MenuItem
        Menu원장10_2 = New System.Windows.Forms.MenuItem
        Menu어음 = New System.Windows.Forms.MenuItem
        Menu어음1 = New System.Windows.Forms.MenuItem
        MenuItem147 = New System.Windows.Forms.MenuItem
        Menu어음2 = New System.Windows.Forms.MenuItem
        Menu어음3 = New System.Windows.Forms.MenuItem
        MenuItem155 = New System.Windows.Forms.MenuItem
        Menu어음4 = New System.Windows.Forms.MenuItem
        MenuItem5 = New System.Windows.Forms.MenuItem
        Menu어음5 = New System.Windows.Forms.MenuItem
        Menu어음6 = New System.Windows.Forms.MenuItem
        Menu기타 = New System.Windows.Forms.MenuItem
        Menu기타1 = New System.Windows.Forms.MenuItem
        Menu기타2 = New System.Windows.Forms.MenuItem
        MenuItem186 = New System.Windows.Forms.MenuItem
        Menu기타3 = New System.Windows.Forms.MenuItem
        Menu기타4 = New System.Windows.Forms.MenuItem
        MenuItem189 = New System.Windows.Forms.MenuItem
        Menu기타5 = New System.Windows.Forms.MenuItem
        Menu기타5_1 = New System.Windows.Forms.MenuItem
        Menu기타5_2 = New System.Windows.Forms.MenuItem
        Menu기타5_3 = New System.Windows.Forms.MenuItem
        Menu기타5_4 = New System.Windows.Forms.MenuItem
        ctm계정과목변경 = New System.Windows.Forms.MenuItem
        ctm계정전기이월수정 = New System.Windows.Forms.MenuItem
        Menu기타5_5 = New System.Windows.Forms.MenuItem
        Menu기타5_6 = New System.Windows.Forms.MenuItem
        Menu기타5_7 = New System.Windows.Forms.MenuItem
        Menu기타5_8 = New System.Windows.Forms.MenuItem
        Menu기타5_9 = New System.Windows.Forms.MenuItem
        Menu기타5_10 = New System.Windows.Forms.MenuItem
        Menu기타5_11 = New System.Windows.Forms.MenuItem
        Menu기타5_12 = New System.Windows.Forms.MenuItem
        Menu기타5_13 = New System.Windows.Forms.MenuItem
        Menu기타5_14 = New System.Windows.Forms.MenuItem
        Menu기타5_15 = New System.Windows.Forms.MenuItem
        Menu기타5_16 = New System.Windows.Forms.MenuItem
        ctm매장선택 = New System.Windows.Forms.MenuItem
        ctm품목정의 = New System.Windows.Forms.MenuItem
        ctm대분류별할인 = New System.Windows.Forms.MenuItem
        ctm기타공통처리 = New System.Windows.Forms.MenuItem
        ctm받을어음할인한도 = New System.Windows.Forms.MenuItem
        ctm현황용거래처 = New System.Windows.Forms.MenuItem
        ctm급여수당항목 = New System.Windows.Forms.MenuItem
        ctm예비 = New System.Windows.Forms.MenuItem
        Menu기타6 = New System.Windows.Forms.MenuItem
        Menu기타6_1 = New System.Windows.Forms.MenuItem
        Menu기타6_2 = New System.Windows.Forms.MenuItem
        Menu기타6_3 = New System.Windows.Forms.MenuItem
        Menu기타6_4 = New System.Windows.Forms.MenuItem
        Menu기타6_5 = New System.Windows.Forms.MenuItem
        Menu기타6_6 = New System.Windows.Forms.MenuItem
        Menu기타6_7 = New System.Windows.Forms.MenuItem
        Menu기타6_8 = New System.Windows.Forms.MenuItem
        Menu기타6_9 = New System.Windows.Forms.MenuItem
        Menu기타6_10 = New System.Windows.Forms.MenuItem
        Menu기타6_11 = New System.Windows.Forms.MenuItem
        Menu기타6_12 = New System.Windows.Forms.MenuItem
        Menu기타6_13 = New System.Windows.Forms.MenuItem
        Menu기타6_14 = New System.Windows.Forms.MenuItem
        Menu기타6_15 = New System.Windows.Forms.MenuItem
        Menu기타6_16 = New System.Windows.Forms.MenuItem
        Menu기타6_17 = New System.Windows.Forms.MenuItem
        Menu기타6_18 = New System.Windows.Forms.MenuItem
        Menu기타6_19 = New System.Windows.Forms.MenuItem
        Menu기타6_20 = New System.Windows.Forms.MenuItem
        Menu기타6_21 = New System.Windows.Forms.MenuItem
        Menu기타6_22 = New System.Windows.Forms.MenuItem
        Menu기타6_23 = New System.Windows.Forms.MenuItem
        Menu기타6_24 = New System.Windows.Forms.MenuItem
        Menu기타6_25 = New System.Windows.Forms.MenuItem
        Menu기타6_26 = New System.Windows.Forms.MenuItem
        Menu기타6_27 = New System.Windows.Forms.MenuItem
        Menu기타6_28 = New System.Windows.Forms.MenuItem
        Menu기타6_29 = New System.Windows.Forms.MenuItem
        Menu기타6_30 = New System.Windows.Forms.MenuItem
        Menu기타6_31 = New System.Windows.Forms.MenuItem
        Menu기타6_32 = New System.Windows.Forms.MenuItem
        Menu기타6_33 = New System.Windows.Forms.MenuItem
        MenuItem192 = New System.Windows.Forms.MenuItem
        Menu기타7 = New System.Windows.Forms.MenuItem
        Menu기타8 = New System.Windows.Forms.MenuItem
        Menu기타9 = New System.Windows.Forms.MenuItem
        MenuItem196 = New System.Windows.Forms.MenuItem
        Menu기타10 = New System.Windows.Forms.MenuItem
        Menu서비스 = New System.Windows.Forms.MenuItem
        Menu서비스1 = New System.Windows.Forms.MenuItem
        Menu서비스2 = New System.Windows.Forms.MenuItem
        Menu서비스3 = New System.Windows.Forms.MenuItem
        Menu서비스4 = New System.Windows.Forms.MenuItem
        Menu서비스5 = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'MainMenuDR
        '
        Me.MainMenuDR.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매, Menu고객, Menu재고, Menu원장, Menu어음, Menu기타, Menu서비스})
        '
        'Menu판매
        '
        Me.Menu판매.Index = 0
        Me.Menu판매.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매1, Menu판매2, MenuBar1_2, Menu판매3, MenuBar1_3, Menu판매4, Menu판매5, Menu판매6, Menu판매7, MenuBar1_7, Menu판매8, Menu판매9, MenuBar1_9, Menu판매10})
        Me.Menu판매.Text = "판매(&A)"
        '
        'Menu판매1
        '
        Me.Menu판매1.Index = 0
        Me.Menu판매1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매1_1, Menu판매1_2, Menu판매1_3, Menu판매1_4, Menu판매1_5, Menu판매1_6, Menu판매1_7, Menu판매1_8, Menu판매1_9, Menu판매1_10, Menu판매1_11, Menu판매1_12, Menu판매1_13, Menu판매1_14, Menu판매1_15, Menu판매1_16, Menu판매1_17, Menu판매1_18, Menu판매1_19, Menu판매1_20, Menu판매1_21, Menu판매1_22, Menu판매1_23})
        Me.Menu판매1.Text = "매출조회(&Q)"
        '
        'Menu판매1_1
        '
        Me.Menu판매1_1.Index = 0
        Me.Menu판매1_1.Text = "1. 거래처별매출"
        '
        'Menu판매1_2
        '
        Me.Menu판매1_2.Index = 1
        Me.Menu판매1_2.Text = "2. 거래처별현황"
        '
        'Menu판매1_3
        '
        Me.Menu판매1_3.Index = 2
        Me.Menu판매1_3.Text = "3. 품목별매출"
        '
        'Menu판매1_4
        '
        Me.Menu판매1_4.Index = 3
        Me.Menu판매1_4.Text = "4. 거래처별매출조회"
        '
        'Menu판매1_5
        '
        Me.Menu판매1_5.Index = 4
        Me.Menu판매1_5.Text = "5. 매출+반품현황"
        '
        'Menu판매1_6
        '
        Me.Menu판매1_6.Index = 5
        Me.Menu판매1_6.Text = "6. 매출손익"
        '
        'Menu판매1_7
        '
        Me.Menu판매1_7.Index = 6
        Me.Menu판매1_7.Text = "7. 단위별매출"
        '
        'Menu판매1_8
        '
        Me.Menu판매1_8.Index = 7
        Me.Menu판매1_8.Text = "8. 미수잔액"
        '
        'Menu판매1_9
        '
        Me.Menu판매1_9.Index = 8
        Me.Menu판매1_9.Text = "9. 미수잔액집계표"
        '
        'Menu판매1_10
        '
        Me.Menu판매1_10.Index = 9
        Me.Menu판매1_10.Text = "10. 미수잔액내역서"
        '
        'Menu판매1_11
        '
        Me.Menu판매1_11.Index = 10
        Me.Menu판매1_11.Text = "11. 미수잔액삭감내역"
        '
        'Menu판매1_12
        '
        Me.Menu판매1_12.Index = 11
        Me.Menu판매1_12.Text = "12. 미수대장(입금만)"
        '
        'Menu판매1_13
        '
        Me.Menu판매1_13.Index = 12
        Me.Menu판매1_13.Text = "13. 미수대장(매출+입금)"
        '
        'Menu판매1_14
        '
        Me.Menu판매1_14.Index = 13
        Me.Menu판매1_14.Text = "14. 미수대장(매출만)"
        '
        'Menu판매1_15
        '
        Me.Menu판매1_15.Index = 14
        Me.Menu판매1_15.Text = "15. 미수금상세조회"
        '
        'Menu판매1_16
        '
        Me.Menu판매1_16.Index = 15
        Me.Menu판매1_16.Text = "16. 거래처별미수금조회"
        '
        'Menu판매1_17
        '
        Me.Menu판매1_17.Index = 16
        Me.Menu판매1_17.Text = "17. 한거래처미수금액요약"
        '
        'Menu판매1_18
        '
        Me.Menu판매1_18.Index = 17
        Me.Menu판매1_18.Text = "18. 거래처별매출및반품"
        '
        'Menu판매1_19
        '
        Me.Menu판매1_19.Index = 18
        Me.Menu판매1_19.Text = "19. 거래처별매출,반품집계"
        '
        'Menu판매1_20
        '
        Me.Menu판매1_20.Index = 19
        Me.Menu판매1_20.Text = "20. 거래처별반품조회"
        '
        'Menu판매1_21
        '
        Me.Menu판매1_21.Index = 20
        Me.Menu판매1_21.Text = "21. 거래처별미수반품조회"
        '
        'Menu판매1_22
        '
        Me.Menu판매1_22.Index = 21
        Me.Menu판매1_22.Text = "22. 중분류별조회"
        '
        'Menu판매1_23
        '
        Me.Menu판매1_23.Index = 22
        Me.Menu판매1_23.Text = "23. 공란반품조회"
        '
        'Menu판매2
        '
        Me.Menu판매2.Index = 1
        Me.Menu판매2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매2_1, Menu판매2_2, Menu판매2_3, Menu판매2_4, MenuItem7, Menu판매2_5})
        Me.Menu판매2.Text = "매출입력(&I)"
        '
        'Menu판매2_1
        '
        Me.Menu판매2_1.Index = 0
        Me.Menu판매2_1.Text = "1. 신속입력(표준)"
        '
        'Menu판매2_2
        '
        Me.Menu판매2_2.Index = 1
        Me.Menu판매2_2.Text = "2. 신속입력(분류)"
        '
        'Menu판매2_3
        '
        Me.Menu판매2_3.Index = 2
        Me.Menu판매2_3.Text = "3. 빠른입력(카드제외)"
        '
        'Menu판매2_4
        '
        Me.Menu판매2_4.Index = 3
        Me.Menu판매2_4.Text = "4. 총체매출입력"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "5. 빠른입력(카드포함)"
        '
        'Menu판매2_5
        '
        Me.Menu판매2_5.Index = 5
        Me.Menu판매2_5.Text = "6. 매입/매출일괄입력"
        '
        'MenuBar1_2
        '
        Me.MenuBar1_2.Index = 2
        Me.MenuBar1_2.Text = "-"
        '
        'Menu판매3
        '
        Me.Menu판매3.Index = 3
        Me.Menu판매3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매3_1, Menu판매3_2, Menu판매3_3, MenuItem51, Menu판매3_4, MenuItem53, Menu판매3_5})
        Me.Menu판매3.Text = "전표출력/수정(&P)"
        '
        'Menu판매3_1
        '
        Me.Menu판매3_1.Index = 0
        Me.Menu판매3_1.Text = "1. 거래명세서"
        '
        'Menu판매3_2
        '
        Me.Menu판매3_2.Index = 1
        Me.Menu판매3_2.Text = "2. 반품명세서(반품+ 매출감)"
        '
        'Menu판매3_3
        '
        Me.Menu판매3_3.Index = 2
        Me.Menu판매3_3.Text = "3. 카드전표"
        '
        'MenuItem51
        '
        Me.MenuItem51.Index = 3
        Me.MenuItem51.Text = "4. 입출금상세 및 거래명세서"
        '
        'Menu판매3_4
        '
        Me.Menu판매3_4.Index = 4
        Me.Menu판매3_4.Text = "5. 거래명세서 재출력"
        '
        'MenuItem53
        '
        Me.MenuItem53.Index = 5
        Me.MenuItem53.Text = "6. 매출Upload시 주의 사항"
        '
        'Menu판매3_5
        '
        Me.Menu판매3_5.Index = 6
        Me.Menu판매3_5.Text = "7. 사용자 설정출력"
        '
        'MenuBar1_3
        '
        Me.MenuBar1_3.Index = 4
        Me.MenuBar1_3.Text = "-"
        '
        'Menu판매4
        '
        Me.Menu판매4.Index = 5
        Me.Menu판매4.Text = "송금관리(&B)"
        '
        'Menu판매5
        '
        Me.Menu판매5.Index = 6
        Me.Menu판매5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매5_1, Menu판매5_2, Menu판매5_3, Menu판매5_4, Menu판매5_5, Menu판매5_6, Menu판매5_7, Menu판매5_8, Menu판매5_9})
        Me.Menu판매5.Text = "판매현황(&E)"
        '
        'Menu판매5_1
        '
        Me.Menu판매5_1.Index = 0
        Me.Menu판매5_1.Text = "1. 일일매출및미수"
        '
        'Menu판매5_2
        '
        Me.Menu판매5_2.Index = 1
        Me.Menu판매5_2.Text = "2. 일간(통합)"
        '
        'Menu판매5_3
        '
        Me.Menu판매5_3.Index = 2
        Me.Menu판매5_3.Text = "3. 일간(거래처별)"
        '
        'Menu판매5_4
        '
        Me.Menu판매5_4.Index = 3
        Me.Menu판매5_4.Text = "4. 월간(통합)"
        '
        'Menu판매5_5
        '
        Me.Menu판매5_5.Index = 4
        Me.Menu판매5_5.Text = "5. 월간(거래처별)"
        '
        'Menu판매5_6
        '
        Me.Menu판매5_6.Index = 5
        Me.Menu판매5_6.Text = "6. 년간(통합)"
        '
        'Menu판매5_7
        '
        Me.Menu판매5_7.Index = 6
        Me.Menu판매5_7.Text = "7. 년간(거래처별)"
        '
        'Menu판매5_8
        '
        Me.Menu판매5_8.Index = 7
        Me.Menu판매5_8.Text = "8. 기간별매출대비미수증감"
        '
        'Menu판매5_9
        '
        Me.Menu판매5_9.Index = 8
        Me.Menu판매5_9.Text = "9. 품목별손익"
        '
        'Menu판매6
        '
        Me.Menu판매6.Index = 7
        Me.Menu판매6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매6_1, Menu판매6_2, Menu판매6_3})
        Me.Menu판매6.Text = "판매제표(&G)"
        '
        'Menu판매6_1
        '
        Me.Menu판매6_1.Index = 0
        Me.Menu판매6_1.Text = "1. 매출현황"
        '
        'Menu판매6_2
        '
        Me.Menu판매6_2.Index = 1
        Me.Menu판매6_2.Text = "2. 거래처별매출현황"
        '
        'Menu판매6_3
        '
        Me.Menu판매6_3.Index = 2
        Me.Menu판매6_3.Text = "3. 매출이익분석표"
        '
        'Menu판매7
        '
        Me.Menu판매7.Index = 8
        Me.Menu판매7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매7_1, Menu판매7_2, Menu판매7_3, Menu판매7_4, Menu판매7_5, Menu판매7_6, Menu판매7_7, Menu판매7_8})
        Me.Menu판매7.Text = "이자/거래처 원장(&C)"
        '
        'Menu판매7_1
        '
        Me.Menu판매7_1.Index = 0
        Me.Menu판매7_1.Text = "1. 매출 이자계산"
        '
        'Menu판매7_2
        '
        Me.Menu판매7_2.Index = 1
        Me.Menu판매7_2.Text = "2. 미수금에 대한 이자"
        '
        'Menu판매7_3
        '
        Me.Menu판매7_3.Index = 2
        Me.Menu판매7_3.Text = "3. 매출및미수목록"
        '
        'Menu판매7_4
        '
        Me.Menu판매7_4.Index = 3
        Me.Menu판매7_4.Text = "4. 매출/미수장"
        '
        'Menu판매7_5
        '
        Me.Menu판매7_5.Index = 4
        Me.Menu판매7_5.Text = "5. 매출장"
        '
        'Menu판매7_6
        '
        Me.Menu판매7_6.Index = 5
        Me.Menu판매7_6.Text = "6. 이자리스트"
        '
        'Menu판매7_7
        '
        Me.Menu판매7_7.Index = 6
        Me.Menu판매7_7.Text = "7. 이자영수증"
        '
        'Menu판매7_8
        '
        Me.Menu판매7_8.Index = 7
        Me.Menu판매7_8.Text = "8. 월 이자계정"
        '
        'MenuBar1_7
        '
        Me.MenuBar1_7.Index = 9
        Me.MenuBar1_7.Text = "-"
        '
        'Menu판매8
        '
        Me.Menu판매8.Index = 10
        Me.Menu판매8.Text = "판매집계(&P)"
        '
        'Menu판매9
        '
        Menu판매9.Index = 11
        Menu판매9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu판매9_1, Menu판매9_2, Menu판매9_3, Menu판매9_4, Menu판매9_5, Menu판매9_6, Menu판매9_7, Menu판매9_8, Menu판매9_9, Menu판매9_10, Menu판매9_11, Menu판매9_12, Menu판매9_13, Menu판매9_14})
        Menu판매9.Text = "기타 업무(&J)"
        '
        'Menu판매9_1
        '
        Menu판매9_1.Index = 0
        Menu판매9_1.Text = "1. 거래처 및 인수자명의 일괄변환"
        '
        'Menu판매9_2
        '
        Menu판매9_2.Index = 1
        Menu판매9_2.Text = "2. 삭제된 매출/입금의 복구"
        '
        'Menu판매9_3
        '
        Menu판매9_3.Index = 2
        Menu판매9_3.Text = "3. 거래처 Code순서 정리"
        '
        'Menu판매9_4
        '
        Menu판매9_4.Index = 3
        Menu판매9_4.Text = "4. 거래처별혜택율"
        '
        'Menu판매9_5
        '
        Menu판매9_5.Index = 4
        Menu판매9_5.Text = "5. 품목Code 순서 정리"
        '
        'Menu판매9_6
        '
        Menu판매9_6.Index = 5
        Menu판매9_6.Text = "6. 품목마스터 존재유무 확인"
        '
        'Menu판매9_7
        '
        Menu판매9_7.Index = 6
        Menu판매9_7.Text = "7. 회수금액 잘못설정 된거. 소멸 처리"
        '
        'Menu판매9_8
        '
        Menu판매9_8.Index = 7
        Menu판매9_8.Text = "8. 매출월별조회 항목 수정준비"
        '
        'Menu판매9_9
        '
        Menu판매9_9.Index = 8
        Menu판매9_9.Text = "9. FTP 연결확인 및 전송 (PartneCode)"
        '
        'Menu판매9_10
        '
        Menu판매9_10.Index = 9
        Menu판매9_10.Text = "10. FTP 전송(입출금장)"
        '
        'Menu판매9_11
        '
        Menu판매9_11.Index = 10
        Menu판매9_11.Text = "11. 수금제외 문제점 처리"
        '
        'Menu판매9_12
        '
        Menu판매9_12.Index = 11
        Menu판매9_12.Text = "12. 파일 SEEK/INDEX"
        '
        'Menu판매9_13
        '
        Menu판매9_13.Index = 12
        Menu판매9_13.Text = "13. 기간별거래처 분석"
        '
        'Menu판매9_14
        '
        Menu판매9_14.Index = 13
        Menu판매9_14.Text = "14. 제외월 분단위 합산작업"
        '
        'MenuBar1_9
        '
        Me.MenuBar1_9.Index = 12
        Me.MenuBar1_9.Text = "-"
        '
        'Menu판매10
        '
        Me.Menu판매10.Index = 13
        Me.Menu판매10.Text = "업무종료(&K)"
        '
        'Menu고객
        '
        Me.Menu고객.Index = 1
        Me.Menu고객.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu고객1, Menu고객2, MenuBar2_2, Menu고객3, Menu고객4, MenuBar2_4, Menu고객5, Menu고객6, MenuBar2_6, Menu고객7, Menu고객8, MenuBar2_8, Menu고객9})
        Me.Menu고객.Text = "거래처관리(&B)"
        '
        'Menu고객1
        '
        Me.Menu고객1.Index = 0
        Me.Menu고객1.Text = "거래처등록(&F)"
        '
        'Menu고객2
        '
        Me.Menu고객2.Index = 1
        Me.Menu고객2.Text = "거래처Code순서정리(&C)"
        '
        'MenuBar2_2
        '
        Me.MenuBar2_2.Index = 2
        Me.MenuBar2_2.Text = "-"
        '
        'Menu고객3
        '
        Me.Menu고객3.Index = 3
        Me.Menu고객3.Text = "거래처분리(&L)"
        '
        'Menu고객4
        '
        Me.Menu고객4.Index = 4
        Me.Menu고객4.Text = "년간 매출순(&T)"
        '
        'MenuBar2_4
        '
        Me.MenuBar2_4.Index = 5
        Me.MenuBar2_4.Text = "-"
        '
        'Menu고객5
        '
        Me.Menu고객5.Index = 6
        Me.Menu고객5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu고객5_1, Menu고객5_2, Menu고객5_3, Menu고객5_4})
        Me.Menu고객5.Text = "고객혜택현황(&R)"
        '
        'Menu고객5_1
        '
        Me.Menu고객5_1.Index = 0
        Me.Menu고객5_1.Text = "1. 할인,Rebate,반품비 혜택"
        '
        'Menu고객5_2
        '
        Me.Menu고객5_2.Index = 1
        Me.Menu고객5_2.Text = "2. 판매장려금,간판및기타혜택"
        '
        'Menu고객5_3
        '
        Me.Menu고객5_3.Index = 2
        Me.Menu고객5_3.Text = "3. 반품수수료"
        '
        'Menu고객5_4
        '
        Me.Menu고객5_4.Index = 3
        Me.Menu고객5_4.Text = "4. 거래처별혜택율"
        '
        'Menu고객6
        '
        Me.Menu고객6.Index = 7
        Me.Menu고객6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu고객6_1, Menu고객6_2, Menu고객6_3, Menu고객6_4})
        Me.Menu고객6.Text = "거래처원장(&M)"
        '
        'Menu고객6_1
        '
        Me.Menu고객6_1.Index = 0
        Me.Menu고객6_1.Text = "1. 매입장"
        '
        'Menu고객6_2
        '
        Me.Menu고객6_2.Index = 1
        Me.Menu고객6_2.Text = "2. 매출장"
        '
        'Menu고객6_3
        '
        Me.Menu고객6_3.Index = 2
        Me.Menu고객6_3.Text = "3. 매출/입금장 (반품포함)"
        '
        'Menu고객6_4
        '
        Me.Menu고객6_4.Index = 3
        Me.Menu고객6_4.Text = "4. 원장조회"
        '
        'MenuBar2_6
        '
        Me.MenuBar2_6.Index = 8
        Me.MenuBar2_6.Text = "-"
        '
        'Menu고객7
        '
        Me.Menu고객7.Index = 9
        Me.Menu고객7.Text = "회수계정(&N)"
        '
        'Menu고객8
        '
        Me.Menu고객8.Index = 10
        Me.Menu고객8.Text = "회수장(&O)"
        '
        'MenuBar2_8
        '
        Me.MenuBar2_8.Index = 11
        Me.MenuBar2_8.Text = "-"
        '
        'Menu고객9
        '
        Me.Menu고객9.Index = 12
        Me.Menu고객9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu고객9_1, Menu고객9_2, Menu고객9_3})
        Me.Menu고객9.Text = "일괄처리/환원(&P)"
        '
        'Menu고객9_1
        '
        Me.Menu고객9_1.Index = 0
        Me.Menu고객9_1.Text = "1. 매출처명세서"
        '
        'Menu고객9_2
        '
        Me.Menu고객9_2.Index = 1
        Me.Menu고객9_2.Text = "2. 거래처 자료일괄처리"
        '
        'Menu고객9_3
        '
        Me.Menu고객9_3.Index = 2
        Me.Menu고객9_3.Text = "3. 거래처 자료복귀"
        '
        'Menu재고
        '
        Me.Menu재고.Index = 2
        Me.Menu재고.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu재고1, Menu재고2, MenuBar3_2, Menu재고3, Menu재고4, MenuBar3_4, Menu재고5, Menu재고6, Menu재고7, MenuBar3_7, Menu재고8, Menu재고9, MenuBar3_9, Menu재고10})
        Me.Menu재고.Text = "재고관리(&C)"
        '
        'Menu재고1
        '
        Me.Menu재고1.Index = 0
        Me.Menu재고1.Text = "품목등록(전용)"
        '
        'Menu재고2
        '
        Me.Menu재고2.Index = 1
        Me.Menu재고2.Text = "품목등록(착오전용)"
        '
        'MenuBar3_2
        '
        Me.MenuBar3_2.Index = 2
        Me.MenuBar3_2.Text = "-"
        '
        'Menu재고3
        '
        Me.Menu재고3.Index = 3
        Me.Menu재고3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu재고3_1, Menu재고3_2, Menu재고3_3, Menu재고3_4, Menu재고3_5})
        Me.Menu재고3.Text = "불량입출고"
        '
        'Menu재고3_1
        '
        Me.Menu재고3_1.Index = 0
        Me.Menu재고3_1.Text = "1. 불량품입출고"
        '
        'Menu재고3_2
        '
        Me.Menu재고3_2.Index = 1
        Me.Menu재고3_2.Text = "2. 불량품입출조회"
        '
        'Menu재고3_3
        '
        Me.Menu재고3_3.Index = 2
        Me.Menu재고3_3.Text = "3. 도난/파손,입출관리"
        '
        'Menu재고3_4
        '
        Me.Menu재고3_4.Index = 3
        Me.Menu재고3_4.Text = "4. 반환/불입 입출관리"
        '
        'Menu재고3_5
        '
        Me.Menu재고3_5.Index = 4
        Me.Menu재고3_5.Text = "5. 상품권 등록/순서정리"
        '
        'Menu재고4
        '
        Me.Menu재고4.Index = 4
        Me.Menu재고4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu재고4_1, Menu재고4_2, Menu재고4_3, Menu재고4_4})
        Me.Menu재고4.Text = "배정입출고"
        '
        'Menu재고4_1
        '
        Me.Menu재고4_1.Index = 0
        Me.Menu재고4_1.Text = "1. 배정출고"
        '
        'Menu재고4_2
        '
        Me.Menu재고4_2.Index = 1
        Me.Menu재고4_2.Text = "2. 배정반출"
        '
        'Menu재고4_3
        '
        Me.Menu재고4_3.Index = 2
        Me.Menu재고4_3.Text = "3. 배정조회"
        '
        'Menu재고4_4
        '
        Me.Menu재고4_4.Index = 3
        Me.Menu재고4_4.Text = "4. 광고명세서출력"
        '
        'MenuBar3_4
        '
        Me.MenuBar3_4.Index = 5
        Me.MenuBar3_4.Text = "-"
        '
        'Menu재고5
        '
        Me.Menu재고5.Index = 6
        Me.Menu재고5.Text = "동물병원등록"
        '
        'Menu재고6
        '
        Me.Menu재고6.Index = 7
        Me.Menu재고6.Text = "초도품입출고"
        '
        'Menu재고7
        '
        Me.Menu재고7.Index = 8
        Me.Menu재고7.Text = "기념품입출고"
        '
        'MenuBar3_7
        '
        Me.MenuBar3_7.Index = 9
        Me.MenuBar3_7.Text = "-"
        '
        'Menu재고8
        '
        Me.Menu재고8.Index = 10
        Me.Menu재고8.Text = "창고재고현황"
        '
        'Menu재고9
        '
        Me.Menu재고9.Index = 11
        Me.Menu재고9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu재고9_1, Menu재고9_2})
        Me.Menu재고9.Text = "입고정산"
        '
        'Menu재고9_1
        '
        Me.Menu재고9_1.Index = 0
        Me.Menu재고9_1.Text = "1. 정산등록&조회"
        '
        'Menu재고9_2
        '
        Me.Menu재고9_2.Index = 1
        Me.Menu재고9_2.Text = "2. 정산내역서조회"
        '
        'MenuBar3_9
        '
        Me.MenuBar3_9.Index = 12
        Me.MenuBar3_9.Text = "-"
        '
        'Menu재고10
        '
        Me.Menu재고10.Index = 13
        Me.Menu재고10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu재고10_1, Menu재고10_2})
        Me.Menu재고10.Text = "업무종료(&K)"
        '
        'Menu재고10_1
        '
        Me.Menu재고10_1.Index = 0
        Me.Menu재고10_1.Text = "1. 전용품목, 재고, 입출고 정리"
        '
        'Menu재고10_2
        '
        Me.Menu재고10_2.Index = 1
        Me.Menu재고10_2.Text = "2. 착오전용품목, 입출고 정리"
        '
        'Menu원장
        '
        Me.Menu원장.Index = 3
        Me.Menu원장.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu원장1, Menu원장2, MenuBar4_2, Menu원장3, Menu원장4, MenuBar4_4, Menu원장5, MenuBar4_5, Menu원장6, Menu원장7, Menu원장8, MenuBar4_8, Menu원장9, Menu원장10})
        Me.Menu원장.Text = "원장관리(&D)"
        '
        'Menu원장1
        '
        Me.Menu원장1.Index = 0
        Me.Menu원장1.Text = "계정관리(&U)"
        '
        'Menu원장2
        '
        Me.Menu원장2.Index = 1
        Me.Menu원장2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu원장2_1, Menu원장2_2, Menu원장2_3, Menu원장2_4, Menu원장2_5})
        Me.Menu원장2.Text = "기초자료입력(&T)"
        '
        'Menu원장2_1
        '
        Me.Menu원장2_1.Index = 0
        Me.Menu원장2_1.Text = "1. 예산자료입력"
        '
        'Menu원장2_2
        '
        Me.Menu원장2_2.Index = 1
        Me.Menu원장2_2.Text = "2. 할부금결산처리"
        '
        'Menu원장2_3
        '
        Me.Menu원장2_3.Index = 2
        Me.Menu원장2_3.Text = "3. 미수금내역설정자동물음"
        '
        'Menu원장2_4
        '
        Me.Menu원장2_4.Index = 3
        Me.Menu원장2_4.Text = "4. 창고별재고자료입력(자동물음)"
        '
        'Menu원장2_5
        '
        Me.Menu원장2_5.Index = 4
        Me.Menu원장2_5.Text = "5. 불량재고이월"
        '
        'MenuBar4_2
        '
        Me.MenuBar4_2.Index = 2
        Me.MenuBar4_2.Text = "-"
        '
        'Menu원장3
        '
        Me.Menu원장3.Index = 3
        Me.Menu원장3.Text = "전기/자동대체(&I)"
        '
        'Menu원장4
        '
        Me.Menu원장4.Index = 4
        Me.Menu원장4.Text = "입출금일괄처리(&A)"
        '
        'MenuBar4_4
        '
        Me.MenuBar4_4.Index = 5
        Me.MenuBar4_4.Text = "-"
        '
        'Menu원장5
        '
        Me.Menu원장5.Index = 6
        Me.Menu원장5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu원장5_1, Menu원장5_2, Menu원장5_3, Menu원장5_4, Menu원장5_5})
        Me.Menu원장5.Text = "품목관리(&W)"
        '
        'Menu원장5_1
        '
        Me.Menu원장5_1.Index = 0
        Me.Menu원장5_1.Text = "1. 품목 Code 순서정리"
        '
        'Menu원장5_2
        '
        Me.Menu원장5_2.Index = 1
        Me.Menu원장5_2.Text = "2. 사은품/염가기증 입출고"
        '
        'Menu원장5_3
        '
        Me.Menu원장5_3.Index = 2
        Me.Menu원장5_3.Text = "3. 품목 삭제,자직복구"
        '
        'Menu원장5_4
        '
        Me.Menu원장5_4.Index = 3
        Me.Menu원장5_4.Text = "4. 현재고 자료복귀"
        '
        'Menu원장5_5
        '
        Me.Menu원장5_5.Index = 4
        Me.Menu원장5_5.Text = "5. 품목master 존재 여부 확인"
        '
        'MenuBar4_5
        '
        Me.MenuBar4_5.Index = 7
        Me.MenuBar4_5.Text = "-"
        '
        'Menu원장6
        '
        Me.Menu원장6.Index = 8
        Me.Menu원장6.Text = "할부금명세작성(&G)"
        '
        'Menu원장7
        '
        Me.Menu원장7.Index = 9
        Me.Menu원장7.Text = "마감,결산처리(&E)"
        '
        'Menu원장8
        '
        Me.Menu원장8.Index = 10
        Me.Menu원장8.Text = "마감취소(&N)"
        '
        'MenuBar4_8
        '
        Me.MenuBar4_8.Index = 11
        Me.MenuBar4_8.Text = "-"
        '
        'Menu원장9
        '
        Me.Menu원장9.Index = 12
        Me.Menu원장9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu원장9_1, Menu원장9_2})
        Me.Menu원장9.Text = "매출전표처리(&M)"
        '
        'Menu원장9_1
        '
        Me.Menu원장9_1.Index = 0
        Me.Menu원장9_1.Text = "1. 매출전표(미매칭금액반품)"
        '
        'Menu원장9_2
        '
        Me.Menu원장9_2.Index = 1
        Me.Menu원장9_2.Text = "2. 반품전표(미매칭금액매출)"
        '
        'Menu원장10
        '
        Me.Menu원장10.Index = 13
        Me.Menu원장10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu원장10_1, Menu원장10_2})
        Me.Menu원장10.Text = "업무종료(&H)"
        '
        'Menu원장10_1
        '
        Me.Menu원장10_1.Index = 0
        Me.Menu원장10_1.Text = "1. 마감 취소"
        '
        'Menu원장10_2
        '
        Me.Menu원장10_2.Index = 1
        Me.Menu원장10_2.Text = "2. 재무계정 재정리"
        '
        'Menu어음
        '
        Me.Menu어음.Index = 4
        Me.Menu어음.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu어음1, MenuItem147, Menu어음2, Menu어음3, MenuItem155, Menu어음4, MenuItem5, Menu어음5, Menu어음6})
        Me.Menu어음.Text = "어음관리(&E)"
        '
        'Menu어음1
        '
        Me.Menu어음1.Index = 0
        Me.Menu어음1.Text = "어음수불관리(&B)"
        '
        'MenuItem147
        '
        Me.MenuItem147.Index = 1
        Me.MenuItem147.Text = "어음수불 수표전환(&E)"
        '
        'Menu어음2
        '
        Me.Menu어음2.Index = 2
        Me.Menu어음2.Text = "어음수불 일괄상환(&C)"
        '
        'Menu어음3
        '
        Me.Menu어음3.Index = 3
        Me.Menu어음3.Text = "어음이서대상조회(&G)"
        '
        'MenuItem155
        '
        Me.MenuItem155.Index = 4
        Me.MenuItem155.Text = "어음이서내역관리(&H)"
        '
        'Menu어음4
        '
        Me.Menu어음4.Index = 5
        Me.Menu어음4.Text = "계좌관리(&G)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 6
        Me.MenuItem5.Text = "어음할인한도관리"
        '
        'Menu어음5
        '
        Me.Menu어음5.Index = 7
        Me.Menu어음5.Text = "업무종료(&Q)"
        '
        'Menu어음6
        '
        Me.Menu어음6.Index = 8
        Me.Menu어음6.Text = "어음장 잘못자료 재정리"
        '
        'Menu기타
        '
        Me.Menu기타.Index = 5
        Me.Menu기타.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu기타1, Menu기타2, MenuItem186, Menu기타3, Menu기타4, MenuItem189, Menu기타5, Menu기타6, MenuItem192, Menu기타7, Menu기타8, Menu기타9, MenuItem196, Menu기타10})
        Me.Menu기타.Text = "기타(&F)"
        '
        'Menu기타1
        '
        Me.Menu기타1.Index = 0
        Me.Menu기타1.Text = "직원관리(&P)"
        '
        'Menu기타2
        '
        Me.Menu기타2.Index = 1
        Me.Menu기타2.Text = "영업실적관리(&L)"
        '
        'MenuItem186
        '
        Me.MenuItem186.Index = 2
        Me.MenuItem186.Text = "첨부자료 Browing"
        '
        'Menu기타3
        '
        Me.Menu기타3.Index = 3
        Me.Menu기타3.Text = "검색자료(&C)"
        '
        'Menu기타4
        '
        Me.Menu기타4.Index = 4
        Me.Menu기타4.Text = "검색자료 일괄신설(&M)"
        '
        'MenuItem189
        '
        Me.MenuItem189.Index = 5
        Me.MenuItem189.Text = "우편번호 설정(&Z)"
        '
        'Menu기타5
        '
        Me.Menu기타5.Index = 6
        Me.Menu기타5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu기타5_1, Menu기타5_2, Menu기타5_3, Menu기타5_4, Menu기타5_5, Menu기타5_6, Menu기타5_7, Menu기타5_8, Menu기타5_9, Menu기타5_10, Menu기타5_11, Menu기타5_12, Menu기타5_13, Menu기타5_14, Menu기타5_15, Menu기타5_16})
        Me.Menu기타5.Text = "공통자료관리(&I)"
        '
        'Menu기타5_1
        '
        Me.Menu기타5_1.Index = 0
        Me.Menu기타5_1.Text = "1. 지역관리"
        '
        'Menu기타5_2
        '
        Menu기타5_2.Index = 1
        Menu기타5_2.Text = "2. 고객그룹관리"
        '
        'Menu기타5_3
        '
        Me.Menu기타5_3.Index = 2
        Me.Menu기타5_3.Text = "3. 거래형태관리"
        '
        'Menu기타5_4
        '
        Me.Menu기타5_4.Index = 3
        Me.Menu기타5_4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {ctm계정과목변경, ctm계정전기이월수정})
        Me.Menu기타5_4.Text = "4. 계정과목별조회"
        '
        'ctm계정과목변경
        '
        Me.ctm계정과목변경.Index = 0
        Me.ctm계정과목변경.Text = "계정과목변경"
        '
        'ctm계정전기이월수정
        '
        Me.ctm계정전기이월수정.Index = 1
        Me.ctm계정전기이월수정.Text = "계정전기이월수정"
        '
        'Menu기타5_5
        '
        Me.Menu기타5_5.Index = 4
        Me.Menu기타5_5.Text = "5. 영업소관리"
        '
        'Menu기타5_6
        '
        Me.Menu기타5_6.Index = 5
        Me.Menu기타5_6.Text = "6. VAN관리"
        '
        'Menu기타5_7
        '
        Me.Menu기타5_7.Index = 6
        Me.Menu기타5_7.Text = "7. 카드사관리"
        '
        'Menu기타5_8
        '
        Me.Menu기타5_8.Index = 7
        Me.Menu기타5_8.Text = "8. 은행관리"
        '
        'Menu기타5_9
        '
        Me.Menu기타5_9.Index = 8
        Me.Menu기타5_9.Text = "9. 권한관리"
        '
        'Menu기타5_10
        '
        Me.Menu기타5_10.Index = 9
        Me.Menu기타5_10.Text = "10. CS관리"
        '
        'Menu기타5_11
        '
        Me.Menu기타5_11.Index = 10
        Me.Menu기타5_11.Text = "11. 거래처관리"
        '
        'Menu기타5_12
        '
        Me.Menu기타5_12.Index = 11
        Me.Menu기타5_12.Text = "12. 품목관리"
        '
        'Menu기타5_13
        '
        Me.Menu기타5_13.Index = 12
        Me.Menu기타5_13.Text = "13. 재고관리"
        '
        'Menu기타5_14
        '
        Me.Menu기타5_14.Index = 13
        Me.Menu기타5_14.Text = "14. 통관관리"
        '
        'Menu기타5_15
        '
        Me.Menu기타5_15.Index = 14
        Me.Menu기타5_15.Text = "15. 원장관리"
        '
        'Menu기타5_16
        '
        Me.Menu기타5_16.Index = 15
        Me.Menu기타5_16.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {ctm매장선택, ctm품목정의, ctm대분류별할인, ctm기타공통처리, ctm받을어음할인한도, ctm현황용거래처, ctm급여수당항목, ctm예비})
        Me.Menu기타5_16.Text = "16. 기타 공통관리"
        '
        'ctm매장선택
        '
        Me.ctm매장선택.Index = 0
        Me.ctm매장선택.Text = "매장정보 입력"
        '
        'ctm품목정의
        '
        Me.ctm품목정의.Index = 1
        Me.ctm품목정의.Text = "품목정의 및 Default값 설정"
        '
        'ctm대분류별할인
        '
        Me.ctm대분류별할인.Index = 2
        Me.ctm대분류별할인.Text = "대분류별 할인/반품수수료 설정"
        '
        'ctm기타공통처리
        '
        Me.ctm기타공통처리.Index = 3
        Me.ctm기타공통처리.Text = "기타 공통관리 자료"
        '
        'ctm받을어음할인한도
        '
        Me.ctm받을어음할인한도.Index = 4
        Me.ctm받을어음할인한도.Text = "받을어음할인한도 설정"
        '
        'ctm현황용거래처
        '
        Me.ctm현황용거래처.Index = 5
        Me.ctm현황용거래처.Text = "현황용거래처설정"
        '
        'ctm급여수당항목
        '
        Me.ctm급여수당항목.Index = 6
        Me.ctm급여수당항목.Text = "급여수당항목설정"
        '
        'ctm예비
        '
        Me.ctm예비.Index = 7
        Me.ctm예비.Text = "예비"
        '
        'Menu기타6
        '
        Me.Menu기타6.Index = 7
        Me.Menu기타6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu기타6_1, Menu기타6_2, Menu기타6_3, Menu기타6_4, Menu기타6_5, Menu기타6_6, Menu기타6_7, Menu기타6_8, Menu기타6_9, Menu기타6_10, Menu기타6_11, Menu기타6_12, Menu기타6_13, Menu기타6_14, Menu기타6_15, Menu기타6_16, Menu기타6_17, Menu기타6_18, Menu기타6_19, Menu기타6_20, Menu기타6_21, Menu기타6_22, Menu기타6_23, Menu기타6_24, Menu기타6_25, Menu기타6_26, Menu기타6_27, Menu기타6_28, Menu기타6_29, Menu기타6_30, Menu기타6_31, Menu기타6_32, Menu기타6_33})
        Me.Menu기타6.Text = "DATA관리(&G)"
        '
        'Menu기타6_1
        '
        Me.Menu기타6_1.Index = 0
        Me.Menu기타6_1.Text = "1. 백업"
        '
        'Menu기타6_2
        '
        Me.Menu기타6_2.Index = 1
        Me.Menu기타6_2.Text = "2. 복구"
        '
        'Menu기타6_3
        '
        Me.Menu기타6_3.Index = 2
        Me.Menu기타6_3.Text = "3. 검색"
        '
        'Menu기타6_4
        '
        Me.Menu기타6_4.Index = 3
        Me.Menu기타6_4.Text = "4. 외부송신"
        '
        'Menu기타6_5
        '
        Me.Menu기타6_5.Index = 4
        Me.Menu기타6_5.Text = "5. 외부수신"
        '
        'Menu기타6_6
        '
        Me.Menu기타6_6.Index = 5
        Me.Menu기타6_6.Text = "6. 외부반송"
        '
        'Menu기타6_7
        '
        Me.Menu기타6_7.Index = 6
        Me.Menu기타6_7.Text = "7. 년간백업"
        '
        'Menu기타6_8
        '
        Me.Menu기타6_8.Index = 7
        Me.Menu기타6_8.Text = "8. 년간복구"
        '
        'Menu기타6_9
        '
        Me.Menu기타6_9.Index = 8
        Me.Menu기타6_9.Text = "9. 자동백업"
        '
        'Menu기타6_10
        '
        Me.Menu기타6_10.Index = 9
        Me.Menu기타6_10.Text = "10. 기탁백업"
        '
        'Menu기타6_11
        '
        Me.Menu기타6_11.Index = 10
        Me.Menu기타6_11.Text = "11. DATA전송"
        '
        'Menu기타6_12
        '
        Me.Menu기타6_12.Index = 11
        Me.Menu기타6_12.Text = "12. DATA수신"
        '
        'Menu기타6_13
        '
        Me.Menu기타6_13.Index = 12
        Me.Menu기타6_13.Text = "13. 점포등록"
        '
        'Menu기타6_14
        '
        Me.Menu기타6_14.Index = 13
        Me.Menu기타6_14.Text = "14. 점포백업"
        '
        'Menu기타6_15
        '
        Me.Menu기타6_15.Index = 14
        Me.Menu기타6_15.Text = "15. 점포복원"
        '
        'Menu기타6_16
        '
        Me.Menu기타6_16.Index = 15
        Me.Menu기타6_16.Text = "16. 자직승급"
        '
        'Menu기타6_17
        '
        Me.Menu기타6_17.Index = 16
        Me.Menu기타6_17.Text = "17. 자직복귀"
        '
        'Menu기타6_18
        '
        Me.Menu기타6_18.Index = 17
        Me.Menu기타6_18.Text = "18. 거래처 자료일괄처리"
        '
        'Menu기타6_19
        '
        Me.Menu기타6_19.Index = 18
        Me.Menu기타6_19.Text = "19. 거래처 자료복귀"
        '
        'Menu기타6_20
        '
        Me.Menu기타6_20.Index = 19
        Me.Menu기타6_20.Text = "20. 매입자료 통합본점이관"
        '
        'Menu기타6_21
        '
        Me.Menu기타6_21.Index = 20
        Me.Menu기타6_21.Text = "21. 개인DB"
        '
        'Menu기타6_22
        '
        Me.Menu기타6_22.Index = 21
        Me.Menu기타6_22.Text = "22. PDT용 자료더하기(품목)"
        '
        'Menu기타6_23
        '
        Me.Menu기타6_23.Index = 22
        Me.Menu기타6_23.Text = "23. PDT용 자료더하기(거래처)"
        '
        'Menu기타6_24
        '
        Me.Menu기타6_24.Index = 23
        Me.Menu기타6_24.Text = "24. PDT용 자료backup"
        '
        'Menu기타6_25
        '
        Me.Menu기타6_25.Index = 24
        Me.Menu기타6_25.Text = "25. BarCode 프린트"
        '
        'Menu기타6_26
        '
        Me.Menu기타6_26.Index = 25
        Me.Menu기타6_26.Text = "26. Bar Code 대리점 등록"
        '
        'Menu기타6_27
        '
        Me.Menu기타6_27.Index = 26
        Me.Menu기타6_27.Text = "27. Bar Code 마스터 정리"
        '
        'Menu기타6_28
        '
        Me.Menu기타6_28.Index = 27
        Me.Menu기타6_28.Text = "28. Master 버젼 4"
        '
        'Menu기타6_29
        '
        Me.Menu기타6_29.Index = 28
        Me.Menu기타6_29.Text = "29. Master 버젼 6"
        '
        'Menu기타6_30
        '
        Me.Menu기타6_30.Index = 29
        Me.Menu기타6_30.Text = "30. delivery 손실보완(Field별 대응 Data만들기)"
        '
        'Menu기타6_31
        '
        Me.Menu기타6_31.Index = 30
        Me.Menu기타6_31.Text = "31. delivery 손실보완(Field별 복사)"
        '
        'Menu기타6_32
        '
        Me.Menu기타6_32.Index = 31
        Me.Menu기타6_32.Text = "32. delivery 손실보완(제외원장)"
        '
        'Menu기타6_33
        '
        Me.Menu기타6_33.Index = 32
        Me.Menu기타6_33.Text = "33. Master 버젼 7"
        '
        'MenuItem192
        '
        Me.MenuItem192.Index = 8
        Me.MenuItem192.Text = "외부자료화일확인(&U)"
        '
        'Menu기타7
        '
        Me.Menu기타7.Index = 9
        Me.Menu기타7.Text = "Diskette(&V)"
        '
        'Menu기타8
        '
        Me.Menu기타8.Index = 10
        Me.Menu기타8.Text = "전자문서(&0)"
        '
        'Menu기타9
        '
        Me.Menu기타9.Index = 11
        Me.Menu기타9.Text = "출근수동입력(&W)"
        '
        'MenuItem196
        '
        Me.MenuItem196.Index = 12
        Me.MenuItem196.Text = "지역남양업소(&MW)"
        '
        'Menu기타10
        '
        Me.Menu기타10.Index = 13
        Me.Menu기타10.Text = "업무종료(&J)"
        '
        'Menu서비스
        '
        Me.Menu서비스.Index = 6
        Me.Menu서비스.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Menu서비스1, Menu서비스2, Menu서비스3, Menu서비스4, Menu서비스5})
        Me.Menu서비스.Text = "서비스(&J)"
        '
        'Menu서비스1
        '
        Menu서비스1.Index = 0
        Menu서비스1.Text = "설치자료전송(&N)"
        '
        'Menu서비스2
        '
        Menu서비스2.Index = 1
        Menu서비스2.Text = "전송&점포자료전송(&O)"
        '
        'Menu서비스3
        '
        Menu서비스3.Index = 2
        Menu서비스3.Text = "매입현황전송"
        '
        'Menu서비스4
        '
        Menu서비스4.Index = 3
        Menu서비스4.Text = "첨부문서(&U)"
        '
        'Menu서비스5
        '
        Menu서비스5.Index = 4
        Menu서비스5.Text = "LormeLia 메일(&D)"
        '
        'MainMenuSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(414, 65)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenuDR
        Me.MinimizeBox = False
        Me.Name = "MainMenuSelector"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main Menu"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
