Partial Class PANWOL
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '필수적인 Windows Form 디자이너입니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 꼭 필요합니다.
    'Windows Form 디자이너를 사용하여 수정하십시오.  
    'Code Editor에는 절대로 사용하지 마십시오.
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents rd구매 As System.Windows.Forms.RadioButton
    Friend WithEvents rd판매 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents rd사원 As System.Windows.Forms.RadioButton
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck이익산출 As System.Windows.Forms.CheckBox
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb간이이익법 As System.Windows.Forms.ComboBox
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents gb거래처구분범위 As System.Windows.Forms.GroupBox
    Friend WithEvents kind시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents kind끝 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gb선택사항 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PANWOL))
        Me.gb출력범위 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox()
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox()
        Me.lb전체출력 = New System.Windows.Forms.Label()
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox()
        Me.gb출력기간 = New System.Windows.Forms.GroupBox()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.bt출력대분류 = New System.Windows.Forms.Button()
        Me.gb출력조건 = New System.Windows.Forms.GroupBox()
        Me.rd구매 = New System.Windows.Forms.RadioButton()
        Me.rd판매 = New System.Windows.Forms.RadioButton()
        Me.rd거래처 = New System.Windows.Forms.RadioButton()
        Me.gb선택사항 = New System.Windows.Forms.GroupBox()
        Me.rd사원 = New System.Windows.Forms.RadioButton()
        Me.cb간이이익법 = New System.Windows.Forms.ComboBox()
        Me.ck이익산출 = New System.Windows.Forms.CheckBox()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.lbPer = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.gb거래처구분범위 = New System.Windows.Forms.GroupBox()
        Me.kind시작 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.kind끝 = New System.Windows.Forms.NumericUpDown()
        Me.gb출력범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb출력조건.SuspendLayout()
        Me.gb선택사항.SuspendLayout()
        Me.gb거래처구분범위.SuspendLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.gb출력범위.Location = New System.Drawing.Point(8, 152)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "출력범위"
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
        Me.Label4.Text = "끝"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(200, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "시작"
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
        Me.lb전체출력.Text = "범위지정이 없으면 전체출력 됨 "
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
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 16)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(104, 64)
        Me.gb출력기간.TabIndex = 108
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력월"
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(88, 26)
        Me.dt1.TabIndex = 51
        '
        'bt출력대분류
        '
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Location = New System.Drawing.Point(88, 24)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(112, 40)
        Me.bt출력대분류.TabIndex = 109
        Me.bt출력대분류.Text = "사업장선택"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'gb출력조건
        '
        Me.gb출력조건.Controls.Add(Me.rd구매)
        Me.gb출력조건.Controls.Add(Me.rd판매)
        Me.gb출력조건.Location = New System.Drawing.Point(8, 88)
        Me.gb출력조건.Name = "gb출력조건"
        Me.gb출력조건.Size = New System.Drawing.Size(248, 48)
        Me.gb출력조건.TabIndex = 111
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = "출력조건"
        '
        'rd구매
        '
        Me.rd구매.Location = New System.Drawing.Point(136, 16)
        Me.rd구매.Name = "rd구매"
        Me.rd구매.Size = New System.Drawing.Size(80, 24)
        Me.rd구매.TabIndex = 109
        Me.rd구매.Text = "구매 "
        '
        'rd판매
        '
        Me.rd판매.Location = New System.Drawing.Point(32, 16)
        Me.rd판매.Name = "rd판매"
        Me.rd판매.Size = New System.Drawing.Size(80, 24)
        Me.rd판매.TabIndex = 108
        Me.rd판매.Text = "판매 "
        '
        'rd거래처
        '
        Me.rd거래처.Location = New System.Drawing.Point(16, 24)
        Me.rd거래처.Name = "rd거래처"
        Me.rd거래처.Size = New System.Drawing.Size(64, 24)
        Me.rd거래처.TabIndex = 112
        Me.rd거래처.Text = "거래처 "
        '
        'gb선택사항
        '
        Me.gb선택사항.Controls.Add(Me.rd사원)
        Me.gb선택사항.Controls.Add(Me.rd거래처)
        Me.gb선택사항.Controls.Add(Me.bt출력대분류)
        Me.gb선택사항.Controls.Add(Me.cb간이이익법)
        Me.gb선택사항.Controls.Add(Me.ck이익산출)
        Me.gb선택사항.Location = New System.Drawing.Point(264, 152)
        Me.gb선택사항.Name = "gb선택사항"
        Me.gb선택사항.Size = New System.Drawing.Size(208, 152)
        Me.gb선택사항.TabIndex = 113
        Me.gb선택사항.TabStop = False
        Me.gb선택사항.Text = "선택사항"
        '
        'rd사원
        '
        Me.rd사원.Location = New System.Drawing.Point(16, 48)
        Me.rd사원.Name = "rd사원"
        Me.rd사원.Size = New System.Drawing.Size(64, 24)
        Me.rd사원.TabIndex = 113
        Me.rd사원.Text = "사원"
        '
        'cb간이이익법
        '
        Me.cb간이이익법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb간이이익법.Location = New System.Drawing.Point(16, 120)
        Me.cb간이이익법.Name = "cb간이이익법"
        Me.cb간이이익법.Size = New System.Drawing.Size(152, 20)
        Me.cb간이이익법.TabIndex = 121
        '
        'ck이익산출
        '
        Me.ck이익산출.ForeColor = System.Drawing.Color.Red
        Me.ck이익산출.Location = New System.Drawing.Point(16, 88)
        Me.ck이익산출.Name = "ck이익산출"
        Me.ck이익산출.Size = New System.Drawing.Size(120, 32)
        Me.ck이익산출.TabIndex = 116
        Me.ck이익산출.Text = "이익금액 산출"
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(360, 64)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(112, 48)
        Me.bt종료.TabIndex = 115
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(360, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(112, 48)
        Me.bt인쇄.TabIndex = 114
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(424, 306)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 118
        Me.lbPer.Text = "100%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 312)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(408, 23)
        Me.PBar1.TabIndex = 117
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(416, 320)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 120
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'gb거래처구분범위
        '
        Me.gb거래처구분범위.BackColor = System.Drawing.Color.Transparent
        Me.gb거래처구분범위.Controls.Add(Me.kind시작)
        Me.gb거래처구분범위.Controls.Add(Me.Label8)
        Me.gb거래처구분범위.Controls.Add(Me.kind끝)
        Me.gb거래처구분범위.Location = New System.Drawing.Point(118, 16)
        Me.gb거래처구분범위.Name = "gb거래처구분범위"
        Me.gb거래처구분범위.Size = New System.Drawing.Size(138, 64)
        Me.gb거래처구분범위.TabIndex = 131
        Me.gb거래처구분범위.TabStop = False
        Me.gb거래처구분범위.Text = "거래처구분범위"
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
        'PANWOL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(482, 344)
        Me.Controls.Add(Me.gb거래처구분범위)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb선택사항)
        Me.Controls.Add(Me.gb출력조건)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.gb출력기간)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PANWOL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "월별현황"
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력조건.ResumeLayout(False)
        Me.gb선택사항.ResumeLayout(False)
        Me.gb거래처구분범위.ResumeLayout(False)
        Me.gb거래처구분범위.PerformLayout()
        CType(Me.kind시작, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kind끝, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
