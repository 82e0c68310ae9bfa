' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsPanme
    ' The printer port name of the Windows driver mode.
    Private Shared ReadOnly mode_Window As String = HiddenRuntime.eaFkVdCf4("mode_Window")
    ' The key of Total that fmDalteVelMain reads as the slip's base amount.
    Public Shared ReadOnly FIELD_TotalJMAMT As String = HiddenRuntime.eaFkVdCf4("FIELD_TotalJMAMT")
    ' Field names of the slip table and of the customer's info.
    Private NotInheritable Class fn
        ''' <summary>
        ''' Each field below is set once, during the shared initialization of fn, to the value the
        ''' hidden-string runtime returns for the key "fn." followed by the field's own name. Being
        ''' ReadOnly, none can be reassigned later.
        ''' </summary>
        Public Shared ReadOnly AUTO_DAN As String = HiddenRuntime.eaFkVdCf4("fn.AUTO_DAN")
        Public Shared ReadOnly AUTO_SE As String = HiddenRuntime.eaFkVdCf4("fn.AUTO_SE")
        Public Shared ReadOnly CODE As String = HiddenRuntime.eaFkVdCf4("fn.CODE")
        Public Shared ReadOnly CUST_CODE As String = HiddenRuntime.eaFkVdCf4("fn.CUST_CODE")
        Public Shared ReadOnly CUST_NAME As String = HiddenRuntime.eaFkVdCf4("fn.CUST_NAME")
        Public Shared ReadOnly C_NAME As String = HiddenRuntime.eaFkVdCf4("fn.C_NAME")
        ''' <summary>
        ''' The brackets let the field be named DATE, which is otherwise a Visual Basic keyword. Its
        ''' lookup key still uses the plain text "fn.DATE".
        ''' </summary>
        Public Shared ReadOnly [DATE] As String = HiddenRuntime.eaFkVdCf4("fn.DATE")
        Public Shared ReadOnly EA As String = HiddenRuntime.eaFkVdCf4("fn.EA")
        Public Shared ReadOnly GUM As String = HiddenRuntime.eaFkVdCf4("fn.GUM")
        Public Shared ReadOnly INFO As String = HiddenRuntime.eaFkVdCf4("fn.INFO")
        Public Shared ReadOnly JUNNO As String = HiddenRuntime.eaFkVdCf4("fn.JUNNO")
        Public Shared ReadOnly METER As String = HiddenRuntime.eaFkVdCf4("fn.METER")
        Public Shared ReadOnly PCode As String = HiddenRuntime.eaFkVdCf4("fn.PCode")
        Public Shared ReadOnly SET_JAN As String = HiddenRuntime.eaFkVdCf4("fn.SET_JAN")
        Public Shared ReadOnly SET_VAT As String = HiddenRuntime.eaFkVdCf4("fn.SET_VAT")
        Public Shared ReadOnly TOT As String = HiddenRuntime.eaFkVdCf4("fn.TOT")
    End Class
    ' Settings keys.
    Private NotInheritable Class sec
        ''' <summary>
        ''' As in fn, each key is "sec." followed by the field name. The key string is written out
        ''' apart from the field name, so renaming a field alone does not change the value it
        ''' receives.
        ''' </summary>
        Public Shared ReadOnly AutoOpenDrawer As String = HiddenRuntime.eaFkVdCf4("sec.AutoOpenDrawer")
        Public Shared ReadOnly CARD_LIST As String = HiddenRuntime.eaFkVdCf4("sec.CARD_LIST")
        Public Shared ReadOnly CONFIG As String = HiddenRuntime.eaFkVdCf4("sec.CONFIG")
        Public Shared ReadOnly KICC_CN2_MODE As String = HiddenRuntime.eaFkVdCf4("sec.KICC_CN2_MODE")
        Public Shared ReadOnly POSCD_SPECOM As String = HiddenRuntime.eaFkVdCf4("sec.POSCD_SPECOM")
        Public Shared ReadOnly SHOW_LEDGER As String = HiddenRuntime.eaFkVdCf4("sec.SHOW_LEDGER")
        Public Shared ReadOnly TRIM_MODE As String = HiddenRuntime.eaFkVdCf4("sec.TRIM_MODE")
        ''' <summary>
        ''' Like every field here, this one is Public inside a Private nested class, so only code
        ''' within clsPanme can reach it.
        ''' </summary>
        Public Shared ReadOnly WAIT_RECI As String = HiddenRuntime.eaFkVdCf4("sec.WAIT_RECI")
    End Class
    ' Message captions.
    Private NotInheritable Class sm
        ''' <summary>
        ''' sm holds a single caption, looked up under "sm.notice" in the same way as the keys
        ''' above.
        ''' </summary>
        Public Shared ReadOnly notice As String = HiddenRuntime.eaFkVdCf4("sm.notice")
    End Class
End Class
