''' <summary>
''' Asks for a password: lb안내글 says what it is for, lb히스토리 can show a note under it (callers
''' mostly hide it), and 확인 or Enter closes the dialog with OK, leaving what was typed in
''' c패스워드. The callers compare it themselves.
''' </summary>
Public Class PassInputBox
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The password typed, set when the dialog closes with OK; "" otherwise.
    ''' </summary>
    Public c패스워드 As String = ""
    ''' <summary>
    ''' When set, 취소 asks once more before the dialog closes with Cancel.
    ''' </summary>
    Public is취소시확인 As Boolean = False

    Friend WithEvents lb안내글 As System.Windows.Forms.Label
    Friend WithEvents lb히스토리 As System.Windows.Forms.Label
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        c패스워드 = tb패스워드.Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        If is취소시확인 AndAlso MsgBox("비밀번호 입력을 취소하시겠습니까?", MsgBoxStyle.YesNo, "확인") <> MsgBoxResult.Yes Then
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If
        c패스워드 = ""
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내글 = New System.Windows.Forms.Label
        Me.lb히스토리 = New System.Windows.Forms.Label
        Me.tb패스워드 = New System.Windows.Forms.TextBox
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb안내글.Location = New System.Drawing.Point(12, 12)
        Me.lb안내글.Name = "lb안내글"
        Me.lb안내글.Size = New System.Drawing.Size(300, 20)
        Me.lb안내글.Text = "비밀번호를 입력하세요."
        Me.tb패스워드.Location = New System.Drawing.Point(12, 38)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = "*"c
        Me.tb패스워드.Size = New System.Drawing.Size(300, 21)
        Me.tb패스워드.TabIndex = 0
        Me.lb히스토리.Location = New System.Drawing.Point(12, 64)
        Me.lb히스토리.Name = "lb히스토리"
        Me.lb히스토리.Size = New System.Drawing.Size(300, 20)
        Me.bt확인.Location = New System.Drawing.Point(156, 90)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(75, 25)
        Me.bt확인.TabIndex = 1
        Me.bt확인.Text = "확인"
        Me.bt취소.Location = New System.Drawing.Point(237, 90)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(75, 25)
        Me.bt취소.TabIndex = 2
        Me.bt취소.Text = "취소"
        Me.AcceptButton = Me.bt확인
        Me.CancelButton = Me.bt취소
        Me.ClientSize = New System.Drawing.Size(324, 127)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lb안내글, Me.tb패스워드, Me.lb히스토리, Me.bt확인, Me.bt취소})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PassInputBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "비밀번호 확인"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
