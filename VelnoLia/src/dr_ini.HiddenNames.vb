' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Dr_ini
    Private NotInheritable Class TMR
        Public Shared ReadOnly 환경파일 As String = HiddenRuntime.eaFkVdCf4("TMR.환경파일")
        Public Shared ReadOnly 설정파일오류 As String = HiddenRuntime.eaFkVdCf4("TMR.설정파일오류")
    End Class
End Class
