' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class BALJU_AUTO2
    Private Shared Function ed(ByVal key As String) As String
        Return HiddenRuntime.eaFkVdCf4(key)
    End Function
End Class
