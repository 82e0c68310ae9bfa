' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class PaperOrder
    ' Settings keys of the order sheet.
    Private Shared ReadOnly SUB_KEY() As String = {HiddenRuntime.eaFkVdCf4("SUB_KEY(0)"), HiddenRuntime.eaFkVdCf4("SUB_KEY(1)")}
End Class
