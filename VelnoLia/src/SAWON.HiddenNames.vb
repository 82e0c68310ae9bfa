' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class SAWON
    Private ReadOnly svBASICWORK As String = HiddenRuntime.eaFkVdCf4("svBASICWORK")
    ' The settings folder part of ssCfg경로 (msETC.msPATH).
    Private NotInheritable Class msETC
        Public Shared ReadOnly msPATH As String = HiddenRuntime.eaFkVdCf4("msETC.msPATH")
    End Class
End Class
