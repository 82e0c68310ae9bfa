Imports System.ComponentModel
Partial Class KT_frmCID
	Inherits System.Windows.Forms.Form

	'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

	'주의: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
	'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
	'코드 편집기를 사용하여 수정하지 마십시오.
	Friend WithEvents txtCallTime As System.Windows.Forms.TextBox
	Friend WithEvents txtCallerPhone As System.Windows.Forms.TextBox
	Friend WithEvents txtCalleePhone As System.Windows.Forms.TextBox
	Friend WithEvents txtAlarmType As System.Windows.Forms.TextBox
	Friend WithEvents txtCallAction As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtCallTime = New System.Windows.Forms.TextBox
        Me.txtCallerPhone = New System.Windows.Forms.TextBox
        Me.txtCalleePhone = New System.Windows.Forms.TextBox
        Me.txtAlarmType = New System.Windows.Forms.TextBox
        Me.txtCallAction = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtCallTime
        '
        Me.txtCallTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCallTime.Location = New System.Drawing.Point(8, 8)
        Me.txtCallTime.Name = "txtCallTime"
        Me.txtCallTime.ReadOnly = True
        Me.txtCallTime.Size = New System.Drawing.Size(112, 21)
        Me.txtCallTime.TabIndex = 0
        Me.txtCallTime.TabStop = False
        Me.txtCallTime.Text = ""
        '
        'txtCallerPhone
        '
        Me.txtCallerPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCallerPhone.Location = New System.Drawing.Point(8, 32)
        Me.txtCallerPhone.Name = "txtCallerPhone"
        Me.txtCallerPhone.ReadOnly = True
        Me.txtCallerPhone.Size = New System.Drawing.Size(112, 21)
        Me.txtCallerPhone.TabIndex = 1
        Me.txtCallerPhone.TabStop = False
        Me.txtCallerPhone.Text = ""
        '
        'txtCalleePhone
        '
        Me.txtCalleePhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalleePhone.Location = New System.Drawing.Point(8, 56)
        Me.txtCalleePhone.Name = "txtCalleePhone"
        Me.txtCalleePhone.ReadOnly = True
        Me.txtCalleePhone.Size = New System.Drawing.Size(112, 21)
        Me.txtCalleePhone.TabIndex = 2
        Me.txtCalleePhone.TabStop = False
        Me.txtCalleePhone.Text = ""
        '
        'txtAlarmType
        '
        Me.txtAlarmType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlarmType.Location = New System.Drawing.Point(8, 80)
        Me.txtAlarmType.Name = "txtAlarmType"
        Me.txtAlarmType.ReadOnly = True
        Me.txtAlarmType.Size = New System.Drawing.Size(112, 21)
        Me.txtAlarmType.TabIndex = 3
        Me.txtAlarmType.TabStop = False
        Me.txtAlarmType.Text = ""
        '
        'txtCallAction
        '
        Me.txtCallAction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCallAction.Location = New System.Drawing.Point(8, 104)
        Me.txtCallAction.Name = "txtCallAction"
        Me.txtCallAction.ReadOnly = True
        Me.txtCallAction.Size = New System.Drawing.Size(112, 21)
        Me.txtCallAction.TabIndex = 4
        Me.txtCallAction.TabStop = False
        Me.txtCallAction.Text = ""
        '
        'KT_frmCID
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(128, 133)
        Me.Controls.Add(Me.txtCallAction)
        Me.Controls.Add(Me.txtAlarmType)
        Me.Controls.Add(Me.txtCalleePhone)
        Me.Controls.Add(Me.txtCallerPhone)
        Me.Controls.Add(Me.txtCallTime)
        Me.Name = "KT_frmCID"
        Me.Text = "[ calling ID ]"
        Me.TopMost = True
        Me.ResumeLayout(False)

	End Sub

End Class
