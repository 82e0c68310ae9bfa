<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MegaLock_LED_test
#Region "Windows 배치 분석 생성 코드 "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows 폼 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents _Label4_0 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _Label4_1 As System.Windows.Forms.Label
    Public WithEvents _Label4_2 As System.Windows.Forms.Label
    Public WithEvents _Label4_3 As System.Windows.Forms.Label
    '참고: 다음 프로시저는 Windows 폼 디자이너에 필요합니다.
    '수정하려면 Windows 폼 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.Label3 = New System.Windows.Forms.Label
		Me._Label4_0 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me._Label4_1 = New System.Windows.Forms.Label
		Me._Label4_2 = New System.Windows.Forms.Label
		Me._Label4_3 = New System.Windows.Forms.Label
		Me._Command1_0 = New System.Windows.Forms.Button
		Me._Command1_1 = New System.Windows.Forms.Button
		Me._Command1_2 = New System.Windows.Forms.Button
		Me._Command1_3 = New System.Windows.Forms.Button
		Me._Command2_0 = New System.Windows.Forms.Button
		Me._Command2_1 = New System.Windows.Forms.Button
		Me._Command2_2 = New System.Windows.Forms.Button
		Me._Command2_3 = New System.Windows.Forms.Button
		Me._Command3_0 = New System.Windows.Forms.Button
		Me._Command3_1 = New System.Windows.Forms.Button
		Me._Command3_2 = New System.Windows.Forms.Button
		Me._Command3_3 = New System.Windows.Forms.Button
		Me._Text1_0 = New System.Windows.Forms.TextBox
		Me._Text1_1 = New System.Windows.Forms.TextBox
		Me._Text1_2 = New System.Windows.Forms.TextBox
		Me._Text1_3 = New System.Windows.Forms.TextBox
		Me._Text2_0 = New System.Windows.Forms.TextBox
		Me._Text2_1 = New System.Windows.Forms.TextBox
		Me._Text2_2 = New System.Windows.Forms.TextBox
		Me._Text2_3 = New System.Windows.Forms.TextBox
		Me.bt모두끄기 = New System.Windows.Forms.Button
		Me.tm1sec = New System.Windows.Forms.Timer(Me.components)
		Me.bt부저클릭 = New System.Windows.Forms.Button
		Me.tm부저 = New System.Windows.Forms.Timer(Me.components)
		Me.ck부저지연작동 = New System.Windows.Forms.CheckBox
		Me.tm부저지연작동 = New System.Windows.Forms.Timer(Me.components)
		Me.ck자동Blink적 = New System.Windows.Forms.CheckBox
		Me.tm자동Blink적 = New System.Windows.Forms.Timer(Me.components)
		Me.tm자동Blink황 = New System.Windows.Forms.Timer(Me.components)
		Me.ck자동Blink황 = New System.Windows.Forms.CheckBox
		Me.SuspendLayout()
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(223, 15)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(88, 15)
		Me.Label3.TabIndex = 25
		Me.Label3.Text = ""
		'
		'_Label4_0
		'
		Me._Label4_0.AutoSize = True
		Me._Label4_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_0.Location = New System.Drawing.Point(15, 42)
		Me._Label4_0.Name = "_Label4_0"
		Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_0.Size = New System.Drawing.Size(29, 12)
		Me._Label4_0.TabIndex = 26
		Me._Label4_0.Text = ""
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(159, 162)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(167, 14)
		Me.Label5.TabIndex = 27
		Me.Label5.Text = ""
		'
		'_Label4_1
		'
		Me._Label4_1.AutoSize = True
		Me._Label4_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_1.Location = New System.Drawing.Point(15, 73)
		Me._Label4_1.Name = "_Label4_1"
		Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_1.Size = New System.Drawing.Size(29, 12)
		Me._Label4_1.TabIndex = 32
		Me._Label4_1.Text = ""
		'
		'_Label4_2
		'
		Me._Label4_2.AutoSize = True
		Me._Label4_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_2.Location = New System.Drawing.Point(15, 103)
		Me._Label4_2.Name = "_Label4_2"
		Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_2.Size = New System.Drawing.Size(29, 12)
		Me._Label4_2.TabIndex = 33
		Me._Label4_2.Text = ""
		'
		'_Label4_3
		'
		Me._Label4_3.AutoSize = True
		Me._Label4_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_3.Location = New System.Drawing.Point(15, 133)
		Me._Label4_3.Name = "_Label4_3"
		Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_3.Size = New System.Drawing.Size(29, 12)
		Me._Label4_3.TabIndex = 34
		Me._Label4_3.Text = ""
		'
		'_Command1_0
		'
		Me._Command1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Command1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command1_0.Location = New System.Drawing.Point(50, 36)
		Me._Command1_0.Name = "_Command1_0"
		Me._Command1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command1_0.Size = New System.Drawing.Size(49, 24)
		Me._Command1_0.TabIndex = 3
		Me._Command1_0.Text = ""
		Me._Command1_0.UseVisualStyleBackColor = False
		'
		'_Command1_1
		'
		Me._Command1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Command1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command1_1.Location = New System.Drawing.Point(50, 67)
		Me._Command1_1.Name = "_Command1_1"
		Me._Command1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command1_1.Size = New System.Drawing.Size(49, 24)
		Me._Command1_1.TabIndex = 4
		Me._Command1_1.Text = ""
		Me._Command1_1.UseVisualStyleBackColor = False
		'
		'_Command1_2
		'
		Me._Command1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Command1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command1_2.Location = New System.Drawing.Point(50, 97)
		Me._Command1_2.Name = "_Command1_2"
		Me._Command1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command1_2.Size = New System.Drawing.Size(49, 24)
		Me._Command1_2.TabIndex = 5
		Me._Command1_2.Text = ""
		Me._Command1_2.UseVisualStyleBackColor = False
		'
		'_Command1_3
		'
		Me._Command1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Command1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command1_3.Location = New System.Drawing.Point(50, 127)
		Me._Command1_3.Name = "_Command1_3"
		Me._Command1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command1_3.Size = New System.Drawing.Size(49, 24)
		Me._Command1_3.TabIndex = 6
		Me._Command1_3.Text = ""
		Me._Command1_3.UseVisualStyleBackColor = False
		'
		'_Command2_0
		'
		Me._Command2_0.BackColor = System.Drawing.SystemColors.Control
		Me._Command2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command2_0.Location = New System.Drawing.Point(106, 36)
		Me._Command2_0.Name = "_Command2_0"
		Me._Command2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command2_0.Size = New System.Drawing.Size(49, 24)
		Me._Command2_0.TabIndex = 7
		Me._Command2_0.Text = ""
		Me._Command2_0.UseVisualStyleBackColor = False
		'
		'_Command2_1
		'
		Me._Command2_1.BackColor = System.Drawing.SystemColors.Control
		Me._Command2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command2_1.Location = New System.Drawing.Point(106, 67)
		Me._Command2_1.Name = "_Command2_1"
		Me._Command2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command2_1.Size = New System.Drawing.Size(49, 24)
		Me._Command2_1.TabIndex = 8
		Me._Command2_1.Text = ""
		Me._Command2_1.UseVisualStyleBackColor = False
		'
		'_Command2_2
		'
		Me._Command2_2.BackColor = System.Drawing.SystemColors.Control
		Me._Command2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command2_2.Location = New System.Drawing.Point(106, 97)
		Me._Command2_2.Name = "_Command2_2"
		Me._Command2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command2_2.Size = New System.Drawing.Size(49, 24)
		Me._Command2_2.TabIndex = 9
		Me._Command2_2.Text = ""
		Me._Command2_2.UseVisualStyleBackColor = False
		'
		'_Command2_3
		'
		Me._Command2_3.BackColor = System.Drawing.SystemColors.Control
		Me._Command2_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command2_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command2_3.Location = New System.Drawing.Point(106, 127)
		Me._Command2_3.Name = "_Command2_3"
		Me._Command2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command2_3.Size = New System.Drawing.Size(49, 24)
		Me._Command2_3.TabIndex = 10
		Me._Command2_3.Text = ""
		Me._Command2_3.UseVisualStyleBackColor = False
		'
		'_Command3_0
		'
		Me._Command3_0.BackColor = System.Drawing.SystemColors.Control
		Me._Command3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command3_0.Location = New System.Drawing.Point(161, 36)
		Me._Command3_0.Name = "_Command3_0"
		Me._Command3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command3_0.Size = New System.Drawing.Size(49, 24)
		Me._Command3_0.TabIndex = 11
		Me._Command3_0.Text = ""
		Me._Command3_0.UseVisualStyleBackColor = False
		'
		'_Command3_1
		'
		Me._Command3_1.BackColor = System.Drawing.SystemColors.Control
		Me._Command3_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command3_1.Location = New System.Drawing.Point(161, 67)
		Me._Command3_1.Name = "_Command3_1"
		Me._Command3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command3_1.Size = New System.Drawing.Size(49, 24)
		Me._Command3_1.TabIndex = 12
		Me._Command3_1.Text = ""
		Me._Command3_1.UseVisualStyleBackColor = False
		'
		'_Command3_2
		'
		Me._Command3_2.BackColor = System.Drawing.SystemColors.Control
		Me._Command3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command3_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command3_2.Location = New System.Drawing.Point(161, 97)
		Me._Command3_2.Name = "_Command3_2"
		Me._Command3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command3_2.Size = New System.Drawing.Size(49, 24)
		Me._Command3_2.TabIndex = 13
		Me._Command3_2.Text = ""
		Me._Command3_2.UseVisualStyleBackColor = False
		'
		'_Command3_3
		'
		Me._Command3_3.BackColor = System.Drawing.SystemColors.Control
		Me._Command3_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command3_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Command3_3.Location = New System.Drawing.Point(161, 127)
		Me._Command3_3.Name = "_Command3_3"
		Me._Command3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command3_3.Size = New System.Drawing.Size(49, 24)
		Me._Command3_3.TabIndex = 14
		Me._Command3_3.Text = ""
		Me._Command3_3.UseVisualStyleBackColor = False
		'
		'_Text1_0
		'
		Me._Text1_0.AcceptsReturn = True
		Me._Text1_0.BackColor = System.Drawing.SystemColors.Window
		Me._Text1_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text1_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Text1_0.Location = New System.Drawing.Point(221, 37)
		Me._Text1_0.Name = "_Text1_0"
		Me._Text1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text1_0.MaxLength = 2
		Me._Text1_0.Size = New System.Drawing.Size(43, 21)
		Me._Text1_0.TabIndex = 15
		Me._Text1_0.Text = ""
		'
		'_Text1_1
		'
		Me._Text1_1.AcceptsReturn = True
		Me._Text1_1.BackColor = System.Drawing.SystemColors.Window
		Me._Text1_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Text1_1.Location = New System.Drawing.Point(221, 68)
		Me._Text1_1.Name = "_Text1_1"
		Me._Text1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text1_1.MaxLength = 2
		Me._Text1_1.Size = New System.Drawing.Size(43, 21)
		Me._Text1_1.TabIndex = 16
		Me._Text1_1.Text = ""
		'
		'_Text1_2
		'
		Me._Text1_2.AcceptsReturn = True
		Me._Text1_2.BackColor = System.Drawing.SystemColors.Window
		Me._Text1_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Text1_2.Location = New System.Drawing.Point(221, 99)
		Me._Text1_2.Name = "_Text1_2"
		Me._Text1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text1_2.MaxLength = 2
		Me._Text1_2.Size = New System.Drawing.Size(43, 21)
		Me._Text1_2.TabIndex = 17
		Me._Text1_2.Text = ""
		'
		'_Text1_3
		'
		Me._Text1_3.AcceptsReturn = True
		Me._Text1_3.BackColor = System.Drawing.SystemColors.Window
		Me._Text1_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text1_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Text1_3.Location = New System.Drawing.Point(221, 128)
		Me._Text1_3.Name = "_Text1_3"
		Me._Text1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text1_3.MaxLength = 2
		Me._Text1_3.Size = New System.Drawing.Size(43, 21)
		Me._Text1_3.TabIndex = 18
		Me._Text1_3.Text = ""
		'
		'_Text2_0
		'
		Me._Text2_0.AcceptsReturn = True
		Me._Text2_0.BackColor = System.Drawing.SystemColors.Window
		Me._Text2_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text2_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Text2_0.Location = New System.Drawing.Point(271, 37)
		Me._Text2_0.Name = "_Text2_0"
		Me._Text2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text2_0.MaxLength = 2
		Me._Text2_0.Size = New System.Drawing.Size(43, 21)
		Me._Text2_0.TabIndex = 19
		Me._Text2_0.Text = ""
		'
		'_Text2_1
		'
		Me._Text2_1.AcceptsReturn = True
		Me._Text2_1.BackColor = System.Drawing.SystemColors.Window
		Me._Text2_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text2_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Text2_1.Location = New System.Drawing.Point(271, 67)
		Me._Text2_1.Name = "_Text2_1"
		Me._Text2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text2_1.MaxLength = 2
		Me._Text2_1.Size = New System.Drawing.Size(43, 21)
		Me._Text2_1.TabIndex = 20
		Me._Text2_1.Text = ""
		'
		'_Text2_2
		'
		Me._Text2_2.AcceptsReturn = True
		Me._Text2_2.BackColor = System.Drawing.SystemColors.Window
		Me._Text2_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Text2_2.Location = New System.Drawing.Point(271, 99)
		Me._Text2_2.Name = "_Text2_2"
		Me._Text2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text2_2.MaxLength = 2
		Me._Text2_2.Size = New System.Drawing.Size(43, 21)
		Me._Text2_2.TabIndex = 21
		Me._Text2_2.Text = ""
		'
		'_Text2_3
		'
		Me._Text2_3.AcceptsReturn = True
		Me._Text2_3.BackColor = System.Drawing.SystemColors.Window
		Me._Text2_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._Text2_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Text2_3.Location = New System.Drawing.Point(271, 128)
		Me._Text2_3.Name = "_Text2_3"
		Me._Text2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Text2_3.MaxLength = 2
		Me._Text2_3.Size = New System.Drawing.Size(43, 21)
		Me._Text2_3.TabIndex = 22
		Me._Text2_3.Text = ""
		'
		'bt모두끄기
		'
		Me.bt모두끄기.BackColor = System.Drawing.SystemColors.Control
		Me.bt모두끄기.Cursor = System.Windows.Forms.Cursors.Default
		Me.bt모두끄기.ForeColor = System.Drawing.SystemColors.ControlText
		Me.bt모두끄기.Location = New System.Drawing.Point(203, 197)
		Me.bt모두끄기.Name = "bt모두끄기"
		Me.bt모두끄기.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.bt모두끄기.Size = New System.Drawing.Size(108, 23)
		Me.bt모두끄기.TabIndex = 35
		Me.bt모두끄기.Text = ""
		Me.bt모두끄기.UseVisualStyleBackColor = False
		'
		'tm1sec
		'
		Me.tm1sec.Interval = 2000
		'
		'bt부저클릭
		'
		Me.bt부저클릭.BackColor = System.Drawing.SystemColors.Control
		Me.bt부저클릭.Cursor = System.Windows.Forms.Cursors.Default
		Me.bt부저클릭.ForeColor = System.Drawing.SystemColors.ControlText
		Me.bt부저클릭.Location = New System.Drawing.Point(17, 178)
		Me.bt부저클릭.Name = "bt부저클릭"
		Me.bt부저클릭.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.bt부저클릭.Size = New System.Drawing.Size(63, 24)
		Me.bt부저클릭.TabIndex = 36
		Me.bt부저클릭.Text = ""
		Me.bt부저클릭.UseVisualStyleBackColor = False
		'
		'tm부저
		'
		Me.tm부저.Interval = 10
		'
		'ck부저지연작동
		'
		Me.ck부저지연작동.AutoSize = True
		Me.ck부저지연작동.Location = New System.Drawing.Point(17, 204)
		Me.ck부저지연작동.Name = "ck부저지연작동"
		Me.ck부저지연작동.Size = New System.Drawing.Size(72, 16)
		Me.ck부저지연작동.TabIndex = 37
		Me.ck부저지연작동.Text = ""
		Me.ck부저지연작동.UseVisualStyleBackColor = True
		'
		'tm부저지연작동
		'
		Me.tm부저지연작동.Interval = 5000
		'
		'ck자동Blink적
		'
		Me.ck자동Blink적.AutoSize = True
		Me.ck자동Blink적.Location = New System.Drawing.Point(106, 184)
		Me.ck자동Blink적.Name = "ck자동Blink적"
		Me.ck자동Blink적.Size = New System.Drawing.Size(87, 16)
		Me.ck자동Blink적.TabIndex = 38
		Me.ck자동Blink적.Text = ""
		Me.ck자동Blink적.UseVisualStyleBackColor = True
		'
		'tm자동Blink적
		'
		Me.tm자동Blink적.Interval = 5000
		'
		'tm자동Blink황
		'
		Me.tm자동Blink황.Interval = 5000
		'
		'ck자동Blink황
		'
		Me.ck자동Blink황.AutoSize = True
		Me.ck자동Blink황.Location = New System.Drawing.Point(106, 206)
		Me.ck자동Blink황.Name = "ck자동Blink황"
		Me.ck자동Blink황.Size = New System.Drawing.Size(87, 16)
		Me.ck자동Blink황.TabIndex = 39
		Me.ck자동Blink황.Text = ""
		Me.ck자동Blink황.UseVisualStyleBackColor = True
		'
		'MegaLock_LED_test
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(329, 232)
		Me.Controls.Add(Me.ck자동Blink황)
		Me.Controls.Add(Me.ck자동Blink적)
		Me.Controls.Add(Me.ck부저지연작동)
		Me.Controls.Add(Me.bt부저클릭)
		Me.Controls.Add(Me.bt모두끄기)
		Me.Controls.Add(Me._Text2_3)
		Me.Controls.Add(Me._Text2_2)
		Me.Controls.Add(Me._Text2_1)
		Me.Controls.Add(Me._Text2_0)
		Me.Controls.Add(Me._Text1_3)
		Me.Controls.Add(Me._Text1_2)
		Me.Controls.Add(Me._Text1_1)
		Me.Controls.Add(Me._Text1_0)
		Me.Controls.Add(Me._Command3_3)
		Me.Controls.Add(Me._Command3_2)
		Me.Controls.Add(Me._Command3_1)
		Me.Controls.Add(Me._Command3_0)
		Me.Controls.Add(Me._Command2_3)
		Me.Controls.Add(Me._Command2_2)
		Me.Controls.Add(Me._Command2_1)
		Me.Controls.Add(Me._Command2_0)
		Me.Controls.Add(Me._Command1_3)
		Me.Controls.Add(Me._Command1_2)
		Me.Controls.Add(Me._Command1_1)
		Me.Controls.Add(Me._Command1_0)
		Me.Controls.Add(Me._Label4_3)
		Me.Controls.Add(Me._Label4_2)
		Me.Controls.Add(Me._Label4_1)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me._Label4_0)
		Me.Controls.Add(Me.Label3)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "MegaLock_LED_test"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = ""
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
    Public WithEvents _Command1_0 As System.Windows.Forms.Button
    Public WithEvents _Command1_1 As System.Windows.Forms.Button
    Public WithEvents _Command1_2 As System.Windows.Forms.Button
    Public WithEvents _Command1_3 As System.Windows.Forms.Button
    Public WithEvents _Command2_0 As System.Windows.Forms.Button
    Public WithEvents _Command2_1 As System.Windows.Forms.Button
    Public WithEvents _Command2_2 As System.Windows.Forms.Button
    Public WithEvents _Command2_3 As System.Windows.Forms.Button
    Public WithEvents _Command3_0 As System.Windows.Forms.Button
    Public WithEvents _Command3_1 As System.Windows.Forms.Button
    Public WithEvents _Command3_2 As System.Windows.Forms.Button
    Public WithEvents _Command3_3 As System.Windows.Forms.Button
    Public WithEvents _Text1_0 As System.Windows.Forms.TextBox
    Public WithEvents _Text1_1 As System.Windows.Forms.TextBox
    Public WithEvents _Text1_2 As System.Windows.Forms.TextBox
    Public WithEvents _Text1_3 As System.Windows.Forms.TextBox
    Public WithEvents _Text2_0 As System.Windows.Forms.TextBox
    Public WithEvents _Text2_1 As System.Windows.Forms.TextBox
    Public WithEvents _Text2_2 As System.Windows.Forms.TextBox
    Public WithEvents _Text2_3 As System.Windows.Forms.TextBox
    Public WithEvents bt모두끄기 As System.Windows.Forms.Button
    Friend WithEvents tm1sec As System.Windows.Forms.Timer
    Public WithEvents bt부저클릭 As System.Windows.Forms.Button
    Friend WithEvents tm부저 As System.Windows.Forms.Timer
    Friend WithEvents ck부저지연작동 As System.Windows.Forms.CheckBox
    Friend WithEvents tm부저지연작동 As System.Windows.Forms.Timer
    Friend WithEvents ck자동Blink적 As System.Windows.Forms.CheckBox
    Friend WithEvents tm자동Blink적 As System.Windows.Forms.Timer
    Friend WithEvents tm자동Blink황 As System.Windows.Forms.Timer
    Friend WithEvents ck자동Blink황 As System.Windows.Forms.CheckBox
End Class
