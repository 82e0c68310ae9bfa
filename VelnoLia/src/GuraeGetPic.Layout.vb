Partial Public Class GuraeGetPic
    Inherits System.Windows.Forms.Form


#Region " Windows Form 디자이너에서 생성한 코드 "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
		'참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
		'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
		'코드 편집기를 사용하여 수정하지 마십시오.
		components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeGetPic))
		Me.vip우편번호 = New System.Windows.Forms.Button
		Me.vipDB = New System.Windows.Forms.Button
		Me.vip버전 = New System.Windows.Forms.Button
		Me.vip상호 = New System.Windows.Forms.Button
		Me.vip전화 = New System.Windows.Forms.Button
		Me.vip업태 = New System.Windows.Forms.Button
		Me.vip종목 = New System.Windows.Forms.Button
		Me.vip팩스 = New System.Windows.Forms.Button
		Me.vip주소 = New System.Windows.Forms.Button
		Me.vip등록일 = New System.Windows.Forms.Button
		Me.vip업데이트 = New System.Windows.Forms.Button
		Me.vipDB소스 = New System.Windows.Forms.Button
		Me.vip사업번호 = New System.Windows.Forms.Button
		Me.vip대표자 = New System.Windows.Forms.Button
		Me.vip제품 = New System.Windows.Forms.Button
		Me.tb구분 = New System.Windows.Forms.TextBox
		Me.tb비고4 = New System.Windows.Forms.TextBox
		Me.tb주소2 = New System.Windows.Forms.TextBox
		Me.tb우편번호2 = New System.Windows.Forms.TextBox
		Me.tb주소1 = New System.Windows.Forms.TextBox
		Me.tb우편번호1 = New System.Windows.Forms.TextBox
		Me.tb황외상 = New System.Windows.Forms.TextBox
		Me.tb계좌 = New System.Windows.Forms.TextBox
		Me.tb적외상 = New System.Windows.Forms.TextBox
		Me.tb통장명 = New System.Windows.Forms.TextBox
		Me.tb예금주 = New System.Windows.Forms.TextBox
		Me.tb담당 = New System.Windows.Forms.TextBox
		Me.tb종목 = New System.Windows.Forms.TextBox
		Me.tb팩스 = New System.Windows.Forms.TextBox
		Me.tb업태 = New System.Windows.Forms.TextBox
		Me.tb전화 = New System.Windows.Forms.TextBox
		Me.tb전화2 = New System.Windows.Forms.TextBox
		Me.tb사업자번호 = New System.Windows.Forms.TextBox
		Me.tb주민번호 = New System.Windows.Forms.TextBox
		Me.tb대표 = New System.Windows.Forms.TextBox
		Me.tb관리코드 = New System.Windows.Forms.TextBox
		Me.tb상호 = New System.Windows.Forms.TextBox
		Me.bt구분찾기 = New System.Windows.Forms.Button
		Me.bt연간거래 = New System.Windows.Forms.Button
		Me.bt기타 = New System.Windows.Forms.Button
		Me.cb발수주처리 = New System.Windows.Forms.ComboBox
		Me.cb부가세입력 = New System.Windows.Forms.ComboBox
		Me.cb디엠발송지 = New System.Windows.Forms.ComboBox
		Me.bt우편번호찾기2 = New System.Windows.Forms.Button
		Me.bt우편번호찾기1 = New System.Windows.Forms.Button
		Me.cb디엠 = New System.Windows.Forms.ComboBox
		Me.dt등록 = New System.Windows.Forms.DateTimePicker
		Me.bt중복검사 = New System.Windows.Forms.Button
		Me.bt취소 = New System.Windows.Forms.Button
		Me.bt저장 = New System.Windows.Forms.Button
		Me.bt상호 = New System.Windows.Forms.Button
		Me.bt대표자 = New System.Windows.Forms.Button
		Me.bt전화 = New System.Windows.Forms.Button
		Me.bt업태 = New System.Windows.Forms.Button
		Me.bt관리코드 = New System.Windows.Forms.Button
		Me.bt사업번호 = New System.Windows.Forms.Button
		Me.bt전화2 = New System.Windows.Forms.Button
		Me.bt종목 = New System.Windows.Forms.Button
		Me.bt우편번호1 = New System.Windows.Forms.Button
		Me.bt우편번호2 = New System.Windows.Forms.Button
		Me.bt주소1 = New System.Windows.Forms.Button
		Me.bt담당 = New System.Windows.Forms.Button
		Me.bt통장명 = New System.Windows.Forms.Button
		Me.bt디엠수신자 = New System.Windows.Forms.Button
		Me.bt디엠발송지 = New System.Windows.Forms.Button
		Me.bt발수주처리 = New System.Windows.Forms.Button
		Me.bt외상황 = New System.Windows.Forms.Button
		Me.bt외상적 = New System.Windows.Forms.Button
		Me.btVAT입력 = New System.Windows.Forms.Button
		Me.bt예금주 = New System.Windows.Forms.Button
		Me.bt계좌 = New System.Windows.Forms.Button
		Me.bt등록일 = New System.Windows.Forms.Button
		Me.bt팩스 = New System.Windows.Forms.Button
		Me.bt주민번호 = New System.Windows.Forms.Button
		Me.bt주소2 = New System.Windows.Forms.Button
		Me.bt구분 = New System.Windows.Forms.Button
		Me.Button28 = New System.Windows.Forms.Button
		Me.bt휴대폰 = New System.Windows.Forms.Button
		Me.tb휴대폰 = New System.Windows.Forms.TextBox
		Me.bt이메일 = New System.Windows.Forms.Button
		Me.tb이메일 = New System.Windows.Forms.TextBox
		Me.ck선택사항기억 = New System.Windows.Forms.CheckBox
		Me.ck확대 = New System.Windows.Forms.CheckBox
		Me.vip휴대폰 = New System.Windows.Forms.Button
		Me.vip이메일 = New System.Windows.Forms.Button
		Me.Button30 = New System.Windows.Forms.Button
		Me.tb종번 = New System.Windows.Forms.TextBox
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.rd도로명검색6 = New System.Windows.Forms.RadioButton
		Me.rd지번검색 = New System.Windows.Forms.RadioButton
		Me.rd도로명검색5 = New System.Windows.Forms.RadioButton
		Me.gb직원 = New System.Windows.Forms.GroupBox
		Me.Button10 = New System.Windows.Forms.Button
		Me.cb단가등급 = New System.Windows.Forms.ComboBox
		Me.bt단가처리법 = New System.Windows.Forms.Button
		Me.cb단가처리법 = New System.Windows.Forms.ComboBox
		Me.bt관리카드 = New System.Windows.Forms.Button
		Me.tb부서 = New System.Windows.Forms.TextBox
		Me.ct체인모터 = New System.Windows.Forms.ContextMenu
		Me.ctm관리카드 = New System.Windows.Forms.MenuItem
		Me.ctm담당리스트 = New System.Windows.Forms.MenuItem
		Me.ctm채권회수계획서 = New System.Windows.Forms.MenuItem
		Me.ctm거래관리카드팝업 = New System.Windows.Forms.MenuItem
		Me.bt부서 = New System.Windows.Forms.Button
		Me.bturl입력 = New System.Windows.Forms.Button
		Me.tb위치 = New System.Windows.Forms.TextBox
		Me.bt사진삭제 = New System.Windows.Forms.Button
		Me.bt사진확대 = New System.Windows.Forms.Button
		Me.bt사진찾기 = New System.Windows.Forms.Button
		Me.pb품목사진 = New System.Windows.Forms.PictureBox
		Me.ck사진OFF = New System.Windows.Forms.CheckBox
		Me.gb직원.SuspendLayout()
		CType(Me.pb품목사진, System.ComponentModel.ISupportInitialize).BeginInit()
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
		Me.vip우편번호.Text = "우편번호"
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
		Me.vipDB.Text = "DB ID"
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
		Me.vip버전.Text = "버전"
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
		Me.vip상호.Text = "상호"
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
		Me.vip전화.Text = "전화"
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
		Me.vip업태.Text = "업태"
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
		Me.vip종목.Text = "종목"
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
		Me.vip팩스.Text = "팩스"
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
		Me.vip주소.Text = "주소"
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
		Me.vip등록일.Text = "최초등록일(서버일자)"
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
		Me.vip업데이트.Text = "업데이트(작동날짜)"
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
		Me.vipDB소스.Text = "DB소스"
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
		Me.vip사업번호.Text = "사업자번호(회사연동)"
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
		Me.vip대표자.Text = "대표자(시스템)"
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
		Me.vip제품.Text = "NIT2008*.*"
		Me.vip제품.UseVisualStyleBackColor = False
		'
		'tb구분
		'
		Me.tb구분.Location = New System.Drawing.Point(587, 14)
		Me.tb구분.Name = "tb구분"
		Me.tb구분.ReadOnly = True
		Me.tb구분.Size = New System.Drawing.Size(166, 21)
		Me.tb구분.TabIndex = 55
		Me.tb구분.Text = "111111111111111111"
		'
		'tb비고4
		'
		Me.tb비고4.Location = New System.Drawing.Point(432, 313)
		Me.tb비고4.Multiline = True
		Me.tb비고4.Name = "tb비고4"
		Me.tb비고4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.tb비고4.Size = New System.Drawing.Size(368, 112)
		Me.tb비고4.TabIndex = 30
		Me.tb비고4.Text = "비고"
		'
		'tb주소2
		'
		Me.tb주소2.Location = New System.Drawing.Point(251, 254)
		Me.tb주소2.Name = "tb주소2"
		Me.tb주소2.Size = New System.Drawing.Size(433, 21)
		Me.tb주소2.TabIndex = 16
		Me.tb주소2.Text = "주소2"
		'
		'tb우편번호2
		'
		Me.tb우편번호2.Location = New System.Drawing.Point(96, 254)
		Me.tb우편번호2.Name = "tb우편번호2"
		Me.tb우편번호2.Size = New System.Drawing.Size(64, 21)
		Me.tb우편번호2.TabIndex = 15
		Me.tb우편번호2.Text = "우편번호"
		'
		'tb주소1
		'
		Me.tb주소1.Location = New System.Drawing.Point(251, 226)
		Me.tb주소1.Name = "tb주소1"
		Me.tb주소1.Size = New System.Drawing.Size(433, 21)
		Me.tb주소1.TabIndex = 13
		Me.tb주소1.Text = "주소1"
		'
		'tb우편번호1
		'
		Me.tb우편번호1.Location = New System.Drawing.Point(96, 226)
		Me.tb우편번호1.Name = "tb우편번호1"
		Me.tb우편번호1.Size = New System.Drawing.Size(64, 21)
		Me.tb우편번호1.TabIndex = 12
		Me.tb우편번호1.Text = "우편번호"
		'
		'tb황외상
		'
		Me.tb황외상.Location = New System.Drawing.Point(251, 313)
		Me.tb황외상.Name = "tb황외상"
		Me.tb황외상.Size = New System.Drawing.Size(116, 21)
		Me.tb황외상.TabIndex = 25
		Me.tb황외상.Text = "0"
		'
		'tb계좌
		'
		Me.tb계좌.Location = New System.Drawing.Point(663, 281)
		Me.tb계좌.Name = "tb계좌"
		Me.tb계좌.Size = New System.Drawing.Size(136, 21)
		Me.tb계좌.TabIndex = 23
		Me.tb계좌.Text = "계좌"
		'
		'tb적외상
		'
		Me.tb적외상.Location = New System.Drawing.Point(251, 345)
		Me.tb적외상.Name = "tb적외상"
		Me.tb적외상.Size = New System.Drawing.Size(116, 21)
		Me.tb적외상.TabIndex = 27
		Me.tb적외상.Text = "0"
		'
		'tb통장명
		'
		Me.tb통장명.Location = New System.Drawing.Point(490, 281)
		Me.tb통장명.Name = "tb통장명"
		Me.tb통장명.Size = New System.Drawing.Size(91, 21)
		Me.tb통장명.TabIndex = 21
		Me.tb통장명.Text = "통장명"
		'
		'tb예금주
		'
		Me.tb예금주.Location = New System.Drawing.Point(585, 281)
		Me.tb예금주.Name = "tb예금주"
		Me.tb예금주.Size = New System.Drawing.Size(74, 21)
		Me.tb예금주.TabIndex = 22
		Me.tb예금주.Text = "예금주"
		'
		'tb담당
		'
		Me.tb담당.Location = New System.Drawing.Point(335, 283)
		Me.tb담당.Name = "tb담당"
		Me.tb담당.Size = New System.Drawing.Size(91, 21)
		Me.tb담당.TabIndex = 18
		Me.tb담당.Text = "담당"
		'
		'tb종목
		'
		Me.tb종목.Location = New System.Drawing.Point(622, 133)
		Me.tb종목.Name = "tb종목"
		Me.tb종목.Size = New System.Drawing.Size(179, 21)
		Me.tb종목.TabIndex = 10
		Me.tb종목.Text = "종목"
		'
		'tb팩스
		'
		Me.tb팩스.Location = New System.Drawing.Point(335, 162)
		Me.tb팩스.Name = "tb팩스"
		Me.tb팩스.Size = New System.Drawing.Size(190, 21)
		Me.tb팩스.TabIndex = 8
		Me.tb팩스.Text = "팩스"
		'
		'tb업태
		'
		Me.tb업태.Location = New System.Drawing.Point(623, 103)
		Me.tb업태.Name = "tb업태"
		Me.tb업태.Size = New System.Drawing.Size(178, 21)
		Me.tb업태.TabIndex = 9
		Me.tb업태.Text = "업태"
		'
		'tb전화
		'
		Me.tb전화.Location = New System.Drawing.Point(335, 102)
		Me.tb전화.Name = "tb전화"
		Me.tb전화.Size = New System.Drawing.Size(190, 21)
		Me.tb전화.TabIndex = 6
		Me.tb전화.Text = "전화"
		'
		'tb전화2
		'
		Me.tb전화2.Location = New System.Drawing.Point(335, 132)
		Me.tb전화2.Name = "tb전화2"
		Me.tb전화2.Size = New System.Drawing.Size(190, 21)
		Me.tb전화2.TabIndex = 7
		Me.tb전화2.Text = "전화2"
		'
		'tb사업자번호
		'
		Me.tb사업자번호.Location = New System.Drawing.Point(623, 42)
		Me.tb사업자번호.Name = "tb사업자번호"
		Me.tb사업자번호.Size = New System.Drawing.Size(92, 21)
		Me.tb사업자번호.TabIndex = 4
		Me.tb사업자번호.Text = "사업자번호"
		'
		'tb주민번호
		'
		Me.tb주민번호.Location = New System.Drawing.Point(623, 192)
		Me.tb주민번호.Name = "tb주민번호"
		Me.tb주민번호.Size = New System.Drawing.Size(178, 21)
		Me.tb주민번호.TabIndex = 20
		Me.tb주민번호.Text = "주민번호"
		'
		'tb대표
		'
		Me.tb대표.Location = New System.Drawing.Point(335, 72)
		Me.tb대표.Name = "tb대표"
		Me.tb대표.Size = New System.Drawing.Size(190, 21)
		Me.tb대표.TabIndex = 3
		Me.tb대표.Text = "대표자 "
		'
		'tb관리코드
		'
		Me.tb관리코드.Location = New System.Drawing.Point(334, 43)
		Me.tb관리코드.Name = "tb관리코드"
		Me.tb관리코드.Size = New System.Drawing.Size(190, 21)
		Me.tb관리코드.TabIndex = 1
		Me.tb관리코드.Text = "관리코드"
		'
		'tb상호
		'
		Me.tb상호.Location = New System.Drawing.Point(335, 13)
		Me.tb상호.Name = "tb상호"
		Me.tb상호.Size = New System.Drawing.Size(190, 21)
		Me.tb상호.TabIndex = 0
		Me.tb상호.Text = "상호"
		'
		'bt구분찾기
		'
		Me.bt구분찾기.BackColor = System.Drawing.Color.Transparent
		Me.bt구분찾기.ForeColor = System.Drawing.Color.Black
		Me.bt구분찾기.Location = New System.Drawing.Point(759, 12)
		Me.bt구분찾기.Name = "bt구분찾기"
		Me.bt구분찾기.Size = New System.Drawing.Size(40, 23)
		Me.bt구분찾기.TabIndex = 2
		Me.bt구분찾기.TabStop = False
		Me.bt구분찾기.Text = "찾기"
		Me.bt구분찾기.UseVisualStyleBackColor = False
		'
		'bt연간거래
		'
		Me.bt연간거래.BackColor = System.Drawing.Color.Transparent
		Me.bt연간거래.ForeColor = System.Drawing.Color.Black
		Me.bt연간거래.Location = New System.Drawing.Point(192, 438)
		Me.bt연간거래.Name = "bt연간거래"
		Me.bt연간거래.Size = New System.Drawing.Size(85, 35)
		Me.bt연간거래.TabIndex = 33
		Me.bt연간거래.TabStop = False
		Me.bt연간거래.Text = "연간거래정리"
		Me.bt연간거래.UseVisualStyleBackColor = False
		'
		'bt기타
		'
		Me.bt기타.BackColor = System.Drawing.Color.Transparent
		Me.bt기타.ForeColor = System.Drawing.Color.Black
		Me.bt기타.Location = New System.Drawing.Point(101, 438)
		Me.bt기타.Name = "bt기타"
		Me.bt기타.Size = New System.Drawing.Size(85, 35)
		Me.bt기타.TabIndex = 32
		Me.bt기타.TabStop = False
		Me.bt기타.Text = "기타"
		Me.bt기타.UseVisualStyleBackColor = False
		'
		'cb발수주처리
		'
		Me.cb발수주처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb발수주처리.Location = New System.Drawing.Point(96, 375)
		Me.cb발수주처리.Name = "cb발수주처리"
		Me.cb발수주처리.Size = New System.Drawing.Size(64, 20)
		Me.cb발수주처리.TabIndex = 28
		'
		'cb부가세입력
		'
		Me.cb부가세입력.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb부가세입력.Location = New System.Drawing.Point(251, 376)
		Me.cb부가세입력.Name = "cb부가세입력"
		Me.cb부가세입력.Size = New System.Drawing.Size(116, 20)
		Me.cb부가세입력.TabIndex = 29
		'
		'cb디엠발송지
		'
		Me.cb디엠발송지.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb디엠발송지.Location = New System.Drawing.Point(96, 345)
		Me.cb디엠발송지.Name = "cb디엠발송지"
		Me.cb디엠발송지.Size = New System.Drawing.Size(64, 20)
		Me.cb디엠발송지.TabIndex = 26
		'
		'bt우편번호찾기2
		'
		Me.bt우편번호찾기2.BackColor = System.Drawing.Color.Transparent
		Me.bt우편번호찾기2.ForeColor = System.Drawing.Color.Black
		Me.bt우편번호찾기2.Location = New System.Drawing.Point(689, 253)
		Me.bt우편번호찾기2.Name = "bt우편번호찾기2"
		Me.bt우편번호찾기2.Size = New System.Drawing.Size(43, 23)
		Me.bt우편번호찾기2.TabIndex = 17
		Me.bt우편번호찾기2.TabStop = False
		Me.bt우편번호찾기2.Text = "찾기"
		Me.bt우편번호찾기2.UseVisualStyleBackColor = False
		'
		'bt우편번호찾기1
		'
		Me.bt우편번호찾기1.BackColor = System.Drawing.Color.Transparent
		Me.bt우편번호찾기1.ForeColor = System.Drawing.Color.Black
		Me.bt우편번호찾기1.Location = New System.Drawing.Point(689, 225)
		Me.bt우편번호찾기1.Name = "bt우편번호찾기1"
		Me.bt우편번호찾기1.Size = New System.Drawing.Size(43, 23)
		Me.bt우편번호찾기1.TabIndex = 14
		Me.bt우편번호찾기1.TabStop = False
		Me.bt우편번호찾기1.Text = "찾기"
		Me.bt우편번호찾기1.UseVisualStyleBackColor = False
		'
		'cb디엠
		'
		Me.cb디엠.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb디엠.Location = New System.Drawing.Point(96, 313)
		Me.cb디엠.Name = "cb디엠"
		Me.cb디엠.Size = New System.Drawing.Size(64, 20)
		Me.cb디엠.TabIndex = 24
		'
		'dt등록
		'
		Me.dt등록.CalendarMonthBackground = System.Drawing.Color.White
		Me.dt등록.Location = New System.Drawing.Point(623, 72)
		Me.dt등록.Name = "dt등록"
		Me.dt등록.Size = New System.Drawing.Size(169, 21)
		Me.dt등록.TabIndex = 5
		'
		'bt중복검사
		'
		Me.bt중복검사.BackColor = System.Drawing.Color.Transparent
		Me.bt중복검사.ForeColor = System.Drawing.Color.Black
		Me.bt중복검사.Location = New System.Drawing.Point(10, 438)
		Me.bt중복검사.Name = "bt중복검사"
		Me.bt중복검사.Size = New System.Drawing.Size(85, 35)
		Me.bt중복검사.TabIndex = 31
		Me.bt중복검사.TabStop = False
		Me.bt중복검사.Text = "관리물건"
		Me.bt중복검사.UseVisualStyleBackColor = False
		'
		'bt취소
		'
		Me.bt취소.BackColor = System.Drawing.Color.Transparent
		Me.bt취소.ForeColor = System.Drawing.Color.Black
		Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
		Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt취소.Location = New System.Drawing.Point(714, 438)
		Me.bt취소.Name = "bt취소"
		Me.bt취소.Size = New System.Drawing.Size(85, 35)
		Me.bt취소.TabIndex = 35
		Me.bt취소.TabStop = False
		Me.bt취소.Text = "취소(Ese)"
		Me.bt취소.UseVisualStyleBackColor = False
		'
		'bt저장
		'
		Me.bt저장.BackColor = System.Drawing.Color.Transparent
		Me.bt저장.ForeColor = System.Drawing.Color.Black
		Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
		Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt저장.Location = New System.Drawing.Point(623, 438)
		Me.bt저장.Name = "bt저장"
		Me.bt저장.Size = New System.Drawing.Size(85, 35)
		Me.bt저장.TabIndex = 34
		Me.bt저장.TabStop = False
		Me.bt저장.Text = "한방저장"
		Me.bt저장.UseVisualStyleBackColor = False
		'
		'bt상호
		'
		Me.bt상호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt상호.Location = New System.Drawing.Point(251, 12)
		Me.bt상호.Name = "bt상호"
		Me.bt상호.Size = New System.Drawing.Size(76, 23)
		Me.bt상호.TabIndex = 104
		Me.bt상호.Text = "상호"
		Me.bt상호.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt대표자
		'
		Me.bt대표자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt대표자.Location = New System.Drawing.Point(251, 72)
		Me.bt대표자.Name = "bt대표자"
		Me.bt대표자.Size = New System.Drawing.Size(76, 23)
		Me.bt대표자.TabIndex = 105
		Me.bt대표자.Text = "대표자"
		Me.bt대표자.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt전화
		'
		Me.bt전화.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt전화.Location = New System.Drawing.Point(251, 102)
		Me.bt전화.Name = "bt전화"
		Me.bt전화.Size = New System.Drawing.Size(76, 23)
		Me.bt전화.TabIndex = 106
		Me.bt전화.Text = "전화"
		Me.bt전화.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt업태
		'
		Me.bt업태.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt업태.Location = New System.Drawing.Point(539, 102)
		Me.bt업태.Name = "bt업태"
		Me.bt업태.Size = New System.Drawing.Size(76, 23)
		Me.bt업태.TabIndex = 107
		Me.bt업태.Text = "업태 "
		Me.bt업태.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt관리코드
		'
		Me.bt관리코드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt관리코드.Location = New System.Drawing.Point(251, 42)
		Me.bt관리코드.Name = "bt관리코드"
		Me.bt관리코드.Size = New System.Drawing.Size(76, 23)
		Me.bt관리코드.TabIndex = 108
		Me.bt관리코드.Text = "관리코드"
		Me.bt관리코드.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt사업번호
		'
		Me.bt사업번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt사업번호.Location = New System.Drawing.Point(540, 42)
		Me.bt사업번호.Name = "bt사업번호"
		Me.bt사업번호.Size = New System.Drawing.Size(76, 23)
		Me.bt사업번호.TabIndex = 109
		Me.bt사업번호.Text = "사업자번호"
		Me.bt사업번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt전화2
		'
		Me.bt전화2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt전화2.Location = New System.Drawing.Point(252, 132)
		Me.bt전화2.Name = "bt전화2"
		Me.bt전화2.Size = New System.Drawing.Size(76, 23)
		Me.bt전화2.TabIndex = 110
		Me.bt전화2.Text = "핸드폰2"
		Me.bt전화2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt종목
		'
		Me.bt종목.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt종목.Location = New System.Drawing.Point(539, 132)
		Me.bt종목.Name = "bt종목"
		Me.bt종목.Size = New System.Drawing.Size(76, 23)
		Me.bt종목.TabIndex = 111
		Me.bt종목.Text = "종목"
		Me.bt종목.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt우편번호1
		'
		Me.bt우편번호1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt우편번호1.Location = New System.Drawing.Point(12, 225)
		Me.bt우편번호1.Name = "bt우편번호1"
		Me.bt우편번호1.Size = New System.Drawing.Size(76, 23)
		Me.bt우편번호1.TabIndex = 112
		Me.bt우편번호1.Text = "우편번호1"
		Me.bt우편번호1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt우편번호2
		'
		Me.bt우편번호2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt우편번호2.Location = New System.Drawing.Point(12, 253)
		Me.bt우편번호2.Name = "bt우편번호2"
		Me.bt우편번호2.Size = New System.Drawing.Size(76, 23)
		Me.bt우편번호2.TabIndex = 113
		Me.bt우편번호2.Text = "우편번호2"
		Me.bt우편번호2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt주소1
		'
		Me.bt주소1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt주소1.Location = New System.Drawing.Point(168, 225)
		Me.bt주소1.Name = "bt주소1"
		Me.bt주소1.Size = New System.Drawing.Size(76, 23)
		Me.bt주소1.TabIndex = 114
		Me.bt주소1.Text = "주소1"
		Me.bt주소1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt담당
		'
		Me.bt담당.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt담당.Location = New System.Drawing.Point(251, 281)
		Me.bt담당.Name = "bt담당"
		Me.bt담당.Size = New System.Drawing.Size(76, 23)
		Me.bt담당.TabIndex = 115
		Me.bt담당.Text = "담당"
		Me.bt담당.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt통장명
		'
		Me.bt통장명.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt통장명.Location = New System.Drawing.Point(432, 281)
		Me.bt통장명.Name = "bt통장명"
		Me.bt통장명.Size = New System.Drawing.Size(51, 23)
		Me.bt통장명.TabIndex = 116
		Me.bt통장명.Text = "통장명"
		Me.bt통장명.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt디엠수신자
		'
		Me.bt디엠수신자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt디엠수신자.Location = New System.Drawing.Point(12, 313)
		Me.bt디엠수신자.Name = "bt디엠수신자"
		Me.bt디엠수신자.Size = New System.Drawing.Size(76, 23)
		Me.bt디엠수신자.TabIndex = 117
		Me.bt디엠수신자.Text = "DM수신자"
		Me.bt디엠수신자.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt디엠발송지
		'
		Me.bt디엠발송지.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt디엠발송지.Location = New System.Drawing.Point(12, 345)
		Me.bt디엠발송지.Name = "bt디엠발송지"
		Me.bt디엠발송지.Size = New System.Drawing.Size(76, 23)
		Me.bt디엠발송지.TabIndex = 118
		Me.bt디엠발송지.Text = "DM발송지"
		Me.bt디엠발송지.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt발수주처리
		'
		Me.bt발수주처리.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt발수주처리.Location = New System.Drawing.Point(12, 375)
		Me.bt발수주처리.Name = "bt발수주처리"
		Me.bt발수주처리.Size = New System.Drawing.Size(76, 23)
		Me.bt발수주처리.TabIndex = 119
		Me.bt발수주처리.Text = "판/수주처리"
		Me.bt발수주처리.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt외상황
		'
		Me.bt외상황.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt외상황.Location = New System.Drawing.Point(168, 313)
		Me.bt외상황.Name = "bt외상황"
		Me.bt외상황.Size = New System.Drawing.Size(76, 23)
		Me.bt외상황.TabIndex = 120
		Me.bt외상황.Text = "외상(현금)"
		Me.bt외상황.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt외상적
		'
		Me.bt외상적.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt외상적.Location = New System.Drawing.Point(168, 345)
		Me.bt외상적.Name = "bt외상적"
		Me.bt외상적.Size = New System.Drawing.Size(76, 23)
		Me.bt외상적.TabIndex = 121
		Me.bt외상적.Text = "외상(적립)"
		Me.bt외상적.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'btVAT입력
		'
		Me.btVAT입력.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btVAT입력.Location = New System.Drawing.Point(168, 375)
		Me.btVAT입력.Name = "btVAT입력"
		Me.btVAT입력.Size = New System.Drawing.Size(76, 23)
		Me.btVAT입력.TabIndex = 122
		Me.btVAT입력.Text = "VAT입력"
		Me.btVAT입력.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt예금주
		'
		Me.bt예금주.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt예금주.Location = New System.Drawing.Point(463, 307)
		Me.bt예금주.Name = "bt예금주"
		Me.bt예금주.Size = New System.Drawing.Size(76, 23)
		Me.bt예금주.TabIndex = 123
		Me.bt예금주.Text = "예금주"
		Me.bt예금주.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.bt예금주.Visible = False
		'
		'bt계좌
		'
		Me.bt계좌.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt계좌.Location = New System.Drawing.Point(545, 307)
		Me.bt계좌.Name = "bt계좌"
		Me.bt계좌.Size = New System.Drawing.Size(76, 23)
		Me.bt계좌.TabIndex = 125
		Me.bt계좌.Text = "계좌번호"
		Me.bt계좌.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.bt계좌.Visible = False
		'
		'bt등록일
		'
		Me.bt등록일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt등록일.Location = New System.Drawing.Point(539, 72)
		Me.bt등록일.Name = "bt등록일"
		Me.bt등록일.Size = New System.Drawing.Size(76, 23)
		Me.bt등록일.TabIndex = 126
		Me.bt등록일.Text = "등록일"
		Me.bt등록일.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt팩스
		'
		Me.bt팩스.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt팩스.Location = New System.Drawing.Point(251, 162)
		Me.bt팩스.Name = "bt팩스"
		Me.bt팩스.Size = New System.Drawing.Size(76, 23)
		Me.bt팩스.TabIndex = 127
		Me.bt팩스.Text = "팩스"
		Me.bt팩스.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt주민번호
		'
		Me.bt주민번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt주민번호.Location = New System.Drawing.Point(539, 192)
		Me.bt주민번호.Name = "bt주민번호"
		Me.bt주민번호.Size = New System.Drawing.Size(76, 23)
		Me.bt주민번호.TabIndex = 128
		Me.bt주민번호.Text = "주민번호"
		Me.bt주민번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt주소2
		'
		Me.bt주소2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt주소2.Location = New System.Drawing.Point(168, 253)
		Me.bt주소2.Name = "bt주소2"
		Me.bt주소2.Size = New System.Drawing.Size(76, 23)
		Me.bt주소2.TabIndex = 129
		Me.bt주소2.Text = "주소2"
		Me.bt주소2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt구분
		'
		Me.bt구분.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt구분.Location = New System.Drawing.Point(541, 13)
		Me.bt구분.Name = "bt구분"
		Me.bt구분.Size = New System.Drawing.Size(40, 23)
		Me.bt구분.TabIndex = 130
		Me.bt구분.Text = "구분"
		Me.bt구분.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Button28
		'
		Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button28.Location = New System.Drawing.Point(374, 313)
		Me.Button28.Name = "Button28"
		Me.Button28.Size = New System.Drawing.Size(52, 23)
		Me.Button28.TabIndex = 131
		Me.Button28.Text = "비고(URL)"
		Me.Button28.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bt휴대폰
		'
		Me.bt휴대폰.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt휴대폰.Location = New System.Drawing.Point(251, 192)
		Me.bt휴대폰.Name = "bt휴대폰"
		Me.bt휴대폰.Size = New System.Drawing.Size(76, 23)
		Me.bt휴대폰.TabIndex = 133
		Me.bt휴대폰.Text = "휴대폰"
		Me.bt휴대폰.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'tb휴대폰
		'
		Me.tb휴대폰.Location = New System.Drawing.Point(335, 192)
		Me.tb휴대폰.Name = "tb휴대폰"
		Me.tb휴대폰.Size = New System.Drawing.Size(190, 21)
		Me.tb휴대폰.TabIndex = 11
		Me.tb휴대폰.Text = "휴대폰"
		'
		'bt이메일
		'
		Me.bt이메일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt이메일.Location = New System.Drawing.Point(539, 162)
		Me.bt이메일.Name = "bt이메일"
		Me.bt이메일.Size = New System.Drawing.Size(76, 23)
		Me.bt이메일.TabIndex = 135
		Me.bt이메일.Text = "E메일"
		Me.bt이메일.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'tb이메일
		'
		Me.tb이메일.Location = New System.Drawing.Point(622, 162)
		Me.tb이메일.Name = "tb이메일"
		Me.tb이메일.Size = New System.Drawing.Size(179, 21)
		Me.tb이메일.TabIndex = 19
		Me.tb이메일.Text = "이메일"
		'
		'ck선택사항기억
		'
		Me.ck선택사항기억.BackColor = System.Drawing.Color.Transparent
		Me.ck선택사항기억.Location = New System.Drawing.Point(379, 434)
		Me.ck선택사항기억.Name = "ck선택사항기억"
		Me.ck선택사항기억.Size = New System.Drawing.Size(104, 24)
		Me.ck선택사항기억.TabIndex = 136
		Me.ck선택사항기억.Text = "선택사항기억"
		Me.ck선택사항기억.UseVisualStyleBackColor = False
		'
		'ck확대
		'
		Me.ck확대.BackColor = System.Drawing.Color.Transparent
		Me.ck확대.Location = New System.Drawing.Point(379, 454)
		Me.ck확대.Name = "ck확대"
		Me.ck확대.Size = New System.Drawing.Size(72, 20)
		Me.ck확대.TabIndex = 137
		Me.ck확대.Text = "확대모드"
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
		Me.vip휴대폰.Text = "휴대폰"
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
		Me.vip이메일.Text = "E-mail"
		Me.vip이메일.UseVisualStyleBackColor = False
		'
		'Button30
		'
		Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button30.Location = New System.Drawing.Point(722, 40)
		Me.Button30.Name = "Button30"
		Me.Button30.Size = New System.Drawing.Size(40, 23)
		Me.Button30.TabIndex = 140
		Me.Button30.Text = "종번"
		Me.Button30.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ToolTip1.SetToolTip(Me.Button30, "거래처 종번을 입력하거나 수정합니다.")
		'
		'tb종번
		'
		Me.tb종번.Location = New System.Drawing.Point(766, 42)
		Me.tb종번.Name = "tb종번"
		Me.tb종번.Size = New System.Drawing.Size(33, 21)
		Me.tb종번.TabIndex = 141
		Me.tb종번.Text = "종번"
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
		Me.rd도로명검색6.Location = New System.Drawing.Point(735, 225)
		Me.rd도로명검색6.Name = "rd도로명검색6"
		Me.rd도로명검색6.Size = New System.Drawing.Size(65, 16)
		Me.rd도로명검색6.TabIndex = 143
		Me.rd도로명검색6.TabStop = True
		Me.rd도로명검색6.Text = "도로명1"
		Me.ToolTip1.SetToolTip(Me.rd도로명검색6, "도로명 검색을 지원합니다.")
		Me.rd도로명검색6.UseVisualStyleBackColor = True
		Me.rd도로명검색6.Visible = False
		'
		'rd지번검색
		'
		Me.rd지번검색.AutoSize = True
		Me.rd지번검색.Location = New System.Drawing.Point(735, 243)
		Me.rd지번검색.Name = "rd지번검색"
		Me.rd지번검색.Size = New System.Drawing.Size(47, 16)
		Me.rd지번검색.TabIndex = 144
		Me.rd지번검색.TabStop = True
		Me.rd지번검색.Text = "지번"
		Me.ToolTip1.SetToolTip(Me.rd지번검색, "지번 주소검색을 지원합니다.")
		Me.rd지번검색.UseVisualStyleBackColor = True
		'
		'rd도로명검색5
		'
		Me.rd도로명검색5.AutoSize = True
		Me.rd도로명검색5.ForeColor = System.Drawing.Color.Blue
		Me.rd도로명검색5.Location = New System.Drawing.Point(735, 260)
		Me.rd도로명검색5.Name = "rd도로명검색5"
		Me.rd도로명검색5.Size = New System.Drawing.Size(59, 16)
		Me.rd도로명검색5.TabIndex = 153
		Me.rd도로명검색5.TabStop = True
		Me.rd도로명검색5.Text = "도로명"
		Me.ToolTip1.SetToolTip(Me.rd도로명검색5, "도로명 주소검색을 지원합니다.")
		Me.rd도로명검색5.UseVisualStyleBackColor = True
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
		Me.Button10.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button10.Location = New System.Drawing.Point(251, 404)
		Me.Button10.Name = "Button10"
		Me.Button10.Size = New System.Drawing.Size(76, 23)
		Me.Button10.TabIndex = 147
		Me.Button10.Text = "단가등급"
		Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'cb단가등급
		'
		Me.cb단가등급.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb단가등급.Location = New System.Drawing.Point(333, 405)
		Me.cb단가등급.MaxDropDownItems = 20
		Me.cb단가등급.Name = "cb단가등급"
		Me.cb단가등급.Size = New System.Drawing.Size(92, 20)
		Me.cb단가등급.TabIndex = 145
		'
		'bt단가처리법
		'
		Me.bt단가처리법.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt단가처리법.Location = New System.Drawing.Point(12, 404)
		Me.bt단가처리법.Name = "bt단가처리법"
		Me.bt단가처리법.Size = New System.Drawing.Size(76, 23)
		Me.bt단가처리법.TabIndex = 149
		Me.bt단가처리법.Text = "단가처리법"
		Me.bt단가처리법.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'cb단가처리법
		'
		Me.cb단가처리법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb단가처리법.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.cb단가처리법.Location = New System.Drawing.Point(96, 405)
		Me.cb단가처리법.Name = "cb단가처리법"
		Me.cb단가처리법.Size = New System.Drawing.Size(148, 20)
		Me.cb단가처리법.TabIndex = 148
		'
		'bt관리카드
		'
		Me.bt관리카드.BackColor = System.Drawing.Color.Transparent
		Me.bt관리카드.ForeColor = System.Drawing.Color.Black
		Me.bt관리카드.Location = New System.Drawing.Point(282, 438)
		Me.bt관리카드.Name = "bt관리카드"
		Me.bt관리카드.Size = New System.Drawing.Size(85, 35)
		Me.bt관리카드.TabIndex = 150
		Me.bt관리카드.TabStop = False
		Me.bt관리카드.Text = "관리카드"
		Me.bt관리카드.UseVisualStyleBackColor = False
		'
		'tb부서
		'
		Me.tb부서.Location = New System.Drawing.Point(96, 283)
		Me.tb부서.Name = "tb부서"
		Me.tb부서.Size = New System.Drawing.Size(148, 21)
		Me.tb부서.TabIndex = 151
		Me.tb부서.Text = "부서지역"
		'
		'ct체인모터
		'
		Me.ct체인모터.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm관리카드, Me.ctm담당리스트, Me.ctm채권회수계획서, Me.ctm거래관리카드팝업})
		'
		'ctm관리카드
		'
		Me.ctm관리카드.Index = 0
		Me.ctm관리카드.Text = "관리카드"
		'
		'ctm담당리스트
		'
		Me.ctm담당리스트.Index = 1
		Me.ctm담당리스트.Text = "바코드1"
		'
		'ctm채권회수계획서
		'
		Me.ctm채권회수계획서.Index = 2
		Me.ctm채권회수계획서.Text = "바코드2"
		'
		'ctm거래관리카드팝업
		'
		Me.ctm거래관리카드팝업.Index = 3
		Me.ctm거래관리카드팝업.Text = "바코드3"
		'
		'bt부서
		'
		Me.bt부서.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt부서.Location = New System.Drawing.Point(12, 283)
		Me.bt부서.Name = "bt부서"
		Me.bt부서.Size = New System.Drawing.Size(76, 23)
		Me.bt부서.TabIndex = 152
		Me.bt부서.Text = "부서지역"
		Me.bt부서.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'bturl입력
		'
		Me.bturl입력.BackColor = System.Drawing.Color.Transparent
		Me.bturl입력.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bturl입력.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.bturl입력.Location = New System.Drawing.Point(168, 41)
		Me.bturl입력.Name = "bturl입력"
		Me.bturl입력.Size = New System.Drawing.Size(70, 23)
		Me.bturl입력.TabIndex = 159
		Me.bturl입력.TabStop = False
		Me.bturl입력.Text = "이미지 url"
		Me.bturl입력.UseVisualStyleBackColor = False
		'
		'tb위치
		'
		Me.tb위치.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb위치.Location = New System.Drawing.Point(12, 186)
		Me.tb위치.Multiline = True
		Me.tb위치.Name = "tb위치"
		Me.tb위치.ReadOnly = True
		Me.tb위치.Size = New System.Drawing.Size(232, 33)
		Me.tb위치.TabIndex = 154
		Me.tb위치.Text = "이미지 위치정보"
		'
		'bt사진삭제
		'
		Me.bt사진삭제.BackColor = System.Drawing.Color.Transparent
		Me.bt사진삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt사진삭제.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.bt사진삭제.Location = New System.Drawing.Point(168, 100)
		Me.bt사진삭제.Name = "bt사진삭제"
		Me.bt사진삭제.Size = New System.Drawing.Size(70, 23)
		Me.bt사진삭제.TabIndex = 158
		Me.bt사진삭제.TabStop = False
		Me.bt사진삭제.Text = "사진삭제"
		Me.bt사진삭제.UseVisualStyleBackColor = False
		'
		'bt사진확대
		'
		Me.bt사진확대.BackColor = System.Drawing.Color.Transparent
		Me.bt사진확대.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt사진확대.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.bt사진확대.Location = New System.Drawing.Point(168, 71)
		Me.bt사진확대.Name = "bt사진확대"
		Me.bt사진확대.Size = New System.Drawing.Size(70, 23)
		Me.bt사진확대.TabIndex = 155
		Me.bt사진확대.TabStop = False
		Me.bt사진확대.Text = "사진확대"
		Me.bt사진확대.UseVisualStyleBackColor = False
		'
		'bt사진찾기
		'
		Me.bt사진찾기.BackColor = System.Drawing.Color.Transparent
		Me.bt사진찾기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt사진찾기.ForeColor = System.Drawing.Color.DarkSlateGray
		Me.bt사진찾기.Location = New System.Drawing.Point(168, 13)
		Me.bt사진찾기.Name = "bt사진찾기"
		Me.bt사진찾기.Size = New System.Drawing.Size(70, 23)
		Me.bt사진찾기.TabIndex = 156
		Me.bt사진찾기.TabStop = False
		Me.bt사진찾기.Text = "사진찾기"
		Me.bt사진찾기.UseVisualStyleBackColor = False
		'
		'pb품목사진
		'
		Me.pb품목사진.BackColor = System.Drawing.Color.Transparent
		Me.pb품목사진.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pb품목사진.Location = New System.Drawing.Point(12, 12)
		Me.pb품목사진.Name = "pb품목사진"
		Me.pb품목사진.Size = New System.Drawing.Size(148, 168)
		Me.pb품목사진.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.pb품목사진.TabIndex = 157
		Me.pb품목사진.TabStop = False
		'
		'ck사진OFF
		'
		Me.ck사진OFF.BackColor = System.Drawing.Color.Transparent
		Me.ck사진OFF.Location = New System.Drawing.Point(479, 453)
		Me.ck사진OFF.Name = "ck사진OFF"
		Me.ck사진OFF.Size = New System.Drawing.Size(72, 20)
		Me.ck사진OFF.TabIndex = 160
		Me.ck사진OFF.Text = "사진OFF"
		Me.ck사진OFF.UseVisualStyleBackColor = False
		'
		'거래처수정
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(812, 479)
		Me.Controls.Add(Me.ck사진OFF)
		Me.Controls.Add(Me.tb비고4)
		Me.Controls.Add(Me.bturl입력)
		Me.Controls.Add(Me.tb위치)
		Me.Controls.Add(Me.bt사진삭제)
		Me.Controls.Add(Me.bt사진확대)
		Me.Controls.Add(Me.bt사진찾기)
		Me.Controls.Add(Me.pb품목사진)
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
		Me.Name = "거래처수정"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "거래처관리"
		Me.gb직원.ResumeLayout(False)
		CType(Me.pb품목사진, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

#End Region


End Class
