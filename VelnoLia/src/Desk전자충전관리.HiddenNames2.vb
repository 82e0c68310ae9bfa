' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk전자충전관리
    Private Shared Function eb(ByVal n As Integer) As Object
        Return HiddenRuntime.TextOrGuard(n, 4084)
    End Function
    Private Shared Function F접근권한(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared Function LNG(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
End Class
