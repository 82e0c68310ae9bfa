' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class J_CustTeltaDex
    Private Shared Function MakeSql(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared Function EnAdCode(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared Function drControl(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared Function drno(ByVal key As String) As String
        Return HiddenRuntime.eaFkVdCf4(key)
    End Function
    Private ReadOnly cn선택구분 As String = HiddenRuntime.eaFkVdCf4("cn선택구분")
    Private ReadOnly cn적요2 As String = HiddenRuntime.eaFkVdCf4("cn적요2")
    Private ReadOnly cn금액1 As String = HiddenRuntime.eaFkVdCf4("cn금액1")
    Private ReadOnly cn가수금2 As String = HiddenRuntime.eaFkVdCf4("cn가수금2")
    Private ReadOnly cn지출1 As String = HiddenRuntime.eaFkVdCf4("cn지출1")
    Private ReadOnly cn적요1 As String = HiddenRuntime.eaFkVdCf4("cn적요1")
    Private ReadOnly cn입금 As String = HiddenRuntime.eaFkVdCf4("cn입금")
    Private ReadOnly cn수입_1 As String = HiddenRuntime.eaFkVdCf4("cn수입_1")
    Private ReadOnly cn수입 As String = HiddenRuntime.eaFkVdCf4("cn수입")
    Private ReadOnly cnAUTOKEY1 As String = HiddenRuntime.eaFkVdCf4("cnAUTOKEY1")
    Private ReadOnly cfg유니크 As String = HiddenRuntime.eaFkVdCf4("cfg유니크")
    Private ReadOnly B As String = HiddenRuntime.eaFkVdCf4("B")
    Private ReadOnly 사이즈 As String = HiddenRuntime.eaFkVdCf4("사이즈")
    Private ReadOnly NUM As String = HiddenRuntime.eaFkVdCf4("NUM")
    Private ReadOnly NAM As String = HiddenRuntime.eaFkVdCf4("NAM")
    Private ReadOnly LOCA As String = HiddenRuntime.eaFkVdCf4("LOCA")
    Private ReadOnly CHOICE As String = HiddenRuntime.eaFkVdCf4("CHOICE")
    Private ReadOnly POSULL As String = HiddenRuntime.eaFkVdCf4("POSULL")
    Private ReadOnly STACKER As String = HiddenRuntime.eaFkVdCf4("STACKER")
    Private ReadOnly 금액 As String = HiddenRuntime.eaFkVdCf4("금액")
End Class
