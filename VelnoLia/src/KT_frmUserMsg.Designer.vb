<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class KT_frmUserMsg
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_ClearUserMsg = New System.Windows.Forms.Button
        Me.txtUserMsg = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkTopMost = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'cmd_ClearUserMsg
        '
        Me.cmd_ClearUserMsg.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_ClearUserMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_ClearUserMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ClearUserMsg.Location = New System.Drawing.Point(0, 0)
        Me.cmd_ClearUserMsg.Name = "cmd_ClearUserMsg"
        Me.cmd_ClearUserMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ClearUserMsg.Size = New System.Drawing.Size(145, 18)
        Me.cmd_ClearUserMsg.TabIndex = 1
        Me.cmd_ClearUserMsg.Text = "ลบล้างข้อความใน poplog"
        '
        'txtUserMsg
        '
        Me.txtUserMsg.AcceptsReturn = True
        Me.txtUserMsg.AutoSize = False
        Me.txtUserMsg.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserMsg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserMsg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserMsg.Location = New System.Drawing.Point(0, 17)
        Me.txtUserMsg.MaxLength = 0
        Me.txtUserMsg.Multiline = True
        Me.txtUserMsg.Name = "txtUserMsg"
        Me.txtUserMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtUserMsg.Size = New System.Drawing.Size(990, 311)
        Me.txtUserMsg.TabIndex = 0
        Me.txtUserMsg.Text = ""
        Me.txtUserMsg.WordWrap = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(168, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(200, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "poplog LormeLia (รายงานความเคลื่อนไหว)"
        '
        'chkTopMost
        '
        Me.chkTopMost.Location = New System.Drawing.Point(368, 0)
        Me.chkTopMost.Name = "chkTopMost"
        Me.chkTopMost.Size = New System.Drawing.Size(152, 18)
        Me.chkTopMost.TabIndex = 3
        Me.chkTopMost.Text = "Allways on Top"
        '
        'KT_frmUserMsg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(994, 331)
        Me.Controls.Add(Me.chkTopMost)
        Me.Controls.Add(Me.cmd_ClearUserMsg)
        Me.Controls.Add(Me.txtUserMsg)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "KT_frmUserMsg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "LormeLia : Report Everything"
        Me.ResumeLayout(False)

	End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmd_ClearUserMsg As System.Windows.Forms.Button
    Public WithEvents txtUserMsg As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkTopMost As System.Windows.Forms.CheckBox
#End Region 
End Class
