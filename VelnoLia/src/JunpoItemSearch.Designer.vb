Partial Public Class JunpoItemSearch

#Region " Windows Form Designer generated code "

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents bt반복 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb1 As System.Windows.Forms.TextBox
    Friend WithEvents lb메시지 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.bt반복 = New System.Windows.Forms.Button()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.tb1 = New System.Windows.Forms.TextBox()
        Me.lb메시지 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt더미 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'bt반복
        '
        Me.bt반복.Location = New System.Drawing.Point(116, 80)
        Me.bt반복.Name = "bt반복"
        Me.bt반복.Size = New System.Drawing.Size(88, 40)
        Me.bt반복.TabIndex = 14
        Me.bt반복.Text = "연속입력"
        '
        'bt검색
        '
        Me.bt검색.Location = New System.Drawing.Point(28, 80)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(88, 40)
        Me.bt검색.TabIndex = 13
        Me.bt검색.Text = "입력"
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(28, 48)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(176, 21)
        Me.tb1.TabIndex = 1
        '
        'lb메시지
        '
        Me.lb메시지.AutoSize = True
        Me.lb메시지.ForeColor = System.Drawing.Color.Blue
        Me.lb메시지.Location = New System.Drawing.Point(26, 32)
        Me.lb메시지.Name = "lb메시지"
        Me.lb메시지.Size = New System.Drawing.Size(145, 12)
        Me.lb메시지.TabIndex = 16
        Me.lb메시지.Text = "내부 명칭을 입력하세요."
        Me.lb메시지.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'bt더미
        '
        Me.bt더미.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt더미.Location = New System.Drawing.Point(177, 19)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(48, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        '
        'JunpoItemSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(232, 133)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt반복)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.tb1)
        Me.Controls.Add(Me.lb메시지)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JunpoItemSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "쥰포 조회"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
