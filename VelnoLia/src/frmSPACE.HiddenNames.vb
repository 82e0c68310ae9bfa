' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frmSPACE
    ''' <summary>
    ''' Tx holds 42 Shared ReadOnly strings, each set once when the class is first initialized by
    ''' passing HiddenRuntime.eaFkVdCf4 a key made of "Tx.", followed by the field's own name.
    ''' Because these run as shared initializers, an exception from eaFkVdCf4 for any key surfaces
    ''' as a TypeInitializationException on the first use of any Tx member, including Usefflock.
    ''' </summary>
    Private NotInheritable Class Tx
        ''' <summary>
        ''' The key is a literal typed beside the field. If a field is renamed, its key text stays
        ''' as it was, and the lookup keeps using the old key unless the text is changed too.
        ''' </summary>
        Public Shared ReadOnly m_vb_3gSSiLTdO9yE As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_3gSSiLTdO9yE")
        Public Shared ReadOnly m_vb_4Ms6ZM4fpiVg As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_4Ms6ZM4fpiVg")
        Public Shared ReadOnly m_vb_5mRD1qDRcVCZ As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_5mRD1qDRcVCZ")
        Public Shared ReadOnly m_vb_5q02gDon01lG As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_5q02gDon01lG")
        Public Shared ReadOnly m_vb_66YDWZ4Iz1Ot As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_66YDWZ4Iz1Ot")
        Public Shared ReadOnly m_vb_7BZfMTmZRqIG As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_7BZfMTmZRqIG")
        Public Shared ReadOnly m_vb_8qXcv8bprWCM As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_8qXcv8bprWCM")
        Public Shared ReadOnly m_vb_9J09iT1EwrB5 As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_9J09iT1EwrB5")
        Public Shared ReadOnly m_vb_An9ggHgVnOTS As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_An9ggHgVnOTS")
        Public Shared ReadOnly m_vb_DAOUNPEf5BSc As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_DAOUNPEf5BSc")
        Public Shared ReadOnly m_vb_DZEFiNr3LM9i As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_DZEFiNr3LM9i")
        Public Shared ReadOnly m_vb_EUuaLTg9kzZg As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_EUuaLTg9kzZg")
        Public Shared ReadOnly m_vb_I8cFROqQg8Ga As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_I8cFROqQg8Ga")
        Public Shared ReadOnly m_vb_JUfCsZ4cFQzD As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_JUfCsZ4cFQzD")
        Public Shared ReadOnly m_vb_Q7LcJEwLmkHY As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_Q7LcJEwLmkHY")
        Public Shared ReadOnly m_vb_QeXJ3TIneUXN As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_QeXJ3TIneUXN")
        Public Shared ReadOnly m_vb_R8grTIrPNOBA As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_R8grTIrPNOBA")
        Public Shared ReadOnly m_vb_SAKqvrZ4RuuY As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_SAKqvrZ4RuuY")
        Public Shared ReadOnly m_vb_W58FsA8aKTMa As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_W58FsA8aKTMa")
        Public Shared ReadOnly m_vb_YiHpbnbH6kuc As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_YiHpbnbH6kuc")
        ''' <summary>
        ''' The fields are kept in ordinal order of their names: digits first, then upper case, then
        ''' lower case, so "Q7" comes before "Qe" and "soS" before "soj". Keeping that order makes a
        ''' new or missing entry easy to spot.
        ''' </summary>
        Public Shared ReadOnly m_vb_bICFjx8v9u9c As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_bICFjx8v9u9c")
        Public Shared ReadOnly m_vb_cFeXZg0INjuF As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_cFeXZg0INjuF")
        Public Shared ReadOnly m_vb_cjQPg7ybcdGp As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_cjQPg7ybcdGp")
        Public Shared ReadOnly m_vb_g5qBJgeXJP13 As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_g5qBJgeXJP13")
        Public Shared ReadOnly m_vb_jMHSFnVoCOzm As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_jMHSFnVoCOzm")
        Public Shared ReadOnly m_vb_juaCMsikAMOZ As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_juaCMsikAMOZ")
        Public Shared ReadOnly m_vb_ki8lMHKULJR3 As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_ki8lMHKULJR3")
        Public Shared ReadOnly m_vb_mGeJAtb1nx9c As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_mGeJAtb1nx9c")
        Public Shared ReadOnly m_vb_monvwEHUKNsM As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_monvwEHUKNsM")
        Public Shared ReadOnly m_vb_nPZhgpvRRS8p As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_nPZhgpvRRS8p")
        Public Shared ReadOnly m_vb_qsJBy6fdLMpJ As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_qsJBy6fdLMpJ")
        Public Shared ReadOnly m_vb_shYr0qaE6LnO As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_shYr0qaE6LnO")
        Public Shared ReadOnly m_vb_soSaB6SvXSMh As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_soSaB6SvXSMh")
        Public Shared ReadOnly m_vb_soj6QjUlSo04 As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_soj6QjUlSo04")
        Public Shared ReadOnly m_vb_tLABVZDSP7LB As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_tLABVZDSP7LB")
        Public Shared ReadOnly m_vb_tOBJ9qY3rBXb As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_tOBJ9qY3rBXb")
        Public Shared ReadOnly m_vb_u4sj6Z1Hk8zp As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_u4sj6Z1Hk8zp")
        Public Shared ReadOnly m_vb_vYTbvXjQMZi9 As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_vYTbvXjQMZi9")
        Public Shared ReadOnly m_vb_xEHHZHSQ7ysg As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_xEHHZHSQ7ysg")
        Public Shared ReadOnly m_vb_yFxE8fKxYRL2 As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_yFxE8fKxYRL2")
        Public Shared ReadOnly m_vb_yff9MYquYiVr As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_yff9MYquYiVr")
        ''' <summary>
        ''' Every initializer follows the same pattern, so a new entry only needs a new field name
        ''' and the matching "Tx." key.
        ''' </summary>
        Public Shared ReadOnly m_vb_zKPJ8NwUAvZU As String = HiddenRuntime.eaFkVdCf4("Tx.m_vb_zKPJ8NwUAvZU")
        ' A guard named by hidden text: the runtime's guard by key.
        Public Shared Function Usefflock(ByVal key As String) As Boolean
            ' The result comes straight from e6EgGHlmH for the given key with no caching in this
            ' class, so each call asks the runtime again and may give a different answer over
            ' time.
            Return HiddenRuntime.e6EgGHlmH(key)
        End Function
    End Class
    ''' <summary>
    ''' DB is filled the same way as Tx, using the key "DB.T_BIZCHA". frmSPACE_Load compares
    ''' config.MAINWORK with T_BIZCHA and disables bt축산업체용 when the two are equal.
    ''' </summary>
    Private NotInheritable Class DB
        ''' <summary>
        ''' The comparison in frmSPACE_Load is a plain string equality. A MAINWORK value that
        ''' differs only in case or in surrounding spaces therefore counts as different and leaves
        ''' the button enabled.
        ''' </summary>
        Public Shared ReadOnly T_BIZCHA As String = HiddenRuntime.eaFkVdCf4("DB.T_BIZCHA")
    End Class
End Class
