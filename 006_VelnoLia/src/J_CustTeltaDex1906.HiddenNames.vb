' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class J_CustTeltaDex1906
    Private NotInheritable Class cns
        Public Shared Function en(ByVal n As Integer) As Boolean
            Return Not HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Private NotInheritable Class systemMessage
        Public Shared Function Item(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
    End Class
End Class
