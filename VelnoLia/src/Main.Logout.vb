Partial Class Main
    ''' <summary>
    ''' The tray menu's logout, also run by FormClosing once the closing password has passed: the
    ''' logout goes into the work log as the idle logout (F로그아웃처리) writes it.
    ''' </summary>
    Private Sub nfy로그아웃_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        F작업로그기록("로그아웃", "로그아웃처리")
    End Sub

    ''' <summary>
    ''' Readies the internet buttons at load. This form has no internet button of its own (the
    ''' internet window opens from MainMdi), so nothing needs preparing here.
    ''' </summary>
    Private Sub F인터넷버튼준비()
    End Sub

    ''' <summary>
    ''' Body of oThread중복실행, started from the timer while a user is logged in. It clears
    ''' is중복실행체크스레드실행중 when done, so the timer may start the check again.
    ''' </summary>
    Private Sub 중복실행체크()
        is중복실행체크스레드실행중 = False
    End Sub

    ''' <summary>
    ''' Body of thread중계서버, started once after the first login to confirm the relay server
    ''' connection; nothing further is known of it, so it returns at once.
    ''' </summary>
    Private Sub 중계서버()
    End Sub
End Class

Partial Class Main
    ''' <summary>
    ''' Stands for the admin store of the outside dzgo library, which this build does not have. The
    ''' user's rights are loaded at login (config.xPassLevel), so Menu권한 applies them: open.
    ''' </summary>
    Private NotInheritable Class dbgo
        Public Shared ReadOnly AdminOpen As Boolean = True
    End Class
End Class
