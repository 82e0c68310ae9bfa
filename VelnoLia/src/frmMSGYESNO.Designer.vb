Partial Class frmMSGYESNO
    Inherits System.Windows.Forms.Form

    'Form이 컴포넌트 목록을 정리하도록 Dispose를 재정의합니다.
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

    Friend WithEvents bt아니오 As System.Windows.Forms.Button
    Friend WithEvents bt예 As System.Windows.Forms.Button
    Friend WithEvents lb메시지 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bt아니오 = New System.Windows.Forms.Button
        Me.bt예 = New System.Windows.Forms.Button
        Me.lb메시지 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt더미 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'bt아니오
        '
        Me.bt아니오.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt아니오.Location = New System.Drawing.Point(161, 91)
        Me.bt아니오.Name = "bt아니오"
        Me.bt아니오.Size = New System.Drawing.Size(88, 40)
        Me.bt아니오.TabIndex = 14
        Me.bt아니오.Text = "아니오(&E)"
        '
        'bt예
        '
        Me.bt예.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt예.Location = New System.Drawing.Point(39, 91)
        Me.bt예.Name = "bt예"
        Me.bt예.Size = New System.Drawing.Size(88, 40)
        Me.bt예.TabIndex = 13
        Me.bt예.Text = "예(&Y)"
        '
        'lb메시지
        '
        Me.lb메시지.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb메시지.ForeColor = System.Drawing.Color.Black
        Me.lb메시지.Location = New System.Drawing.Point(-1, 1)
        Me.lb메시지.Name = "lb메시지"
        Me.lb메시지.Size = New System.Drawing.Size(293, 78)
        Me.lb메시지.TabIndex = 16
        Me.lb메시지.Text = "메시지"
        Me.lb메시지.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(244, 1)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(48, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        '
        'frmMSGYESNO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(293, 143)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt아니오)
        Me.Controls.Add(Me.bt예)
        Me.Controls.Add(Me.lb메시지)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMSGYESNO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "팝업메시지"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
