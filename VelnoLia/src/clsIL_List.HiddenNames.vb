' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsIL_List
    Private NotInheritable Class Decrypt
        Public Shared Function f(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
    End Class
End Class
