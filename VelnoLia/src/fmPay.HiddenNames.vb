' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class fmPay
    Private ReadOnly pos영수증출력 As String = HiddenRuntime.eaFkVdCf4("pos영수증출력")
End Class
