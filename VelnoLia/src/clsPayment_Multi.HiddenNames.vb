' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsPayment_Multi
    Private ReadOnly cGurae은행 As String = HiddenRuntime.eaFkVdCf4("cGurae은행")
    Private ReadOnly cGurae카드 As String = HiddenRuntime.eaFkVdCf4("cGurae카드")
End Class
