' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class CHOGE
    Private Shared ReadOnly BANK_STR As String = HiddenRuntime.eaFkVdCf4("BANK_STR")
    Private Shared ReadOnly SAUP_STR As String = HiddenRuntime.eaFkVdCf4("SAUP_STR")
End Class
