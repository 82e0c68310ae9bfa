' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Schedule
    ''' <summary>
    ''' Each field is filled once, when the form instance is created, by HiddenRuntime.eaFkVdCf4
    ''' called with the field's own name as key. Renaming a field therefore needs the matching key
    ''' argument kept as it was. Being ReadOnly, no field can be reassigned after construction.
    ''' </summary>
    Private ReadOnly CS0 As String = HiddenRuntime.eaFkVdCf4("CS0")
    Private ReadOnly CS0_ As String = HiddenRuntime.eaFkVdCf4("CS0_")
    Private ReadOnly CS1 As String = HiddenRuntime.eaFkVdCf4("CS1")
    Private ReadOnly CS2 As String = HiddenRuntime.eaFkVdCf4("CS2")
    Private ReadOnly CS3 As String = HiddenRuntime.eaFkVdCf4("CS3")
    Private ReadOnly CS4 As String = HiddenRuntime.eaFkVdCf4("CS4")
    Private ReadOnly CS5 As String = HiddenRuntime.eaFkVdCf4("CS5")
    Private ReadOnly CS6 As String = HiddenRuntime.eaFkVdCf4("CS6")
    Private ReadOnly CS_가운데줄 As String = HiddenRuntime.eaFkVdCf4("CS_가운데줄")
    Private ReadOnly CS_굵은꼴 As String = HiddenRuntime.eaFkVdCf4("CS_굵은꼴")
    Private ReadOnly CS_달력내용스크롤 As String = HiddenRuntime.eaFkVdCf4("CS_달력내용스크롤")
    Private ReadOnly CS_달력첫째줄 As String = HiddenRuntime.eaFkVdCf4("CS_달력첫째줄")
    Private ReadOnly CS_밑줄 As String = HiddenRuntime.eaFkVdCf4("CS_밑줄")
    Private ReadOnly CS_설정 As String = HiddenRuntime.eaFkVdCf4("CS_설정")
    Private ReadOnly CS_시각 As String = HiddenRuntime.eaFkVdCf4("CS_시각")
    Private ReadOnly CS_연수원 As String = HiddenRuntime.eaFkVdCf4("CS_연수원")
    Private ReadOnly CS_연수원Lady As String = HiddenRuntime.eaFkVdCf4("CS_연수원Lady")
    Private ReadOnly CS_이태꼴 As String = HiddenRuntime.eaFkVdCf4("CS_이태꼴")
    Private ReadOnly ED3_06 As String = HiddenRuntime.eaFkVdCf4("ED3_06")
    Private ReadOnly ED3_07 As String = HiddenRuntime.eaFkVdCf4("ED3_07")
    ''' <summary>
    ''' This key mixes scripts in one name, and the call receives it exactly as written, like every
    ''' other key here.
    ''' </summary>
    Private ReadOnly EDックSql_함수_16진수 As String = HiddenRuntime.eaFkVdCf4("EDックSql_함수_16진수")
    Private ReadOnly StrN As String = HiddenRuntime.eaFkVdCf4("StrN")
    Private ReadOnly StrY As String = HiddenRuntime.eaFkVdCf4("StrY")
End Class
