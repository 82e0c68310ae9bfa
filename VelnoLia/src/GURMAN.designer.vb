Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너를 사용하여 수정해야 합니다.  
    'Windows Form 디자이너를 사용하여 수정하십시오.
    'Code Editor에는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GURMAN))
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.gb출력양식 = New System.Windows.Forms.GroupBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.cb출력양식 = New System.Windows.Forms.ComboBox
        Me.ck현금거래내역표시 = New System.Windows.Forms.CheckBox
        Me.ck현재잔액표시 = New System.Windows.Forms.CheckBox
        Me.cb소계출력 = New System.Windows.Forms.ComboBox
        Me.bt복수거래처선택 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lv복수거래처 = New System.Windows.Forms.ListView
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.gb소계조건 = New System.Windows.Forms.GroupBox
        Me.ck품목별집계 = New System.Windows.Forms.CheckBox
        Me.cb집계합산 = New System.Windows.Forms.ComboBox
        Me.ck소계색상표시 = New System.Windows.Forms.CheckBox
        Me.ck소계잔액표시 = New System.Windows.Forms.CheckBox
        Me.gb거래처입력 = New System.Windows.Forms.GroupBox
        Me.ck수신처검색 = New System.Windows.Forms.CheckBox
        Me.ck발신처검색 = New System.Windows.Forms.CheckBox
        Me.gb출력조건 = New System.Windows.Forms.GroupBox
        Me.ck회계거래처자동회계용 = New System.Windows.Forms.CheckBox
        Me.ck셋트입출고제품만인쇄 = New System.Windows.Forms.CheckBox
        Me.ckAS내역인쇄 = New System.Windows.Forms.CheckBox
        Me.ck건계라인에대표비고인쇄 = New System.Windows.Forms.CheckBox
        Me.ck상호타이틀 = New System.Windows.Forms.CheckBox
        Me.ck반품상대위치 = New System.Windows.Forms.CheckBox
        Me.ck부품전표인쇄 = New System.Windows.Forms.CheckBox
        Me.ck3개월거래집계 = New System.Windows.Forms.CheckBox
        Me.ck단위인쇄 = New System.Windows.Forms.CheckBox
        Me.ck건별소계 = New System.Windows.Forms.CheckBox
        Me.ck한건소계표시 = New System.Windows.Forms.CheckBox
        Me.ck거래있는곳만 = New System.Windows.Forms.CheckBox
        Me.ck발수주내역 = New System.Windows.Forms.CheckBox
        Me.ck견적내역 = New System.Windows.Forms.CheckBox
        Me.ck관리코드 = New System.Windows.Forms.CheckBox
        Me.lbTIME = New System.Windows.Forms.Label
        Me.gb원장하단문구인쇄 = New System.Windows.Forms.GroupBox
        Me.ck거래처비고2 = New System.Windows.Forms.CheckBox
        Me.ck거래광고문 = New System.Windows.Forms.CheckBox
        Me.ck계좌번호 = New System.Windows.Forms.CheckBox
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ck내부코드 = New System.Windows.Forms.CheckBox
        Me.ck담당 = New System.Windows.Forms.CheckBox
        Me.ck사업번호 = New System.Windows.Forms.CheckBox
        Me.ck팩스 = New System.Windows.Forms.CheckBox
        Me.ck주소 = New System.Windows.Forms.CheckBox
        Me.ck이메일 = New System.Windows.Forms.CheckBox
        Me.ck휴대폰 = New System.Windows.Forms.CheckBox
        Me.ck전화번호 = New System.Windows.Forms.CheckBox
        Me.gb출력양식.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb소계조건.SuspendLayout()
        Me.gb거래처입력.SuspendLayout()
        Me.gb출력조건.SuspendLayout()
        Me.gb원장하단문구인쇄.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb거래처
        '
        Me.tb거래처.Font = New System.Drawing.Font("돋움", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb거래처.Location = New System.Drawing.Point(8, 32)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(112, 25)
        Me.tb거래처.TabIndex = 0
        '
        'dt1
        '
        Me.dt1.CustomFormat = "yyyy-MM-dd"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 18)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 4
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy-MM-dd"
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(187, 18)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 5
        '
        'bt거래처
        '
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Location = New System.Drawing.Point(128, 24)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(80, 40)
        Me.bt거래처.TabIndex = 1
        Me.bt거래처.Text = "선택(F2)"
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'gb출력양식
        '
        Me.gb출력양식.BackColor = System.Drawing.Color.Transparent
        Me.gb출력양식.Controls.Add(Me.bt양식변경)
        Me.gb출력양식.Controls.Add(Me.cb출력양식)
        Me.gb출력양식.Location = New System.Drawing.Point(8, 109)
        Me.gb출력양식.Name = "gb출력양식"
        Me.gb출력양식.Size = New System.Drawing.Size(216, 89)
        Me.gb출력양식.TabIndex = 4
        Me.gb출력양식.TabStop = False
        Me.gb출력양식.Text = "출력양식"
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(92, 50)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(108, 23)
        Me.bt양식변경.TabIndex = 64
        Me.bt양식변경.Text = "양식변경"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'cb출력양식
        '
        Me.cb출력양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb출력양식.Location = New System.Drawing.Point(16, 20)
        Me.cb출력양식.Name = "cb출력양식"
        Me.cb출력양식.Size = New System.Drawing.Size(184, 20)
        Me.cb출력양식.TabIndex = 0
        '
        'ck현금거래내역표시
        '
        Me.ck현금거래내역표시.BackColor = System.Drawing.Color.Transparent
        Me.ck현금거래내역표시.Location = New System.Drawing.Point(16, 18)
        Me.ck현금거래내역표시.Name = "ck현금거래내역표시"
        Me.ck현금거래내역표시.Size = New System.Drawing.Size(104, 24)
        Me.ck현금거래내역표시.TabIndex = 10
        Me.ck현금거래내역표시.Text = "현금거래표시"
        Me.ck현금거래내역표시.UseVisualStyleBackColor = False
        '
        'ck현재잔액표시
        '
        Me.ck현재잔액표시.BackColor = System.Drawing.Color.Transparent
        Me.ck현재잔액표시.Location = New System.Drawing.Point(16, 18)
        Me.ck현재잔액표시.Name = "ck현재잔액표시"
        Me.ck현재잔액표시.Size = New System.Drawing.Size(104, 24)
        Me.ck현재잔액표시.TabIndex = 11
        Me.ck현재잔액표시.Text = "기간현재잔액"
        Me.ck현재잔액표시.UseVisualStyleBackColor = False
        '
        'cb소계출력
        '
        Me.cb소계출력.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb소계출력.Location = New System.Drawing.Point(16, 22)
        Me.cb소계출력.Name = "cb소계출력"
        Me.cb소계출력.Size = New System.Drawing.Size(182, 20)
        Me.cb소계출력.TabIndex = 2
        '
        'bt복수거래처선택
        '
        Me.bt복수거래처선택.BackColor = System.Drawing.Color.Transparent
        Me.bt복수거래처선택.Location = New System.Drawing.Point(128, 80)
        Me.bt복수거래처선택.Name = "bt복수거래처선택"
        Me.bt복수거래처선택.Size = New System.Drawing.Size(80, 40)
        Me.bt복수거래처선택.TabIndex = 13
        Me.bt복수거래처선택.Text = "목록보기"
        Me.bt복수거래처선택.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(576, 8)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(136, 48)
        Me.bt인쇄.TabIndex = 1
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(576, 56)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(136, 48)
        Me.bt종료.TabIndex = 7
        Me.bt종료.Text = "Esc 종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(164, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lv복수거래처
        '
        Me.lv복수거래처.BackColor = System.Drawing.Color.White
        Me.lv복수거래처.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lv복수거래처.Location = New System.Drawing.Point(232, 110)
        Me.lv복수거래처.Name = "lv복수거래처"
        Me.lv복수거래처.Size = New System.Drawing.Size(200, 432)
        Me.lv복수거래처.TabIndex = 2
        Me.lv복수거래처.UseCompatibleStateImageBehavior = False
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(664, 550)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 106
        Me.lbPer.Text = "100%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(8, 558)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(640, 23)
        Me.PBar1.TabIndex = 6
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(403, 84)
        Me.gb출력기간.TabIndex = 3
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(153, 50)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 68
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(105, 50)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 67
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(348, 24)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 66
        Me.ck오늘.Text = "단독"
        Me.ck오늘.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(8, 50)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 65
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(352, 50)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 64
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(254, 50)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 63
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(56, 50)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 62
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(303, 50)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 61
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(204, 50)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 60
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'gb소계조건
        '
        Me.gb소계조건.BackColor = System.Drawing.Color.Transparent
        Me.gb소계조건.Controls.Add(Me.ck품목별집계)
        Me.gb소계조건.Controls.Add(Me.cb집계합산)
        Me.gb소계조건.Controls.Add(Me.ck소계색상표시)
        Me.gb소계조건.Controls.Add(Me.ck소계잔액표시)
        Me.gb소계조건.Controls.Add(Me.cb소계출력)
        Me.gb소계조건.Location = New System.Drawing.Point(8, 204)
        Me.gb소계조건.Name = "gb소계조건"
        Me.gb소계조건.Size = New System.Drawing.Size(216, 141)
        Me.gb소계조건.TabIndex = 108
        Me.gb소계조건.TabStop = False
        Me.gb소계조건.Text = "원장소계조건"
        '
        'ck품목별집계
        '
        Me.ck품목별집계.AutoSize = True
        Me.ck품목별집계.BackColor = System.Drawing.Color.Transparent
        Me.ck품목별집계.Location = New System.Drawing.Point(16, 78)
        Me.ck품목별집계.Name = "ck품목별집계"
        Me.ck품목별집계.Size = New System.Drawing.Size(112, 16)
        Me.ck품목별집계.TabIndex = 14
        Me.ck품목별집계.Text = "일별품목집계여부"
        Me.ck품목별집계.UseVisualStyleBackColor = False
        '
        'cb집계합산
        '
        Me.cb집계합산.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb집계합산.Location = New System.Drawing.Point(16, 107)
        Me.cb집계합산.Name = "cb집계합산"
        Me.cb집계합산.Size = New System.Drawing.Size(182, 20)
        Me.cb집계합산.TabIndex = 13
        '
        'ck소계색상표시
        '
        Me.ck소계색상표시.BackColor = System.Drawing.Color.Transparent
        Me.ck소계색상표시.Location = New System.Drawing.Point(124, 54)
        Me.ck소계색상표시.Name = "ck소계색상표시"
        Me.ck소계색상표시.Size = New System.Drawing.Size(76, 16)
        Me.ck소계색상표시.TabIndex = 12
        Me.ck소계색상표시.Text = "색상표시"
        Me.ck소계색상표시.UseVisualStyleBackColor = False
        '
        'ck소계잔액표시
        '
        Me.ck소계잔액표시.BackColor = System.Drawing.Color.Transparent
        Me.ck소계잔액표시.Location = New System.Drawing.Point(16, 54)
        Me.ck소계잔액표시.Name = "ck소계잔액표시"
        Me.ck소계잔액표시.Size = New System.Drawing.Size(104, 16)
        Me.ck소계잔액표시.TabIndex = 11
        Me.ck소계잔액표시.Text = "소계잔액표시"
        Me.ck소계잔액표시.UseVisualStyleBackColor = False
        '
        'gb거래처입력
        '
        Me.gb거래처입력.Controls.Add(Me.ck수신처검색)
        Me.gb거래처입력.Controls.Add(Me.tb거래처)
        Me.gb거래처입력.Controls.Add(Me.ck발신처검색)
        Me.gb거래처입력.Controls.Add(Me.bt거래처)
        Me.gb거래처입력.Controls.Add(Me.bt복수거래처선택)
        Me.gb거래처입력.Location = New System.Drawing.Point(8, 365)
        Me.gb거래처입력.Name = "gb거래처입력"
        Me.gb거래처입력.Size = New System.Drawing.Size(216, 128)
        Me.gb거래처입력.TabIndex = 0
        Me.gb거래처입력.TabStop = False
        Me.gb거래처입력.Text = "거래처입력"
        '
        'ck수신처검색
        '
        Me.ck수신처검색.Location = New System.Drawing.Point(10, 98)
        Me.ck수신처검색.Name = "ck수신처검색"
        Me.ck수신처검색.Size = New System.Drawing.Size(110, 21)
        Me.ck수신처검색.TabIndex = 114
        Me.ck수신처검색.Text = "수신처도 검색"
        '
        'ck발신처검색
        '
        Me.ck발신처검색.BackColor = System.Drawing.Color.Transparent
        Me.ck발신처검색.Location = New System.Drawing.Point(10, 71)
        Me.ck발신처검색.Name = "ck발신처검색"
        Me.ck발신처검색.Size = New System.Drawing.Size(110, 21)
        Me.ck발신처검색.TabIndex = 113
        Me.ck발신처검색.Text = "발신처도 검색"
        Me.ck발신처검색.UseVisualStyleBackColor = False
        '
        'gb출력조건
        '
        Me.gb출력조건.BackColor = System.Drawing.Color.Transparent
        Me.gb출력조건.Controls.Add(Me.ck회계거래처자동회계용)
        Me.gb출력조건.Controls.Add(Me.ck셋트입출고제품만인쇄)
        Me.gb출력조건.Controls.Add(Me.ckAS내역인쇄)
        Me.gb출력조건.Controls.Add(Me.ck건계라인에대표비고인쇄)
        Me.gb출력조건.Controls.Add(Me.ck상호타이틀)
        Me.gb출력조건.Controls.Add(Me.ck반품상대위치)
        Me.gb출력조건.Controls.Add(Me.ck부품전표인쇄)
        Me.gb출력조건.Controls.Add(Me.ck3개월거래집계)
        Me.gb출력조건.Controls.Add(Me.ck단위인쇄)
        Me.gb출력조건.Controls.Add(Me.ck건별소계)
        Me.gb출력조건.Controls.Add(Me.ck한건소계표시)
        Me.gb출력조건.Controls.Add(Me.ck거래있는곳만)
        Me.gb출력조건.Controls.Add(Me.ck발수주내역)
        Me.gb출력조건.Controls.Add(Me.ck견적내역)
        Me.gb출력조건.Controls.Add(Me.ck현금거래내역표시)
        Me.gb출력조건.Location = New System.Drawing.Point(440, 110)
        Me.gb출력조건.Name = "gb출력조건"
        Me.gb출력조건.Size = New System.Drawing.Size(272, 253)
        Me.gb출력조건.TabIndex = 5
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = "출력조건"
        '
        'ck회계거래처자동회계용
        '
        Me.ck회계거래처자동회계용.BackColor = System.Drawing.Color.Transparent
        Me.ck회계거래처자동회계용.Location = New System.Drawing.Point(16, 225)
        Me.ck회계거래처자동회계용.Name = "ck회계거래처자동회계용"
        Me.ck회계거래처자동회계용.Size = New System.Drawing.Size(248, 19)
        Me.ck회계거래처자동회계용.TabIndex = 115
        Me.ck회계거래처자동회계용.Text = "회계거래처(주거래처,수신처 1건입력시) 대리입력"
        Me.ck회계거래처자동회계용.UseVisualStyleBackColor = False
        '
        'ck셋트입출고제품만인쇄
        '
        Me.ck셋트입출고제품만인쇄.BackColor = System.Drawing.Color.Transparent
        Me.ck셋트입출고제품만인쇄.Location = New System.Drawing.Point(16, 203)
        Me.ck셋트입출고제품만인쇄.Name = "ck셋트입출고제품만인쇄"
        Me.ck셋트입출고제품만인쇄.Size = New System.Drawing.Size(178, 15)
        Me.ck셋트입출고제품만인쇄.TabIndex = 114
        Me.ck셋트입출고제품만인쇄.Text = "셋트입출고제품만인쇄[수량0제외]"
        Me.ck셋트입출고제품만인쇄.UseVisualStyleBackColor = False
        '
        'ckAS내역인쇄
        '
        Me.ckAS내역인쇄.Location = New System.Drawing.Point(144, 133)
        Me.ckAS내역인쇄.Name = "ckAS내역인쇄"
        Me.ckAS내역인쇄.Size = New System.Drawing.Size(104, 21)
        Me.ckAS내역인쇄.TabIndex = 113
        Me.ckAS내역인쇄.Text = "AS내역인쇄"
        '
        'ck건계라인에대표비고인쇄
        '
        Me.ck건계라인에대표비고인쇄.BackColor = System.Drawing.Color.Transparent
        Me.ck건계라인에대표비고인쇄.Location = New System.Drawing.Point(16, 176)
        Me.ck건계라인에대표비고인쇄.Name = "ck건계라인에대표비고인쇄"
        Me.ck건계라인에대표비고인쇄.Size = New System.Drawing.Size(164, 24)
        Me.ck건계라인에대표비고인쇄.TabIndex = 112
        Me.ck건계라인에대표비고인쇄.Text = "건계라인에 대표비고인쇄"
        Me.ck건계라인에대표비고인쇄.UseVisualStyleBackColor = False
        '
        'ck상호타이틀
        '
        Me.ck상호타이틀.Location = New System.Drawing.Point(16, 133)
        Me.ck상호타이틀.Name = "ck상호타이틀"
        Me.ck상호타이틀.Size = New System.Drawing.Size(120, 21)
        Me.ck상호타이틀.TabIndex = 111
        Me.ck상호타이틀.Text = "상호타이틀인쇄"
        '
        'ck반품상대위치
        '
        Me.ck반품상대위치.Location = New System.Drawing.Point(144, 107)
        Me.ck반품상대위치.Name = "ck반품상대위치"
        Me.ck반품상대위치.Size = New System.Drawing.Size(104, 21)
        Me.ck반품상대위치.TabIndex = 110
        Me.ck반품상대위치.Text = "반품상대위치"
        '
        'ck부품전표인쇄
        '
        Me.ck부품전표인쇄.Location = New System.Drawing.Point(144, 84)
        Me.ck부품전표인쇄.Name = "ck부품전표인쇄"
        Me.ck부품전표인쇄.Size = New System.Drawing.Size(104, 21)
        Me.ck부품전표인쇄.TabIndex = 109
        Me.ck부품전표인쇄.Text = "부품전표인쇄"
        '
        'ck3개월거래집계
        '
        Me.ck3개월거래집계.Location = New System.Drawing.Point(144, 61)
        Me.ck3개월거래집계.Name = "ck3개월거래집계"
        Me.ck3개월거래집계.Size = New System.Drawing.Size(112, 24)
        Me.ck3개월거래집계.TabIndex = 108
        Me.ck3개월거래집계.Text = "1년거래현황집계"
        '
        'ck단위인쇄
        '
        Me.ck단위인쇄.Location = New System.Drawing.Point(144, 39)
        Me.ck단위인쇄.Name = "ck단위인쇄"
        Me.ck단위인쇄.Size = New System.Drawing.Size(88, 24)
        Me.ck단위인쇄.TabIndex = 107
        Me.ck단위인쇄.Text = "단위인쇄"
        '
        'ck건별소계
        '
        Me.ck건별소계.BackColor = System.Drawing.Color.Transparent
        Me.ck건별소계.Location = New System.Drawing.Point(16, 153)
        Me.ck건별소계.Name = "ck건별소계"
        Me.ck건별소계.Size = New System.Drawing.Size(248, 24)
        Me.ck건별소계.TabIndex = 17
        Me.ck건별소계.Text = "건별소계[소수점때문에 1역단위씩 따로 출력]"
        Me.ck건별소계.UseVisualStyleBackColor = False
        '
        'ck한건소계표시
        '
        Me.ck한건소계표시.BackColor = System.Drawing.Color.Transparent
        Me.ck한건소계표시.Location = New System.Drawing.Point(16, 110)
        Me.ck한건소계표시.Name = "ck한건소계표시"
        Me.ck한건소계표시.Size = New System.Drawing.Size(112, 21)
        Me.ck한건소계표시.TabIndex = 16
        Me.ck한건소계표시.Text = "단건소계표시"
        Me.ck한건소계표시.UseVisualStyleBackColor = False
        '
        'ck거래있는곳만
        '
        Me.ck거래있는곳만.BackColor = System.Drawing.Color.Transparent
        Me.ck거래있는곳만.Location = New System.Drawing.Point(144, 18)
        Me.ck거래있는곳만.Name = "ck거래있는곳만"
        Me.ck거래있는곳만.Size = New System.Drawing.Size(112, 24)
        Me.ck거래있는곳만.TabIndex = 14
        Me.ck거래있는곳만.Text = "거래있는곳만"
        Me.ck거래있는곳만.UseVisualStyleBackColor = False
        '
        'ck발수주내역
        '
        Me.ck발수주내역.BackColor = System.Drawing.Color.Transparent
        Me.ck발수주내역.Location = New System.Drawing.Point(16, 85)
        Me.ck발수주내역.Name = "ck발수주내역"
        Me.ck발수주내역.Size = New System.Drawing.Size(112, 24)
        Me.ck발수주내역.TabIndex = 13
        Me.ck발수주내역.Text = "발주/수주내역"
        Me.ck발수주내역.UseVisualStyleBackColor = False
        '
        'ck견적내역
        '
        Me.ck견적내역.BackColor = System.Drawing.Color.Transparent
        Me.ck견적내역.Location = New System.Drawing.Point(16, 62)
        Me.ck견적내역.Name = "ck견적내역"
        Me.ck견적내역.Size = New System.Drawing.Size(112, 24)
        Me.ck견적내역.TabIndex = 12
        Me.ck견적내역.Text = "견적내역 표시"
        Me.ck견적내역.UseVisualStyleBackColor = False
        '
        'ck관리코드
        '
        Me.ck관리코드.AutoSize = True
        Me.ck관리코드.BackColor = System.Drawing.Color.Transparent
        Me.ck관리코드.Checked = True
        Me.ck관리코드.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck관리코드.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck관리코드.Location = New System.Drawing.Point(16, 67)
        Me.ck관리코드.Name = "ck관리코드"
        Me.ck관리코드.Size = New System.Drawing.Size(72, 16)
        Me.ck관리코드.TabIndex = 15
        Me.ck관리코드.Text = "관리코드"
        Me.ck관리코드.UseVisualStyleBackColor = False
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(656, 566)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 123
        Me.lbTIME.Text = "Label7"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'gb원장하단문구인쇄
        '
        Me.gb원장하단문구인쇄.Controls.Add(Me.ck거래처비고2)
        Me.gb원장하단문구인쇄.Controls.Add(Me.ck거래광고문)
        Me.gb원장하단문구인쇄.Controls.Add(Me.ck계좌번호)
        Me.gb원장하단문구인쇄.Controls.Add(Me.ck현재잔액표시)
        Me.gb원장하단문구인쇄.Location = New System.Drawing.Point(440, 475)
        Me.gb원장하단문구인쇄.Name = "gb원장하단문구인쇄"
        Me.gb원장하단문구인쇄.Size = New System.Drawing.Size(268, 67)
        Me.gb원장하단문구인쇄.TabIndex = 124
        Me.gb원장하단문구인쇄.TabStop = False
        Me.gb원장하단문구인쇄.Text = "원장하단문구 인쇄"
        '
        'ck거래처비고2
        '
        Me.ck거래처비고2.AutoSize = True
        Me.ck거래처비고2.Location = New System.Drawing.Point(144, 22)
        Me.ck거래처비고2.Name = "ck거래처비고2"
        Me.ck거래처비고2.Size = New System.Drawing.Size(90, 16)
        Me.ck거래처비고2.TabIndex = 12
        Me.ck거래처비고2.Text = "거래처비고2"
        Me.ck거래처비고2.UseVisualStyleBackColor = True
        '
        'ck거래광고문
        '
        Me.ck거래광고문.AutoSize = True
        Me.ck거래광고문.Location = New System.Drawing.Point(144, 45)
        Me.ck거래광고문.Name = "ck거래광고문"
        Me.ck거래광고문.Size = New System.Drawing.Size(84, 16)
        Me.ck거래광고문.TabIndex = 1
        Me.ck거래광고문.Text = "거래 광고문"
        Me.ck거래광고문.UseVisualStyleBackColor = True
        '
        'ck계좌번호
        '
        Me.ck계좌번호.AutoSize = True
        Me.ck계좌번호.Location = New System.Drawing.Point(16, 45)
        Me.ck계좌번호.Name = "ck계좌번호"
        Me.ck계좌번호.Size = New System.Drawing.Size(72, 16)
        Me.ck계좌번호.TabIndex = 0
        Me.ck계좌번호.Text = "계좌번호"
        Me.ck계좌번호.UseVisualStyleBackColor = True
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(546, 20)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt도움말.TabIndex = 161
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ck내부코드)
        Me.GroupBox1.Controls.Add(Me.ck담당)
        Me.GroupBox1.Controls.Add(Me.ck사업번호)
        Me.GroupBox1.Controls.Add(Me.ck팩스)
        Me.GroupBox1.Controls.Add(Me.ck주소)
        Me.GroupBox1.Controls.Add(Me.ck이메일)
        Me.GroupBox1.Controls.Add(Me.ck휴대폰)
        Me.GroupBox1.Controls.Add(Me.ck전화번호)
        Me.GroupBox1.Controls.Add(Me.ck관리코드)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(440, 374)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 92)
        Me.GroupBox1.TabIndex = 125
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "거래처정보 표시"
        '
        'ck내부코드
        '
        Me.ck내부코드.AutoSize = True
        Me.ck내부코드.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck내부코드.Location = New System.Drawing.Point(186, 67)
        Me.ck내부코드.Name = "ck내부코드"
        Me.ck내부코드.Size = New System.Drawing.Size(72, 16)
        Me.ck내부코드.TabIndex = 17
        Me.ck내부코드.Text = "내부코드"
        Me.ck내부코드.UseVisualStyleBackColor = True
        '
        'ck담당
        '
        Me.ck담당.AutoSize = True
        Me.ck담당.Checked = True
        Me.ck담당.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck담당.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck담당.Location = New System.Drawing.Point(106, 67)
        Me.ck담당.Name = "ck담당"
        Me.ck담당.Size = New System.Drawing.Size(48, 16)
        Me.ck담당.TabIndex = 16
        Me.ck담당.Text = "담당"
        Me.ck담당.UseVisualStyleBackColor = True
        '
        'ck사업번호
        '
        Me.ck사업번호.AutoSize = True
        Me.ck사업번호.Checked = True
        Me.ck사업번호.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck사업번호.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck사업번호.Location = New System.Drawing.Point(186, 45)
        Me.ck사업번호.Name = "ck사업번호"
        Me.ck사업번호.Size = New System.Drawing.Size(72, 16)
        Me.ck사업번호.TabIndex = 14
        Me.ck사업번호.Text = "사업번호"
        Me.ck사업번호.UseVisualStyleBackColor = True
        '
        'ck팩스
        '
        Me.ck팩스.AutoSize = True
        Me.ck팩스.BackColor = System.Drawing.Color.Transparent
        Me.ck팩스.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck팩스.Location = New System.Drawing.Point(106, 22)
        Me.ck팩스.Name = "ck팩스"
        Me.ck팩스.Size = New System.Drawing.Size(48, 16)
        Me.ck팩스.TabIndex = 13
        Me.ck팩스.Text = "팩스"
        Me.ck팩스.UseVisualStyleBackColor = False
        '
        'ck주소
        '
        Me.ck주소.AutoSize = True
        Me.ck주소.Checked = True
        Me.ck주소.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck주소.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck주소.Location = New System.Drawing.Point(186, 22)
        Me.ck주소.Name = "ck주소"
        Me.ck주소.Size = New System.Drawing.Size(48, 16)
        Me.ck주소.TabIndex = 12
        Me.ck주소.Text = "주소"
        Me.ck주소.UseVisualStyleBackColor = True
        '
        'ck이메일
        '
        Me.ck이메일.AutoSize = True
        Me.ck이메일.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck이메일.Location = New System.Drawing.Point(106, 45)
        Me.ck이메일.Name = "ck이메일"
        Me.ck이메일.Size = New System.Drawing.Size(60, 16)
        Me.ck이메일.TabIndex = 1
        Me.ck이메일.Text = "이메일"
        Me.ck이메일.UseVisualStyleBackColor = True
        '
        'ck휴대폰
        '
        Me.ck휴대폰.AutoSize = True
        Me.ck휴대폰.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck휴대폰.Location = New System.Drawing.Point(16, 45)
        Me.ck휴대폰.Name = "ck휴대폰"
        Me.ck휴대폰.Size = New System.Drawing.Size(60, 16)
        Me.ck휴대폰.TabIndex = 0
        Me.ck휴대폰.Text = "휴대폰"
        Me.ck휴대폰.UseVisualStyleBackColor = True
        '
        'ck전화번호
        '
        Me.ck전화번호.AutoSize = True
        Me.ck전화번호.BackColor = System.Drawing.Color.Transparent
        Me.ck전화번호.Checked = True
        Me.ck전화번호.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck전화번호.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ck전화번호.Location = New System.Drawing.Point(16, 22)
        Me.ck전화번호.Name = "ck전화번호"
        Me.ck전화번호.Size = New System.Drawing.Size(72, 16)
        Me.ck전화번호.TabIndex = 11
        Me.ck전화번호.Text = "전화번호"
        Me.ck전화번호.UseVisualStyleBackColor = False
        '
        'GURMAN
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(722, 590)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.gb원장하단문구인쇄)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.gb출력조건)
        Me.Controls.Add(Me.gb거래처입력)
        Me.Controls.Add(Me.gb소계조건)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.lv복수거래처)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb출력양식)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GURMAN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래원장조회"
        Me.gb출력양식.ResumeLayout(False)
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb소계조건.ResumeLayout(False)
        Me.gb소계조건.PerformLayout()
        Me.gb거래처입력.ResumeLayout(False)
        Me.gb거래처입력.PerformLayout()
        Me.gb출력조건.ResumeLayout(False)
        Me.gb원장하단문구인쇄.ResumeLayout(False)
        Me.gb원장하단문구인쇄.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
