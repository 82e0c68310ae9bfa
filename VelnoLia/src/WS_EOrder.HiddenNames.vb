' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class WS_EOrder
    Private Shared ReadOnly 중결합자 As String = HiddenRuntime.eaFkVdCf4("중결합자")
    ' Separators of the request keys.
    Private NotInheritable Class 전처리
        Public Shared ReadOnly 중결합자 As String = HiddenRuntime.eaFkVdCf4("전처리.중결합자")
    End Class
End Class
