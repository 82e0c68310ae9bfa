Partial Class GuraeGet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeGet))
        Me.vip우편번호 = New System.Windows.Forms.Button()
        Me.vipDB = New System.Windows.Forms.Button()
        Me.vip버전 = New System.Windows.Forms.Button()
        Me.vip상호 = New System.Windows.Forms.Button()
        Me.vip전화 = New System.Windows.Forms.Button()
        Me.vip업태 = New System.Windows.Forms.Button()
        Me.vip종목 = New System.Windows.Forms.Button()
        Me.vip팩스 = New System.Windows.Forms.Button()
        Me.vip주소 = New System.Windows.Forms.Button()
        Me.vip등록일 = New System.Windows.Forms.Button()
        Me.vip업데이트 = New System.Windows.Forms.Button()
        Me.vipDB소스 = New System.Windows.Forms.Button()
        Me.vip사업번호 = New System.Windows.Forms.Button()
        Me.vip대표자 = New System.Windows.Forms.Button()
        Me.vip제품 = New System.Windows.Forms.Button()
        Me.tb구분 = New System.Windows.Forms.TextBox()
        Me.tb비고4 = New System.Windows.Forms.TextBox()
        Me.tb주소2 = New System.Windows.Forms.TextBox()
        Me.tb우편번호2 = New System.Windows.Forms.TextBox()
        Me.tb주소1 = New System.Windows.Forms.TextBox()
        Me.tb우편번호1 = New System.Windows.Forms.TextBox()
        Me.tb황외상 = New System.Windows.Forms.TextBox()
        Me.tb계좌 = New System.Windows.Forms.TextBox()
        Me.tb적외상 = New System.Windows.Forms.TextBox()
        Me.tb통장명 = New System.Windows.Forms.TextBox()
        Me.tb예금주 = New System.Windows.Forms.TextBox()
        Me.tb담당 = New System.Windows.Forms.TextBox()
        Me.tb종목 = New System.Windows.Forms.TextBox()
        Me.tb팩스 = New System.Windows.Forms.TextBox()
        Me.tb업태 = New System.Windows.Forms.TextBox()
        Me.tb전화 = New System.Windows.Forms.TextBox()
        Me.tb전화2 = New System.Windows.Forms.TextBox()
        Me.tb사업자번호 = New System.Windows.Forms.TextBox()
        Me.tb주민번호 = New System.Windows.Forms.TextBox()
        Me.tb대표 = New System.Windows.Forms.TextBox()
        Me.tb관리코드 = New System.Windows.Forms.TextBox()
        Me.tb상호 = New System.Windows.Forms.TextBox()
        Me.bt구분찾기 = New System.Windows.Forms.Button()
        Me.bt연간거래 = New System.Windows.Forms.Button()
        Me.bt기타 = New System.Windows.Forms.Button()
        Me.cb발수주처리 = New System.Windows.Forms.ComboBox()
        Me.cb부가세입력 = New System.Windows.Forms.ComboBox()
        Me.cb디엠발송지 = New System.Windows.Forms.ComboBox()
        Me.bt우편번호찾기2 = New System.Windows.Forms.Button()
        Me.bt우편번호찾기1 = New System.Windows.Forms.Button()
        Me.cb디엠 = New System.Windows.Forms.ComboBox()
        Me.dt등록 = New System.Windows.Forms.DateTimePicker()
        Me.bt중복검사 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.bt상호 = New System.Windows.Forms.Button()
        Me.bt대표자 = New System.Windows.Forms.Button()
        Me.bt전화 = New System.Windows.Forms.Button()
        Me.bt업태 = New System.Windows.Forms.Button()
        Me.bt관리코드 = New System.Windows.Forms.Button()
        Me.bt사업번호 = New System.Windows.Forms.Button()
        Me.bt전화2 = New System.Windows.Forms.Button()
        Me.bt종목 = New System.Windows.Forms.Button()
        Me.bt우편번호1 = New System.Windows.Forms.Button()
        Me.bt우편번호2 = New System.Windows.Forms.Button()
        Me.bt주소1 = New System.Windows.Forms.Button()
        Me.bt담당 = New System.Windows.Forms.Button()
        Me.bt통장명 = New System.Windows.Forms.Button()
        Me.bt디엠수신자 = New System.Windows.Forms.Button()
        Me.bt디엠발송지 = New System.Windows.Forms.Button()
        Me.bt발수주처리 = New System.Windows.Forms.Button()
        Me.bt외상황 = New System.Windows.Forms.Button()
        Me.bt외상적 = New System.Windows.Forms.Button()
        Me.btVAT입력 = New System.Windows.Forms.Button()
        Me.bt예금주 = New System.Windows.Forms.Button()
        Me.bt계좌 = New System.Windows.Forms.Button()
        Me.bt등록일 = New System.Windows.Forms.Button()
        Me.bt팩스 = New System.Windows.Forms.Button()
        Me.bt주민번호 = New System.Windows.Forms.Button()
        Me.bt주소2 = New System.Windows.Forms.Button()
        Me.bt구분 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.bt휴대폰 = New System.Windows.Forms.Button()
        Me.tb휴대폰 = New System.Windows.Forms.TextBox()
        Me.bt이메일 = New System.Windows.Forms.Button()
        Me.tb이메일 = New System.Windows.Forms.TextBox()
        Me.ck선택사항기억 = New System.Windows.Forms.CheckBox()
        Me.ck확대 = New System.Windows.Forms.CheckBox()
        Me.vip휴대폰 = New System.Windows.Forms.Button()
        Me.vip이메일 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.tb종번 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rd도로명검색6 = New System.Windows.Forms.RadioButton()
        Me.rd지번검색 = New System.Windows.Forms.RadioButton()
        Me.rd도로명검색5 = New System.Windows.Forms.RadioButton()
        Me.bt최근담당사용내역지우기 = New System.Windows.Forms.Button()
        Me.gb직원 = New System.Windows.Forms.GroupBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.cb단가등급 = New System.Windows.Forms.ComboBox()
        Me.bt단가처리법 = New System.Windows.Forms.Button()
        Me.cb단가처리법 = New System.Windows.Forms.ComboBox()
        Me.bt관리카드 = New System.Windows.Forms.Button()
        Me.tb부서 = New System.Windows.Forms.TextBox()
        Me.ct체인모터 = New System.Windows.Forms.ContextMenu()
        Me.ctm관리카드 = New System.Windows.Forms.MenuItem()
        Me.ctm담당리스트 = New System.Windows.Forms.MenuItem()
        Me.ctm채권회수계획서 = New System.Windows.Forms.MenuItem()
        Me.ctm거래관리카드팝업 = New System.Windows.Forms.MenuItem()
        Me.bt부서 = New System.Windows.Forms.Button()
        Me.ck사진ON = New System.Windows.Forms.CheckBox()
        Me.bt사진등록 = New System.Windows.Forms.Button()
        Me.tb색상지정 = New System.Windows.Forms.TextBox()
        Me.bt색상지정 = New System.Windows.Forms.Button()
        Me.ct최근검색처 = New System.Windows.Forms.ContextMenu()
        Me.ctm최근검색1 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색2 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색3 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색4 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색5 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색6 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색7 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색8 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색9 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색10 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색11 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색12 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색13 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색14 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색15 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색16 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색17 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색18 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색19 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색20 = New System.Windows.Forms.MenuItem()
        Me.cb이메일 = New System.Windows.Forms.ComboBox()
        Me.cb선결재 = New System.Windows.Forms.ComboBox()
        Me.gb직원.SuspendLayout()
        Me.SuspendLayout()
        '
        'vip우편번호
        '
        Me.vip우편번호.BackColor = System.Drawing.Color.White
        Me.vip우편번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip우편번호.Location = New System.Drawing.Point(10, 73)
        Me.vip우편번호.Name = "vip우편번호"
        Me.vip우편번호.Size = New System.Drawing.Size(80, 24)
        Me.vip우편번호.TabIndex = 103
        Me.vip우편번호.Text = ""
        Me.vip우편번호.UseVisualStyleBackColor = False
        '
        'vipDB
        '
        Me.vipDB.BackColor = System.Drawing.Color.White
        Me.vipDB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vipDB.Location = New System.Drawing.Point(10, 101)
        Me.vipDB.Name = "vipDB"
        Me.vipDB.Size = New System.Drawing.Size(80, 24)
        Me.vipDB.TabIndex = 102
        Me.vipDB.Text = ""
        Me.vipDB.UseVisualStyleBackColor = False
        '
        'vip버전
        '
        Me.vip버전.BackColor = System.Drawing.Color.White
        Me.vip버전.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip버전.Location = New System.Drawing.Point(314, 17)
        Me.vip버전.Name = "vip버전"
        Me.vip버전.Size = New System.Drawing.Size(132, 24)
        Me.vip버전.TabIndex = 101
        Me.vip버전.Text = ""
        Me.vip버전.UseVisualStyleBackColor = False
        '
        'vip상호
        '
        Me.vip상호.BackColor = System.Drawing.Color.White
        Me.vip상호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip상호.Location = New System.Drawing.Point(10, 17)
        Me.vip상호.Name = "vip상호"
        Me.vip상호.Size = New System.Drawing.Size(188, 24)
        Me.vip상호.TabIndex = 100
        Me.vip상호.Text = ""
        Me.vip상호.UseVisualStyleBackColor = False
        '
        'vip전화
        '
        Me.vip전화.BackColor = System.Drawing.Color.White
        Me.vip전화.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip전화.Location = New System.Drawing.Point(626, 73)
        Me.vip전화.Name = "vip전화"
        Me.vip전화.Size = New System.Drawing.Size(168, 24)
        Me.vip전화.TabIndex = 99
        Me.vip전화.Text = ""
        Me.vip전화.UseVisualStyleBackColor = False
        '
        'vip업태
        '
        Me.vip업태.BackColor = System.Drawing.Color.White
        Me.vip업태.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip업태.Location = New System.Drawing.Point(10, 45)
        Me.vip업태.Name = "vip업태"
        Me.vip업태.Size = New System.Drawing.Size(188, 24)
        Me.vip업태.TabIndex = 98
        Me.vip업태.Text = ""
        Me.vip업태.UseVisualStyleBackColor = False
        '
        'vip종목
        '
        Me.vip종목.BackColor = System.Drawing.Color.White
        Me.vip종목.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip종목.Location = New System.Drawing.Point(202, 45)
        Me.vip종목.Name = "vip종목"
        Me.vip종목.Size = New System.Drawing.Size(240, 24)
        Me.vip종목.TabIndex = 97
        Me.vip종목.Text = ""
        Me.vip종목.UseVisualStyleBackColor = False
        '
        'vip팩스
        '
        Me.vip팩스.BackColor = System.Drawing.Color.White
        Me.vip팩스.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip팩스.Location = New System.Drawing.Point(626, 101)
        Me.vip팩스.Name = "vip팩스"
        Me.vip팩스.Size = New System.Drawing.Size(168, 24)
        Me.vip팩스.TabIndex = 96
        Me.vip팩스.Text = ""
        Me.vip팩스.UseVisualStyleBackColor = False
        '
        'vip주소
        '
        Me.vip주소.BackColor = System.Drawing.Color.White
        Me.vip주소.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip주소.Location = New System.Drawing.Point(98, 73)
        Me.vip주소.Name = "vip주소"
        Me.vip주소.Size = New System.Drawing.Size(520, 24)
        Me.vip주소.TabIndex = 95
        Me.vip주소.Text = ""
        Me.vip주소.UseVisualStyleBackColor = False
        '
        'vip등록일
        '
        Me.vip등록일.BackColor = System.Drawing.Color.White
        Me.vip등록일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip등록일.Location = New System.Drawing.Point(626, 17)
        Me.vip등록일.Name = "vip등록일"
        Me.vip등록일.Size = New System.Drawing.Size(168, 24)
        Me.vip등록일.TabIndex = 94
        Me.vip등록일.Text = ""
        Me.vip등록일.UseVisualStyleBackColor = False
        '
        'vip업데이트
        '
        Me.vip업데이트.BackColor = System.Drawing.Color.White
        Me.vip업데이트.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip업데이트.Location = New System.Drawing.Point(450, 17)
        Me.vip업데이트.Name = "vip업데이트"
        Me.vip업데이트.Size = New System.Drawing.Size(168, 24)
        Me.vip업데이트.TabIndex = 93
        Me.vip업데이트.Text = ""
        Me.vip업데이트.UseVisualStyleBackColor = False
        '
        'vipDB소스
        '
        Me.vipDB소스.BackColor = System.Drawing.Color.White
        Me.vipDB소스.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vipDB소스.Location = New System.Drawing.Point(98, 101)
        Me.vipDB소스.Name = "vipDB소스"
        Me.vipDB소스.Size = New System.Drawing.Size(520, 24)
        Me.vipDB소스.TabIndex = 92
        Me.vipDB소스.Text = ""
        Me.vipDB소스.UseVisualStyleBackColor = False
        '
        'vip사업번호
        '
        Me.vip사업번호.BackColor = System.Drawing.Color.White
        Me.vip사업번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip사업번호.Location = New System.Drawing.Point(626, 45)
        Me.vip사업번호.Name = "vip사업번호"
        Me.vip사업번호.Size = New System.Drawing.Size(168, 24)
        Me.vip사업번호.TabIndex = 91
        Me.vip사업번호.Text = ""
        Me.vip사업번호.UseVisualStyleBackColor = False
        '
        'vip대표자
        '
        Me.vip대표자.BackColor = System.Drawing.Color.White
        Me.vip대표자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip대표자.Location = New System.Drawing.Point(450, 45)
        Me.vip대표자.Name = "vip대표자"
        Me.vip대표자.Size = New System.Drawing.Size(168, 24)
        Me.vip대표자.TabIndex = 90
        Me.vip대표자.Text = ""
        Me.vip대표자.UseVisualStyleBackColor = False
        '
        'vip제품
        '
        Me.vip제품.BackColor = System.Drawing.Color.White
        Me.vip제품.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip제품.Location = New System.Drawing.Point(202, 17)
        Me.vip제품.Name = "vip제품"
        Me.vip제품.Size = New System.Drawing.Size(104, 24)
        Me.vip제품.TabIndex = 89
        Me.vip제품.Text = ""
        Me.vip제품.UseVisualStyleBackColor = False
        '
        'tb구분
        '
        Me.tb구분.Location = New System.Drawing.Point(594, 16)
        Me.tb구분.Name = "tb구분"
        Me.tb구분.ReadOnly = True
        Me.tb구분.Size = New System.Drawing.Size(153, 21)
        Me.tb구분.TabIndex = 55
        Me.tb구분.Text = ""
        '
        'tb비고4
        '
        Me.tb비고4.Location = New System.Drawing.Point(432, 296)
        Me.tb비고4.Multiline = True
        Me.tb비고4.Name = "tb비고4"
        Me.tb비고4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb비고4.Size = New System.Drawing.Size(368, 119)
        Me.tb비고4.TabIndex = 30
        '
        'tb주소2
        '
        Me.tb주소2.Location = New System.Drawing.Point(251, 184)
        Me.tb주소2.Name = "tb주소2"
        Me.tb주소2.Size = New System.Drawing.Size(433, 21)
        Me.tb주소2.TabIndex = 16
        Me.tb주소2.Text = ""
        '
        'tb우편번호2
        '
        Me.tb우편번호2.Location = New System.Drawing.Point(96, 184)
        Me.tb우편번호2.Name = "tb우편번호2"
        Me.tb우편번호2.Size = New System.Drawing.Size(64, 21)
        Me.tb우편번호2.TabIndex = 15
        Me.tb우편번호2.Text = ""
        '
        'tb주소1
        '
        Me.tb주소1.Location = New System.Drawing.Point(251, 152)
        Me.tb주소1.Name = "tb주소1"
        Me.tb주소1.Size = New System.Drawing.Size(433, 21)
        Me.tb주소1.TabIndex = 13
        Me.tb주소1.Text = ""
        '
        'tb우편번호1
        '
        Me.tb우편번호1.Location = New System.Drawing.Point(96, 152)
        Me.tb우편번호1.Name = "tb우편번호1"
        Me.tb우편번호1.Size = New System.Drawing.Size(64, 21)
        Me.tb우편번호1.TabIndex = 12
        Me.tb우편번호1.Text = ""
        '
        'tb황외상
        '
        Me.tb황외상.Location = New System.Drawing.Point(251, 296)
        Me.tb황외상.Name = "tb황외상"
        Me.tb황외상.Size = New System.Drawing.Size(102, 21)
        Me.tb황외상.TabIndex = 25
        Me.tb황외상.Text = ""
        '
        'tb계좌
        '
        Me.tb계좌.Location = New System.Drawing.Point(644, 256)
        Me.tb계좌.Name = "tb계좌"
        Me.tb계좌.Size = New System.Drawing.Size(156, 21)
        Me.tb계좌.TabIndex = 23
        Me.tb계좌.Text = ""
        '
        'tb적외상
        '
        Me.tb적외상.Location = New System.Drawing.Point(251, 328)
        Me.tb적외상.Name = "tb적외상"
        Me.tb적외상.Size = New System.Drawing.Size(102, 21)
        Me.tb적외상.TabIndex = 27
        '
        'tb통장명
        '
        Me.tb통장명.Location = New System.Drawing.Point(432, 256)
        Me.tb통장명.Name = "tb통장명"
        Me.tb통장명.Size = New System.Drawing.Size(107, 21)
        Me.tb통장명.TabIndex = 21
        Me.tb통장명.Text = ""
        '
        'tb예금주
        '
        Me.tb예금주.Location = New System.Drawing.Point(548, 256)
        Me.tb예금주.Name = "tb예금주"
        Me.tb예금주.Size = New System.Drawing.Size(90, 21)
        Me.tb예금주.TabIndex = 22
        Me.tb예금주.Text = ""
        '
        'tb담당
        '
        Me.tb담당.Location = New System.Drawing.Point(96, 258)
        Me.tb담당.Name = "tb담당"
        Me.tb담당.Size = New System.Drawing.Size(164, 21)
        Me.tb담당.TabIndex = 18
        Me.tb담당.Text = ""
        '
        'tb종목
        '
        Me.tb종목.Location = New System.Drawing.Point(359, 112)
        Me.tb종목.Name = "tb종목"
        Me.tb종목.Size = New System.Drawing.Size(176, 21)
        Me.tb종목.TabIndex = 10
        Me.tb종목.Text = ""
        '
        'tb팩스
        '
        Me.tb팩스.Location = New System.Drawing.Point(632, 80)
        Me.tb팩스.Name = "tb팩스"
        Me.tb팩스.Size = New System.Drawing.Size(169, 21)
        Me.tb팩스.TabIndex = 8
        Me.tb팩스.Text = ""
        '
        'tb업태
        '
        Me.tb업태.Location = New System.Drawing.Point(96, 112)
        Me.tb업태.Name = "tb업태"
        Me.tb업태.Size = New System.Drawing.Size(164, 21)
        Me.tb업태.TabIndex = 9
        Me.tb업태.Text = ""
        '
        'tb전화
        '
        Me.tb전화.Location = New System.Drawing.Point(96, 80)
        Me.tb전화.Name = "tb전화"
        Me.tb전화.Size = New System.Drawing.Size(164, 21)
        Me.tb전화.TabIndex = 6
        Me.tb전화.Text = ""
        '
        'tb전화2
        '
        Me.tb전화2.Location = New System.Drawing.Point(359, 80)
        Me.tb전화2.Name = "tb전화2"
        Me.tb전화2.Size = New System.Drawing.Size(176, 21)
        Me.tb전화2.TabIndex = 7
        Me.tb전화2.Text = ""
        '
        'tb사업자번호
        '
        Me.tb사업자번호.Location = New System.Drawing.Point(359, 48)
        Me.tb사업자번호.Name = "tb사업자번호"
        Me.tb사업자번호.Size = New System.Drawing.Size(92, 21)
        Me.tb사업자번호.TabIndex = 4
        Me.tb사업자번호.Text = ""
        '
        'tb주민번호
        '
        Me.tb주민번호.Location = New System.Drawing.Point(644, 224)
        Me.tb주민번호.Name = "tb주민번호"
        Me.tb주민번호.Size = New System.Drawing.Size(157, 21)
        Me.tb주민번호.TabIndex = 20
        Me.tb주민번호.Text = ""
        '
        'tb대표
        '
        Me.tb대표.Location = New System.Drawing.Point(96, 48)
        Me.tb대표.Name = "tb대표"
        Me.tb대표.Size = New System.Drawing.Size(164, 21)
        Me.tb대표.TabIndex = 3
        Me.tb대표.Text = ""
        '
        'tb관리코드
        '
        Me.tb관리코드.Location = New System.Drawing.Point(359, 16)
        Me.tb관리코드.Name = "tb관리코드"
        Me.tb관리코드.Size = New System.Drawing.Size(176, 21)
        Me.tb관리코드.TabIndex = 1
        Me.tb관리코드.Text = ""
        '
        'tb상호
        '
        Me.tb상호.Location = New System.Drawing.Point(96, 16)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(164, 21)
        Me.tb상호.TabIndex = 0
        '
        'bt구분찾기
        '
        Me.bt구분찾기.BackColor = System.Drawing.Color.Transparent
        Me.bt구분찾기.BackgroundImage = CType(resources.GetObject("bt구분찾기.BackgroundImage"), System.Drawing.Image)
        Me.bt구분찾기.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bt구분찾기.FlatAppearance.BorderSize = 0
        Me.bt구분찾기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt구분찾기.ForeColor = System.Drawing.Color.Black
        Me.bt구분찾기.Location = New System.Drawing.Point(753, 14)
        Me.bt구분찾기.Name = "bt구분찾기"
        Me.bt구분찾기.Size = New System.Drawing.Size(25, 25)
        Me.bt구분찾기.TabIndex = 2
        Me.bt구분찾기.TabStop = False
        Me.bt구분찾기.UseVisualStyleBackColor = False
        '
        'bt연간거래
        '
        Me.bt연간거래.BackColor = System.Drawing.Color.Transparent
        Me.bt연간거래.ForeColor = System.Drawing.Color.Black
        Me.bt연간거래.Location = New System.Drawing.Point(192, 430)
        Me.bt연간거래.Name = "bt연간거래"
        Me.bt연간거래.Size = New System.Drawing.Size(85, 40)
        Me.bt연간거래.TabIndex = 33
        Me.bt연간거래.TabStop = False
        Me.bt연간거래.Text = ""
        Me.bt연간거래.UseVisualStyleBackColor = False
        '
        'bt기타
        '
        Me.bt기타.BackColor = System.Drawing.Color.Transparent
        Me.bt기타.ForeColor = System.Drawing.Color.Black
        Me.bt기타.Location = New System.Drawing.Point(101, 430)
        Me.bt기타.Name = "bt기타"
        Me.bt기타.Size = New System.Drawing.Size(85, 40)
        Me.bt기타.TabIndex = 32
        Me.bt기타.TabStop = False
        Me.bt기타.Text = ""
        Me.bt기타.UseVisualStyleBackColor = False
        '
        'cb발수주처리
        '
        Me.cb발수주처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb발수주처리.Location = New System.Drawing.Point(524, 404)
        Me.cb발수주처리.Name = "cb발수주처리"
        Me.cb발수주처리.Size = New System.Drawing.Size(64, 20)
        Me.cb발수주처리.TabIndex = 28
        Me.cb발수주처리.Visible = False
        '
        'cb부가세입력
        '
        Me.cb부가세입력.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb부가세입력.Location = New System.Drawing.Point(251, 361)
        Me.cb부가세입력.Name = "cb부가세입력"
        Me.cb부가세입력.Size = New System.Drawing.Size(116, 20)
        Me.cb부가세입력.TabIndex = 29
        '
        'cb디엠발송지
        '
        Me.cb디엠발송지.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb디엠발송지.Location = New System.Drawing.Point(96, 328)
        Me.cb디엠발송지.Name = "cb디엠발송지"
        Me.cb디엠발송지.Size = New System.Drawing.Size(64, 20)
        Me.cb디엠발송지.TabIndex = 26
        '
        'bt우편번호찾기2
        '
        Me.bt우편번호찾기2.BackColor = System.Drawing.Color.Transparent
        Me.bt우편번호찾기2.BackgroundImage = CType(resources.GetObject("bt우편번호찾기2.BackgroundImage"), System.Drawing.Image)
        Me.bt우편번호찾기2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bt우편번호찾기2.FlatAppearance.BorderSize = 0
        Me.bt우편번호찾기2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt우편번호찾기2.ForeColor = System.Drawing.Color.Black
        Me.bt우편번호찾기2.Location = New System.Drawing.Point(692, 182)
        Me.bt우편번호찾기2.Name = "bt우편번호찾기2"
        Me.bt우편번호찾기2.Size = New System.Drawing.Size(25, 25)
        Me.bt우편번호찾기2.TabIndex = 17
        Me.bt우편번호찾기2.TabStop = False
        Me.bt우편번호찾기2.UseVisualStyleBackColor = False
        '
        'bt우편번호찾기1
        '
        Me.bt우편번호찾기1.BackColor = System.Drawing.Color.Transparent
        Me.bt우편번호찾기1.BackgroundImage = CType(resources.GetObject("bt우편번호찾기1.BackgroundImage"), System.Drawing.Image)
        Me.bt우편번호찾기1.FlatAppearance.BorderSize = 0
        Me.bt우편번호찾기1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt우편번호찾기1.ForeColor = System.Drawing.Color.Black
        Me.bt우편번호찾기1.Location = New System.Drawing.Point(692, 150)
        Me.bt우편번호찾기1.Name = "bt우편번호찾기1"
        Me.bt우편번호찾기1.Size = New System.Drawing.Size(25, 25)
        Me.bt우편번호찾기1.TabIndex = 14
        Me.bt우편번호찾기1.TabStop = False
        Me.bt우편번호찾기1.UseVisualStyleBackColor = False
        '
        'cb디엠
        '
        Me.cb디엠.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb디엠.Location = New System.Drawing.Point(96, 296)
        Me.cb디엠.Name = "cb디엠"
        Me.cb디엠.Size = New System.Drawing.Size(64, 20)
        Me.cb디엠.TabIndex = 24
        '
        'dt등록
        '
        Me.dt등록.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt등록.Location = New System.Drawing.Point(632, 48)
        Me.dt등록.Name = "dt등록"
        Me.dt등록.Size = New System.Drawing.Size(169, 21)
        Me.dt등록.TabIndex = 5
        '
        'bt중복검사
        '
        Me.bt중복검사.BackColor = System.Drawing.Color.Transparent
        Me.bt중복검사.ForeColor = System.Drawing.Color.Black
        Me.bt중복검사.Location = New System.Drawing.Point(10, 430)
        Me.bt중복검사.Name = "bt중복검사"
        Me.bt중복검사.Size = New System.Drawing.Size(85, 40)
        Me.bt중복검사.TabIndex = 31
        Me.bt중복검사.TabStop = False
        Me.bt중복검사.Text = ""
        Me.bt중복검사.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.ForeColor = System.Drawing.Color.Black
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(715, 430)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(85, 40)
        Me.bt취소.TabIndex = 35
        Me.bt취소.TabStop = False
        Me.bt취소.Text = ""
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.ForeColor = System.Drawing.Color.Black
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(624, 430)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(85, 40)
        Me.bt저장.TabIndex = 34
        Me.bt저장.TabStop = False
        Me.bt저장.Text = ""
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt상호
        '
        Me.bt상호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt상호.Location = New System.Drawing.Point(12, 15)
        Me.bt상호.Name = "bt상호"
        Me.bt상호.Size = New System.Drawing.Size(76, 23)
        Me.bt상호.TabIndex = 104
        Me.bt상호.Text = ""
        Me.bt상호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt대표자
        '
        Me.bt대표자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt대표자.Location = New System.Drawing.Point(12, 48)
        Me.bt대표자.Name = "bt대표자"
        Me.bt대표자.Size = New System.Drawing.Size(76, 23)
        Me.bt대표자.TabIndex = 105
        Me.bt대표자.Text = ""
        Me.bt대표자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt전화
        '
        Me.bt전화.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전화.Location = New System.Drawing.Point(12, 80)
        Me.bt전화.Name = "bt전화"
        Me.bt전화.Size = New System.Drawing.Size(76, 23)
        Me.bt전화.TabIndex = 106
        Me.bt전화.Text = ""
        Me.bt전화.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt업태
        '
        Me.bt업태.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt업태.Location = New System.Drawing.Point(12, 112)
        Me.bt업태.Name = "bt업태"
        Me.bt업태.Size = New System.Drawing.Size(76, 23)
        Me.bt업태.TabIndex = 107
        Me.bt업태.Text = ""
        Me.bt업태.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt관리코드
        '
        Me.bt관리코드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt관리코드.Location = New System.Drawing.Point(276, 15)
        Me.bt관리코드.Name = "bt관리코드"
        Me.bt관리코드.Size = New System.Drawing.Size(76, 23)
        Me.bt관리코드.TabIndex = 108
        Me.bt관리코드.Text = ""
        Me.bt관리코드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt사업번호
        '
        Me.bt사업번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt사업번호.Location = New System.Drawing.Point(276, 48)
        Me.bt사업번호.Name = "bt사업번호"
        Me.bt사업번호.Size = New System.Drawing.Size(76, 23)
        Me.bt사업번호.TabIndex = 109
        Me.bt사업번호.Text = ""
        Me.bt사업번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.bt사업번호, "")
        '
        'bt전화2
        '
        Me.bt전화2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전화2.Location = New System.Drawing.Point(276, 80)
        Me.bt전화2.Name = "bt전화2"
        Me.bt전화2.Size = New System.Drawing.Size(76, 23)
        Me.bt전화2.TabIndex = 110
        Me.bt전화2.Text = ""
        Me.bt전화2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt종목
        '
        Me.bt종목.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt종목.Location = New System.Drawing.Point(276, 112)
        Me.bt종목.Name = "bt종목"
        Me.bt종목.Size = New System.Drawing.Size(76, 23)
        Me.bt종목.TabIndex = 111
        Me.bt종목.Text = ""
        Me.bt종목.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt우편번호1
        '
        Me.bt우편번호1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt우편번호1.Location = New System.Drawing.Point(12, 151)
        Me.bt우편번호1.Name = "bt우편번호1"
        Me.bt우편번호1.Size = New System.Drawing.Size(76, 23)
        Me.bt우편번호1.TabIndex = 112
        Me.bt우편번호1.Text = ""
        Me.bt우편번호1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt우편번호2
        '
        Me.bt우편번호2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt우편번호2.Location = New System.Drawing.Point(12, 183)
        Me.bt우편번호2.Name = "bt우편번호2"
        Me.bt우편번호2.Size = New System.Drawing.Size(76, 23)
        Me.bt우편번호2.TabIndex = 113
        Me.bt우편번호2.Text = ""
        Me.bt우편번호2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt주소1
        '
        Me.bt주소1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt주소1.Location = New System.Drawing.Point(168, 151)
        Me.bt주소1.Name = "bt주소1"
        Me.bt주소1.Size = New System.Drawing.Size(76, 23)
        Me.bt주소1.TabIndex = 114
        Me.bt주소1.Text = ""
        Me.bt주소1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt담당
        '
        Me.bt담당.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt담당.Image = CType(resources.GetObject("bt담당.Image"), System.Drawing.Image)
        Me.bt담당.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.bt담당.Location = New System.Drawing.Point(12, 256)
        Me.bt담당.Name = "bt담당"
        Me.bt담당.Size = New System.Drawing.Size(76, 23)
        Me.bt담당.TabIndex = 115
        Me.bt담당.Text = ""
        Me.bt담당.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt통장명
        '
        Me.bt통장명.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt통장명.Location = New System.Drawing.Point(276, 256)
        Me.bt통장명.Name = "bt통장명"
        Me.bt통장명.Size = New System.Drawing.Size(149, 23)
        Me.bt통장명.TabIndex = 116
        Me.bt통장명.Text = ""
        Me.bt통장명.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt디엠수신자
        '
        Me.bt디엠수신자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt디엠수신자.Location = New System.Drawing.Point(12, 296)
        Me.bt디엠수신자.Name = "bt디엠수신자"
        Me.bt디엠수신자.Size = New System.Drawing.Size(76, 23)
        Me.bt디엠수신자.TabIndex = 117
        Me.bt디엠수신자.Text = ""
        Me.bt디엠수신자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt디엠발송지
        '
        Me.bt디엠발송지.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt디엠발송지.Location = New System.Drawing.Point(12, 328)
        Me.bt디엠발송지.Name = "bt디엠발송지"
        Me.bt디엠발송지.Size = New System.Drawing.Size(76, 23)
        Me.bt디엠발송지.TabIndex = 118
        Me.bt디엠발송지.Text = ""
        Me.bt디엠발송지.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt발수주처리
        '
        Me.bt발수주처리.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt발수주처리.Location = New System.Drawing.Point(440, 404)
        Me.bt발수주처리.Name = "bt발수주처리"
        Me.bt발수주처리.Size = New System.Drawing.Size(76, 23)
        Me.bt발수주처리.TabIndex = 119
        Me.bt발수주처리.Text = ""
        Me.bt발수주처리.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt발수주처리.Visible = False
        '
        'bt외상황
        '
        Me.bt외상황.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt외상황.Location = New System.Drawing.Point(168, 296)
        Me.bt외상황.Name = "bt외상황"
        Me.bt외상황.Size = New System.Drawing.Size(76, 23)
        Me.bt외상황.TabIndex = 120
        Me.bt외상황.Text = ""
        Me.bt외상황.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt외상적
        '
        Me.bt외상적.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt외상적.Location = New System.Drawing.Point(168, 328)
        Me.bt외상적.Name = "bt외상적"
        Me.bt외상적.Size = New System.Drawing.Size(76, 23)
        Me.bt외상적.TabIndex = 121
        Me.bt외상적.Text = ""
        Me.bt외상적.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btVAT입력
        '
        Me.btVAT입력.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btVAT입력.Location = New System.Drawing.Point(168, 360)
        Me.btVAT입력.Name = "btVAT입력"
        Me.btVAT입력.Size = New System.Drawing.Size(76, 23)
        Me.btVAT입력.TabIndex = 122
        Me.btVAT입력.Text = ""
        Me.btVAT입력.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt예금주
        '
        Me.bt예금주.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt예금주.Location = New System.Drawing.Point(463, 283)
        Me.bt예금주.Name = "bt예금주"
        Me.bt예금주.Size = New System.Drawing.Size(76, 23)
        Me.bt예금주.TabIndex = 123
        Me.bt예금주.Text = ""
        Me.bt예금주.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt예금주.Visible = False
        '
        'bt계좌
        '
        Me.bt계좌.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt계좌.Location = New System.Drawing.Point(545, 283)
        Me.bt계좌.Name = "bt계좌"
        Me.bt계좌.Size = New System.Drawing.Size(76, 23)
        Me.bt계좌.TabIndex = 125
        Me.bt계좌.Text = ""
        Me.bt계좌.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt계좌.Visible = False
        '
        'bt등록일
        '
        Me.bt등록일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt등록일.Location = New System.Drawing.Point(548, 48)
        Me.bt등록일.Name = "bt등록일"
        Me.bt등록일.Size = New System.Drawing.Size(76, 23)
        Me.bt등록일.TabIndex = 126
        Me.bt등록일.Text = ""
        Me.bt등록일.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt팩스
        '
        Me.bt팩스.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt팩스.Location = New System.Drawing.Point(548, 80)
        Me.bt팩스.Name = "bt팩스"
        Me.bt팩스.Size = New System.Drawing.Size(76, 23)
        Me.bt팩스.TabIndex = 127
        Me.bt팩스.Text = ""
        Me.bt팩스.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt주민번호
        '
        Me.bt주민번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt주민번호.Location = New System.Drawing.Point(573, 224)
        Me.bt주민번호.Name = "bt주민번호"
        Me.bt주민번호.Size = New System.Drawing.Size(65, 23)
        Me.bt주민번호.TabIndex = 128
        Me.bt주민번호.Text = ""
        Me.bt주민번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt주소2
        '
        Me.bt주소2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt주소2.Location = New System.Drawing.Point(168, 183)
        Me.bt주소2.Name = "bt주소2"
        Me.bt주소2.Size = New System.Drawing.Size(76, 23)
        Me.bt주소2.TabIndex = 129
        Me.bt주소2.Text = ""
        Me.bt주소2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt구분
        '
        Me.bt구분.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt구분.Location = New System.Drawing.Point(548, 15)
        Me.bt구분.Name = "bt구분"
        Me.bt구분.Size = New System.Drawing.Size(40, 23)
        Me.bt구분.TabIndex = 130
        Me.bt구분.Text = ""
        Me.bt구분.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Location = New System.Drawing.Point(374, 296)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(52, 23)
        Me.Button28.TabIndex = 131
        Me.Button28.Text = ""
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt휴대폰
        '
        Me.bt휴대폰.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt휴대폰.Location = New System.Drawing.Point(548, 112)
        Me.bt휴대폰.Name = "bt휴대폰"
        Me.bt휴대폰.Size = New System.Drawing.Size(76, 23)
        Me.bt휴대폰.TabIndex = 133
        Me.bt휴대폰.Text = ""
        Me.bt휴대폰.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb휴대폰
        '
        Me.tb휴대폰.Location = New System.Drawing.Point(632, 112)
        Me.tb휴대폰.Name = "tb휴대폰"
        Me.tb휴대폰.Size = New System.Drawing.Size(169, 21)
        Me.tb휴대폰.TabIndex = 11
        Me.tb휴대폰.Text = ""
        '
        'bt이메일
        '
        Me.bt이메일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt이메일.Location = New System.Drawing.Point(245, 224)
        Me.bt이메일.Name = "bt이메일"
        Me.bt이메일.Size = New System.Drawing.Size(51, 23)
        Me.bt이메일.TabIndex = 135
        Me.bt이메일.Text = ""
        Me.bt이메일.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb이메일
        '
        Me.tb이메일.Location = New System.Drawing.Point(302, 224)
        Me.tb이메일.Name = "tb이메일"
        Me.tb이메일.Size = New System.Drawing.Size(155, 21)
        Me.tb이메일.TabIndex = 19
        Me.tb이메일.Text = ""
        '
        'ck선택사항기억
        '
        Me.ck선택사항기억.BackColor = System.Drawing.Color.Transparent
        Me.ck선택사항기억.Location = New System.Drawing.Point(436, 430)
        Me.ck선택사항기억.Name = "ck선택사항기억"
        Me.ck선택사항기억.Size = New System.Drawing.Size(104, 24)
        Me.ck선택사항기억.TabIndex = 136
        Me.ck선택사항기억.Text = ""
        Me.ck선택사항기억.UseVisualStyleBackColor = False
        '
        'ck확대
        '
        Me.ck확대.BackColor = System.Drawing.Color.Transparent
        Me.ck확대.Location = New System.Drawing.Point(436, 453)
        Me.ck확대.Name = "ck확대"
        Me.ck확대.Size = New System.Drawing.Size(72, 20)
        Me.ck확대.TabIndex = 137
        Me.ck확대.Text = ""
        Me.ck확대.UseVisualStyleBackColor = False
        '
        'vip휴대폰
        '
        Me.vip휴대폰.BackColor = System.Drawing.Color.White
        Me.vip휴대폰.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip휴대폰.Location = New System.Drawing.Point(10, 129)
        Me.vip휴대폰.Name = "vip휴대폰"
        Me.vip휴대폰.Size = New System.Drawing.Size(192, 24)
        Me.vip휴대폰.TabIndex = 139
        Me.vip휴대폰.Text = ""
        Me.vip휴대폰.UseVisualStyleBackColor = False
        '
        'vip이메일
        '
        Me.vip이메일.BackColor = System.Drawing.Color.White
        Me.vip이메일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vip이메일.Location = New System.Drawing.Point(206, 129)
        Me.vip이메일.Name = "vip이메일"
        Me.vip이메일.Size = New System.Drawing.Size(412, 24)
        Me.vip이메일.TabIndex = 138
        Me.vip이메일.Text = ""
        Me.vip이메일.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Location = New System.Drawing.Point(458, 46)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(40, 23)
        Me.Button30.TabIndex = 140
        Me.Button30.Text = ""
        Me.Button30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button30, "")
        '
        'tb종번
        '
        Me.tb종번.Location = New System.Drawing.Point(502, 48)
        Me.tb종번.Name = "tb종번"
        Me.tb종번.Size = New System.Drawing.Size(33, 21)
        Me.tb종번.TabIndex = 141
        Me.tb종번.Text = ""
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.Yellow
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'rd도로명검색6
        '
        Me.rd도로명검색6.AutoSize = True
        Me.rd도로명검색6.Location = New System.Drawing.Point(741, 149)
        Me.rd도로명검색6.Name = "rd도로명검색6"
        Me.rd도로명검색6.Size = New System.Drawing.Size(65, 16)
        Me.rd도로명검색6.TabIndex = 143
        Me.rd도로명검색6.TabStop = True
        Me.rd도로명검색6.Text = ""
        Me.ToolTip1.SetToolTip(Me.rd도로명검색6, "")
        Me.rd도로명검색6.UseVisualStyleBackColor = True
        Me.rd도로명검색6.Visible = False
        '
        'rd지번검색
        '
        Me.rd지번검색.AutoSize = True
        Me.rd지번검색.Location = New System.Drawing.Point(741, 171)
        Me.rd지번검색.Name = "rd지번검색"
        Me.rd지번검색.Size = New System.Drawing.Size(47, 16)
        Me.rd지번검색.TabIndex = 144
        Me.rd지번검색.TabStop = True
        Me.rd지번검색.Text = ""
        Me.ToolTip1.SetToolTip(Me.rd지번검색, "")
        Me.rd지번검색.UseVisualStyleBackColor = True
        '
        'rd도로명검색5
        '
        Me.rd도로명검색5.AutoSize = True
        Me.rd도로명검색5.ForeColor = System.Drawing.Color.Blue
        Me.rd도로명검색5.Location = New System.Drawing.Point(741, 193)
        Me.rd도로명검색5.Name = "rd도로명검색5"
        Me.rd도로명검색5.Size = New System.Drawing.Size(59, 16)
        Me.rd도로명검색5.TabIndex = 153
        Me.rd도로명검색5.TabStop = True
        Me.rd도로명검색5.Text = ""
        Me.ToolTip1.SetToolTip(Me.rd도로명검색5, "")
        Me.rd도로명검색5.UseVisualStyleBackColor = True
        '
        'bt최근담당사용내역지우기
        '
        Me.bt최근담당사용내역지우기.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt최근담당사용내역지우기.BackgroundImage = My.Resources.delete16
        Me.bt최근담당사용내역지우기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt최근담당사용내역지우기.FlatAppearance.BorderSize = 0
        Me.bt최근담당사용내역지우기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt최근담당사용내역지우기.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt최근담당사용내역지우기.ForeColor = System.Drawing.Color.Gray
        Me.bt최근담당사용내역지우기.Location = New System.Drawing.Point(240, 260)
        Me.bt최근담당사용내역지우기.Name = "bt최근담당사용내역지우기"
        Me.bt최근담당사용내역지우기.Size = New System.Drawing.Size(18, 18)
        Me.bt최근담당사용내역지우기.TabIndex = 190
        Me.bt최근담당사용내역지우기.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt최근담당사용내역지우기, "")
        Me.bt최근담당사용내역지우기.UseVisualStyleBackColor = False
        '
        'gb직원
        '
        Me.gb직원.Controls.Add(Me.vip상호)
        Me.gb직원.Controls.Add(Me.vip휴대폰)
        Me.gb직원.Controls.Add(Me.vip우편번호)
        Me.gb직원.Controls.Add(Me.vip이메일)
        Me.gb직원.Controls.Add(Me.vip제품)
        Me.gb직원.Controls.Add(Me.vip대표자)
        Me.gb직원.Controls.Add(Me.vip사업번호)
        Me.gb직원.Controls.Add(Me.vipDB소스)
        Me.gb직원.Controls.Add(Me.vip업데이트)
        Me.gb직원.Controls.Add(Me.vip등록일)
        Me.gb직원.Controls.Add(Me.vip주소)
        Me.gb직원.Controls.Add(Me.vip팩스)
        Me.gb직원.Controls.Add(Me.vip종목)
        Me.gb직원.Controls.Add(Me.vip업태)
        Me.gb직원.Controls.Add(Me.vip전화)
        Me.gb직원.Controls.Add(Me.vip버전)
        Me.gb직원.Controls.Add(Me.vipDB)
        Me.gb직원.Location = New System.Drawing.Point(7, 480)
        Me.gb직원.Name = "gb직원"
        Me.gb직원.Size = New System.Drawing.Size(806, 159)
        Me.gb직원.TabIndex = 142
        Me.gb직원.TabStop = False
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button10.Location = New System.Drawing.Point(251, 393)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(76, 23)
        Me.Button10.TabIndex = 147
        Me.Button10.Text = ""
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cb단가등급
        '
        Me.cb단가등급.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb단가등급.Location = New System.Drawing.Point(333, 394)
        Me.cb단가등급.MaxDropDownItems = 20
        Me.cb단가등급.Name = "cb단가등급"
        Me.cb단가등급.Size = New System.Drawing.Size(92, 20)
        Me.cb단가등급.TabIndex = 145
        '
        'bt단가처리법
        '
        Me.bt단가처리법.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt단가처리법.Location = New System.Drawing.Point(12, 393)
        Me.bt단가처리법.Name = "bt단가처리법"
        Me.bt단가처리법.Size = New System.Drawing.Size(76, 23)
        Me.bt단가처리법.TabIndex = 149
        Me.bt단가처리법.Text = ""
        Me.bt단가처리법.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cb단가처리법
        '
        Me.cb단가처리법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb단가처리법.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb단가처리법.Location = New System.Drawing.Point(96, 394)
        Me.cb단가처리법.Name = "cb단가처리법"
        Me.cb단가처리법.Size = New System.Drawing.Size(148, 20)
        Me.cb단가처리법.TabIndex = 148
        '
        'bt관리카드
        '
        Me.bt관리카드.BackColor = System.Drawing.Color.Transparent
        Me.bt관리카드.ForeColor = System.Drawing.Color.Black
        Me.bt관리카드.Location = New System.Drawing.Point(355, 430)
        Me.bt관리카드.Name = "bt관리카드"
        Me.bt관리카드.Size = New System.Drawing.Size(70, 40)
        Me.bt관리카드.TabIndex = 150
        Me.bt관리카드.TabStop = False
        Me.bt관리카드.Text = ""
        Me.bt관리카드.UseVisualStyleBackColor = False
        '
        'tb부서
        '
        Me.tb부서.Location = New System.Drawing.Point(96, 224)
        Me.tb부서.Name = "tb부서"
        Me.tb부서.Size = New System.Drawing.Size(134, 21)
        Me.tb부서.TabIndex = 151
        Me.tb부서.Text = ""
        '
        'ct체인모터
        '
        Me.ct체인모터.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm관리카드, Me.ctm담당리스트, Me.ctm채권회수계획서, Me.ctm거래관리카드팝업})
        '
        'ctm관리카드
        '
        Me.ctm관리카드.Index = 0
        Me.ctm관리카드.Text = ""
        '
        'ctm담당리스트
        '
        Me.ctm담당리스트.Index = 1
        Me.ctm담당리스트.Text = ""
        '
        'ctm채권회수계획서
        '
        Me.ctm채권회수계획서.Index = 2
        Me.ctm채권회수계획서.Text = ""
        '
        'ctm거래관리카드팝업
        '
        Me.ctm거래관리카드팝업.Index = 3
        Me.ctm거래관리카드팝업.Text = ""
        '
        'bt부서
        '
        Me.bt부서.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt부서.Location = New System.Drawing.Point(12, 224)
        Me.bt부서.Name = "bt부서"
        Me.bt부서.Size = New System.Drawing.Size(76, 23)
        Me.bt부서.TabIndex = 152
        Me.bt부서.Text = ""
        Me.bt부서.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ck사진ON
        '
        Me.ck사진ON.BackColor = System.Drawing.Color.Transparent
        Me.ck사진ON.ForeColor = System.Drawing.Color.Blue
        Me.ck사진ON.Location = New System.Drawing.Point(513, 453)
        Me.ck사진ON.Name = "ck사진ON"
        Me.ck사진ON.Size = New System.Drawing.Size(103, 20)
        Me.ck사진ON.TabIndex = 161
        Me.ck사진ON.Text = ""
        Me.ck사진ON.UseVisualStyleBackColor = False
        '
        'bt사진등록
        '
        Me.bt사진등록.BackColor = System.Drawing.Color.Transparent
        Me.bt사진등록.ForeColor = System.Drawing.Color.Black
        Me.bt사진등록.Location = New System.Drawing.Point(282, 430)
        Me.bt사진등록.Name = "bt사진등록"
        Me.bt사진등록.Size = New System.Drawing.Size(70, 40)
        Me.bt사진등록.TabIndex = 162
        Me.bt사진등록.TabStop = False
        Me.bt사진등록.Text = ""
        Me.bt사진등록.UseVisualStyleBackColor = False
        '
        'tb색상지정
        '
        Me.tb색상지정.Location = New System.Drawing.Point(96, 361)
        Me.tb색상지정.Name = "tb색상지정"
        Me.tb색상지정.Size = New System.Drawing.Size(64, 21)
        Me.tb색상지정.TabIndex = 163
        Me.tb색상지정.Text = ""
        Me.tb색상지정.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bt색상지정
        '
        Me.bt색상지정.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt색상지정.ForeColor = System.Drawing.Color.Blue
        Me.bt색상지정.Location = New System.Drawing.Point(12, 360)
        Me.bt색상지정.Name = "bt색상지정"
        Me.bt색상지정.Size = New System.Drawing.Size(76, 24)
        Me.bt색상지정.TabIndex = 164
        Me.bt색상지정.Text = ""
        Me.bt색상지정.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ct최근검색처
        '
        Me.ct최근검색처.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10, Me.ctm최근검색11, Me.ctm최근검색12, Me.ctm최근검색13, Me.ctm최근검색14, Me.ctm최근검색15, Me.ctm최근검색16, Me.ctm최근검색17, Me.ctm최근검색18, Me.ctm최근검색19, Me.ctm최근검색20})
        '
        'ctm최근검색1
        '
        Me.ctm최근검색1.Checked = True
        Me.ctm최근검색1.Index = 0
        Me.ctm최근검색1.Text = ""
        '
        'ctm최근검색2
        '
        Me.ctm최근검색2.Index = 1
        Me.ctm최근검색2.Text = ""
        '
        'ctm최근검색3
        '
        Me.ctm최근검색3.Index = 2
        Me.ctm최근검색3.Text = ""
        '
        'ctm최근검색4
        '
        Me.ctm최근검색4.Index = 3
        Me.ctm최근검색4.Text = ""
        '
        'ctm최근검색5
        '
        Me.ctm최근검색5.Index = 4
        Me.ctm최근검색5.Text = ""
        '
        'ctm최근검색6
        '
        Me.ctm최근검색6.Index = 5
        Me.ctm최근검색6.Text = ""
        '
        'ctm최근검색7
        '
        Me.ctm최근검색7.Index = 6
        Me.ctm최근검색7.Text = ""
        '
        'ctm최근검색8
        '
        Me.ctm최근검색8.Index = 7
        Me.ctm최근검색8.Text = ""
        '
        'ctm최근검색9
        '
        Me.ctm최근검색9.Index = 8
        Me.ctm최근검색9.Text = ""
        '
        'ctm최근검색10
        '
        Me.ctm최근검색10.Index = 9
        Me.ctm최근검색10.Text = ""
        '
        'ctm최근검색11
        '
        Me.ctm최근검색11.Index = 10
        Me.ctm최근검색11.Text = ""
        '
        'ctm최근검색12
        '
        Me.ctm최근검색12.Index = 11
        Me.ctm최근검색12.Text = ""
        '
        'ctm최근검색13
        '
        Me.ctm최근검색13.Index = 12
        Me.ctm최근검색13.Text = ""
        '
        'ctm최근검색14
        '
        Me.ctm최근검색14.Index = 13
        Me.ctm최근검색14.Text = ""
        '
        'ctm최근검색15
        '
        Me.ctm최근검색15.Index = 14
        Me.ctm최근검색15.Text = ""
        '
        'ctm최근검색16
        '
        Me.ctm최근검색16.Index = 15
        Me.ctm최근검색16.Text = ""
        '
        'ctm최근검색17
        '
        Me.ctm최근검색17.Index = 16
        Me.ctm최근검색17.Text = ""
        '
        'ctm최근검색18
        '
        Me.ctm최근검색18.Index = 17
        Me.ctm최근검색18.Text = ""
        '
        'ctm최근검색19
        '
        Me.ctm최근검색19.Index = 18
        Me.ctm최근검색19.Text = ""
        '
        'ctm최근검색20
        '
        Me.ctm최근검색20.Index = 19
        Me.ctm최근검색20.Text = ""
        '
        'cb이메일
        '
        Me.cb이메일.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb이메일.Items.AddRange(New Object() {"", "", "", "", "", "", ""})
        Me.cb이메일.Location = New System.Drawing.Point(463, 224)
        Me.cb이메일.MaxDropDownItems = 20
        Me.cb이메일.Name = "cb이메일"
        Me.cb이메일.Size = New System.Drawing.Size(105, 20)
        Me.cb이메일.TabIndex = 165
        '
        'cb선결재
        '
        Me.cb선결재.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb선결재.Items.AddRange(New Object() {"", "", "", ""})
        Me.cb선결재.Location = New System.Drawing.Point(359, 328)
        Me.cb선결재.Name = "cb선결재"
        Me.cb선결재.Size = New System.Drawing.Size(67, 20)
        Me.cb선결재.TabIndex = 191
        '
        'GuraeGet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(812, 479)
        Me.Controls.Add(Me.cb선결재)
        Me.Controls.Add(Me.tb비고4)
        Me.Controls.Add(Me.bt최근담당사용내역지우기)
        Me.Controls.Add(Me.cb이메일)
        Me.Controls.Add(Me.tb색상지정)
        Me.Controls.Add(Me.bt색상지정)
        Me.Controls.Add(Me.bt사진등록)
        Me.Controls.Add(Me.ck사진ON)
        Me.Controls.Add(Me.rd도로명검색5)
        Me.Controls.Add(Me.bt관리카드)
        Me.Controls.Add(Me.bt단가처리법)
        Me.Controls.Add(Me.cb단가처리법)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.cb단가등급)
        Me.Controls.Add(Me.gb직원)
        Me.Controls.Add(Me.ck확대)
        Me.Controls.Add(Me.ck선택사항기억)
        Me.Controls.Add(Me.bt이메일)
        Me.Controls.Add(Me.tb이메일)
        Me.Controls.Add(Me.tb휴대폰)
        Me.Controls.Add(Me.tb구분)
        Me.Controls.Add(Me.tb주소2)
        Me.Controls.Add(Me.tb우편번호2)
        Me.Controls.Add(Me.tb주소1)
        Me.Controls.Add(Me.tb우편번호1)
        Me.Controls.Add(Me.tb황외상)
        Me.Controls.Add(Me.tb계좌)
        Me.Controls.Add(Me.tb적외상)
        Me.Controls.Add(Me.tb통장명)
        Me.Controls.Add(Me.tb예금주)
        Me.Controls.Add(Me.tb담당)
        Me.Controls.Add(Me.tb종목)
        Me.Controls.Add(Me.tb팩스)
        Me.Controls.Add(Me.tb업태)
        Me.Controls.Add(Me.tb전화)
        Me.Controls.Add(Me.tb전화2)
        Me.Controls.Add(Me.tb사업자번호)
        Me.Controls.Add(Me.tb주민번호)
        Me.Controls.Add(Me.tb대표)
        Me.Controls.Add(Me.tb관리코드)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.bt휴대폰)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.bt구분)
        Me.Controls.Add(Me.bt주소2)
        Me.Controls.Add(Me.bt주민번호)
        Me.Controls.Add(Me.bt팩스)
        Me.Controls.Add(Me.bt등록일)
        Me.Controls.Add(Me.bt계좌)
        Me.Controls.Add(Me.bt예금주)
        Me.Controls.Add(Me.btVAT입력)
        Me.Controls.Add(Me.bt외상적)
        Me.Controls.Add(Me.bt외상황)
        Me.Controls.Add(Me.bt발수주처리)
        Me.Controls.Add(Me.bt디엠발송지)
        Me.Controls.Add(Me.bt디엠수신자)
        Me.Controls.Add(Me.bt통장명)
        Me.Controls.Add(Me.bt담당)
        Me.Controls.Add(Me.bt주소1)
        Me.Controls.Add(Me.bt우편번호2)
        Me.Controls.Add(Me.bt우편번호1)
        Me.Controls.Add(Me.bt종목)
        Me.Controls.Add(Me.bt전화2)
        Me.Controls.Add(Me.bt사업번호)
        Me.Controls.Add(Me.bt관리코드)
        Me.Controls.Add(Me.bt업태)
        Me.Controls.Add(Me.bt전화)
        Me.Controls.Add(Me.bt대표자)
        Me.Controls.Add(Me.bt상호)
        Me.Controls.Add(Me.bt구분찾기)
        Me.Controls.Add(Me.bt연간거래)
        Me.Controls.Add(Me.bt기타)
        Me.Controls.Add(Me.cb발수주처리)
        Me.Controls.Add(Me.cb부가세입력)
        Me.Controls.Add(Me.cb디엠발송지)
        Me.Controls.Add(Me.bt우편번호찾기2)
        Me.Controls.Add(Me.bt우편번호찾기1)
        Me.Controls.Add(Me.cb디엠)
        Me.Controls.Add(Me.dt등록)
        Me.Controls.Add(Me.bt중복검사)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.tb종번)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.rd지번검색)
        Me.Controls.Add(Me.rd도로명검색6)
        Me.Controls.Add(Me.bt부서)
        Me.Controls.Add(Me.tb부서)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GuraeGet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb직원.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
