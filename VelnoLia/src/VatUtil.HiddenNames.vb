' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module VatUtil
    ''' <summary>
    ''' Each field below is ReadOnly and is set once, during the module's shared initialization,
    ''' from a HiddenRuntime.eaFkVdCf4 call whose key is the field's own name. None can be
    ''' reassigned afterwards. config전자계산서_서버정상 passes EleConfigFile as the first argument of
    ''' util.cfgRead when it builds its failure message.
    ''' </summary>
    Private ReadOnly EleConfigFile As String = HiddenRuntime.eaFkVdCf4("EleConfigFile")
    Private ReadOnly SC_거래처별_복수공급자 As String = HiddenRuntime.eaFkVdCf4("SC_거래처별_복수공급자")
    Private ReadOnly SC_공급자 As String = HiddenRuntime.eaFkVdCf4("SC_공급자")
    Private ReadOnly SC_복수공급자사용 As String = HiddenRuntime.eaFkVdCf4("SC_복수공급자사용")
    Private ReadOnly SS_DELIM As String = HiddenRuntime.eaFkVdCf4("SS_DELIM")
    Private ReadOnly SS_구분자 As String = HiddenRuntime.eaFkVdCf4("SS_구분자")
    Private ReadOnly SS_구분자미지정 As String = HiddenRuntime.eaFkVdCf4("SS_구분자미지정")
    Private ReadOnly SS_담당자 As String = HiddenRuntime.eaFkVdCf4("SS_담당자")
    Private ReadOnly SS_대표자 As String = HiddenRuntime.eaFkVdCf4("SS_대표자")
    Private ReadOnly SS_복수공급자 As String = HiddenRuntime.eaFkVdCf4("SS_복수공급자")
    Private ReadOnly SS_본점소재지 As String = HiddenRuntime.eaFkVdCf4("SS_본점소재지")
    Private ReadOnly SS_분리자 As String = HiddenRuntime.eaFkVdCf4("SS_분리자")
    Private ReadOnly SS_사업자 As String = HiddenRuntime.eaFkVdCf4("SS_사업자")
    Private ReadOnly SS_사업자번호 As String = HiddenRuntime.eaFkVdCf4("SS_사업자번호")
    Private ReadOnly SS_사업장코드 As String = HiddenRuntime.eaFkVdCf4("SS_사업장코드")
    Private ReadOnly SS_상호 As String = HiddenRuntime.eaFkVdCf4("SS_상호")
    Private ReadOnly SS_업태 As String = HiddenRuntime.eaFkVdCf4("SS_업태")
    Private ReadOnly SS_이메일 As String = HiddenRuntime.eaFkVdCf4("SS_이메일")
    Private ReadOnly SS_인터넷주소 As String = HiddenRuntime.eaFkVdCf4("SS_인터넷주소")
    Private ReadOnly SS_전화번호 As String = HiddenRuntime.eaFkVdCf4("SS_전화번호")
    Private ReadOnly SS_종목 As String = HiddenRuntime.eaFkVdCf4("SS_종목")
    Private ReadOnly SS_지점소재지 As String = HiddenRuntime.eaFkVdCf4("SS_지점소재지")
    Private ReadOnly SS_팩스번호 As String = HiddenRuntime.eaFkVdCf4("SS_팩스번호")
    Private ReadOnly SS_항목 As String = HiddenRuntime.eaFkVdCf4("SS_항목")
    Private ReadOnly SS_핸드폰 As String = HiddenRuntime.eaFkVdCf4("SS_핸드폰")

    ' The e-tax status codes (stored as text) and the tax-print font key; hidden too.
    Private NotInheritable Class eTax상태
        ''' <summary>
        ''' Keys in this class carry the class name as a prefix, as in "eTax상태.e준비", so they cannot
        ''' collide with the module-level keys. These Shared ReadOnly fields are set once, by the
        ''' class's shared initialization.
        ''' </summary>
        Public Shared ReadOnly e준비 As String = HiddenRuntime.eaFkVdCf4("eTax상태.e준비")
        Public Shared ReadOnly e에러 As String = HiddenRuntime.eaFkVdCf4("eTax상태.e에러")
    End Class

    Private NotInheritable Class cfg세금인쇄
        ''' <summary>
        ''' Follows the same pattern as eTax상태. The key is prefixed with this class's name, and the
        ''' value is fixed after the class's shared initialization.
        ''' </summary>
        Public Shared ReadOnly 폰트 As String = HiddenRuntime.eaFkVdCf4("cfg세금인쇄.폰트")
    End Class
End Module
