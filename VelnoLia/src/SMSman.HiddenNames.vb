' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class SMSman
    Private Shared ReadOnly APP제목 As String = HiddenRuntime.eaFkVdCf4("APP제목")
    Private Shared ReadOnly CONFIG_FILE As String = HiddenRuntime.eaFkVdCf4("CONFIG_FILE")
End Class
