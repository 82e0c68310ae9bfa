' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsMiniPrinter
    Private ReadOnly s2 As String = HiddenRuntime.eaFkVdCf4("s2")
End Class
