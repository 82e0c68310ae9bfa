''' <summary>
''' A date of the Korean lunisolar calendar, converted through System.Globalization.KoreanLunisolarCalendar.
''' New(년, 월, 일) takes a lunar date (ordinary month, not the leap month) and gives SolarDate;
''' ConvertFromSolarDate takes a solar date and gives LunaDate as "yyyy-MM-dd" (a leap month is shown
''' with its month number). Dates outside the calendar's range (1583-2050) throw ArgumentOutOfRangeException.
''' </summary>
Public Class LunisolarDate

    Private Shared ReadOnly 음력 As New System.Globalization.KoreanLunisolarCalendar

    Public SolarDate As Date
    Public LunaDate As String = ""
    Public is윤달 As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal 년 As String, ByVal 월 As String, ByVal 일 As String)
        Dim y As Integer = CInt(Val(년)), m As Integer = CInt(Val(월)), d As Integer = CInt(Val(일))
        ' The calendar counts the leap month as a month of its own, so months from the leap month on
        ' are one higher there.
        Dim 윤달 As Integer = 음력.GetLeapMonth(y)
        Dim 월번호 As Integer = m
        If 윤달 > 0 AndAlso m >= 윤달 Then 월번호 = m + 1
        SolarDate = 음력.ToDateTime(y, 월번호, d, 0, 0, 0, 0)
        LunaDate = Format(y, "0000") & "-" & Format(m, "00") & "-" & Format(d, "00")
    End Sub

    Public Shared Function ConvertFromSolarDate(ByVal solarDate As Date) As LunisolarDate
        Dim r As New LunisolarDate
        r.SolarDate = solarDate.Date
        Dim y As Integer = 음력.GetYear(solarDate)
        Dim 월번호 As Integer = 음력.GetMonth(solarDate)
        Dim d As Integer = 음력.GetDayOfMonth(solarDate)
        Dim 윤달 As Integer = 음력.GetLeapMonth(y)
        Dim m As Integer = 월번호
        If 윤달 > 0 AndAlso 월번호 >= 윤달 Then
            m = 월번호 - 1
            r.is윤달 = (월번호 = 윤달)
        End If
        r.LunaDate = Format(y, "0000") & "-" & Format(m, "00") & "-" & Format(d, "00")
        Return r
    End Function
End Class
