' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module MainUt
    ''' <summary>
    ''' Passes n straight to HiddenRuntime.eaFkVdCf4 and returns its string, so code in this module
    ''' can call it without the alias.
    ''' </summary>
    Private Function eaFkVdCf4(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    ''' <summary>
    ''' Same pass-through for HiddenRuntime.e6EgGHlmH, returning its Boolean.
    ''' </summary>
    Private Function e6EgGHlmH(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    ''' <summary>
    ''' Each ReadOnly field here is set once, when the module initializes, from
    ''' HiddenRuntime.eaFkVdCf4 given the field's own name as text, and cannot change afterwards;
    ''' CATinfo is the category under which F폼조정_독립 reads the 다중모니 setting.
    ''' </summary>
    Private ReadOnly CATinfo As String = HiddenRuntime.eaFkVdCf4("CATinfo")
    Private ReadOnly CONFIRM_CONFIG As String = HiddenRuntime.eaFkVdCf4("CONFIRM_CONFIG")
    Private ReadOnly CONFIRM_GWANRI2_FIXEDPOINTERROR2 As String = HiddenRuntime.eaFkVdCf4("CONFIRM_GWANRI2_FIXEDPOINTERROR2")
    Private ReadOnly CONSTS_24Close As String = HiddenRuntime.eaFkVdCf4("CONSTS_24Close")
    Private ReadOnly CONSTS_2NO As String = HiddenRuntime.eaFkVdCf4("CONSTS_2NO")
    Private ReadOnly CONTRACT_0COND_CASH As String = HiddenRuntime.eaFkVdCf4("CONTRACT_0COND_CASH")
    Private ReadOnly CONTRACT_1BUNHO_ERROR As String = HiddenRuntime.eaFkVdCf4("CONTRACT_1BUNHO_ERROR")
    Private ReadOnly CONTRACT_2_NETWORK_WARNING As String = HiddenRuntime.eaFkVdCf4("CONTRACT_2_NETWORK_WARNING")
    Private ReadOnly CONTRACT_3_NETWORK_ERROR As String = HiddenRuntime.eaFkVdCf4("CONTRACT_3_NETWORK_ERROR")
    Private ReadOnly CONTRACT_4_DONGIUS As String = HiddenRuntime.eaFkVdCf4("CONTRACT_4_DONGIUS")
    Private ReadOnly DB_foreign As String = HiddenRuntime.eaFkVdCf4("DB_foreign")
    Private ReadOnly DB_int As String = HiddenRuntime.eaFkVdCf4("DB_int")
    Private ReadOnly DB_memo As String = HiddenRuntime.eaFkVdCf4("DB_memo")
    Private ReadOnly DB_varchar As String = HiddenRuntime.eaFkVdCf4("DB_varchar")
    Private ReadOnly License_이관미지원 As String = HiddenRuntime.eaFkVdCf4("License_이관미지원")
    Private ReadOnly MSG_MAINUT_4_FORCE As String = HiddenRuntime.eaFkVdCf4("MSG_MAINUT_4_FORCE")
    Private ReadOnly MSG_MAINUT_6_FORCE As String = HiddenRuntime.eaFkVdCf4("MSG_MAINUT_6_FORCE")
    Private ReadOnly MSG_MAINUT_7_FORCE As String = HiddenRuntime.eaFkVdCf4("MSG_MAINUT_7_FORCE")
    Private ReadOnly MSG_MAINUT_8_FORCE As String = HiddenRuntime.eaFkVdCf4("MSG_MAINUT_8_FORCE")
    Private ReadOnly MemberDiv As String = HiddenRuntime.eaFkVdCf4("MemberDiv")
    Private ReadOnly PRINTSTAMP As String = HiddenRuntime.eaFkVdCf4("PRINTSTAMP")
    Private ReadOnly PRINTSTAMP_H As String = HiddenRuntime.eaFkVdCf4("PRINTSTAMP_H")
    Private ReadOnly PRINTSTAMP_J As String = HiddenRuntime.eaFkVdCf4("PRINTSTAMP_J")
    Private ReadOnly PRINTSTAMP_P As String = HiddenRuntime.eaFkVdCf4("PRINTSTAMP_P")
    Private ReadOnly STATIC_STAMP As String = HiddenRuntime.eaFkVdCf4("STATIC_STAMP")
    ''' <summary>
    ''' cFTYP and gNAME go with every font slot into F폰트변환 in F견적서청구서폰트, so all seven printed-form
    ''' fonts depend on these two values.
    ''' </summary>
    Private ReadOnly cFTYP As String = HiddenRuntime.eaFkVdCf4("cFTYP")
    Private ReadOnly gNAME As String = HiddenRuntime.eaFkVdCf4("gNAME")
    Private ReadOnly p24거래처_품목별특별단가_재활용 As String = HiddenRuntime.eaFkVdCf4("p24거래처_품목별특별단가_재활용")
    Private ReadOnly x통지전부 As String = HiddenRuntime.eaFkVdCf4("x통지전부")

    ' The item column names the special-price lookup reads; hidden too.
    Private NotInheritable Class Fld
        ''' <summary>
        ''' Fld's shared fields are set when Fld is first used, from texts prefixed "Fld.", which
        ''' keeps them apart from the module-level names above.
        ''' </summary>
        Public Shared ReadOnly Name As String = HiddenRuntime.eaFkVdCf4("Fld.Name")
        Public Shared ReadOnly ItemUnitPrice As String = HiddenRuntime.eaFkVdCf4("Fld.ItemUnitPrice")
    End Class
End Module
