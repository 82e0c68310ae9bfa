Partial Class DERMAL
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    '폼이 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb사원끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb사원전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb사원정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents gb사원출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents ck방문횟수 As System.Windows.Forms.CheckBox
    Friend WithEvents ck미수미지급금 As System.Windows.Forms.CheckBox
    Friend WithEvents ck입금 As System.Windows.Forms.CheckBox
    Friend WithEvents ck반품 As System.Windows.Forms.CheckBox
    Friend WithEvents ck실판매 As System.Windows.Forms.CheckBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents gb출력항목 As System.Windows.Forms.GroupBox
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb거래처구분범위 As System.Windows.Forms.GroupBox
    Friend WithEvents kind시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents kind끝 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
    Friend WithEvents ck거래없는곳인쇄 As System.Windows.Forms.CheckBox
#End Region

#Region " COMINT "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DERMAL))
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.lb전체출력 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.gb사원출력범위 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tb사원끝범위 = New System.Windows.Forms.TextBox
        Me.tb사원시작범위 = New System.Windows.Forms.TextBox
        Me.lb사원전체출력 = New System.Windows.Forms.Label
        Me.cb사원정렬 = New System.Windows.Forms.ComboBox
        Me.gb출력항목 = New System.Windows.Forms.GroupBox
        Me.ck방문횟수 = New System.Windows.Forms.CheckBox
        Me.ck미수미지급금 = New System.Windows.Forms.CheckBox
        Me.ck입금 = New System.Windows.Forms.CheckBox
        Me.ck반품 = New System.Windows.Forms.CheckBox
        Me.ck실판매 = New System.Windows.Forms.CheckBox
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.lbPer = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.lbTIME = New System.Windows.Forms.Label
        Me.gb거래처구분범위 = New System.Windows.Forms.GroupBox
        Me.kind시작 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.kind끝 = New System.Windows.Forms.NumericUpDown
        Me.ck거래없는곳인쇄 = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rd매출 = New System.Windows.Forms.RadioButton
        Me.rd매입 = New System.Windows.Forms.RadioButton
        Me.gb출력범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb사원출력범위.SuspendLayout()
        Me.gb출력항목.SuspendLayout()
        Me.gb거래처구분범위.SuspendLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력범위
        '
        Me.gb출력범위.Controls.Add(Me.Label5)
        Me.gb출력범위.Controls.Add(Me.Label4)
        Me.gb출력범위.Controls.Add(Me.Label6)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.lb전체출력)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 88)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "거래처 출력 범위"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "정렬순서 :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(80, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "~ To"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(200, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "From"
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
        Me.lb전체출력.Text = "전체 출력은 값을 비워주세요"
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
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(360, 64)
        Me.gb출력기간.TabIndex = 99
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력 조회 기간"
        '
        'dt2
        '
        Me.dt2.Location = New System.Drawing.Point(192, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(160, 21)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(160, 21)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("새굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(168, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb사원출력범위
        '
        Me.gb사원출력범위.Controls.Add(Me.Label2)
        Me.gb사원출력범위.Controls.Add(Me.Label3)
        Me.gb사원출력범위.Controls.Add(Me.Label7)
        Me.gb사원출력범위.Controls.Add(Me.tb사원끝범위)
        Me.gb사원출력범위.Controls.Add(Me.tb사원시작범위)
        Me.gb사원출력범위.Controls.Add(Me.lb사원전체출력)
        Me.gb사원출력범위.Controls.Add(Me.cb사원정렬)
        Me.gb사원출력범위.Location = New System.Drawing.Point(264, 88)
        Me.gb사원출력범위.Name = "gb사원출력범위"
        Me.gb사원출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb사원출력범위.TabIndex = 97
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = "사원 출력 범위"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "정렬순서 :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "~ To"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(200, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "From"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb사원끝범위
        '
        Me.tb사원끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb사원끝범위.Name = "tb사원끝범위"
        Me.tb사원끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원끝범위.TabIndex = 1
        '
        'tb사원시작범위
        '
        Me.tb사원시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb사원시작범위.Name = "tb사원시작범위"
        Me.tb사원시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원시작범위.TabIndex = 0
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb사원전체출력.Name = "lb사원전체출력"
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 73
        Me.lb사원전체출력.Text = "전체 출력은 값을 비워주세요"
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb사원정렬.Name = "cb사원정렬"
        Me.cb사원정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb사원정렬.TabIndex = 71
        '
        'gb출력항목
        '
        Me.gb출력항목.Controls.Add(Me.ck방문횟수)
        Me.gb출력항목.Controls.Add(Me.ck미수미지급금)
        Me.gb출력항목.Controls.Add(Me.ck입금)
        Me.gb출력항목.Controls.Add(Me.ck반품)
        Me.gb출력항목.Controls.Add(Me.ck실판매)
        Me.gb출력항목.Location = New System.Drawing.Point(8, 248)
        Me.gb출력항목.Name = "gb출력항목"
        Me.gb출력항목.Size = New System.Drawing.Size(248, 96)
        Me.gb출력항목.TabIndex = 100
        Me.gb출력항목.TabStop = False
        Me.gb출력항목.Text = "출력 항목"
        '
        'ck방문횟수
        '
        Me.ck방문횟수.Location = New System.Drawing.Point(128, 40)
        Me.ck방문횟수.Name = "ck방문횟수"
        Me.ck방문횟수.Size = New System.Drawing.Size(104, 24)
        Me.ck방문횟수.TabIndex = 4
        Me.ck방문횟수.Text = "전화건수"
        '
        'ck미수미지급금
        '
        Me.ck미수미지급금.Location = New System.Drawing.Point(128, 16)
        Me.ck미수미지급금.Name = "ck미수미지급금"
        Me.ck미수미지급금.Size = New System.Drawing.Size(112, 24)
        Me.ck미수미지급금.TabIndex = 3
        Me.ck미수미지급금.Text = "미수미지급금"
        '
        'ck입금
        '
        Me.ck입금.Checked = True
        Me.ck입금.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck입금.Location = New System.Drawing.Point(16, 64)
        Me.ck입금.Name = "ck입금"
        Me.ck입금.Size = New System.Drawing.Size(104, 24)
        Me.ck입금.TabIndex = 2
        Me.ck입금.Text = "입금액(량)"
        '
        'ck반품
        '
        Me.ck반품.Checked = True
        Me.ck반품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck반품.Location = New System.Drawing.Point(16, 40)
        Me.ck반품.Name = "ck반품"
        Me.ck반품.Size = New System.Drawing.Size(104, 24)
        Me.ck반품.TabIndex = 1
        Me.ck반품.Text = "반품액(량)"
        '
        'ck실판매
        '
        Me.ck실판매.Checked = True
        Me.ck실판매.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck실판매.Location = New System.Drawing.Point(16, 16)
        Me.ck실판매.Name = "ck실판매"
        Me.ck실판매.Size = New System.Drawing.Size(104, 24)
        Me.ck실판매.TabIndex = 0
        Me.ck실판매.Text = "실판매액(량)"
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 360)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(448, 23)
        Me.PBar1.TabIndex = 101
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(464, 354)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 102
        Me.lbPer.Text = "0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(416, 304)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(88, 40)
        Me.bt종료.TabIndex = 112
        Me.bt종료.Text = "종료"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(416, 256)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(88, 40)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "출력(&G)"
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("새굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(456, 369)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 128
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'gb거래처구분범위
        '
        Me.gb거래처구분범위.BackColor = System.Drawing.Color.Transparent
        Me.gb거래처구분범위.Controls.Add(Me.kind시작)
        Me.gb거래처구분범위.Controls.Add(Me.Label8)
        Me.gb거래처구분범위.Controls.Add(Me.kind끝)
        Me.gb거래처구분범위.Location = New System.Drawing.Point(264, 248)
        Me.gb거래처구분범위.Name = "gb거래처구분범위"
        Me.gb거래처구분범위.Size = New System.Drawing.Size(144, 56)
        Me.gb거래처구분범위.TabIndex = 129
        Me.gb거래처구분범위.TabStop = False
        Me.gb거래처구분범위.Text = "거래처 구분 범위"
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(64, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "~"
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
        'ck거래없는곳인쇄
        '
        Me.ck거래없는곳인쇄.Location = New System.Drawing.Point(272, 320)
        Me.ck거래없는곳인쇄.Name = "ck거래없는곳인쇄"
        Me.ck거래없는곳인쇄.Size = New System.Drawing.Size(120, 24)
        Me.ck거래없는곳인쇄.TabIndex = 130
        Me.ck거래없는곳인쇄.Text = "거래없는곳 인쇄"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rd매출)
        Me.GroupBox4.Controls.Add(Me.rd매입)
        Me.GroupBox4.Location = New System.Drawing.Point(392, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(112, 70)
        Me.GroupBox4.TabIndex = 210
        Me.GroupBox4.TabStop = False
        '
        'rd매출
        '
        Me.rd매출.Checked = True
        Me.rd매출.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매출.ForeColor = System.Drawing.Color.Red
        Me.rd매출.Location = New System.Drawing.Point(24, 14)
        Me.rd매출.Name = "rd매출"
        Me.rd매출.Size = New System.Drawing.Size(62, 24)
        Me.rd매출.TabIndex = 66
        Me.rd매출.TabStop = True
        Me.rd매출.Text = "매출"
        '
        'rd매입
        '
        Me.rd매입.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매입.ForeColor = System.Drawing.Color.Blue
        Me.rd매입.Location = New System.Drawing.Point(24, 39)
        Me.rd매입.Name = "rd매입"
        Me.rd매입.Size = New System.Drawing.Size(62, 24)
        Me.rd매입.TabIndex = 67
        Me.rd매입.Text = "매입"
        '
        'DERMAL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(520, 392)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ck거래없는곳인쇄)
        Me.Controls.Add(Me.gb거래처구분범위)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb출력항목)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.gb사원출력범위)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DERMAL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "수검세자료"
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.gb출력항목.ResumeLayout(False)
        Me.gb거래처구분범위.ResumeLayout(False)
        Me.gb거래처구분범위.PerformLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
