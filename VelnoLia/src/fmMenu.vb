''' <summary>
''' The sales screen's menu: settings (fmSetUp), closing (fmMagam) and information (fmInfo). is환경변경 turns
''' True when the settings window is left with OK, and fmDalteVelMain then restarts.
''' </summary>
Public Class fmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller reads this after the menu closes; nothing here resets it to False.
    ''' </summary>
    Public is환경변경 As Boolean = False

    Friend WithEvents bt환경설정 As System.Windows.Forms.Button
    Friend WithEvents bt마감 As System.Windows.Forms.Button
    Friend WithEvents bt정보 As System.Windows.Forms.Button
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.bt환경설정 = New System.Windows.Forms.Button
        Me.bt마감 = New System.Windows.Forms.Button
        Me.bt정보 = New System.Windows.Forms.Button
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.bt환경설정.Name = "bt환경설정"
        Me.bt환경설정.Location = New System.Drawing.Point(12, 12)
        Me.bt환경설정.Size = New System.Drawing.Size(200, 40)
        Me.bt환경설정.Text = "환경설정"
        Me.Controls.Add(Me.bt환경설정)
        Me.bt마감.Name = "bt마감"
        Me.bt마감.Location = New System.Drawing.Point(12, 58)
        Me.bt마감.Size = New System.Drawing.Size(200, 40)
        Me.bt마감.Text = "마감"
        Me.Controls.Add(Me.bt마감)
        Me.bt정보.Name = "bt정보"
        Me.bt정보.Location = New System.Drawing.Point(12, 104)
        Me.bt정보.Size = New System.Drawing.Size(200, 40)
        Me.bt정보.Text = "정보"
        Me.Controls.Add(Me.bt정보)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(12, 150)
        Me.bt닫기.Size = New System.Drawing.Size(200, 40)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New System.Drawing.Size(224, 202)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "fmMenu"
        Me.Text = "메뉴"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' The flag turns True only when fmSetUp returns OK, and the menu then closes itself at once,
    ''' so the caller sees it as soon as ShowDialog returns.
    ''' </summary>
    Private Sub bt환경설정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt환경설정.Click
        Dim f As New fmSetUp
        If f.ShowDialog() = DialogResult.OK Then is환경변경 = True
        f.Dispose()
        If is환경변경 Then Me.Close()
    End Sub

    ''' <summary>
    ''' The closing and info windows open modally, their results are ignored, and each is disposed
    ''' once it closes.
    ''' </summary>
    Private Sub bt마감_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt마감.Click
        Dim f As New fmMagam
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub bt정보_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt정보.Click
        Dim f As New fmInfo
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
