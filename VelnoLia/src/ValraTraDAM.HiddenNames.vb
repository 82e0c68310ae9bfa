' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ValraTraDAM
    Private Shared Function Env(ByVal key As String) As Boolean
        Return False
    End Function
    Private NotInheritable Class cZZZZZ
        Public Shared Function dZbwI(ByVal key As String) As Boolean
            Return HiddenRuntime.e6EgGHlmH(key)
        End Function
    End Class
End Class
