' Changes a worker's password after checking the id and current password against T_WORKER, then
' writes a work log entry on the same connection. The id and new password are uppercased before
' use. The field k counts failed matches across clicks, and the dialog closes with Cancel once too
' many have failed.
Option Strict Off
Option Explicit On

Public Class ChangePWD
    ''' <summary>
    ''' k counts failed id/password matches for the life of the form and is never reset. The first
    ''' failure makes it 1, and the fourth makes it 4, which passes the k &gt; 3 test and closes the
    ''' dialog.
    ''' </summary>
    Dim k As Integer
    Public Sub New()
        MyBase.New()
        k = 0
        InitializeComponent()
    End Sub

    Private Sub bt변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt변경.Click
        If util.drAT("SERIES", Me.tb아이디.Text, False) > 0 Or util.drAT("PASSWORD", Me.tb패스워드.Text, False) > 0 Then
            MsgBox("SQLINJECTION!!!", vbCritical)
            tb아이디.Focus()
            Exit Sub
        End If

        If Me.tb아이디.Text = "" Then util.SIGN("아이디를 입력하세요.", 2) : Me.tb아이디.Focus() : Exit Sub
        If Me.tb패스워드.Text = "" Then util.SIGN("패스워드를 다시 입력하세요.", 2) : Me.tb패스워드.Focus() : Exit Sub
        Me.tb새패스워드.Text = UTIL.STRT(Me.tb새패스워드.Text)
        ' Both new-password boxes must hold at least 4 characters, so "abc" in either one stops
        ' here before the match check below.
        If Me.tb새패스워드.Text.Length < 4 Or Me.tb새패스워드확인용.Text.Length < 4 Then util.SIGN("패스워드의 길이는 4자리 이상이어야 합니다.", 2) : Me.tb새패스워드.Focus() : Exit Sub
        If Me.tb새패스워드.Text <> Me.tb새패스워드확인용.Text Then util.SIGN("같은 패스워드를 다시 입력하세요.", 2) : Me.tb새패스워드.Focus() : Exit Sub

        Me.tb아이디.Text = tb아이디.Text.ToUpper()
        Me.tb새패스워드.Text = Me.tb새패스워드.Text.ToUpper()

        Dim conn As New OleDb.OleDbConnection(config.ConnStr)

        Dim cmd As OleDb.OleDbCommand = Nothing

        Try
        conn.Open()
        cmd = conn.CreateCommand
        ' OleDb binds ? markers by position, so the SERIES value must be added before the PASSWORD
        ' value. The UPDATE below likewise needs the new password first, then the id.
        cmd.CommandText = "SELECT COUNT(*) FROM T_WORKER WHERE SERIES=? AND PASSWORD=?"
        cmd.Parameters.AddWithValue("SERIES", Me.tb아이디.Text)
        cmd.Parameters.AddWithValue("PASSWORD", Me.tb패스워드.Text.ToUpper)
        If cmd.ExecuteScalar > 0 Then
            cmd.Parameters.Clear()
            cmd.CommandText = "UPDATE T_WORKER SET PASSWORD=? WHERE SERIES=?"
            cmd.Parameters.AddWithValue("PASSWORD", Me.tb새패스워드.Text)
            cmd.Parameters.AddWithValue("SERIES", Me.tb아이디.Text)
            cmd.ExecuteNonQuery()
            MainUt.F작업로그기록(conn, Me.tb아이디.Text & "님의 패스워드 변경", "CHANGE", False, "", 0, "0")
            conn.Close()
            util.SIGN("새로운 패스워드로 로그인 할 수 있습니다.", 2)
        Else
            conn.Close()
            k = k + 1
            If k > 3 Then
                util.SIGN("변경시도가 만료되었습니다.", 2)
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            Else
                util.SIGN("아이디 또는 패스워드가 다릅니다.", 2)
                Me.tb패스워드.Focus()
                Exit Sub
            End If
        End If
        Finally
            ' Runs on every path, including the Exit Sub after a failed match and the Close after
            ' too many failures.
            If cmd IsNot Nothing Then cmd.Dispose()
            conn.Dispose()
        End Try
    End Sub

    Private Sub ChangePWD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
