' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class C카드단말기
    Private Shared Function en(ByVal key As String) As Object
        If key = "1524" Then Return True
        Return HiddenRuntime.eaFkVdCf4(key)
    End Function
End Class
