' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class GEJONG_EDIT
    Private Shared ReadOnly SelectGeJo_SQL As String = HiddenRuntime.eaFkVdCf4("SelectGeJo_SQL")
End Class
