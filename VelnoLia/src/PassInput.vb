' Stand-in for the service-mode password window: the service password is the maker's and is not
' here, so no entry is accepted and cReturn stays False.
''' <summary>
''' util.F서비스모드 shows it modally and reads cReturn after it closes.
''' </summary>
Public Class PassInput
    Inherits System.Windows.Forms.Form

    Public cReturn As Boolean = False

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents tb암호 As System.Windows.Forms.TextBox
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내 = New System.Windows.Forms.Label
        Me.tb암호 = New System.Windows.Forms.TextBox
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Location = New System.Drawing.Point(12, 16)
        Me.lb안내.Size = New System.Drawing.Size(80, 20)
        Me.lb안내.Text = "서비스 암호"
        Me.Controls.Add(Me.lb안내)
        Me.tb암호.Name = "tb암호"
        Me.tb암호.Location = New System.Drawing.Point(96, 12)
        Me.tb암호.Size = New System.Drawing.Size(160, 21)
        Me.Controls.Add(Me.tb암호)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Location = New System.Drawing.Point(96, 44)
        Me.bt확인.Size = New System.Drawing.Size(76, 26)
        Me.bt확인.Text = "확인(&O)"
        Me.Controls.Add(Me.bt확인)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Location = New System.Drawing.Point(180, 44)
        Me.bt취소.Size = New System.Drawing.Size(76, 26)
        Me.bt취소.Text = "취소(&X)"
        Me.Controls.Add(Me.bt취소)
        Me.tb암호.PasswordChar = "*"c
        Me.AcceptButton = Me.bt확인
        Me.CancelButton = Me.bt취소
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(270, 82)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "PassInput"
        Me.Text = "서비스모드"
        Me.ResumeLayout(False)
    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        ' No service password can be checked here, so every entry is refused.
        cReturn = False
        MsgBox("암호가 일치하지 않습니다.", MsgBoxStyle.Exclamation, Me.Text)
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        cReturn = False
        Me.Close()
    End Sub
End Class
