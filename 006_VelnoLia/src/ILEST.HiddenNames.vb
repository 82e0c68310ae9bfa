' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ILEST
    Private Class xxENV
        Inherits HiddenRuntime
    End Class
    Private Shared Function sj(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared Function U(ByVal n As Integer) As Object
        Return HiddenRuntime.TextOrGuard(n, 9672, True)
    End Function
    Private Shared Function d6(ByVal n As Integer) As Boolean
        Return Not HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class
