' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class SMS_kt
    Private Shared ReadOnly REGVAR만 As String = HiddenRuntime.eaFkVdCf4("REGVAR만")
    Private Shared ReadOnly kifip As String = HiddenRuntime.eaFkVdCf4("kifip")
    Private Shared ReadOnly KTp_path As String = HiddenRuntime.eaFkVdCf4("KTp_path")
End Class
