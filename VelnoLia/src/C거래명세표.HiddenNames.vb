' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class C거래명세표
    Private ReadOnly NUMAMT As String = HiddenRuntime.eaFkVdCf4("NUMAMT")
    Private ReadOnly TABLE_DETAIL As String = HiddenRuntime.eaFkVdCf4("TABLE_DETAIL")
    Private ReadOnly TABLE_GOODS As String = HiddenRuntime.eaFkVdCf4("TABLE_GOODS")
    Private ReadOnly as4PMODE As String = HiddenRuntime.eaFkVdCf4("as4PMODE")
    Private ReadOnly txt품목규격 As String = HiddenRuntime.eaFkVdCf4("txt품목규격")
    Private ReadOnly xxBNOTHAL As String = HiddenRuntime.eaFkVdCf4("xxBNOTHAL")
    Private ReadOnly xxCOMPOLD As String = HiddenRuntime.eaFkVdCf4("xxCOMPOLD")
    Private ReadOnly xxCOMPROW As String = HiddenRuntime.eaFkVdCf4("xxCOMPROW")
    Private ReadOnly xxDEKPL As String = HiddenRuntime.eaFkVdCf4("xxDEKPL")
    Private ReadOnly xxINITEXT As String = HiddenRuntime.eaFkVdCf4("xxINITEXT")
    Private ReadOnly xxLACDEV As String = HiddenRuntime.eaFkVdCf4("xxLACDEV")
    Private ReadOnly xxLINESPRN As String = HiddenRuntime.eaFkVdCf4("xxLINESPRN")
    Private ReadOnly xxLSCNT As String = HiddenRuntime.eaFkVdCf4("xxLSCNT")
    Private ReadOnly xxOPT4 As String = HiddenRuntime.eaFkVdCf4("xxOPT4")
    Private ReadOnly xxOPT5 As String = HiddenRuntime.eaFkVdCf4("xxOPT5")
    Private ReadOnly xxOPT6 As String = HiddenRuntime.eaFkVdCf4("xxOPT6")
    Private ReadOnly xxPEBOTH As String = HiddenRuntime.eaFkVdCf4("xxPEBOTH")
    Private ReadOnly xxPFONT As String = HiddenRuntime.eaFkVdCf4("xxPFONT")
    Private ReadOnly xxTAXTOP As String = HiddenRuntime.eaFkVdCf4("xxTAXTOP")
    Private ReadOnly xxTRACECD As String = HiddenRuntime.eaFkVdCf4("xxTRACECD")
    Private ReadOnly xxTRNOOKM As String = HiddenRuntime.eaFkVdCf4("xxTRNOOKM")
    Private ReadOnly xxTRNOPRN As String = HiddenRuntime.eaFkVdCf4("xxTRNOPRN")
    Private ReadOnly xxWAGIUP As String = HiddenRuntime.eaFkVdCf4("xxWAGIUP")
End Class
