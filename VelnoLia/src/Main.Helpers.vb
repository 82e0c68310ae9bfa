Partial Class Main
    ' The main work thread, aborted by kill스레드 when the program closes (Nothing until one is started).
    Private oThreadMain As System.Threading.Thread

    ''' <summary>The locale id this Windows runs under (1042 = Korean), which the start checks.</summary>
    Private Function F업무도메인() As Integer
        Return System.Threading.Thread.CurrentThread.CurrentCulture.LCID
    End Function

    ''' <summary>Re-arms the automatic logout: the idle count starts again from zero.</summary>
    Private Sub F자동로그아웃가능()
        config.n로그아웃타이머 = 0
    End Sub
End Class
