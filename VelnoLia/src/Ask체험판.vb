' Stand-in for the trial (체험판) choice window of the licence check: no trial data set can be chosen
' here, so nResult stays "" and Initial ends the program as it does when the window is closed.
''' <summary>
''' Initial shows it modally with lb상호 set and reads nResult after it closes.
''' </summary>
Public Class Ask체험판
    Inherits System.Windows.Forms.Form

    Public nResult As String = ""

    Friend WithEvents lb상호 As System.Windows.Forms.Label
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb상호 = New System.Windows.Forms.Label
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb상호.Name = "lb상호"
        Me.lb상호.Location = New System.Drawing.Point(12, 12)
        Me.lb상호.Size = New System.Drawing.Size(360, 20)
        Me.lb상호.Text = ""
        Me.Controls.Add(Me.lb상호)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Location = New System.Drawing.Point(12, 40)
        Me.lb안내.Size = New System.Drawing.Size(360, 20)
        Me.lb안내.Text = "등록된 체험판 자료가 없습니다."
        Me.Controls.Add(Me.lb안내)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(292, 70)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(384, 106)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Ask체험판"
        Me.Text = "체험판"
        Me.ResumeLayout(False)
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        nResult = ""
        Me.Close()
    End Sub
End Class
