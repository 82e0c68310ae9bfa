' Stand-in for the certificate (공인인증서) upload window: the upload service is not reachable here,
' so a chosen certificate is never sent and the window says so.
''' <summary>
''' Opened from the menu (Tag = menu name), GitaForm and XVAT; the user picks a certificate folder and the
''' upload is refused as not connected.
''' </summary>
Public Class DemoRSA_UpLoad
    Inherits System.Windows.Forms.Form

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents tb경로 As System.Windows.Forms.TextBox
    Friend WithEvents bt찾기 As System.Windows.Forms.Button
    Friend WithEvents bt업로드 As System.Windows.Forms.Button
    Friend WithEvents bt닫기 As System.Windows.Forms.Button
    Friend WithEvents lb결과 As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내 = New System.Windows.Forms.Label
        Me.tb경로 = New System.Windows.Forms.TextBox
        Me.bt찾기 = New System.Windows.Forms.Button
        Me.bt업로드 = New System.Windows.Forms.Button
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.lb결과 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Location = New System.Drawing.Point(12, 16)
        Me.lb안내.Size = New System.Drawing.Size(80, 20)
        Me.lb안내.Text = "인증서 폴더"
        Me.Controls.Add(Me.lb안내)
        Me.tb경로.Name = "tb경로"
        Me.tb경로.Location = New System.Drawing.Point(96, 12)
        Me.tb경로.Size = New System.Drawing.Size(280, 21)
        Me.Controls.Add(Me.tb경로)
        Me.bt찾기.Name = "bt찾기"
        Me.bt찾기.Location = New System.Drawing.Point(382, 10)
        Me.bt찾기.Size = New System.Drawing.Size(60, 24)
        Me.bt찾기.Text = "찾기"
        Me.Controls.Add(Me.bt찾기)
        Me.bt업로드.Name = "bt업로드"
        Me.bt업로드.Location = New System.Drawing.Point(280, 44)
        Me.bt업로드.Size = New System.Drawing.Size(80, 26)
        Me.bt업로드.Text = "업로드(&U)"
        Me.Controls.Add(Me.bt업로드)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(366, 44)
        Me.bt닫기.Size = New System.Drawing.Size(76, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.lb결과.Name = "lb결과"
        Me.lb결과.Location = New System.Drawing.Point(12, 80)
        Me.lb결과.Size = New System.Drawing.Size(430, 20)
        Me.lb결과.Text = ""
        Me.Controls.Add(Me.lb결과)
        Me.CancelButton = Me.bt닫기
        Me.ClientSize = New System.Drawing.Size(454, 108)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "DemoRSA_UpLoad"
        Me.Text = "공인인증서 업로드"
        Me.ResumeLayout(False)
    End Sub

    Private Sub bt찾기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt찾기.Click
        Using f As New FolderBrowserDialog
            ' Only an OK result replaces the path, so cancelling the dialog keeps whatever was
            ' typed or chosen before.
            If f.ShowDialog = DialogResult.OK Then tb경로.Text = f.SelectedPath
        End Using
    End Sub

    Private Sub bt업로드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt업로드.Click
        ' A blank path, or one naming no existing folder, stops here with a prompt. The text is
        ' trimmed for both checks, so surrounding spaces make no difference.
        If tb경로.Text.Trim = "" OrElse Not IO.Directory.Exists(tb경로.Text.Trim) Then
            lb결과.Text = "인증서 폴더를 선택하십시오."
            Exit Sub
        End If
        ' Not connected: nothing is uploaded.
        lb결과.Text = "인증서 서버에 연결할 수 없습니다. 업로드되지 않았습니다."
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        ' bt닫기 is also the form's CancelButton, so pressing Esc reaches this same Close.
        Me.Close()
    End Sub
End Class
