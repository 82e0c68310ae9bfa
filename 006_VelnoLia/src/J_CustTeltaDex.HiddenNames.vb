' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class J_CustTeltaDex
    Private Shared Function MakeSql(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared Function EnAdCode(ByVal n As Integer) As Boolean
        Return Not HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared Function drControl(ByVal n As Integer) As Boolean
        Return Not HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared Function drno(ByVal key As String) As String
        Return HiddenRuntime.eaFkVdCf4(key)
    End Function
End Class
