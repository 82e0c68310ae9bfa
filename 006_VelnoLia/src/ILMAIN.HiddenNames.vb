' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ILMAIN
    Private Class enOkNhWuVuCNOPbMVj
        Inherits HiddenRuntime
    End Class
    Private NotInheritable Class VBECryptedString
        Public NotInheritable Class StringTable
            Public Shared Function Decrypt(ByVal n As Integer) As String
                Return HiddenRuntime.eaFkVdCf4(n)
            End Function
            Public Shared Function Check(ByVal n As Integer) As Boolean
                Return HiddenRuntime.e6EgGHlmH(n)
            End Function
        End Class
    End Class
    Private Shared Function en(ByVal key As String) As Boolean
        Return True
    End Function
End Class
