' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class MainMdi
    Private Shared Function DrCode(ByVal n As Integer) As Object
        Return HiddenRuntime.TextOrGuard(n, 14468, True)
    End Function
    Private NotInheritable Class Licence
        Public Shared Function sCQ(ByVal n As Integer) As Object
            Return HiddenRuntime.TextOrGuard(n, 102000, True)
        End Function
    End Class
End Class
