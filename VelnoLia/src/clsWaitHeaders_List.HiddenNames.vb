' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsWaitHeaders_List
    Private Shared ReadOnly fmM1 As String = HiddenRuntime.eaFkVdCf4("fmM1")
End Class
