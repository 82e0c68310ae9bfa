Partial Class SASIL
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck실적없는사원 As System.Windows.Forms.CheckBox
    Friend WithEvents cb사원정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents rd수금 As System.Windows.Forms.RadioButton
    Friend WithEvents rd경비 As System.Windows.Forms.RadioButton
    Friend WithEvents gb사원출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents tb사원시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lb사원전체출력 As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck이익산출 As System.Windows.Forms.CheckBox
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb양식 As System.Windows.Forms.GroupBox
    Friend WithEvents ck미산출자료출력 As System.Windows.Forms.CheckBox
#Region " Windows Form 디자이너에 필요합니다. "
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents gb선택사항 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SASIL))
        Me.ck실적없는사원 = New System.Windows.Forms.CheckBox
        Me.gb사원출력범위 = New System.Windows.Forms.GroupBox
        Me.lb사원전체출력 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tb사원끝범위 = New System.Windows.Forms.TextBox
        Me.tb사원시작범위 = New System.Windows.Forms.TextBox
        Me.cb사원정렬 = New System.Windows.Forms.ComboBox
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
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.gb양식 = New System.Windows.Forms.GroupBox
        Me.rd수금 = New System.Windows.Forms.RadioButton
        Me.rd경비 = New System.Windows.Forms.RadioButton
        Me.ck소계 = New System.Windows.Forms.CheckBox
        Me.tb소계 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ck이익산출 = New System.Windows.Forms.CheckBox
        Me.lbTIME = New System.Windows.Forms.Label
        Me.lbPer = New System.Windows.Forms.Label
        Me.gb선택사항 = New System.Windows.Forms.GroupBox
        Me.ck미산출자료출력 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gb사원출력범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb양식.SuspendLayout()
        Me.gb선택사항.SuspendLayout()
        Me.SuspendLayout()
        '
        'ck실적없는사원
        '
        Me.ck실적없는사원.Location = New System.Drawing.Point(16, 52)
        Me.ck실적없는사원.Name = "ck실적없는사원"
        Me.ck실적없는사원.Size = New System.Drawing.Size(144, 24)
        Me.ck실적없는사원.TabIndex = 103
        Me.ck실적없는사원.Text = "실적없는 사원 출력"
        '
        'gb사원출력범위
        '
        Me.gb사원출력범위.Controls.Add(Me.lb사원전체출력)
        Me.gb사원출력범위.Controls.Add(Me.Label5)
        Me.gb사원출력범위.Controls.Add(Me.Label4)
        Me.gb사원출력범위.Controls.Add(Me.Label6)
        Me.gb사원출력범위.Controls.Add(Me.tb사원끝범위)
        Me.gb사원출력범위.Controls.Add(Me.tb사원시작범위)
        Me.gb사원출력범위.Controls.Add(Me.cb사원정렬)
        Me.gb사원출력범위.Location = New System.Drawing.Point(8, 161)
        Me.gb사원출력범위.Name = "gb사원출력범위"
        Me.gb사원출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb사원출력범위.TabIndex = 99
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = "사원 출력범위"
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(88, 72)
        Me.lb사원전체출력.Name = "lb사원전체출력"
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 76
        Me.lb사원전체출력.Text = "사원전체(시작과 끝을 Empty)"
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "정렬기준"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(80, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "부터"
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
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb사원정렬.Name = "cb사원정렬"
        Me.cb사원정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb사원정렬.TabIndex = 71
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
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(403, 84)
        Me.gb출력기간.TabIndex = 102
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(150, 49)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 77
        Me.bt전일.Text = "-1차수"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(102, 49)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 76
        Me.bt전주.Text = "-1주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(345, 23)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 75
        Me.ck오늘.Text = "오늘"
        Me.ck오늘.UseVisualStyleBackColor = True
        Me.ck오늘.Visible = False
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(5, 48)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 74
        Me.bt전년.Text = "-1년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(349, 49)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 73
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(251, 49)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 72
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(53, 49)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 71
        Me.bt전월.Text = "-1월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(300, 49)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 70
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(201, 49)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 69
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.Location = New System.Drawing.Point(168, 20)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(136, 21)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(8, 20)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(136, 21)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(144, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb양식
        '
        Me.gb양식.Controls.Add(Me.rd수금)
        Me.gb양식.Controls.Add(Me.rd경비)
        Me.gb양식.Location = New System.Drawing.Point(8, 105)
        Me.gb양식.Name = "gb양식"
        Me.gb양식.Size = New System.Drawing.Size(248, 48)
        Me.gb양식.TabIndex = 104
        Me.gb양식.TabStop = False
        Me.gb양식.Text = "양식선택"
        '
        'rd수금
        '
        Me.rd수금.Location = New System.Drawing.Point(128, 16)
        Me.rd수금.Name = "rd수금"
        Me.rd수금.Size = New System.Drawing.Size(104, 24)
        Me.rd수금.TabIndex = 1
        Me.rd수금.Text = "수금기준"
        '
        'rd경비
        '
        Me.rd경비.Location = New System.Drawing.Point(8, 16)
        Me.rd경비.Name = "rd경비"
        Me.rd경비.Size = New System.Drawing.Size(104, 24)
        Me.rd경비.TabIndex = 0
        Me.rd경비.Text = "경비사용기준"
        '
        'ck소계
        '
        Me.ck소계.Location = New System.Drawing.Point(16, 107)
        Me.ck소계.Name = "ck소계"
        Me.ck소계.Size = New System.Drawing.Size(56, 24)
        Me.ck소계.TabIndex = 105
        Me.ck소계.Text = "소계"
        '
        'tb소계
        '
        Me.tb소계.Location = New System.Drawing.Point(112, 107)
        Me.tb소계.Name = "tb소계"
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 107
        Me.tb소계.Text = "6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(80, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "자리"
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 321)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(483, 23)
        Me.PBar1.TabIndex = 108
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(429, 70)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(120, 48)
        Me.bt종료.TabIndex = 111
        Me.bt종료.Text = "종  료"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(429, 15)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
        Me.bt인쇄.TabIndex = 110
        Me.bt인쇄.Text = "미 리 보 기"
        '
        'ck이익산출
        '
        Me.ck이익산출.ForeColor = System.Drawing.Color.Red
        Me.ck이익산출.Location = New System.Drawing.Point(16, 24)
        Me.ck이익산출.Name = "ck이익산출"
        Me.ck이익산출.Size = New System.Drawing.Size(112, 24)
        Me.ck이익산출.TabIndex = 118
        Me.ck이익산출.Text = "이익金 계산"
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(489, 329)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 122
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(497, 315)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 121
        Me.lbPer.Text = "00:00:00"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'gb선택사항
        '
        Me.gb선택사항.Controls.Add(Me.ck미산출자료출력)
        Me.gb선택사항.Controls.Add(Me.tb소계)
        Me.gb선택사항.Controls.Add(Me.ck실적없는사원)
        Me.gb선택사항.Controls.Add(Me.Label7)
        Me.gb선택사항.Controls.Add(Me.ck소계)
        Me.gb선택사항.Controls.Add(Me.ck이익산출)
        Me.gb선택사항.Location = New System.Drawing.Point(272, 161)
        Me.gb선택사항.Name = "gb선택사항"
        Me.gb선택사항.Size = New System.Drawing.Size(176, 151)
        Me.gb선택사항.TabIndex = 123
        Me.gb선택사항.TabStop = False
        Me.gb선택사항.Text = "기타 선택사항"
        '
        'ck미산출자료출력
        '
        Me.ck미산출자료출력.Checked = True
        Me.ck미산출자료출력.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck미산출자료출력.Location = New System.Drawing.Point(16, 80)
        Me.ck미산출자료출력.Name = "ck미산출자료출력"
        Me.ck미산출자료출력.Size = New System.Drawing.Size(144, 24)
        Me.ck미산출자료출력.TabIndex = 119
        Me.ck미산출자료출력.Text = "미산출자료 출력"
        Me.ToolTip1.SetToolTip(Me.ck미산출자료출력, "체크 조건 회수자료,할인없는 Rec , 실적관리 등록경비임")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'SASIL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(558, 354)
        Me.Controls.Add(Me.gb선택사항)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb양식)
        Me.Controls.Add(Me.gb사원출력범위)
        Me.Controls.Add(Me.gb출력기간)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SASIL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "사원별 영업실적"
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb양식.ResumeLayout(False)
        Me.gb선택사항.ResumeLayout(False)
        Me.gb선택사항.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
