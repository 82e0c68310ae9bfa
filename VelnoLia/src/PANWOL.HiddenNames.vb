' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class PANWOL
    ''' <summary>
    ''' Returns whatever HiddenRuntime.eaFkVdCf4 yields for the key, looked up at call time rather
    ''' than at construction.
    ''' </summary>
    Private Shared Function MovHelp(ByVal key As String) As String
        Return HiddenRuntime.eaFkVdCf4(key)
    End Function
    ''' <summary>
    ''' Each read-only field is filled once per instance during construction by passing its own name
    ''' to that lookup, so values never change afterwards and a throwing lookup fails construction.
    ''' </summary>
    Private ReadOnly S68600042 As String = HiddenRuntime.eaFkVdCf4("S68600042")
    Private ReadOnly S68600043 As String = HiddenRuntime.eaFkVdCf4("S68600043")
    Private ReadOnly S68600044 As String = HiddenRuntime.eaFkVdCf4("S68600044")
    Private ReadOnly S68600045 As String = HiddenRuntime.eaFkVdCf4("S68600045")
    Private ReadOnly S68600046 As String = HiddenRuntime.eaFkVdCf4("S68600046")
    Private ReadOnly S68600047 As String = HiddenRuntime.eaFkVdCf4("S68600047")
    Private ReadOnly S68600048 As String = HiddenRuntime.eaFkVdCf4("S68600048")
    Private ReadOnly cfg숫자관리_Delay_Print_Time As String = HiddenRuntime.eaFkVdCf4("cfg숫자관리_Delay_Print_Time")
    Private ReadOnly cfgFile As String = HiddenRuntime.eaFkVdCf4("cfgFile")
    Private ReadOnly DataParh As String = HiddenRuntime.eaFkVdCf4("DataParh")
    Private ReadOnly DEL_FIELD As String = HiddenRuntime.eaFkVdCf4("DEL_FIELD")
    Private ReadOnly c환경폭디폴트_업소용L As String = HiddenRuntime.eaFkVdCf4("c환경폭디폴트_업소용L")
    Private ReadOnly c환경폰트디폴트_세로 As String = HiddenRuntime.eaFkVdCf4("c환경폰트디폴트_세로")
End Class
