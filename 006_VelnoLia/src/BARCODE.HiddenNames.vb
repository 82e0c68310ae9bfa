' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class BARCODE
    Private Shared Function gl(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared Function ifP(ByVal n As Integer) As Boolean
        Return Not HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private NotInheritable Class Functions
        Public Shared Function 잠금처리(ByVal n As Integer) As Boolean
            Return Not HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class
