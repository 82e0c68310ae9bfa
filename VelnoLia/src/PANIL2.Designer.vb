Partial Class PANIL2
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 호출하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rd매출일보 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매입일보 As System.Windows.Forms.RadioButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck품목집계_장미 As System.Windows.Forms.CheckBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents ck한건소계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ck거래0제외 As System.Windows.Forms.CheckBox
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        If CanProcess(15208) = False Then Exit Sub
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PANIL2))
        Me.gb출력범위 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox()
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox()
        Me.lb전체출력 = New System.Windows.Forms.Label()
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox()
        Me.gb출력기간 = New System.Windows.Forms.GroupBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rd매출일보 = New System.Windows.Forms.RadioButton()
        Me.rd매입일보 = New System.Windows.Forms.RadioButton()
        Me.gb출력조건 = New System.Windows.Forms.GroupBox()
        Me.ck한건소계표시 = New System.Windows.Forms.CheckBox()
        Me.ck품목집계_장미 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.lbTIME = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ck거래0제외 = New System.Windows.Forms.CheckBox()
        Me.gb출력범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb출력조건.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.gb출력범위.Location = New System.Drawing.Point(8, 136)
        Me.gb출력범위.Name = GetString(2909998)
        Me.gb출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = GetString(2910014)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = GetString(2910034)
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = GetString(2910050)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(80, 48)
        Me.Label4.Name = GetString(2910062)
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = GetString(2910078)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(200, 48)
        Me.Label6.Name = GetString(2910086)
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = GetString(2910102)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = GetString(2910110)
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = GetString(2910130)
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb전체출력.Name = GetString(2910152)
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 73
        Me.lb전체출력.Text = GetString(2910168)
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = GetString(2910200)
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = GetString(2910218)
        Me.gb출력기간.Size = New System.Drawing.Size(360, 64)
        Me.gb출력기간.TabIndex = 104
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = GetString(2910234)
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font(GetString(2910250), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(189, 24)
        Me.dt2.Name = GetString(2910260)
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font(GetString(2910270), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = GetString(2910280)
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(GetString(2910290), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(168, 26)
        Me.Label1.Name = GetString(2910300)
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = GetString(2910316)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rd매출일보
        '
        Me.rd매출일보.Location = New System.Drawing.Point(29, 16)
        Me.rd매출일보.Name = GetString(2910322)
        Me.rd매출일보.Size = New System.Drawing.Size(80, 24)
        Me.rd매출일보.TabIndex = 108
        Me.rd매출일보.Text = GetString(2910338)
        '
        'rd매입일보
        '
        Me.rd매입일보.Location = New System.Drawing.Point(141, 16)
        Me.rd매입일보.Name = GetString(2910350)
        Me.rd매입일보.Size = New System.Drawing.Size(80, 24)
        Me.rd매입일보.TabIndex = 109
        Me.rd매입일보.Text = GetString(2910366)
        '
        'gb출력조건
        '
        Me.gb출력조건.Controls.Add(Me.rd매입일보)
        Me.gb출력조건.Controls.Add(Me.rd매출일보)
        Me.gb출력조건.Location = New System.Drawing.Point(8, 80)
        Me.gb출력조건.Name = GetString(2910378)
        Me.gb출력조건.Size = New System.Drawing.Size(248, 48)
        Me.gb출력조건.TabIndex = 110
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = GetString(2910394)
        '
        'ck한건소계표시
        '
        Me.ck한건소계표시.BackColor = System.Drawing.Color.Transparent
        Me.ck한건소계표시.Location = New System.Drawing.Point(19, 52)
        Me.ck한건소계표시.Name = GetString(2910402)
        Me.ck한건소계표시.Size = New System.Drawing.Size(97, 21)
        Me.ck한건소계표시.TabIndex = 162
        Me.ck한건소계표시.Text = GetString(2910422)
        Me.ck한건소계표시.UseVisualStyleBackColor = False
        '
        'ck품목집계_장미
        '
        Me.ck품목집계_장미.Location = New System.Drawing.Point(19, 22)
        Me.ck품목집계_장미.Name = GetString(2910438)
        Me.ck품목집계_장미.Size = New System.Drawing.Size(80, 24)
        Me.ck품목집계_장미.TabIndex = 115
        Me.ck품목집계_장미.Text = GetString(2910460)
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(432, 290)
        Me.lbPer.Name = GetString(2910472)
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 112
        Me.lbPer.Text = GetString(2910486)
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 296)
        Me.PBar1.Name = GetString(2910502)
        Me.PBar1.Size = New System.Drawing.Size(408, 23)
        Me.PBar1.TabIndex = 111
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject(GetString(2910516)), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(376, 64)
        Me.bt종료.Name = GetString(2910540)
        Me.bt종료.Size = New System.Drawing.Size(104, 48)
        Me.bt종료.TabIndex = 114
        Me.bt종료.Text = GetString(2910552)
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject(GetString(2910574)), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(376, 16)
        Me.bt인쇄.Name = GetString(2910598)
        Me.bt인쇄.Size = New System.Drawing.Size(104, 48)
        Me.bt인쇄.TabIndex = 113
        Me.bt인쇄.Text = GetString(2910610)
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font(GetString(2910638), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(424, 304)
        Me.lbTIME.Name = GetString(2910648)
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 124
        Me.lbTIME.Text = GetString(2910664)
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ck거래0제외)
        Me.GroupBox1.Controls.Add(Me.ck한건소계표시)
        Me.GroupBox1.Controls.Add(Me.ck품목집계_장미)
        Me.GroupBox1.Location = New System.Drawing.Point(269, 136)
        Me.GroupBox1.Name = GetString(2910682)
        Me.GroupBox1.Size = New System.Drawing.Size(209, 151)
        Me.GroupBox1.TabIndex = 125
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = GetString(2910704)
        '
        'ck거래0제외
        '
        Me.ck거래0제외.BackColor = System.Drawing.Color.Transparent
        Me.ck거래0제외.Location = New System.Drawing.Point(19, 79)
        Me.ck거래0제외.Name = GetString(2910716)
        Me.ck거래0제외.Size = New System.Drawing.Size(184, 21)
        Me.ck거래0제외.TabIndex = 163
        Me.ck거래0제외.Text = GetString(2910734)
        Me.ck거래0제외.UseVisualStyleBackColor = False
        '
        'PANIL2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(490, 326)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb출력조건)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.gb출력기간)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = GetString(2910768)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = GetString(2910784)
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb출력조건.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
