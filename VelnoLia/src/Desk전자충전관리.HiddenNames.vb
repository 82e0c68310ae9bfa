' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk전자충전관리
    Private ReadOnly WRITE_TYPE_그외 As String = HiddenRuntime.eaFkVdCf4("WRITE_TYPE_그외")
    Private ReadOnly SV거래처명 As String = HiddenRuntime.eaFkVdCf4("SV거래처명")
    Private ReadOnly 고유값 As String = HiddenRuntime.eaFkVdCf4("고유값")
    Private ReadOnly vbKs2 As String = HiddenRuntime.eaFkVdCf4("vbKs2")
    ''' <summary>
    ''' Values of the e-invoice registry kind (hidden strings).
    ''' </summary>
    Private NotInheritable Class REG_전자Value
        Public Shared ReadOnly VAT2019 As String = HiddenRuntime.eaFkVdCf4("REG_전자Value.VAT2019")
    End Class
    ''' <summary>
    ''' Messenger recipients (hidden strings).
    ''' </summary>
    Private NotInheritable Class GB
        Public Shared ReadOnly 팀장100 As String = HiddenRuntime.eaFkVdCf4("GB.팀장100")
    End Class
End Class
