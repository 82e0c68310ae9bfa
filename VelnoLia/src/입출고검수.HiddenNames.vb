' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class 입출고검수
    Private NotInheritable Class xxMsg
        Public Shared ReadOnly 검수취소 As String = HiddenRuntime.eaFkVdCf4("xxMsg.검수취소")
        Public Shared ReadOnly 공간 As String = HiddenRuntime.eaFkVdCf4("xxMsg.공간")
        Public Shared ReadOnly 미포함제품 As String = HiddenRuntime.eaFkVdCf4("xxMsg.미포함제품")
    End Class
End Class
