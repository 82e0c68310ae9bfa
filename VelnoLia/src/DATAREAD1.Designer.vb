Partial Class DATAREAD1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents tb1 As System.Windows.Forms.TextBox
    Friend WithEvents lb메시지 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.tb1 = New System.Windows.Forms.TextBox
        Me.lb메시지 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt더미 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(116, 80)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 14
        Me.bt취소.Text = "취소"
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(28, 80)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 13
        Me.bt확인.Text = "확인"
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(28, 48)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(176, 21)
        Me.tb1.TabIndex = 1
        Me.tb1.Text = ""
        '
        'lb메시지
        '
        Me.lb메시지.ForeColor = System.Drawing.Color.Blue
        Me.lb메시지.Location = New System.Drawing.Point(8, 8)
        Me.lb메시지.Name = "lb메시지"
        Me.lb메시지.Size = New System.Drawing.Size(216, 32)
        Me.lb메시지.TabIndex = 16
        Me.lb메시지.Text = ""
        Me.lb메시지.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'bt더미
        '
        Me.bt더미.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.bt더미.Location = New System.Drawing.Point(176, 32)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(48, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        '
        'DATAREAD1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(232, 133)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.tb1)
        Me.Controls.Add(Me.lb메시지)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DATAREAD1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "데이터 읽기"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
