<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TeltaDexACC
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

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents tb계좌번호 As System.Windows.Forms.TextBox
    Friend WithEvents lb메시지 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tb계좌조회아이디 As System.Windows.Forms.TextBox
    Friend WithEvents lb메시지2 As System.Windows.Forms.Label
    Friend WithEvents tb계좌조회암호 As System.Windows.Forms.TextBox
    Friend WithEvents lb계좌암호 As System.Windows.Forms.Label
    Friend WithEvents tb계좌비밀번호 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb계좌거래처내부코드 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt더미 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.tb계좌번호 = New System.Windows.Forms.TextBox
        Me.lb메시지 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt더미 = New System.Windows.Forms.Button
        Me.tb계좌조회아이디 = New System.Windows.Forms.TextBox
        Me.lb메시지2 = New System.Windows.Forms.Label
        Me.tb계좌조회암호 = New System.Windows.Forms.TextBox
        Me.lb계좌암호 = New System.Windows.Forms.Label
        Me.tb계좌비밀번호 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb계좌거래처내부코드 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Location = New System.Drawing.Point(162, 184)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 14
        Me.bt취소.Text = "취소"
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt확인.Location = New System.Drawing.Point(74, 184)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 13
        Me.bt확인.Text = "확인(F2)"
        '
        'tb계좌번호
        '
        Me.tb계좌번호.Location = New System.Drawing.Point(151, 23)
        Me.tb계좌번호.Name = "tb계좌번호"
        Me.tb계좌번호.Size = New System.Drawing.Size(161, 21)
        Me.tb계좌번호.TabIndex = 1
        '
        'lb메시지
        '
        Me.lb메시지.AutoSize = True
        Me.lb메시지.ForeColor = System.Drawing.Color.Blue
        Me.lb메시지.Location = New System.Drawing.Point(25, 28)
        Me.lb메시지.Name = "lb메시지"
        Me.lb메시지.Size = New System.Drawing.Size(53, 12)
        Me.lb메시지.TabIndex = 16
        Me.lb메시지.Text = "계좌번호"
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
        Me.bt더미.Location = New System.Drawing.Point(253, 201)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(48, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        '
        'tb계좌조회아이디
        '
        Me.tb계좌조회아이디.Location = New System.Drawing.Point(151, 81)
        Me.tb계좌조회아이디.Name = "tb계좌조회아이디"
        Me.tb계좌조회아이디.Size = New System.Drawing.Size(161, 21)
        Me.tb계좌조회아이디.TabIndex = 17
        '
        'lb메시지2
        '
        Me.lb메시지2.AutoSize = True
        Me.lb메시지2.ForeColor = System.Drawing.Color.Blue
        Me.lb메시지2.Location = New System.Drawing.Point(25, 85)
        Me.lb메시지2.Name = "lb메시지2"
        Me.lb메시지2.Size = New System.Drawing.Size(93, 12)
        Me.lb메시지2.TabIndex = 18
        Me.lb메시지2.Text = "계좌조회아이디"
        Me.lb메시지2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb계좌조회암호
        '
        Me.tb계좌조회암호.Location = New System.Drawing.Point(151, 110)
        Me.tb계좌조회암호.Name = "tb계좌조회암호"
        Me.tb계좌조회암호.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb계좌조회암호.Size = New System.Drawing.Size(161, 21)
        Me.tb계좌조회암호.TabIndex = 19
        '
        'lb계좌암호
        '
        Me.lb계좌암호.AutoSize = True
        Me.lb계좌암호.ForeColor = System.Drawing.Color.Blue
        Me.lb계좌암호.Location = New System.Drawing.Point(25, 115)
        Me.lb계좌암호.Name = "lb계좌암호"
        Me.lb계좌암호.Size = New System.Drawing.Size(81, 12)
        Me.lb계좌암호.TabIndex = 20
        Me.lb계좌암호.Text = "계좌조회암호"
        Me.lb계좌암호.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb계좌비밀번호
        '
        Me.tb계좌비밀번호.Location = New System.Drawing.Point(151, 52)
        Me.tb계좌비밀번호.Name = "tb계좌비밀번호"
        Me.tb계좌비밀번호.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb계좌비밀번호.Size = New System.Drawing.Size(161, 21)
        Me.tb계좌비밀번호.TabIndex = 21
        Me.tb계좌비밀번호.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(25, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 12)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "계좌비밀번호"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'tb계좌거래처내부코드
        '
        Me.tb계좌거래처내부코드.Location = New System.Drawing.Point(151, 140)
        Me.tb계좌거래처내부코드.Name = "tb계좌거래처내부코드"
        Me.tb계좌거래처내부코드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb계좌거래처내부코드.Size = New System.Drawing.Size(161, 21)
        Me.tb계좌거래처내부코드.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(25, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "ERP거래처내부코드"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TeltaDexACC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(338, 236)
        Me.Controls.Add(Me.tb계좌거래처내부코드)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb계좌비밀번호)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb계좌조회암호)
        Me.Controls.Add(Me.lb계좌암호)
        Me.Controls.Add(Me.tb계좌조회아이디)
        Me.Controls.Add(Me.lb메시지2)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.tb계좌번호)
        Me.Controls.Add(Me.lb메시지)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TeltaDexACC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BarobillERP연결(회계)"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
