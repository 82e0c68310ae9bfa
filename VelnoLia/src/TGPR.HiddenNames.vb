' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class TGPR
    Private Shared ReadOnly sv금액표시 As String = HiddenRuntime.eaFkVdCf4("sv금액표시")
    Private Shared ReadOnly sv품목명 As String = HiddenRuntime.eaFkVdCf4("sv품목명")
    Private Shared ReadOnly ci업체명 As String = HiddenRuntime.eaFkVdCf4("ci업체명")
End Class
