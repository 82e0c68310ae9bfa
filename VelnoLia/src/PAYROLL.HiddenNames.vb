' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class PAYROLL
    Private Shared ReadOnly mf환경파일 As String = HiddenRuntime.eaFkVdCf4("mf환경파일")
End Class
