' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class JEGOINQR
    ''' <summary>
    ''' Each field here is set once per form instance, when the form is built, from eaFkVdCf4 given
    ''' a key spelled like the field itself; the ss_ values then serve as keys for cfgRead, cfg and
    ''' cfg숫자 in the load and closing handlers.
    ''' </summary>
    Private ReadOnly ss_JEGO_조회환경 As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_조회환경")
    Private ReadOnly ss_JEGO_조회환경2 As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_조회환경2")
    Private ReadOnly ss_JEGO_검색방식 As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_검색방식")
    Private ReadOnly ss_JEGO_NEWITEM_생성 As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_NEWITEM_생성")
    ''' <summary>
    ''' The Pass_ values go to ChkPass with a fixed number in InitSelect, and decide which buttons
    ''' and menu items start enabled; Pass_JEGO_품목추가 also goes to is데모용량범위내.
    ''' </summary>
    Private ReadOnly Pass_JEGO_품목보기_비활성 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_품목보기_비활성")
    Private ReadOnly Pass_JEGO_제외품목복구 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_제외품목복구")
    Private ReadOnly Pass_JEGO_최종거래 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_최종거래")
    Private ReadOnly Pass_JEGO_최근판매_거래량1100 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_최근판매_거래량1100")
    Private ReadOnly Pass_JEGO_최근판매11 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_최근판매11")
    Private ReadOnly Pass_JEGO_품목원장 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_품목원장")
    Private ReadOnly Pass_JEGO_품목원장붙임 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_품목원장붙임")
    Private ReadOnly Pass_JEGO_양식변경 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_양식변경")
    Private ReadOnly Pass_JEGO_처리법 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_처리법")
    Private ReadOnly Pass_JEGO_지점재고조회 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_지점재고조회")
    Private ReadOnly Pass_JEGO_품목추가 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_품목추가")
    Private ReadOnly Pass_JEGO_품목수정 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_품목수정")
    Private ReadOnly Pass_JEGO_품목삭제 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_품목삭제")
    Private ReadOnly Pass_JEGO_품목조회 As String = HiddenRuntime.eaFkVdCf4("Pass_JEGO_품목조회")
    ''' <summary>
    ''' This one is not a settings key: InitSelect compares MAINWORK against it to force
    ''' special-code view on and turn off several menus.
    ''' </summary>
    Private ReadOnly W_강제원가변경 As String = HiddenRuntime.eaFkVdCf4("W_강제원가변경")
    Private ReadOnly ss_JEGO_폼외형 As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_폼외형")
    Private ReadOnly ss_JEGO_CAM_END As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_CAM_END")
    Private ReadOnly ss_JEGO_글자환경 As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_글자환경")
    Private ReadOnly ss_JEGO_화면테마 As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_화면테마")
    Private ReadOnly ss_JEGO_화면테마설명 As String = HiddenRuntime.eaFkVdCf4("ss_JEGO_화면테마설명")
    Private ReadOnly xx_품목조회화면 As String = HiddenRuntime.eaFkVdCf4("xx_품목조회화면")
    Private ReadOnly xx품목조회화면 As String = HiddenRuntime.eaFkVdCf4("xx품목조회화면")
    Private ReadOnly cfgGID As String = HiddenRuntime.eaFkVdCf4("cfgGID")
    Private ReadOnly cfgSID As String = HiddenRuntime.eaFkVdCf4("cfgSID")
    ''' <summary>
    ''' Being Shared, it needs no form instance; it makes the same eaFkVdCf4 call for whatever key
    ''' it is given, as the fields above do for their fixed keys.
    ''' </summary>
    Private Shared Function dr설정(ByVal key As String) As String
        Return HiddenRuntime.eaFkVdCf4(key)
    End Function
End Class
