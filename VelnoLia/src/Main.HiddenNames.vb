' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Main
    Private Shared Function DecString(ByVal n As Long) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private NotInheritable Class Protect
        Public Shared Function Str(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function Check(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Private ReadOnly xFN값 As String = HiddenRuntime.eaFkVdCf4("xFN값")
    Private ReadOnly xFN값중 As String = HiddenRuntime.eaFkVdCf4("xFN값중")
    Private ReadOnly 이동체크 As String = HiddenRuntime.eaFkVdCf4("이동체크")
End Class
