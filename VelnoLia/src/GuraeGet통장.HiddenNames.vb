' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class GuraeGet통장
    Private Shared Function aywv(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
End Class
