' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frm거래표_4등분농수산
    Private Shared ReadOnly stINIletter As String = HiddenRuntime.eaFkVdCf4("stINIletter")
    Private Shared ReadOnly cfg전표 As String = HiddenRuntime.eaFkVdCf4("cfg전표")
    Private Shared ReadOnly cfg전표종수 As String = HiddenRuntime.eaFkVdCf4("cfg전표종수")
End Class
