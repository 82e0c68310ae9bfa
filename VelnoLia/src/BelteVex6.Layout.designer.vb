Partial Public Class BelteVex6
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BelteVex6))
		Me.gb기준 = New System.Windows.Forms.GroupBox
		Me.rd판매금액 = New System.Windows.Forms.RadioButton
		Me.rd판매수량 = New System.Windows.Forms.RadioButton
		Me.gb품목범위 = New System.Windows.Forms.GroupBox
		Me.tb품목시작범위 = New System.Windows.Forms.TextBox
		Me.tb품목끝범위 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.bt출력대분류 = New System.Windows.Forms.Button
		Me.cb품목정렬 = New System.Windows.Forms.ComboBox
		Me.gb출력기간 = New System.Windows.Forms.GroupBox
		Me.ck오늘 = New System.Windows.Forms.CheckBox
		Me.dt2 = New System.Windows.Forms.DateTimePicker
		Me.dt1 = New System.Windows.Forms.DateTimePicker
		Me.lb에서 = New System.Windows.Forms.Label
		Me.gb거래처범위 = New System.Windows.Forms.GroupBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
		Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
		Me.lb전체출력 = New System.Windows.Forms.Label
		Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
		Me.gb세로축 = New System.Windows.Forms.GroupBox
		Me.rd영업플생산 = New System.Windows.Forms.RadioButton
		Me.rd거래처 = New System.Windows.Forms.RadioButton
		Me.rd품목 = New System.Windows.Forms.RadioButton
		Me.rd연별 = New System.Windows.Forms.RadioButton
		Me.rd일별 = New System.Windows.Forms.RadioButton
		Me.rd월별 = New System.Windows.Forms.RadioButton
		Me.lbPer = New System.Windows.Forms.Label
		Me.PBar1 = New System.Windows.Forms.ProgressBar
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.bt종료 = New System.Windows.Forms.Button
		Me.bt인쇄 = New System.Windows.Forms.Button
		Me.lbTIME = New System.Windows.Forms.Label
		Me.tb연별제목 = New System.Windows.Forms.TextBox
		Me.tb일별제목 = New System.Windows.Forms.TextBox
		Me.tb월별제목 = New System.Windows.Forms.TextBox
		Me.ck수량소수생략 = New System.Windows.Forms.CheckBox
		Me.rd매입 = New System.Windows.Forms.RadioButton
		Me.rd매출 = New System.Windows.Forms.RadioButton
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.rd생산계획대비실적 = New System.Windows.Forms.RadioButton
		Me.rd생산계획 = New System.Windows.Forms.RadioButton
		Me.ck순위처리 = New System.Windows.Forms.CheckBox
		Me.ck코드표시 = New System.Windows.Forms.CheckBox
		Me.gb선택사항 = New System.Windows.Forms.GroupBox
		Me.ck품명집계 = New System.Windows.Forms.CheckBox
		Me.ck지점순위 = New System.Windows.Forms.CheckBox
		Me.ck관리코드출력 = New System.Windows.Forms.CheckBox
		Me.cb생산계획표시단가 = New System.Windows.Forms.ComboBox
		Me.bt전일 = New System.Windows.Forms.Button
		Me.bt전주 = New System.Windows.Forms.Button
		Me.bt전년 = New System.Windows.Forms.Button
		Me.bt금년 = New System.Windows.Forms.Button
		Me.bt금주 = New System.Windows.Forms.Button
		Me.bt전월 = New System.Windows.Forms.Button
		Me.bt금월 = New System.Windows.Forms.Button
		Me.bt오늘 = New System.Windows.Forms.Button
		Me.gb기준.SuspendLayout()
		Me.gb품목범위.SuspendLayout()
		Me.gb출력기간.SuspendLayout()
		Me.gb거래처범위.SuspendLayout()
		Me.gb세로축.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.gb선택사항.SuspendLayout()
		Me.SuspendLayout()
		'
		'gb기준
		'
		Me.gb기준.Controls.Add(Me.rd판매금액)
		Me.gb기준.Controls.Add(Me.rd판매수량)
		Me.gb기준.Location = New System.Drawing.Point(136, 315)
		Me.gb기준.Name = "gb기준"
		Me.gb기준.Size = New System.Drawing.Size(120, 72)
		Me.gb기준.TabIndex = 66
		Me.gb기준.TabStop = False
		Me.gb기준.Text = "출력 기준"
		'
		'rd판매금액
		'
		Me.rd판매금액.Location = New System.Drawing.Point(8, 40)
		Me.rd판매금액.Name = "rd판매금액"
		Me.rd판매금액.Size = New System.Drawing.Size(104, 24)
		Me.rd판매금액.TabIndex = 1
		Me.rd판매금액.Text = "판매금액별"
		'
		'rd판매수량
		'
		Me.rd판매수량.Location = New System.Drawing.Point(8, 16)
		Me.rd판매수량.Name = "rd판매수량"
		Me.rd판매수량.Size = New System.Drawing.Size(104, 24)
		Me.rd판매수량.TabIndex = 0
		Me.rd판매수량.Text = "판매수량별"
		'
		'gb품목범위
		'
		Me.gb품목범위.Controls.Add(Me.tb품목시작범위)
		Me.gb품목범위.Controls.Add(Me.tb품목끝범위)
		Me.gb품목범위.Controls.Add(Me.Label2)
		Me.gb품목범위.Controls.Add(Me.Label3)
		Me.gb품목범위.Controls.Add(Me.bt출력대분류)
		Me.gb품목범위.Controls.Add(Me.cb품목정렬)
		Me.gb품목범위.Location = New System.Drawing.Point(272, 235)
		Me.gb품목범위.Name = "gb품목범위"
		Me.gb품목범위.Size = New System.Drawing.Size(280, 152)
		Me.gb품목범위.TabIndex = 0
		Me.gb품목범위.TabStop = False
		Me.gb품목범위.Text = "품목 범위 정렬"
		'
		'tb품목시작범위
		'
		Me.tb품목시작범위.Location = New System.Drawing.Point(16, 104)
		Me.tb품목시작범위.Name = "tb품목시작범위"
		Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
		Me.tb품목시작범위.TabIndex = 0
		'
		'tb품목끝범위
		'
		Me.tb품목끝범위.Location = New System.Drawing.Point(144, 104)
		Me.tb품목끝범위.Name = "tb품목끝범위"
		Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
		Me.tb품목끝범위.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(224, 128)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(29, 12)
		Me.Label2.TabIndex = 9
		Me.Label2.Text = "까지"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(96, 128)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(29, 12)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = "에서"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'bt출력대분류
		'
		Me.bt출력대분류.Location = New System.Drawing.Point(104, 56)
		Me.bt출력대분류.Name = "bt출력대분류"
		Me.bt출력대분류.Size = New System.Drawing.Size(160, 32)
		Me.bt출력대분류.TabIndex = 75
		Me.bt출력대분류.Text = "대분류 다중 선택"
		'
		'cb품목정렬
		'
		Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
		Me.cb품목정렬.Name = "cb품목정렬"
		Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
		Me.cb품목정렬.TabIndex = 73
		'
		'gb출력기간
		'
		Me.gb출력기간.Controls.Add(Me.ck오늘)
		Me.gb출력기간.Controls.Add(Me.dt2)
		Me.gb출력기간.Controls.Add(Me.dt1)
		Me.gb출력기간.Controls.Add(Me.lb에서)
		Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
		Me.gb출력기간.Name = "gb출력기간"
		Me.gb출력기간.Size = New System.Drawing.Size(407, 75)
		Me.gb출력기간.TabIndex = 91
		Me.gb출력기간.TabStop = False
		Me.gb출력기간.Text = "출력 기간"
		'
		'ck오늘
		'
		Me.ck오늘.AutoSize = True
		Me.ck오늘.Location = New System.Drawing.Point(352, 21)
		Me.ck오늘.Name = "ck오늘"
		Me.ck오늘.Size = New System.Drawing.Size(48, 16)
		Me.ck오늘.TabIndex = 76
		Me.ck오늘.Text = "오늘"
		Me.ck오늘.UseVisualStyleBackColor = True
		Me.ck오늘.Visible = False
		'
		'dt2
		'
		Me.dt2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.dt2.Location = New System.Drawing.Point(188, 16)
		Me.dt2.Name = "dt2"
		Me.dt2.Size = New System.Drawing.Size(154, 26)
		Me.dt2.TabIndex = 52
		'
		'dt1
		'
		Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
		Me.dt1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.dt1.Location = New System.Drawing.Point(8, 16)
		Me.dt1.Name = "dt1"
		Me.dt1.Size = New System.Drawing.Size(154, 26)
		Me.dt1.TabIndex = 51
		'
		'lb에서
		'
		Me.lb에서.AutoSize = True
		Me.lb에서.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.lb에서.Location = New System.Drawing.Point(168, 21)
		Me.lb에서.Name = "lb에서"
		Me.lb에서.Size = New System.Drawing.Size(22, 13)
		Me.lb에서.TabIndex = 57
		Me.lb에서.Text = "에서"
		Me.lb에서.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'gb거래처범위
		'
		Me.gb거래처범위.Controls.Add(Me.Label5)
		Me.gb거래처범위.Controls.Add(Me.Label4)
		Me.gb거래처범위.Controls.Add(Me.Label6)
		Me.gb거래처범위.Controls.Add(Me.tb거래처끝범위)
		Me.gb거래처범위.Controls.Add(Me.tb거래처시작범위)
		Me.gb거래처범위.Controls.Add(Me.lb전체출력)
		Me.gb거래처범위.Controls.Add(Me.cb거래처정렬)
		Me.gb거래처범위.Location = New System.Drawing.Point(8, 155)
		Me.gb거래처범위.Name = "gb거래처범위"
		Me.gb거래처범위.Size = New System.Drawing.Size(248, 152)
		Me.gb거래처범위.TabIndex = 92
		Me.gb거래처범위.TabStop = False
		Me.gb거래처범위.Text = "거래처 범위 정렬"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(8, 96)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(53, 12)
		Me.Label5.TabIndex = 75
		Me.Label5.Text = "정렬순서"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(80, 48)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(29, 12)
		Me.Label4.TabIndex = 25
		Me.Label4.Text = "에서"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(200, 48)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(29, 12)
		Me.Label6.TabIndex = 24
		Me.Label6.Text = "까지"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'tb거래처끝범위
		'
		Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
		Me.tb거래처끝범위.Name = "tb거래처끝범위"
		Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
		Me.tb거래처끝범위.TabIndex = 1
		'
		'tb거래처시작범위
		'
		Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
		Me.tb거래처시작범위.Name = "tb거래처시작범위"
		Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
		Me.tb거래처시작범위.TabIndex = 0
		'
		'lb전체출력
		'
		Me.lb전체출력.AutoSize = True
		Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
		Me.lb전체출력.Location = New System.Drawing.Point(72, 72)
		Me.lb전체출력.Name = "lb전체출력"
		Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
		Me.lb전체출력.TabIndex = 73
		Me.lb전체출력.Text = "빨간색 글자는 전체를 의미함"
		Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'cb거래처정렬
		'
		Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
		Me.cb거래처정렬.Name = "cb거래처정렬"
		Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
		Me.cb거래처정렬.TabIndex = 71
		'
		'gb세로축
		'
		Me.gb세로축.Controls.Add(Me.rd영업플생산)
		Me.gb세로축.Controls.Add(Me.rd거래처)
		Me.gb세로축.Controls.Add(Me.rd품목)
		Me.gb세로축.Location = New System.Drawing.Point(8, 315)
		Me.gb세로축.Name = "gb세로축"
		Me.gb세로축.Size = New System.Drawing.Size(120, 107)
		Me.gb세로축.TabIndex = 67
		Me.gb세로축.TabStop = False
		Me.gb세로축.Text = "집계할 세로축"
		'
		'rd영업플생산
		'
		Me.rd영업플생산.Location = New System.Drawing.Point(8, 64)
		Me.rd영업플생산.Name = "rd영업플생산"
		Me.rd영업플생산.Size = New System.Drawing.Size(104, 24)
		Me.rd영업플생산.TabIndex = 2
		Me.rd영업플생산.Text = "영업 + 생산"
		'
		'rd거래처
		'
		Me.rd거래처.Location = New System.Drawing.Point(8, 40)
		Me.rd거래처.Name = "rd거래처"
		Me.rd거래처.Size = New System.Drawing.Size(104, 24)
		Me.rd거래처.TabIndex = 1
		Me.rd거래처.Text = "거래처별"
		'
		'rd품목
		'
		Me.rd품목.Location = New System.Drawing.Point(8, 16)
		Me.rd품목.Name = "rd품목"
		Me.rd품목.Size = New System.Drawing.Size(104, 24)
		Me.rd품목.TabIndex = 0
		Me.rd품목.Text = "품목별"
		'
		'rd연별
		'
		Me.rd연별.Location = New System.Drawing.Point(280, 153)
		Me.rd연별.Name = "rd연별"
		Me.rd연별.Size = New System.Drawing.Size(80, 24)
		Me.rd연별.TabIndex = 93
		Me.rd연별.Text = "연별"
		'
		'rd일별
		'
		Me.rd일별.Location = New System.Drawing.Point(280, 201)
		Me.rd일별.Name = "rd일별"
		Me.rd일별.Size = New System.Drawing.Size(80, 24)
		Me.rd일별.TabIndex = 94
		Me.rd일별.Text = "일별"
		'
		'rd월별
		'
		Me.rd월별.Location = New System.Drawing.Point(280, 177)
		Me.rd월별.Name = "rd월별"
		Me.rd월별.Size = New System.Drawing.Size(80, 24)
		Me.rd월별.TabIndex = 95
		Me.rd월별.Text = "월별"
		'
		'lbPer
		'
		Me.lbPer.BackColor = System.Drawing.Color.Transparent
		Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lbPer.Location = New System.Drawing.Point(632, 420)
		Me.lbPer.Name = "lbPer"
		Me.lbPer.Size = New System.Drawing.Size(48, 16)
		Me.lbPer.TabIndex = 104
		Me.lbPer.Text = "0%"
		Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
		'
		'PBar1
		'
		Me.PBar1.Location = New System.Drawing.Point(8, 428)
		Me.PBar1.Name = "PBar1"
		Me.PBar1.Size = New System.Drawing.Size(616, 23)
		Me.PBar1.TabIndex = 103
		'
		'Timer1
		'
		Me.Timer1.Interval = 300
		'
		'bt종료
		'
		Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
		Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt종료.Location = New System.Drawing.Point(560, 60)
		Me.bt종료.Name = "bt종료"
		Me.bt종료.Size = New System.Drawing.Size(120, 40)
		Me.bt종료.TabIndex = 110
		Me.bt종료.Text = "종 료"
		'
		'bt인쇄
		'
		Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
		Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt인쇄.Location = New System.Drawing.Point(560, 16)
		Me.bt인쇄.Name = "bt인쇄"
		Me.bt인쇄.Size = New System.Drawing.Size(120, 40)
		Me.bt인쇄.TabIndex = 109
		Me.bt인쇄.Text = "출 력"
		'
		'lbTIME
		'
		Me.lbTIME.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lbTIME.Location = New System.Drawing.Point(624, 436)
		Me.lbTIME.Name = "lbTIME"
		Me.lbTIME.Size = New System.Drawing.Size(56, 17)
		Me.lbTIME.TabIndex = 125
		Me.lbTIME.Text = "00:00:00"
		Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
		'
		'tb연별제목
		'
		Me.tb연별제목.Location = New System.Drawing.Point(368, 155)
		Me.tb연별제목.Name = "tb연별제목"
		Me.tb연별제목.Size = New System.Drawing.Size(176, 21)
		Me.tb연별제목.TabIndex = 76
		'
		'tb일별제목
		'
		Me.tb일별제목.Location = New System.Drawing.Point(368, 203)
		Me.tb일별제목.Name = "tb일별제목"
		Me.tb일별제목.Size = New System.Drawing.Size(176, 21)
		Me.tb일별제목.TabIndex = 126
		'
		'tb월별제목
		'
		Me.tb월별제목.Location = New System.Drawing.Point(368, 179)
		Me.tb월별제목.Name = "tb월별제목"
		Me.tb월별제목.Size = New System.Drawing.Size(176, 21)
		Me.tb월별제목.TabIndex = 127
		'
		'ck수량소수생략
		'
		Me.ck수량소수생략.Location = New System.Drawing.Point(8, 70)
		Me.ck수량소수생략.Name = "ck수량소수생략"
		Me.ck수량소수생략.Size = New System.Drawing.Size(104, 32)
		Me.ck수량소수생략.TabIndex = 128
		Me.ck수량소수생략.Text = "수량 표시 소수점 생략"
		'
		'rd매입
		'
		Me.rd매입.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.rd매입.AutoSize = True
		Me.rd매입.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.rd매입.ForeColor = System.Drawing.Color.Blue
		Me.rd매입.Location = New System.Drawing.Point(88, 16)
		Me.rd매입.Name = "rd매입"
		Me.rd매입.Size = New System.Drawing.Size(60, 20)
		Me.rd매입.TabIndex = 130
		Me.rd매입.Text = "매입"
		'
		'rd매출
		'
		Me.rd매출.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.rd매출.AutoSize = True
		Me.rd매출.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.rd매출.ForeColor = System.Drawing.Color.Red
		Me.rd매출.Location = New System.Drawing.Point(16, 16)
		Me.rd매출.Name = "rd매출"
		Me.rd매출.Size = New System.Drawing.Size(60, 20)
		Me.rd매출.TabIndex = 129
		Me.rd매출.Text = "매출"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.rd생산계획대비실적)
		Me.GroupBox1.Controls.Add(Me.rd생산계획)
		Me.GroupBox1.Controls.Add(Me.rd매입)
		Me.GroupBox1.Controls.Add(Me.rd매출)
		Me.GroupBox1.Location = New System.Drawing.Point(8, 90)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(533, 48)
		Me.GroupBox1.TabIndex = 131
		Me.GroupBox1.TabStop = False
		'
		'rd생산계획대비실적
		'
		Me.rd생산계획대비실적.AutoSize = True
		Me.rd생산계획대비실적.Location = New System.Drawing.Point(386, 20)
		Me.rd생산계획대비실적.Name = "rd생산계획대비실적"
		Me.rd생산계획대비실적.Size = New System.Drawing.Size(143, 16)
		Me.rd생산계획대비실적.TabIndex = 136
		Me.rd생산계획대비실적.Text = "생산계획대비 실적율"
		'
		'rd생산계획
		'
		Me.rd생산계획.AutoSize = True
		Me.rd생산계획.Location = New System.Drawing.Point(289, 20)
		Me.rd생산계획.Name = "rd생산계획"
		Me.rd생산계획.Size = New System.Drawing.Size(95, 16)
		Me.rd생산계획.TabIndex = 137
		Me.rd생산계획.Text = "생산 계획량"
		'
		'ck순위처리
		'
		Me.ck순위처리.Location = New System.Drawing.Point(8, 20)
		Me.ck순위처리.Name = "ck순위처리"
		Me.ck순위처리.Size = New System.Drawing.Size(104, 28)
		Me.ck순위처리.TabIndex = 132
		Me.ck순위처리.Text = "TOP 순위처리"
		'
		'ck코드표시
		'
		Me.ck코드표시.Location = New System.Drawing.Point(8, 50)
		Me.ck코드표시.Name = "ck코드표시"
		Me.ck코드표시.Size = New System.Drawing.Size(104, 20)
		Me.ck코드표시.TabIndex = 133
		Me.ck코드표시.Text = "코드 번호 출력"
		'
		'gb선택사항
		'
		Me.gb선택사항.Controls.Add(Me.ck품명집계)
		Me.gb선택사항.Controls.Add(Me.ck지점순위)
		Me.gb선택사항.Controls.Add(Me.ck관리코드출력)
		Me.gb선택사항.Controls.Add(Me.ck코드표시)
		Me.gb선택사항.Controls.Add(Me.ck수량소수생략)
		Me.gb선택사항.Controls.Add(Me.ck순위처리)
		Me.gb선택사항.Location = New System.Drawing.Point(560, 195)
		Me.gb선택사항.Name = "gb선택사항"
		Me.gb선택사항.Size = New System.Drawing.Size(120, 192)
		Me.gb선택사항.TabIndex = 134
		Me.gb선택사항.TabStop = False
		Me.gb선택사항.Text = "선택사항"
		'
		'ck품명집계
		'
		Me.ck품명집계.Location = New System.Drawing.Point(8, 153)
		Me.ck품명집계.Name = "ck품명집계"
		Me.ck품명집계.Size = New System.Drawing.Size(104, 24)
		Me.ck품명집계.TabIndex = 136
		Me.ck품명집계.Text = "품명별 통 합"
		'
		'ck지점순위
		'
		Me.ck지점순위.Location = New System.Drawing.Point(8, 129)
		Me.ck지점순위.Name = "ck지점순위"
		Me.ck지점순위.Size = New System.Drawing.Size(104, 21)
		Me.ck지점순위.TabIndex = 135
		Me.ck지점순위.Text = "관리코드 순위"
		'
		'ck관리코드출력
		'
		Me.ck관리코드출력.Location = New System.Drawing.Point(8, 104)
		Me.ck관리코드출력.Name = "ck관리코드출력"
		Me.ck관리코드출력.Size = New System.Drawing.Size(104, 21)
		Me.ck관리코드출력.TabIndex = 134
		Me.ck관리코드출력.Text = "관리코드 출 력"
		'
		'cb생산계획표시단가
		'
		Me.cb생산계획표시단가.Location = New System.Drawing.Point(560, 156)
		Me.cb생산계획표시단가.Name = "cb생산계획표시단가"
		Me.cb생산계획표시단가.Size = New System.Drawing.Size(120, 20)
		Me.cb생산계획표시단가.TabIndex = 136
		Me.cb생산계획표시단가.Text = "전전전전"
		'
		'bt전일
		'
		Me.bt전일.Location = New System.Drawing.Point(161, 57)
		Me.bt전일.Name = "bt전일"
		Me.bt전일.Size = New System.Drawing.Size(45, 23)
		Me.bt전일.TabIndex = 85
		Me.bt전일.Text = "전일"
		Me.bt전일.UseVisualStyleBackColor = True
		'
		'bt전주
		'
		Me.bt전주.Location = New System.Drawing.Point(113, 57)
		Me.bt전주.Name = "bt전주"
		Me.bt전주.Size = New System.Drawing.Size(45, 23)
		Me.bt전주.TabIndex = 84
		Me.bt전주.Text = "전주"
		Me.bt전주.UseVisualStyleBackColor = True
		'
		'bt전년
		'
		Me.bt전년.Location = New System.Drawing.Point(16, 56)
		Me.bt전년.Name = "bt전년"
		Me.bt전년.Size = New System.Drawing.Size(45, 23)
		Me.bt전년.TabIndex = 83
		Me.bt전년.Text = "전년"
		Me.bt전년.UseVisualStyleBackColor = True
		'
		'bt금년
		'
		Me.bt금년.Location = New System.Drawing.Point(360, 57)
		Me.bt금년.Name = "bt금년"
		Me.bt금년.Size = New System.Drawing.Size(45, 23)
		Me.bt금년.TabIndex = 82
		Me.bt금년.Text = "금년"
		Me.bt금년.UseVisualStyleBackColor = True
		'
		'bt금주
		'
		Me.bt금주.Location = New System.Drawing.Point(262, 57)
		Me.bt금주.Name = "bt금주"
		Me.bt금주.Size = New System.Drawing.Size(45, 23)
		Me.bt금주.TabIndex = 81
		Me.bt금주.Text = "금주"
		Me.bt금주.UseVisualStyleBackColor = True
		'
		'bt전월
		'
		Me.bt전월.Location = New System.Drawing.Point(64, 57)
		Me.bt전월.Name = "bt전월"
		Me.bt전월.Size = New System.Drawing.Size(45, 23)
		Me.bt전월.TabIndex = 80
		Me.bt전월.Text = "전월"
		Me.bt전월.UseVisualStyleBackColor = True
		'
		'bt금월
		'
		Me.bt금월.Location = New System.Drawing.Point(311, 57)
		Me.bt금월.Name = "bt금월"
		Me.bt금월.Size = New System.Drawing.Size(45, 23)
		Me.bt금월.TabIndex = 79
		Me.bt금월.Text = "금월"
		Me.bt금월.UseVisualStyleBackColor = True
		'
		'bt오늘
		'
		Me.bt오늘.ForeColor = System.Drawing.Color.Blue
		Me.bt오늘.Location = New System.Drawing.Point(212, 57)
		Me.bt오늘.Name = "bt오늘"
		Me.bt오늘.Size = New System.Drawing.Size(45, 23)
		Me.bt오늘.TabIndex = 78
		Me.bt오늘.Text = "오늘"
		Me.bt오늘.UseVisualStyleBackColor = True
		'
		'BelteVex6
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(690, 460)
		Me.Controls.Add(Me.bt전일)
		Me.Controls.Add(Me.cb생산계획표시단가)
		Me.Controls.Add(Me.bt전주)
		Me.Controls.Add(Me.gb선택사항)
		Me.Controls.Add(Me.bt전년)
		Me.Controls.Add(Me.tb월별제목)
		Me.Controls.Add(Me.bt금년)
		Me.Controls.Add(Me.tb일별제목)
		Me.Controls.Add(Me.bt금주)
		Me.Controls.Add(Me.bt전월)
		Me.Controls.Add(Me.tb연별제목)
		Me.Controls.Add(Me.bt금월)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.bt오늘)
		Me.Controls.Add(Me.lbTIME)
		Me.Controls.Add(Me.bt종료)
		Me.Controls.Add(Me.bt인쇄)
		Me.Controls.Add(Me.lbPer)
		Me.Controls.Add(Me.PBar1)
		Me.Controls.Add(Me.rd월별)
		Me.Controls.Add(Me.rd일별)
		Me.Controls.Add(Me.rd연별)
		Me.Controls.Add(Me.gb거래처범위)
		Me.Controls.Add(Me.gb출력기간)
		Me.Controls.Add(Me.gb품목범위)
		Me.Controls.Add(Me.gb기준)
		Me.Controls.Add(Me.gb세로축)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.Name = "BelteVex6"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "일자별 거래처별 매출현황"
		Me.gb기준.ResumeLayout(False)
		Me.gb품목범위.ResumeLayout(False)
		Me.gb품목범위.PerformLayout()
		Me.gb출력기간.ResumeLayout(False)
		Me.gb출력기간.PerformLayout()
		Me.gb거래처범위.ResumeLayout(False)
		Me.gb거래처범위.PerformLayout()
		Me.gb세로축.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.gb선택사항.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

#End Region

End Class
