' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class fmPay_Multi
    Private Shared ReadOnly POS코드 As String = HiddenRuntime.eaFkVdCf4("POS코드")
    ' The customer-code column of the customer row, under the same key clsPanme reads it by (fn.CODE).
    Private Shared ReadOnly fn_CODE As String = HiddenRuntime.eaFkVdCf4("fn.CODE")
End Class
