Partial Class MainMdi
    ' Fields its code uses and no piece declared (types from their uses).
    Private btn오늘날씨() As Button ' today's weather buttons on pbx날씨
    Private btn내일날씨() As Button ' tomorrow's weather buttons on pbx날씨
    Private intFocusDc As Integer ' what the pointer is over: 1 weekly button, 0 weather button, 2 neither
    Private dt일정 As DataTable ' today's alarms of o일정
    Private is일정표시요청 As Boolean
    Private is날씨버튼클릭요청 As Boolean
    Private th날씨 As Threading.Thread
    Private al즐겨찾기영역 As ArrayList ' the screen areas of the favourite buttons, paired by index
    Private p마우스위치 As Point
    Private p환율기본위치 As Point
    Private n선택아이콘번호 As Integer = -1
    Private x즐겨찾기목록 As String = "" ' the favourites as last saved
    Private x이전즐겨찾기 As String = "" ' the favourites string last written
    Private x이전환경설정 As String = "" ' the settings string last written
    Private x날씨갱신시각 As String = "" ' when the weather was last read
    ' Separators of the menu and favourites texts
    Private Const kp파이프 As String = "|"
    Private Const kp콤마 As String = ","
    Private Const kp달러표시 As String = "$"
    Private Const kp느낌표 As String = "!"
    Private Const kpTAB As String = vbTab
    Private Const drNewLine As String = vbCrLf
End Class
