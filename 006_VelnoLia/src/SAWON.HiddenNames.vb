' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class SAWON
    Private ReadOnly svBASICWORK As String = HiddenRuntime.eaFkVdCf4("svBASICWORK")
End Class
