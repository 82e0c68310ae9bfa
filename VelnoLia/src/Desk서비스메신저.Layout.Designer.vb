Partial Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk서비스메신저))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.ctm알람3 = New System.Windows.Forms.MenuItem()
        Me.ctm알람2 = New System.Windows.Forms.MenuItem()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.ctm알람 = New System.Windows.Forms.MenuItem()
        Me.ctm알람OFF = New System.Windows.Forms.MenuItem()
        Me.ctm알람1 = New System.Windows.Forms.MenuItem()
        Me.ctmMAC검색 = New System.Windows.Forms.MenuItem()
        Me.ctmMAC복사 = New System.Windows.Forms.MenuItem()
        Me.ctm단문FAQ = New System.Windows.Forms.MenuItem()
        Me.ctm서비스등록으로검색 = New System.Windows.Forms.MenuItem()
        Me.gb입력 = New System.Windows.Forms.GroupBox()
        Me.bt영업부 = New System.Windows.Forms.Button()
        Me.bt고객지원부 = New System.Windows.Forms.Button()
        Me.bt전일 = New System.Windows.Forms.Button()
        Me.ct팝업메뉴 = New System.Windows.Forms.ContextMenu()
        Me.ctm계좌조회 = New System.Windows.Forms.MenuItem()
        Me.ctm입금검색 = New System.Windows.Forms.MenuItem()
        Me.ctm직원게시판 = New System.Windows.Forms.MenuItem()
        Me.ctm새로고침후수동갱신 = New System.Windows.Forms.MenuItem()
        Me.ctm고객등급표시 = New System.Windows.Forms.MenuItem()
        Me.ctm닷넷FAQ = New System.Windows.Forms.MenuItem()
        Me.ctm닷넷FAQ2 = New System.Windows.Forms.MenuItem()
        Me.ctm메뉴바로가기안내1 = New System.Windows.Forms.MenuItem()
        Me.ctm메뉴바로가기안내2 = New System.Windows.Forms.MenuItem()
        Me.ctm윈FAQ = New System.Windows.Forms.MenuItem()
        Me.ctm유사답변검색 = New System.Windows.Forms.MenuItem()
        Me.ctm삭제 = New System.Windows.Forms.MenuItem()
        Me.ctm이지팩스_쇼핑몰상호등록 = New System.Windows.Forms.MenuItem()
        Me.ctm상호검색 = New System.Windows.Forms.MenuItem()
        Me.ctm창고정 = New System.Windows.Forms.MenuItem()
        Me.ctm푸쉬알람서비스 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ctm전체 = New System.Windows.Forms.MenuItem()
        Me.ctm일반QnA = New System.Windows.Forms.MenuItem()
        Me.ctm전자인증서검색 = New System.Windows.Forms.MenuItem()
        Me.ctm용지주문검색날짜 = New System.Windows.Forms.MenuItem()
        Me.ctm쇼핑몰주문검색 = New System.Windows.Forms.MenuItem()
        Me.ctm모바일신청 = New System.Windows.Forms.MenuItem()
        Me.ctm기술요청검색 = New System.Windows.Forms.MenuItem()
        Me.ctm휴대폰인증검색 = New System.Windows.Forms.MenuItem()
        Me.ctm자동결제검색 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.ctm완료답변제외 = New System.Windows.Forms.MenuItem()
        Me.ctm용지주문메신저 = New System.Windows.Forms.MenuItem()
        Me.ctm전자충전관리메신저 = New System.Windows.Forms.MenuItem()
        Me.ctm질문내용교정 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.ctm서비스현황 = New System.Windows.Forms.MenuItem()
        Me.ctm관련MAC등록자료 = New System.Windows.Forms.MenuItem()
        Me.ctm용지주문서인쇄 = New System.Windows.Forms.MenuItem()
        Me.ctm전자인증서만료일검색 = New System.Windows.Forms.MenuItem()
        Me.bt전담직원 = New System.Windows.Forms.Button()
        Me.lb상세도움말2 = New System.Windows.Forms.Label()
        Me.bt상세도움말2 = New System.Windows.Forms.Button()
        Me.tb메일 = New System.Windows.Forms.TextBox()
        Me.tb휴대폰 = New System.Windows.Forms.TextBox()
        Me.bt휴대폰 = New System.Windows.Forms.Button()
        Me.bt메일 = New System.Windows.Forms.Button()
        Me.tb사업번호 = New System.Windows.Forms.TextBox()
        Me.imgDN = New System.Windows.Forms.Button()
        Me.imgUP = New System.Windows.Forms.Button()
        Me.tb질문업체정보 = New System.Windows.Forms.TextBox()
        Me.tb질문업체 = New System.Windows.Forms.TextBox()
        Me.lb첨부파일 = New System.Windows.Forms.Label()
        Me.lb사용제품 = New System.Windows.Forms.Label()
        Me.cb고정답변 = New System.Windows.Forms.ComboBox()
        Me.tb맥 = New System.Windows.Forms.TextBox()
        Me.lbVIP = New System.Windows.Forms.Label()
        Me.bt상세도움말1 = New System.Windows.Forms.Button()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.cb단답형 = New System.Windows.Forms.ComboBox()
        Me.bt첨부파일 = New System.Windows.Forms.Button()
        Me.lb간이 = New System.Windows.Forms.Label()
        Me.lb영업 = New System.Windows.Forms.Label()
        Me.lb회계 = New System.Windows.Forms.Label()
        Me.lb제조 = New System.Windows.Forms.Label()
        Me.lb지점 = New System.Windows.Forms.Label()
        Me.tb답변자 = New System.Windows.Forms.TextBox()
        Me.tb답변 = New System.Windows.Forms.TextBox()
        Me.tb질문 = New System.Windows.Forms.TextBox()
        Me.lb상세도움말1 = New System.Windows.Forms.Label()
        Me.bt등급 = New System.Windows.Forms.Label()
        Me.bt닷넷FAQ = New System.Windows.Forms.Button()
        Me.bt수정 = New System.Windows.Forms.Button()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt추가 = New System.Windows.Forms.Button()
        Me.bt새로고침 = New System.Windows.Forms.Button()
        Me.ck자동갱신 = New System.Windows.Forms.CheckBox()
        Me.cb검색조건 = New System.Windows.Forms.ComboBox()
        Me.lb평균처리시간 = New System.Windows.Forms.Label()
        Me.lb당일 = New System.Windows.Forms.Label()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.bt서비스등록 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt메신저보조창모두닫기 = New System.Windows.Forms.Button()
        Me.lb평균처리시간라벨 = New System.Windows.Forms.Label()
        Me.i평가아이콘 = New System.Windows.Forms.ImageList(Me.components)
        Me.bt공지쓰기 = New System.Windows.Forms.Button()
        Me.tm보조메신저요청 = New System.Windows.Forms.Timer(Me.components)
        Me.bt상호새로고침 = New System.Windows.Forms.Button()
        Me.bt닷넷FAQ2 = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.bt입금확인 = New System.Windows.Forms.Button()
        Me.bt가상주문 = New System.Windows.Forms.Button()
        Me.ct가상주문 = New System.Windows.Forms.ContextMenu()
        Me.ctm신규용지주문 = New System.Windows.Forms.MenuItem()
        Me.ctm신규전자충전WEB작성 = New System.Windows.Forms.MenuItem()
        Me.ctm이지팩스용지주문 = New System.Windows.Forms.MenuItem()
        Me.tm1000ms컨트롤 = New System.Windows.Forms.Timer(Me.components)
        Me.bt전자Msg = New System.Windows.Forms.Button()
        Me.bt용지Msg = New System.Windows.Forms.Button()
        Me.tm고객지원부 = New System.Windows.Forms.Timer(Me.components)
        Me.tm영업부 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_2sec = New System.Windows.Forms.Timer(Me.components)
        Me.bt택배관리 = New System.Windows.Forms.Button()
        Me.ctm세무법률상담전송 = New System.Windows.Forms.MenuItem()
        Me.gb입력.SuspendLayout()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctm알람3
        '
        Me.ctm알람3.Index = 3
        Me.ctm알람3.Text = ""
        '
        'ctm알람2
        '
        Me.ctm알람2.Index = 2
        Me.ctm알람2.Text = ""
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.ForeColor = System.Drawing.Color.Red
        Me.bt저장.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(824, 459)
        Me.bt저장.Name = ""
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(80, 32)
        Me.bt저장.TabIndex = 95
        Me.bt저장.Text = ""
        '
        'ctm알람
        '
        Me.ctm알람.Index = 17
        Me.ctm알람.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm알람OFF, Me.ctm알람1, Me.ctm알람2, Me.ctm알람3})
        Me.ctm알람.Text = ""
        Me.ctm알람.Visible = False
        '
        'ctm알람OFF
        '
        Me.ctm알람OFF.Index = 0
        Me.ctm알람OFF.Text = ""
        '
        'ctm알람1
        '
        Me.ctm알람1.Index = 1
        Me.ctm알람1.Text = ""
        '
        'ctmMAC검색
        '
        Me.ctmMAC검색.Index = 16
        Me.ctmMAC검색.Text = ""
        '
        'ctmMAC복사
        '
        Me.ctmMAC복사.Index = 15
        Me.ctmMAC복사.Text = ""
        '
        'ctm단문FAQ
        '
        Me.ctm단문FAQ.Index = 10
        Me.ctm단문FAQ.Text = ""
        '
        'ctm서비스등록으로검색
        '
        Me.ctm서비스등록으로검색.Index = 37
        Me.ctm서비스등록으로검색.Text = ""
        '
        'gb입력
        '
        Me.gb입력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb입력.Controls.Add(Me.bt영업부)
        Me.gb입력.Controls.Add(Me.bt고객지원부)
        Me.gb입력.Controls.Add(Me.bt전일)
        Me.gb입력.Controls.Add(Me.bt전담직원)
        Me.gb입력.Controls.Add(Me.lb상세도움말2)
        Me.gb입력.Controls.Add(Me.bt상세도움말2)
        Me.gb입력.Controls.Add(Me.tb메일)
        Me.gb입력.Controls.Add(Me.tb휴대폰)
        Me.gb입력.Controls.Add(Me.bt휴대폰)
        Me.gb입력.Controls.Add(Me.bt메일)
        Me.gb입력.Controls.Add(Me.tb사업번호)
        Me.gb입력.Controls.Add(Me.imgDN)
        Me.gb입력.Controls.Add(Me.imgUP)
        Me.gb입력.Controls.Add(Me.tb질문업체정보)
        Me.gb입력.Controls.Add(Me.tb질문업체)
        Me.gb입력.Controls.Add(Me.lb첨부파일)
        Me.gb입력.Controls.Add(Me.lb사용제품)
        Me.gb입력.Controls.Add(Me.cb고정답변)
        Me.gb입력.Controls.Add(Me.tb맥)
        Me.gb입력.Controls.Add(Me.lbVIP)
        Me.gb입력.Controls.Add(Me.bt상세도움말1)
        Me.gb입력.Controls.Add(Me.dt1)
        Me.gb입력.Controls.Add(Me.cb단답형)
        Me.gb입력.Controls.Add(Me.bt첨부파일)
        Me.gb입력.Controls.Add(Me.lb간이)
        Me.gb입력.Controls.Add(Me.lb영업)
        Me.gb입력.Controls.Add(Me.lb회계)
        Me.gb입력.Controls.Add(Me.lb제조)
        Me.gb입력.Controls.Add(Me.lb지점)
        Me.gb입력.Controls.Add(Me.tb답변자)
        Me.gb입력.Controls.Add(Me.tb답변)
        Me.gb입력.Controls.Add(Me.tb질문)
        Me.gb입력.Controls.Add(Me.lb상세도움말1)
        Me.gb입력.Controls.Add(Me.bt등급)
        Me.gb입력.ForeColor = System.Drawing.Color.Black
        Me.gb입력.Location = New System.Drawing.Point(8, 223)
        Me.gb입력.Name = ""
        Me.gb입력.Size = New System.Drawing.Size(808, 273)
        Me.gb입력.TabIndex = 89
        Me.gb입력.TabStop = False
        Me.gb입력.Text = ""
        '
        'bt영업부
        '
        Me.bt영업부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt영업부.BackColor = System.Drawing.Color.White
        Me.bt영업부.Location = New System.Drawing.Point(659, 240)
        Me.bt영업부.Name = ""
        Me.bt영업부.Size = New System.Drawing.Size(50, 34)
        Me.bt영업부.TabIndex = 185
        Me.bt영업부.TabStop = False
        Me.bt영업부.Text = ""
        Me.bt영업부.UseVisualStyleBackColor = False
        '
        'bt고객지원부
        '
        Me.bt고객지원부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt고객지원부.BackColor = System.Drawing.Color.White
        Me.bt고객지원부.Location = New System.Drawing.Point(608, 240)
        Me.bt고객지원부.Name = ""
        Me.bt고객지원부.Size = New System.Drawing.Size(50, 34)
        Me.bt고객지원부.TabIndex = 184
        Me.bt고객지원부.TabStop = False
        Me.bt고객지원부.Text = ""
        Me.bt고객지원부.UseVisualStyleBackColor = False
        '
        'bt전일
        '
        Me.bt전일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전일.ContextMenu = Me.ct팝업메뉴
        Me.bt전일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전일.Location = New System.Drawing.Point(613, 23)
        Me.bt전일.Name = ""
        Me.bt전일.Size = New System.Drawing.Size(18, 22)
        Me.bt전일.TabIndex = 183
        Me.bt전일.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt전일, "")
        '
        'ct팝업메뉴
        '
        Me.ct팝업메뉴.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm계좌조회, Me.ctm입금검색, Me.ctm직원게시판, Me.ctm새로고침후수동갱신, Me.ctm고객등급표시, Me.ctm닷넷FAQ, Me.ctm닷넷FAQ2, Me.ctm메뉴바로가기안내1, Me.ctm메뉴바로가기안내2, Me.ctm윈FAQ, Me.ctm단문FAQ, Me.ctm유사답변검색, Me.ctm삭제, Me.ctm이지팩스_쇼핑몰상호등록, Me.ctm상호검색, Me.ctmMAC복사, Me.ctmMAC검색, Me.ctm알람, Me.ctm창고정, Me.ctm푸쉬알람서비스, Me.MenuItem2, Me.ctm전체, Me.ctm일반QnA, Me.ctm전자인증서검색, Me.ctm용지주문검색날짜, Me.ctm쇼핑몰주문검색, Me.ctm모바일신청, Me.ctm기술요청검색, Me.ctm휴대폰인증검색, Me.ctm자동결제검색, Me.MenuItem4, Me.ctm완료답변제외, Me.ctm용지주문메신저, Me.ctm전자충전관리메신저, Me.ctm질문내용교정, Me.ctm세무법률상담전송, Me.MenuItem3, Me.ctm서비스등록으로검색, Me.ctm서비스현황, Me.ctm관련MAC등록자료, Me.ctm용지주문서인쇄, Me.ctm전자인증서만료일검색})
        '
        'ctm계좌조회
        '
        Me.ctm계좌조회.Index = 0
        Me.ctm계좌조회.Text = ""
        '
        'ctm입금검색
        '
        Me.ctm입금검색.Index = 1
        Me.ctm입금검색.Text = ""
        '
        'ctm직원게시판
        '
        Me.ctm직원게시판.Index = 2
        Me.ctm직원게시판.Text = ""
        '
        'ctm새로고침후수동갱신
        '
        Me.ctm새로고침후수동갱신.Index = 3
        Me.ctm새로고침후수동갱신.Text = ""
        '
        'ctm고객등급표시
        '
        Me.ctm고객등급표시.Checked = True
        Me.ctm고객등급표시.Index = 4
        Me.ctm고객등급표시.Text = ""
        '
        'ctm닷넷FAQ
        '
        Me.ctm닷넷FAQ.Index = 5
        Me.ctm닷넷FAQ.Text = ""
        Me.ctm닷넷FAQ.Visible = False
        '
        'ctm닷넷FAQ2
        '
        Me.ctm닷넷FAQ2.Index = 6
        Me.ctm닷넷FAQ2.Text = ""
        '
        'ctm메뉴바로가기안내1
        '
        Me.ctm메뉴바로가기안내1.Index = 7
        Me.ctm메뉴바로가기안내1.Text = ""
        '
        'ctm메뉴바로가기안내2
        '
        Me.ctm메뉴바로가기안내2.Index = 8
        Me.ctm메뉴바로가기안내2.Text = ""
        '
        'ctm윈FAQ
        '
        Me.ctm윈FAQ.Index = 9
        Me.ctm윈FAQ.Text = ""
        '
        'ctm유사답변검색
        '
        Me.ctm유사답변검색.Index = 11
        Me.ctm유사답변검색.Text = ""
        '
        'ctm삭제
        '
        Me.ctm삭제.Index = 12
        Me.ctm삭제.Text = ""
        '
        'ctm이지팩스_쇼핑몰상호등록
        '
        Me.ctm이지팩스_쇼핑몰상호등록.Index = 13
        Me.ctm이지팩스_쇼핑몰상호등록.Text = ""
        '
        'ctm상호검색
        '
        Me.ctm상호검색.Index = 14
        Me.ctm상호검색.Text = ""
        '
        'ctm창고정
        '
        Me.ctm창고정.Index = 18
        Me.ctm창고정.Text = ""
        Me.ctm창고정.Visible = False
        '
        'ctm푸쉬알람서비스
        '
        Me.ctm푸쉬알람서비스.Index = 19
        Me.ctm푸쉬알람서비스.Text = ""
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 20
        Me.MenuItem2.Text = ""
        '
        'ctm전체
        '
        Me.ctm전체.Checked = True
        Me.ctm전체.Index = 21
        Me.ctm전체.Text = ""
        '
        'ctm일반QnA
        '
        Me.ctm일반QnA.Index = 22
        Me.ctm일반QnA.Text = ""
        '
        'ctm전자인증서검색
        '
        Me.ctm전자인증서검색.Index = 23
        Me.ctm전자인증서검색.Text = ""
        '
        'ctm용지주문검색날짜
        '
        Me.ctm용지주문검색날짜.Index = 24
        Me.ctm용지주문검색날짜.Text = ""
        '
        'ctm쇼핑몰주문검색
        '
        Me.ctm쇼핑몰주문검색.Index = 25
        Me.ctm쇼핑몰주문검색.Text = ""
        '
        'ctm모바일신청
        '
        Me.ctm모바일신청.Index = 26
        Me.ctm모바일신청.Text = ""
        '
        'ctm기술요청검색
        '
        Me.ctm기술요청검색.Index = 27
        Me.ctm기술요청검색.Text = ""
        '
        'ctm휴대폰인증검색
        '
        Me.ctm휴대폰인증검색.Index = 28
        Me.ctm휴대폰인증검색.Text = ""
        '
        'ctm자동결제검색
        '
        Me.ctm자동결제검색.Index = 29
        Me.ctm자동결제검색.Text = ""
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 30
        Me.MenuItem4.Text = ""
        '
        'ctm완료답변제외
        '
        Me.ctm완료답변제외.Index = 31
        Me.ctm완료답변제외.Text = ""
        '
        'ctm용지주문메신저
        '
        Me.ctm용지주문메신저.Index = 32
        Me.ctm용지주문메신저.Text = ""
        '
        'ctm전자충전관리메신저
        '
        Me.ctm전자충전관리메신저.Index = 33
        Me.ctm전자충전관리메신저.Text = ""
        '
        'ctm질문내용교정
        '
        Me.ctm질문내용교정.Index = 34
        Me.ctm질문내용교정.Text = ""
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 36
        Me.MenuItem3.Text = ""
        '
        'ctm서비스현황
        '
        Me.ctm서비스현황.Index = 38
        Me.ctm서비스현황.Text = ""
        '
        'ctm관련MAC등록자료
        '
        Me.ctm관련MAC등록자료.Index = 39
        Me.ctm관련MAC등록자료.Text = ""
        '
        'ctm용지주문서인쇄
        '
        Me.ctm용지주문서인쇄.Index = 40
        Me.ctm용지주문서인쇄.Text = ""
        '
        'ctm전자인증서만료일검색
        '
        Me.ctm전자인증서만료일검색.Index = 41
        Me.ctm전자인증서만료일검색.Text = ""
        '
        'bt전담직원
        '
        Me.bt전담직원.BackColor = System.Drawing.Color.Green
        Me.bt전담직원.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전담직원.ForeColor = System.Drawing.Color.White
        Me.bt전담직원.Location = New System.Drawing.Point(710, 240)
        Me.bt전담직원.Name = ""
        Me.bt전담직원.Size = New System.Drawing.Size(91, 34)
        Me.bt전담직원.TabIndex = 180
        Me.bt전담직원.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt전담직원, "")
        Me.bt전담직원.UseVisualStyleBackColor = False
        '
        'lb상세도움말2
        '
        Me.lb상세도움말2.AutoSize = True
        Me.lb상세도움말2.ForeColor = System.Drawing.Color.Black
        Me.lb상세도움말2.Location = New System.Drawing.Point(560, 194)
        Me.lb상세도움말2.Name = ""
        Me.lb상세도움말2.Size = New System.Drawing.Size(47, 12)
        Me.lb상세도움말2.TabIndex = 179
        Me.lb상세도움말2.Text = ""
        Me.lb상세도움말2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt상세도움말2
        '
        Me.bt상세도움말2.ForeColor = System.Drawing.Color.OrangeRed
        Me.bt상세도움말2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세도움말2.Location = New System.Drawing.Point(608, 194)
        Me.bt상세도움말2.Name = ""
        Me.bt상세도움말2.Size = New System.Drawing.Size(95, 24)
        Me.bt상세도움말2.TabIndex = 178
        Me.bt상세도움말2.TabStop = False
        Me.bt상세도움말2.Text = ""
        Me.bt상세도움말2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb메일
        '
        Me.tb메일.ForeColor = System.Drawing.Color.Red
        Me.tb메일.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb메일.Location = New System.Drawing.Point(51, 196)
        Me.tb메일.Name = ""
        Me.tb메일.ReadOnly = True
        Me.tb메일.Size = New System.Drawing.Size(153, 21)
        Me.tb메일.TabIndex = 177
        '
        'tb휴대폰
        '
        Me.tb휴대폰.ForeColor = System.Drawing.Color.Red
        Me.tb휴대폰.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb휴대폰.Location = New System.Drawing.Point(303, 196)
        Me.tb휴대폰.Name = ""
        Me.tb휴대폰.ReadOnly = True
        Me.tb휴대폰.Size = New System.Drawing.Size(99, 21)
        Me.tb휴대폰.TabIndex = 176
        '
        'bt휴대폰
        '
        Me.bt휴대폰.BackColor = System.Drawing.SystemColors.Control
        Me.bt휴대폰.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt휴대폰.Location = New System.Drawing.Point(209, 194)
        Me.bt휴대폰.Name = ""
        Me.bt휴대폰.Size = New System.Drawing.Size(91, 23)
        Me.bt휴대폰.TabIndex = 175
        Me.bt휴대폰.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt휴대폰, "")
        Me.bt휴대폰.UseVisualStyleBackColor = False
        '
        'bt메일
        '
        Me.bt메일.BackColor = System.Drawing.SystemColors.Control
        Me.bt메일.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt메일.Location = New System.Drawing.Point(8, 194)
        Me.bt메일.Name = ""
        Me.bt메일.Size = New System.Drawing.Size(40, 23)
        Me.bt메일.TabIndex = 174
        Me.bt메일.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt메일, "")
        Me.bt메일.UseVisualStyleBackColor = False
        '
        'tb사업번호
        '
        Me.tb사업번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사업번호.Location = New System.Drawing.Point(108, 248)
        Me.tb사업번호.Name = ""
        Me.tb사업번호.ReadOnly = True
        Me.tb사업번호.Size = New System.Drawing.Size(96, 21)
        Me.tb사업번호.TabIndex = 171
        '
        'imgDN
        '
        Me.imgDN.Location = New System.Drawing.Point(352, 220)
        Me.imgDN.Name = ""
        Me.imgDN.Size = New System.Drawing.Size(51, 23)
        Me.imgDN.TabIndex = 170
        Me.imgDN.Text = ""
        Me.imgDN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgUP
        '
        Me.imgUP.Location = New System.Drawing.Point(301, 220)
        Me.imgUP.Name = ""
        Me.imgUP.Size = New System.Drawing.Size(51, 23)
        Me.imgUP.TabIndex = 169
        Me.imgUP.Text = ""
        Me.imgUP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb질문업체정보
        '
        Me.tb질문업체정보.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb질문업체정보.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문업체정보.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문업체정보.Location = New System.Drawing.Point(241, 22)
        Me.tb질문업체정보.Name = ""
        Me.tb질문업체정보.ReadOnly = True
        Me.tb질문업체정보.Size = New System.Drawing.Size(159, 21)
        Me.tb질문업체정보.TabIndex = 168
        '
        'tb질문업체
        '
        Me.tb질문업체.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb질문업체.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문업체.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문업체.Location = New System.Drawing.Point(60, 22)
        Me.tb질문업체.Name = ""
        Me.tb질문업체.ReadOnly = True
        Me.tb질문업체.Size = New System.Drawing.Size(179, 21)
        Me.tb질문업체.TabIndex = 167
        '
        'lb첨부파일
        '
        Me.lb첨부파일.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb첨부파일.ForeColor = System.Drawing.Color.Black
        Me.lb첨부파일.Location = New System.Drawing.Point(86, 220)
        Me.lb첨부파일.Name = ""
        Me.lb첨부파일.Size = New System.Drawing.Size(203, 25)
        Me.lb첨부파일.TabIndex = 164
        '
        'lb사용제품
        '
        Me.lb사용제품.Font = New System.Drawing.Font("", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb사용제품.ForeColor = System.Drawing.Color.Red
        Me.lb사용제품.Location = New System.Drawing.Point(406, 22)
        Me.lb사용제품.Name = ""
        Me.lb사용제품.Size = New System.Drawing.Size(105, 21)
        Me.lb사용제품.TabIndex = 105
        Me.lb사용제품.Text = ""
        '
        'cb고정답변
        '
        Me.cb고정답변.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb고정답변.Location = New System.Drawing.Point(209, 248)
        Me.cb고정답변.MaxDropDownItems = 40
        Me.cb고정답변.Name = ""
        Me.cb고정답변.Size = New System.Drawing.Size(398, 20)
        Me.cb고정답변.TabIndex = 104
        '
        'tb맥
        '
        Me.tb맥.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb맥.Location = New System.Drawing.Point(8, 248)
        Me.tb맥.Name = ""
        Me.tb맥.ReadOnly = True
        Me.tb맥.Size = New System.Drawing.Size(96, 21)
        Me.tb맥.TabIndex = 103
        '
        'lbVIP
        '
        Me.lbVIP.AutoSize = True
        Me.lbVIP.ForeColor = System.Drawing.Color.Silver
        Me.lbVIP.Location = New System.Drawing.Point(529, 200)
        Me.lbVIP.Name = ""
        Me.lbVIP.Size = New System.Drawing.Size(24, 12)
        Me.lbVIP.TabIndex = 99
        Me.lbVIP.Text = ""
        '
        'bt상세도움말1
        '
        Me.bt상세도움말1.ForeColor = System.Drawing.Color.OrangeRed
        Me.bt상세도움말1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세도움말1.Location = New System.Drawing.Point(706, 194)
        Me.bt상세도움말1.Name = ""
        Me.bt상세도움말1.Size = New System.Drawing.Size(95, 24)
        Me.bt상세도움말1.TabIndex = 98
        Me.bt상세도움말1.TabStop = False
        Me.bt상세도움말1.Text = ""
        Me.bt상세도움말1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = ""
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(633, 24)
        Me.dt1.Name = ""
        Me.dt1.Size = New System.Drawing.Size(92, 21)
        Me.dt1.TabIndex = 97
        '
        'cb단답형
        '
        Me.cb단답형.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb단답형.Location = New System.Drawing.Point(406, 221)
        Me.cb단답형.MaxDropDownItems = 40
        Me.cb단답형.Name = ""
        Me.cb단답형.Size = New System.Drawing.Size(394, 20)
        Me.cb단답형.TabIndex = 87
        '
        'bt첨부파일
        '
        Me.bt첨부파일.Location = New System.Drawing.Point(8, 220)
        Me.bt첨부파일.Name = ""
        Me.bt첨부파일.Size = New System.Drawing.Size(72, 23)
        Me.bt첨부파일.TabIndex = 95
        Me.bt첨부파일.Text = ""
        Me.bt첨부파일.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb간이
        '
        Me.lb간이.AutoSize = True
        Me.lb간이.ForeColor = System.Drawing.Color.Silver
        Me.lb간이.Location = New System.Drawing.Point(504, 200)
        Me.lb간이.Name = ""
        Me.lb간이.Size = New System.Drawing.Size(29, 12)
        Me.lb간이.TabIndex = 93
        Me.lb간이.Text = ""
        '
        'lb영업
        '
        Me.lb영업.AutoSize = True
        Me.lb영업.ForeColor = System.Drawing.Color.Silver
        Me.lb영업.Location = New System.Drawing.Point(480, 200)
        Me.lb영업.Name = ""
        Me.lb영업.Size = New System.Drawing.Size(29, 12)
        Me.lb영업.TabIndex = 92
        Me.lb영업.Text = ""
        '
        'lb회계
        '
        Me.lb회계.AutoSize = True
        Me.lb회계.ForeColor = System.Drawing.Color.Silver
        Me.lb회계.Location = New System.Drawing.Point(456, 200)
        Me.lb회계.Name = ""
        Me.lb회계.Size = New System.Drawing.Size(29, 12)
        Me.lb회계.TabIndex = 91
        Me.lb회계.Text = ""
        '
        'lb제조
        '
        Me.lb제조.AutoSize = True
        Me.lb제조.ForeColor = System.Drawing.Color.Silver
        Me.lb제조.Location = New System.Drawing.Point(432, 200)
        Me.lb제조.Name = ""
        Me.lb제조.Size = New System.Drawing.Size(29, 12)
        Me.lb제조.TabIndex = 90
        Me.lb제조.Text = ""
        '
        'lb지점
        '
        Me.lb지점.AutoSize = True
        Me.lb지점.ForeColor = System.Drawing.Color.Red
        Me.lb지점.Location = New System.Drawing.Point(408, 200)
        Me.lb지점.Name = ""
        Me.lb지점.Size = New System.Drawing.Size(29, 12)
        Me.lb지점.TabIndex = 89
        Me.lb지점.Text = ""
        '
        'tb답변자
        '
        Me.tb답변자.BackColor = System.Drawing.Color.LightBlue
        Me.tb답변자.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb답변자.Location = New System.Drawing.Point(728, 24)
        Me.tb답변자.Name = ""
        Me.tb답변자.Size = New System.Drawing.Size(72, 21)
        Me.tb답변자.TabIndex = 86
        '
        'tb답변
        '
        Me.tb답변.AcceptsReturn = True
        Me.tb답변.BackColor = System.Drawing.Color.LightBlue
        Me.tb답변.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb답변.Location = New System.Drawing.Point(406, 48)
        Me.tb답변.Multiline = True
        Me.tb답변.Name = ""
        Me.tb답변.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb답변.Size = New System.Drawing.Size(394, 144)
        Me.tb답변.TabIndex = 84
        '
        'tb질문
        '
        Me.tb질문.AcceptsReturn = True
        Me.tb질문.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문.Location = New System.Drawing.Point(8, 48)
        Me.tb질문.Multiline = True
        Me.tb질문.Name = ""
        Me.tb질문.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb질문.Size = New System.Drawing.Size(392, 144)
        Me.tb질문.TabIndex = 1
        '
        'lb상세도움말1
        '
        Me.lb상세도움말1.AutoSize = True
        Me.lb상세도움말1.ForeColor = System.Drawing.Color.Black
        Me.lb상세도움말1.Location = New System.Drawing.Point(560, 206)
        Me.lb상세도움말1.Name = ""
        Me.lb상세도움말1.Size = New System.Drawing.Size(47, 12)
        Me.lb상세도움말1.TabIndex = 92
        Me.lb상세도움말1.Text = ""
        Me.lb상세도움말1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt등급
        '
        Me.bt등급.Font = New System.Drawing.Font("", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt등급.ForeColor = System.Drawing.Color.Red
        Me.bt등급.Location = New System.Drawing.Point(8, 20)
        Me.bt등급.Name = ""
        Me.bt등급.Size = New System.Drawing.Size(54, 21)
        Me.bt등급.TabIndex = 100
        Me.bt등급.Text = ""
        '
        'bt닷넷FAQ
        '
        Me.bt닷넷FAQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt닷넷FAQ.ContextMenu = Me.ct팝업메뉴
        Me.bt닷넷FAQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt닷넷FAQ.Location = New System.Drawing.Point(945, 363)
        Me.bt닷넷FAQ.Name = ""
        Me.bt닷넷FAQ.Size = New System.Drawing.Size(39, 32)
        Me.bt닷넷FAQ.TabIndex = 96
        Me.bt닷넷FAQ.Text = ""
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정.ForeColor = System.Drawing.Color.Blue
        Me.bt수정.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(824, 427)
        Me.bt수정.Name = ""
        Me.bt수정.Size = New System.Drawing.Size(80, 32)
        Me.bt수정.TabIndex = 93
        Me.bt수정.Text = ""
        Me.bt수정.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(945, 459)
        Me.bt종료.Name = ""
        Me.bt종료.Size = New System.Drawing.Size(39, 32)
        Me.bt종료.TabIndex = 91
        Me.bt종료.Text = ""
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt추가.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(824, 395)
        Me.bt추가.Name = ""
        Me.bt추가.Size = New System.Drawing.Size(80, 32)
        Me.bt추가.TabIndex = 92
        Me.bt추가.Text = ""
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.ForeColor = System.Drawing.Color.Black
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(824, 331)
        Me.bt새로고침.Name = ""
        Me.bt새로고침.Size = New System.Drawing.Size(39, 32)
        Me.bt새로고침.TabIndex = 97
        Me.bt새로고침.Text = ""
        '
        'ck자동갱신
        '
        Me.ck자동갱신.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck자동갱신.Location = New System.Drawing.Point(826, 368)
        Me.ck자동갱신.Name = ""
        Me.ck자동갱신.Size = New System.Drawing.Size(80, 24)
        Me.ck자동갱신.TabIndex = 98
        Me.ck자동갱신.Text = ""
        '
        'cb검색조건
        '
        Me.cb검색조건.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb검색조건.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색조건.Location = New System.Drawing.Point(825, 299)
        Me.cb검색조건.Name = ""
        Me.cb검색조건.Size = New System.Drawing.Size(159, 20)
        Me.cb검색조건.TabIndex = 92
        '
        'lb평균처리시간
        '
        Me.lb평균처리시간.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb평균처리시간.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb평균처리시간.ForeColor = System.Drawing.Color.Blue
        Me.lb평균처리시간.Location = New System.Drawing.Point(872, 234)
        Me.lb평균처리시간.Name = ""
        Me.lb평균처리시간.Size = New System.Drawing.Size(112, 18)
        Me.lb평균처리시간.TabIndex = 91
        Me.lb평균처리시간.Text = ""
        Me.lb평균처리시간.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb당일
        '
        Me.lb당일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb당일.ForeColor = System.Drawing.Color.Black
        Me.lb당일.Location = New System.Drawing.Point(826, 255)
        Me.lb당일.Name = ""
        Me.lb당일.Size = New System.Drawing.Size(158, 16)
        Me.lb당일.TabIndex = 90
        Me.lb당일.Text = ""
        Me.lb당일.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(825, 275)
        Me.tb검색.Name = ""
        Me.tb검색.Size = New System.Drawing.Size(135, 21)
        Me.tb검색.TabIndex = 89
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = ""
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 10
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = ""
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 0)
        Me.fp.Name = ""
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(992, 219)
        Me.fp.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'bt서비스등록
        '
        Me.bt서비스등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt서비스등록.ContextMenu = Me.ct팝업메뉴
        Me.bt서비스등록.ForeColor = System.Drawing.Color.DarkMagenta
        Me.bt서비스등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt서비스등록.Location = New System.Drawing.Point(904, 395)
        Me.bt서비스등록.Name = ""
        Me.bt서비스등록.Size = New System.Drawing.Size(39, 32)
        Me.bt서비스등록.TabIndex = 102
        Me.bt서비스등록.Text = ""
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 10
        '
        'bt메신저보조창모두닫기
        '
        Me.bt메신저보조창모두닫기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메신저보조창모두닫기.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt메신저보조창모두닫기.ForeColor = System.Drawing.Color.Black
        Me.bt메신저보조창모두닫기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메신저보조창모두닫기.Location = New System.Drawing.Point(964, 274)
        Me.bt메신저보조창모두닫기.Name = ""
        Me.bt메신저보조창모두닫기.Size = New System.Drawing.Size(20, 20)
        Me.bt메신저보조창모두닫기.TabIndex = 106
        Me.bt메신저보조창모두닫기.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt메신저보조창모두닫기, "")
        '
        'lb평균처리시간라벨
        '
        Me.lb평균처리시간라벨.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb평균처리시간라벨.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb평균처리시간라벨.ForeColor = System.Drawing.Color.Teal
        Me.lb평균처리시간라벨.Location = New System.Drawing.Point(822, 233)
        Me.lb평균처리시간라벨.Name = ""
        Me.lb평균처리시간라벨.Size = New System.Drawing.Size(80, 18)
        Me.lb평균처리시간라벨.TabIndex = 103
        Me.lb평균처리시간라벨.Text = ""
        Me.lb평균처리시간라벨.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'i평가아이콘
        '
        Me.i평가아이콘.ImageStream = CType(resources.GetObject("i평가아이콘.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.i평가아이콘.TransparentColor = System.Drawing.Color.Transparent
        Me.i평가아이콘.Images.SetKeyName(0, "")
        Me.i평가아이콘.Images.SetKeyName(1, "")
        Me.i평가아이콘.Images.SetKeyName(2, "")
        Me.i평가아이콘.Images.SetKeyName(3, "")
        Me.i평가아이콘.Images.SetKeyName(4, "")
        Me.i평가아이콘.Images.SetKeyName(5, "")
        '
        'bt공지쓰기
        '
        Me.bt공지쓰기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt공지쓰기.ContextMenu = Me.ct팝업메뉴
        Me.bt공지쓰기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt공지쓰기.Location = New System.Drawing.Point(904, 331)
        Me.bt공지쓰기.Name = ""
        Me.bt공지쓰기.Size = New System.Drawing.Size(39, 32)
        Me.bt공지쓰기.TabIndex = 104
        Me.bt공지쓰기.Text = ""
        '
        'tm보조메신저요청
        '
        Me.tm보조메신저요청.Interval = 1000
        '
        'bt상호새로고침
        '
        Me.bt상호새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상호새로고침.ForeColor = System.Drawing.Color.Black
        Me.bt상호새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상호새로고침.Location = New System.Drawing.Point(865, 331)
        Me.bt상호새로고침.Name = ""
        Me.bt상호새로고침.Size = New System.Drawing.Size(39, 32)
        Me.bt상호새로고침.TabIndex = 105
        Me.bt상호새로고침.Text = ""
        '
        'bt닷넷FAQ2
        '
        Me.bt닷넷FAQ2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt닷넷FAQ2.ContextMenu = Me.ct팝업메뉴
        Me.bt닷넷FAQ2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt닷넷FAQ2.Location = New System.Drawing.Point(904, 363)
        Me.bt닷넷FAQ2.Name = ""
        Me.bt닷넷FAQ2.Size = New System.Drawing.Size(39, 32)
        Me.bt닷넷FAQ2.TabIndex = 107
        Me.bt닷넷FAQ2.Text = ""
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.NotifyIcon1.Text = ""
        '
        'bt입금확인
        '
        Me.bt입금확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt입금확인.ContextMenu = Me.ct팝업메뉴
        Me.bt입금확인.ForeColor = System.Drawing.Color.FromArgb(192, 0, 192)
        Me.bt입금확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입금확인.Location = New System.Drawing.Point(945, 395)
        Me.bt입금확인.Name = ""
        Me.bt입금확인.Size = New System.Drawing.Size(39, 32)
        Me.bt입금확인.TabIndex = 108
        Me.bt입금확인.Text = ""
        '
        'bt가상주문
        '
        Me.bt가상주문.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt가상주문.ContextMenu = Me.ct팝업메뉴
        Me.bt가상주문.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt가상주문.Location = New System.Drawing.Point(945, 331)
        Me.bt가상주문.Name = ""
        Me.bt가상주문.Size = New System.Drawing.Size(39, 32)
        Me.bt가상주문.TabIndex = 109
        Me.bt가상주문.Text = ""
        '
        'ct가상주문
        '
        Me.ct가상주문.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm신규용지주문, Me.ctm신규전자충전WEB작성, Me.ctm이지팩스용지주문})
        '
        'ctm신규용지주문
        '
        Me.ctm신규용지주문.Index = 0
        Me.ctm신규용지주문.Text = ""
        '
        'ctm신규전자충전WEB작성
        '
        Me.ctm신규전자충전WEB작성.Index = 1
        Me.ctm신규전자충전WEB작성.Text = ""
        '
        'ctm이지팩스용지주문
        '
        Me.ctm이지팩스용지주문.Index = 2
        Me.ctm이지팩스용지주문.Text = ""
        '
        'tm1000ms컨트롤
        '
        Me.tm1000ms컨트롤.Enabled = True
        Me.tm1000ms컨트롤.Interval = 1000
        '
        'bt전자Msg
        '
        Me.bt전자Msg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전자Msg.ContextMenu = Me.ct팝업메뉴
        Me.bt전자Msg.ForeColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.bt전자Msg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자Msg.Location = New System.Drawing.Point(945, 427)
        Me.bt전자Msg.Name = ""
        Me.bt전자Msg.Size = New System.Drawing.Size(39, 32)
        Me.bt전자Msg.TabIndex = 111
        Me.bt전자Msg.Text = ""
        '
        'bt용지Msg
        '
        Me.bt용지Msg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt용지Msg.ContextMenu = Me.ct팝업메뉴
        Me.bt용지Msg.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.bt용지Msg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt용지Msg.Location = New System.Drawing.Point(904, 427)
        Me.bt용지Msg.Name = ""
        Me.bt용지Msg.Size = New System.Drawing.Size(39, 32)
        Me.bt용지Msg.TabIndex = 110
        Me.bt용지Msg.Text = ""
        '
        'tm고객지원부
        '
        Me.tm고객지원부.Interval = 1000
        '
        'tm영업부
        '
        Me.tm영업부.Interval = 1000
        '
        'Timer_2sec
        '
        Me.Timer_2sec.Interval = 2000
        '
        'bt택배관리
        '
        Me.bt택배관리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt택배관리.ContextMenu = Me.ct팝업메뉴
        Me.bt택배관리.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt택배관리.Location = New System.Drawing.Point(904, 459)
        Me.bt택배관리.Name = ""
        Me.bt택배관리.Size = New System.Drawing.Size(39, 32)
        Me.bt택배관리.TabIndex = 184
        Me.bt택배관리.Text = ""
        '
        'ctm세무법률상담전송
        '
        Me.ctm세무법률상담전송.Index = 35
        Me.ctm세무법률상담전송.Text = ""
        '
        'Desk서비스메신저
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(992, 500)
        Me.Controls.Add(Me.bt택배관리)
        Me.Controls.Add(Me.bt전자Msg)
        Me.Controls.Add(Me.bt용지Msg)
        Me.Controls.Add(Me.bt가상주문)
        Me.Controls.Add(Me.bt입금확인)
        Me.Controls.Add(Me.bt닷넷FAQ2)
        Me.Controls.Add(Me.bt메신저보조창모두닫기)
        Me.Controls.Add(Me.bt상호새로고침)
        Me.Controls.Add(Me.bt공지쓰기)
        Me.Controls.Add(Me.lb평균처리시간라벨)
        Me.Controls.Add(Me.lb당일)
        Me.Controls.Add(Me.lb평균처리시간)
        Me.Controls.Add(Me.bt서비스등록)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.bt새로고침)
        Me.Controls.Add(Me.ck자동갱신)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.gb입력)
        Me.Controls.Add(Me.bt닷넷FAQ)
        Me.Controls.Add(Me.cb검색조건)
        Me.Controls.Add(Me.tb검색)
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1000, 500)
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb입력.ResumeLayout(False)
        Me.gb입력.PerformLayout()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
