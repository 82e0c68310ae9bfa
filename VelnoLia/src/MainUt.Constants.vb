Partial Module MainUt
    Public Const KorFont As String = "굴림" ' the Korean font of the screens
    ' Tables of the schedule screen
    Public Const gs스케줄 As String = "스케쥴"
    Public Const gs반복일정 As String = "반복일정"
    Public Const gs일감전용 As String = "일감전용"
    Public Const gs일감복사 As String = "일감복사"
End Module
