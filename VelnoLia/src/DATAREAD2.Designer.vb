<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DATAREAD2
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents tb1 As System.Windows.Forms.TextBox
    Friend WithEvents lb메시지 As System.Windows.Forms.Label

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tb2 As System.Windows.Forms.TextBox
    Friend WithEvents lb메시지2 As System.Windows.Forms.Label
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.tb1 = New System.Windows.Forms.TextBox
        Me.lb메시지 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt더미 = New System.Windows.Forms.Button
        Me.tb2 = New System.Windows.Forms.TextBox
        Me.lb메시지2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(154, 81)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 14
        Me.bt취소.Text = "취소"
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(66, 81)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 13
        Me.bt확인.Text = "확인"
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(91, 23)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(210, 21)
        Me.tb1.TabIndex = 1
        '
        'lb메시지
        '
        Me.lb메시지.AutoSize = True
        Me.lb메시지.ForeColor = System.Drawing.Color.Blue
        Me.lb메시지.Location = New System.Drawing.Point(25, 26)
        Me.lb메시지.Name = "lb메시지"
        Me.lb메시지.Size = New System.Drawing.Size(42, 12)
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
        Me.bt더미.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt더미.Location = New System.Drawing.Point(253, 98)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(48, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        '
        'tb2
        '
        Me.tb2.Location = New System.Drawing.Point(91, 54)
        Me.tb2.Name = "tb2"
        Me.tb2.Size = New System.Drawing.Size(210, 21)
        Me.tb2.TabIndex = 17
        '
        'lb메시지2
        '
        Me.lb메시지2.AutoSize = True
        Me.lb메시지2.ForeColor = System.Drawing.Color.Blue
        Me.lb메시지2.Location = New System.Drawing.Point(25, 57)
        Me.lb메시지2.Name = "lb메시지2"
        Me.lb메시지2.Size = New System.Drawing.Size(42, 12)
        Me.lb메시지2.TabIndex = 18
        Me.lb메시지2.Text = "메시지"
        Me.lb메시지2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DATAREAD2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(313, 133)
        Me.Controls.Add(Me.tb2)
        Me.Controls.Add(Me.lb메시지2)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.tb1)
        Me.Controls.Add(Me.lb메시지)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DATAREAD2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "데이터확인"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
