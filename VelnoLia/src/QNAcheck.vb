''' <summary>
''' Main shows it when the question-and-answer service has nothing registered for this user: it says so and
''' opens the question form (QNAnew) on request.
''' </summary>
Public Class QNAcheck
    Inherits System.Windows.Forms.Form

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt문의하기 As System.Windows.Forms.Button
    ''' <summary>
    ''' Also set as the form's CancelButton, so pressing Escape clicks it and runs bt닫기_Click.
    ''' </summary>
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt문의하기 = New System.Windows.Forms.Button
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Location = New System.Drawing.Point(12, 16)
        Me.lb안내.Size = New System.Drawing.Size(300, 20)
        Me.lb안내.Text = "등록된 문의(Q&A)가 없습니다."
        Me.Controls.Add(Me.lb안내)
        Me.bt문의하기.Name = "bt문의하기"
        Me.bt문의하기.Location = New System.Drawing.Point(146, 48)
        Me.bt문의하기.Size = New System.Drawing.Size(80, 26)
        Me.bt문의하기.Text = "문의하기(&Q)"
        Me.Controls.Add(Me.bt문의하기)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(232, 48)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New System.Drawing.Size(324, 86)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "QNAcheck"
        Me.Text = "Q&A"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Closes this notice first, then opens a new QNAnew through util.F독립폼관리.
    ''' </summary>
    Private Sub bt문의하기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt문의하기.Click
        Me.Close()
        util.F독립폼관리(New QNAnew, "", False, False)
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
