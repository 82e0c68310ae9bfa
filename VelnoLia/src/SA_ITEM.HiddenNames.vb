' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class SA_ITEM
    ''' <summary>
    ''' Each shared field is resolved once from the hidden-string runtime, under the key shown, when
    ''' SA_ITEM's shared fields are first initialized. The square brackets let SQL keywords serve as
    ''' field names.
    ''' </summary>
    Private Shared ReadOnly [SELECT] As String = HiddenRuntime.eaFkVdCf4("SELECT")
    Private Shared ReadOnly [WHERE] As String = HiddenRuntime.eaFkVdCf4("WHERE")
    Private Shared ReadOnly [FROM] As String = HiddenRuntime.eaFkVdCf4("FROM")
    Private Shared ReadOnly s_SATABLEc3 As String = HiddenRuntime.eaFkVdCf4("s_SATABLEc3")
    Private Shared ReadOnly cs왕거래처담당 As String = HiddenRuntime.eaFkVdCf4("cs왕거래처담당")
    Private Shared ReadOnly s_SAKEYc3 As String = HiddenRuntime.eaFkVdCf4("s_SAKEYc3")
    ''' <summary>
    ''' The nested env class holds one more value of this kind. It is looked up under a dotted key
    ''' when env is first used.
    ''' </summary>
    Private NotInheritable Class env
        Public Shared ReadOnly SAD_ITEM_CFG As String = HiddenRuntime.eaFkVdCf4("env.SAD_ITEM_CFG")
    End Class
    Private Shared ReadOnly MSG_OVERLAP As String = HiddenRuntime.eaFkVdCf4("MSG_OVERLAP")
    Private Shared ReadOnly TESTALL_FL_BH As String = HiddenRuntime.eaFkVdCf4("TESTALL_FL_BH")
    Private Shared ReadOnly util품목출력등록대분류 As String = HiddenRuntime.eaFkVdCf4("util품목출력등록대분류")
    Private Shared ReadOnly LF As String = HiddenRuntime.eaFkVdCf4("LF")
End Class
