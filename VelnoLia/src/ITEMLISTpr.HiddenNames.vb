' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ITEMLISTpr
    ' Window titles and item kinds.
    Private NotInheritable Class DECLAR
        Public Shared ReadOnly EAKIND As String = HiddenRuntime.eaFkVdCf4("DECLAR.EAKIND")
        Public Shared ReadOnly IMAGE As String = HiddenRuntime.eaFkVdCf4("DECLAR.IMAGE")
        Public Shared ReadOnly JIGO As String = HiddenRuntime.eaFkVdCf4("DECLAR.JIGO")
        Public Shared ReadOnly 지정단가 As String = HiddenRuntime.eaFkVdCf4("DECLAR.지정단가")
    End Class
End Class
