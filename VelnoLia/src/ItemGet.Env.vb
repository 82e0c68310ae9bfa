Partial Class ItemGet
    ''' <summary>
    ''' The developer switch the Leave/KeyUp handlers of ItemGet.Photo ask first (env.devFASTENTER): only
    ''' at 1 do they take over Enter. Nothing sets it, so it stays 0 (off). Declared here so that
    ''' ItemGet's env is not ItemUT's private Env.
    ''' </summary>
    Private NotInheritable Class env
        Public Shared devFASTENTER As Integer = 0
    End Class
End Class
