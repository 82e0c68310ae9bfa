' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class CustTeltaDex
    Private NotInheritable Class ALLOC
        Public Shared Function 사용중(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Private NotInheritable Class CDes2
        Public Shared Function EDS(ByVal key As String) As String
            Return HiddenRuntime.eaFkVdCf4(key)
        End Function
    End Class
    Private NotInheritable Class UT1
        Public Shared Function ACCESS_CHECK(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Private Shared Function X권한확인(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared Function X자동개인3(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    ' Access checks under the names ctg and ctmJavaCheck use: the runtime's guard (1 for True).
    Private Shared Function pker(ByVal key As String) As Boolean
        Return HiddenRuntime.e6EgGHlmH(CInt(key))
    End Function
    Private Shared Function pkerCheck(ByVal n As Integer) As Integer
        Return If(HiddenRuntime.e6EgGHlmH(n), 1, 0)
    End Function
End Class
