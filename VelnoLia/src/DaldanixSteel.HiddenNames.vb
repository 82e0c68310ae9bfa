' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DaldanixSteel
    Private Shared ReadOnly EXCEL As String = HiddenRuntime.eaFkVdCf4("EXCEL")
    Private Shared ReadOnly EXCEL2 As String = HiddenRuntime.eaFkVdCf4("EXCEL2")
    Private Shared ReadOnly sbMODULE As String = HiddenRuntime.eaFkVdCf4("sbMODULE")
    Private Shared ReadOnly TXTBANG As String = HiddenRuntime.eaFkVdCf4("TXTBANG")
End Class
