Partial Class GurBeltevex
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents kind시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents kind끝 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rd지점순위 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지점판매처순위 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb거래처순위 As System.Windows.Forms.ComboBox
    Friend WithEvents sunwi시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents sunwi끝 As System.Windows.Forms.NumericUpDown
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb거래처전체출력 As System.Windows.Forms.Label
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ck판매없는거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb구분범위 As System.Windows.Forms.GroupBox
    Friend WithEvents gb지점옵션 As System.Windows.Forms.GroupBox
    Friend WithEvents gb순위범위 As System.Windows.Forms.GroupBox
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GurBeltevex))
        Me.gb출력기간 = New System.Windows.Forms.GroupBox()
        Me.bt전일 = New System.Windows.Forms.Button()
        Me.bt전주 = New System.Windows.Forms.Button()
        Me.bt전년 = New System.Windows.Forms.Button()
        Me.bt금년 = New System.Windows.Forms.Button()
        Me.bt금주 = New System.Windows.Forms.Button()
        Me.bt전월 = New System.Windows.Forms.Button()
        Me.bt금월 = New System.Windows.Forms.Button()
        Me.bt오늘 = New System.Windows.Forms.Button()
        Me.ck오늘 = New System.Windows.Forms.CheckBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.gb출력범위 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox()
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox()
        Me.lb거래처전체출력 = New System.Windows.Forms.Label()
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gb구분범위 = New System.Windows.Forms.GroupBox()
        Me.kind시작 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.kind끝 = New System.Windows.Forms.NumericUpDown()
        Me.gb지점옵션 = New System.Windows.Forms.GroupBox()
        Me.rd지점판매처순위 = New System.Windows.Forms.RadioButton()
        Me.rd지점순위 = New System.Windows.Forms.RadioButton()
        Me.cb거래처순위 = New System.Windows.Forms.ComboBox()
        Me.gb순위범위 = New System.Windows.Forms.GroupBox()
        Me.sunwi시작 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.sunwi끝 = New System.Windows.Forms.NumericUpDown()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.lbPer = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ck판매없는거래처 = New System.Windows.Forms.CheckBox()
        Me.bt출력대분류 = New System.Windows.Forms.Button()
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.bt양식변경 = New System.Windows.Forms.Button()
        Me.gb출력기간.SuspendLayout()
        Me.gb출력범위.SuspendLayout()
        Me.gb구분범위.SuspendLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb지점옵션.SuspendLayout()
        Me.gb순위범위.SuspendLayout()
        CType(Me.sunwi시작, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sunwi끝, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(408, 94)
        Me.gb출력기간.TabIndex = 79
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(153, 59)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 85
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(105, 59)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 84
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(8, 58)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 83
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(352, 59)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 82
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(254, 59)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 81
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(56, 59)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 80
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(303, 59)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 79
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(204, 59)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 78
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(350, 30)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 59
        Me.ck오늘.Text = "오늘"
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(188, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(165, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(425, 15)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(104, 48)
        Me.bt인쇄.TabIndex = 80
        Me.bt인쇄.Text = "인 쇄"
        '
        'gb출력범위
        '
        Me.gb출력범위.Controls.Add(Me.Label5)
        Me.gb출력범위.Controls.Add(Me.Label3)
        Me.gb출력범위.Controls.Add(Me.Label2)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.lb거래처전체출력)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 180)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "거래처범위설정"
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "끝부터"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "끝으로"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'lb거래처전체출력
        '
        Me.lb거래처전체출력.AutoSize = True
        Me.lb거래처전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb거래처전체출력.Name = "lb거래처전체출력"
        Me.lb거래처전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb거래처전체출력.TabIndex = 73
        Me.lb거래처전체출력.Text = "&00001 부터 끝데이터까지"
        Me.lb거래처전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "정렬순서"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'gb구분범위
        '
        Me.gb구분범위.Controls.Add(Me.kind시작)
        Me.gb구분범위.Controls.Add(Me.Label6)
        Me.gb구분범위.Controls.Add(Me.kind끝)
        Me.gb구분범위.Location = New System.Drawing.Point(272, 108)
        Me.gb구분범위.Name = "gb구분범위"
        Me.gb구분범위.Size = New System.Drawing.Size(144, 56)
        Me.gb구분범위.TabIndex = 83
        Me.gb구분범위.TabStop = False
        Me.gb구분범위.Text = "계정구분범위"
        '
        'kind시작
        '
        Me.kind시작.Location = New System.Drawing.Point(16, 24)
        Me.kind시작.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.kind시작.Name = "kind시작"
        Me.kind시작.Size = New System.Drawing.Size(48, 21)
        Me.kind시작.TabIndex = 84
        Me.kind시작.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(64, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "~"
        '
        'kind끝
        '
        Me.kind끝.Location = New System.Drawing.Point(80, 24)
        Me.kind끝.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.kind끝.Name = "kind끝"
        Me.kind끝.Size = New System.Drawing.Size(48, 21)
        Me.kind끝.TabIndex = 85
        Me.kind끝.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'gb지점옵션
        '
        Me.gb지점옵션.Controls.Add(Me.rd지점판매처순위)
        Me.gb지점옵션.Controls.Add(Me.rd지점순위)
        Me.gb지점옵션.ForeColor = System.Drawing.Color.Black
        Me.gb지점옵션.Location = New System.Drawing.Point(272, 180)
        Me.gb지점옵션.Name = "gb지점옵션"
        Me.gb지점옵션.Size = New System.Drawing.Size(144, 80)
        Me.gb지점옵션.TabIndex = 84
        Me.gb지점옵션.TabStop = False
        Me.gb지점옵션.Text = "지점출력옵션"
        '
        'rd지점판매처순위
        '
        Me.rd지점판매처순위.Location = New System.Drawing.Point(16, 48)
        Me.rd지점판매처순위.Name = "rd지점판매처순위"
        Me.rd지점판매처순위.Size = New System.Drawing.Size(120, 24)
        Me.rd지점판매처순위.TabIndex = 1
        Me.rd지점판매처순위.Text = "지점판매처순위"
        '
        'rd지점순위
        '
        Me.rd지점순위.Location = New System.Drawing.Point(16, 24)
        Me.rd지점순위.Name = "rd지점순위"
        Me.rd지점순위.Size = New System.Drawing.Size(104, 24)
        Me.rd지점순위.TabIndex = 0
        Me.rd지점순위.Text = "지점순위"
        '
        'cb거래처순위
        '
        Me.cb거래처순위.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처순위.Location = New System.Drawing.Point(8, 140)
        Me.cb거래처순위.Name = "cb거래처순위"
        Me.cb거래처순위.Size = New System.Drawing.Size(248, 20)
        Me.cb거래처순위.TabIndex = 74
        '
        'gb순위범위
        '
        Me.gb순위범위.Controls.Add(Me.sunwi시작)
        Me.gb순위범위.Controls.Add(Me.Label7)
        Me.gb순위범위.Controls.Add(Me.sunwi끝)
        Me.gb순위범위.Location = New System.Drawing.Point(272, 276)
        Me.gb순위범위.Name = "gb순위범위"
        Me.gb순위범위.Size = New System.Drawing.Size(144, 56)
        Me.gb순위범위.TabIndex = 86
        Me.gb순위범위.TabStop = False
        Me.gb순위범위.Text = "순위번호범위"
        '
        'sunwi시작
        '
        Me.sunwi시작.Enabled = False
        Me.sunwi시작.Location = New System.Drawing.Point(8, 24)
        Me.sunwi시작.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.sunwi시작.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sunwi시작.Name = "sunwi시작"
        Me.sunwi시작.Size = New System.Drawing.Size(56, 21)
        Me.sunwi시작.TabIndex = 84
        Me.sunwi시작.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(64, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "~"
        '
        'sunwi끝
        '
        Me.sunwi끝.Location = New System.Drawing.Point(80, 24)
        Me.sunwi끝.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.sunwi끝.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sunwi끝.Name = "sunwi끝"
        Me.sunwi끝.Size = New System.Drawing.Size(56, 21)
        Me.sunwi끝.TabIndex = 85
        Me.sunwi끝.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(425, 63)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(104, 48)
        Me.bt종료.TabIndex = 87
        Me.bt종료.Text = "종 료"
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(472, 341)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 104
        Me.lbPer.Text = "%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 348)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(448, 23)
        Me.PBar1.TabIndex = 103
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'ck판매없는거래처
        '
        Me.ck판매없는거래처.Location = New System.Drawing.Point(424, 284)
        Me.ck판매없는거래처.Name = "ck판매없는거래처"
        Me.ck판매없는거래처.Size = New System.Drawing.Size(120, 48)
        Me.ck판매없는거래처.TabIndex = 105
        Me.ck판매없는거래처.Text = "매출 액이 없는 거래처도 출력함"
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Location = New System.Drawing.Point(424, 220)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(104, 40)
        Me.bt출력대분류.TabIndex = 106
        Me.bt출력대분류.Text = "출력대분류"
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(464, 357)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 126
        Me.lbTIME.Text = "00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bt양식변경
        '
        Me.bt양식변경.Location = New System.Drawing.Point(424, 180)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(104, 40)
        Me.bt양식변경.TabIndex = 127
        Me.bt양식변경.Text = "양식변경"
        '
        'GurBeltevex
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(538, 385)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt출력대분류)
        Me.Controls.Add(Me.ck판매없는거래처)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.gb지점옵션)
        Me.Controls.Add(Me.gb구분범위)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cb거래처순위)
        Me.Controls.Add(Me.gb순위범위)
        Me.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "GurBeltevex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처매출순위표"
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb구분범위.ResumeLayout(False)
        Me.gb구분범위.PerformLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb지점옵션.ResumeLayout(False)
        Me.gb순위범위.ResumeLayout(False)
        Me.gb순위범위.PerformLayout()
        CType(Me.sunwi시작, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sunwi끝, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
