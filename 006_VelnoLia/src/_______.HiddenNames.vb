' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frm최근거래가격표
    Private NotInheritable Class Etc
        Public Shared Function dncox(ByVal n As Integer) As Object
            Return HiddenRuntime.TextOrGuard(n, 8244, False)
        End Function
    End Class
End Class
