' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk직원게시판
    Private ReadOnly Query부품 As String = HiddenRuntime.eaFkVdCf4("Query부품")
End Class
