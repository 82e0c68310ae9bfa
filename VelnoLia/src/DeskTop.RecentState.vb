Partial Public Class DeskTop

    ' The recent-activity panel's state (DeskTop.Reception): the salesman and business number it was read for,
    ' the counts it shows, the contribution total and the messenger rows.
    Dim 선택사업번호 As String = ""
    Dim m영업자 As String = ""
    Dim m거래처코드 As String = ""
    Dim m거래처번호 As Integer
    Dim m기여금액 As Integer
    Dim m메신저건수 As Integer, m접수건수 As Integer, m오늘건수 As Integer, m영업건수 As Integer
    Dim m특별등급 As Boolean
    Dim dt메신저 As DataTable

    ' The layout setting read at Load from position 19 of m화면배치.
    Dim m화면배치나머지 As String
End Class
