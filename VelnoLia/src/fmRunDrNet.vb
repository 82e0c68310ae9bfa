''' <summary>
''' Offered at start of the sales screen while SetInfo.RunDrNet is set: starts the main program at
''' SetInfo.DrNetPath, and "다시 묻지 않음" clears RunDrNet.
''' </summary>
Public Class fmRunDrNet
    Inherits System.Windows.Forms.Form

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents ck다시묻지않음 As System.Windows.Forms.CheckBox
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내 = New System.Windows.Forms.Label
        Me.ck다시묻지않음 = New System.Windows.Forms.CheckBox
        Me.bt실행 = New System.Windows.Forms.Button
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Location = New System.Drawing.Point(12, 16)
        Me.lb안내.Size = New System.Drawing.Size(300, 20)
        Me.lb안내.Text = "본 프로그램을 함께 실행하시겠습니까?"
        Me.Controls.Add(Me.lb안내)
        Me.ck다시묻지않음.Name = "ck다시묻지않음"
        Me.ck다시묻지않음.Location = New System.Drawing.Point(12, 44)
        Me.ck다시묻지않음.Size = New System.Drawing.Size(160, 20)
        Me.ck다시묻지않음.Text = "다시 묻지 않음"
        Me.Controls.Add(Me.ck다시묻지않음)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Location = New System.Drawing.Point(150, 72)
        Me.bt실행.Size = New System.Drawing.Size(80, 26)
        Me.bt실행.Text = "실행(&Y)"
        Me.Controls.Add(Me.bt실행)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(236, 72)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New System.Drawing.Size(328, 108)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "fmRunDrNet"
        Me.Text = "실행"
        Me.ResumeLayout(False)
    End Sub

    Private Sub bt실행_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt실행.Click
        Dim 경로 As String = SetInfo.DrNetPath
        ' An empty path or a missing file shows a message instead of starting anything, and either
        ' way the dialog then closes through 닫기.
        If 경로 = "" OrElse Not IO.File.Exists(경로) Then
            MsgBox("실행 파일을 찾을 수 없습니다." & vbCrLf & 경로, MsgBoxStyle.Exclamation, Me.Text)
        Else
            System.Diagnostics.Process.Start(경로)
        End If
        닫기()
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        닫기()
    End Sub

    Private Sub 닫기()
        ' Both buttons, including a failed start, end here, so a ticked box clears RunDrNet
        ' whether or not the program ran.
        If ck다시묻지않음.Checked Then SetInfo.RunDrNet = False
        Me.Close()
    End Sub
End Class
