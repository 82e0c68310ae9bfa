Partial Module util

    ''' <summary>
    ''' Rounds up to nPOSI decimal places by scaling by 10^nPOSI, taking the ceiling and scaling
    ''' back, all in Double. For example, 1.231 with 2 gives 123.1, then 124, then 1.24. Negative
    ''' values move toward zero: -1.239 gives -123.9, then -123, then -1.23. A negative nPOSI rounds
    ''' up to tens and above: 123 with -1 gives 130.
    ''' </summary>
    Public Function ROUND올림(ByVal nNUM As Decimal, ByVal nPOSI As Integer) As Decimal
        Return Math.Ceiling(CDbl(nNUM) * Math.Pow(10, nPOSI)) / Math.Pow(10, nPOSI)
    End Function

    'Decimal 소수점 이하를 올림한다.
    Public Function 소수올림(ByVal nNUM As Decimal) As Decimal
        ' Int floors, so any fractional value moves up to the next whole number and whole numbers
        ' stay unchanged. For example, 2.1 gives 3, and -2.5 floors to -3, which is less than
        ' -2.5, so the result is -2.
        If Int(nNUM) < nNUM Then Return Int(nNUM) + 1
        Return Int(nNUM)
    End Function

    '0과 1 사이는 1로 올리고, 그 외에는 소수점 이하를 버린다.
    Public Function 미만소수올림1이상버림(ByVal nNUM As Decimal) As Decimal
        ' Only values strictly between 0 and 1 become 1. Everything else is floored by Int, so 1.9
        ' gives 1 and -0.5 gives -1.
        If nNUM > 0 And nNUM < 1 Then
            Return 1
        End If
        Return Int(nNUM)
    End Function

    '예) 오전인지 오후인지 반각가 0.5 ==》 MOD(xTIMT,1) = 0.5
    Public Function drMOD(ByVal nNUM1 As Decimal, ByVal nNUM2 As Decimal) As Decimal
        ' A zero divisor returns 0 instead of letting Decimal Mod raise a divide-by-zero
        ' exception. The result takes the sign of nNUM1, so -7.5 Mod 2 gives -1.5.
        If nNUM2 = 0 Then Return 0
        Return nNUM1 Mod nNUM2
    End Function

    Public Function TodayYY() As String
        ' Reads the year from x가상시계 rather than the system clock, as the other clock-based helpers
        ' here do.
        Return x가상시계.ToString("yy")
    End Function

    Public Function DAY(ByVal mDATE As Date) As Integer
        Return mDATE.Day
    End Function

    Public Function MONTH(ByVal mDATE As Date) As Integer
        Return mDATE.Month
    End Function

    Public Function YEAR(ByVal mDATE As Date) As Integer
        Return mDATE.Year
    End Function


    Public Function TimeStamp() As String
        ' Combines the DTOC date with the time to four fractional-second digits, then passes that
        ' text and xID through ASPACE with width 20 each. The date and time text alone is 24
        ' characters.
        Return ASPACE(DTOC(x가상시계) + " " + Format(x가상시계, "HH:mm:ss.ffff"), 20) + ASPACE(xID, 20)

    End Function

    Public Function TIME(Optional ByVal is점빼기 As Boolean = False, Optional ByVal is초표시 As Boolean = True) As String

        Dim rTIME As String

        ' Both branches format HH:mm:ss and return it unchanged when is초표시 is True. is점빼기 only
        ' changes the length passed to drLEFT when seconds are hidden: 4 instead of 5.
        If is점빼기 Then
            rTIME = Format(x가상시계, "HH:mm:ss")
            If is초표시 = True Then
                TIME = rTIME
            Else
                TIME = drLEFT(rTIME, 4)
            End If
        Else
            rTIME = Format(x가상시계, "HH:mm:ss")
            If is초표시 = True Then
                TIME = rTIME
            Else
                TIME = drLEFT(rTIME, 5)
            End If

        End If

    End Function


    Public Function ToMiliTIME(ByVal nMiliSEC As Long, Optional ByVal is점빼기 As Boolean = False) As String
        Dim nTimeHour As Integer
        Dim nTimeMinute As Integer
        Dim nTimeSecond As Integer

        ' Splits a millisecond count by peeling off hours, minutes and seconds in turn. For
        ' example, 3,723,456 gives 1 hour with 123,456 left, then 2 minutes with 3,456 left, then
        ' 3 seconds with 456 left. Hours are never wrapped at 24.
        nTimeHour = Int(nMiliSEC / 3600000)
        nMiliSEC = nMiliSEC - nTimeHour * 3600000   '분리하기 전에 시간을 MiliSecond에서 빼주어야 한다.

        nTimeMinute = Int(nMiliSEC / 60000)
        nMiliSEC = nMiliSEC - nTimeMinute * 60000

        nTimeSecond = Int(nMiliSEC / 1000)
        nMiliSEC = nMiliSEC - nTimeSecond * 1000

        If is점빼기 Then
            Return drSTR(nTimeHour, 2) + STRZERO(nTimeMinute, 2) + STRZERO(nTimeSecond, 2) + STRZERO(nMiliSEC, 1)
        Else
            ' Only the first digit of the zero-padded three-digit millisecond field is kept, so
            ' 456 milliseconds shows as a tenth of "4".
            Return drSTR(nTimeHour, 2) + ":" + STRZERO(nTimeMinute, 2) + _
                    ":" + STRZERO(nTimeSecond, 2) + "." + SUBS(STRZERO(nMiliSEC, 3), 1, 1)
        End If
    End Function

    Public Function ToTIME(ByVal nSEC As Long, Optional ByVal is점빼기 As Boolean = False) As String
        Dim nTimeHour As Integer
        Dim nTimeMinute As Integer

        ' Same peeling as ToMiliTIME but in seconds. For example, 3,725 gives 1 hour with 125
        ' left, then 2 minutes and 5 seconds.
        nTimeHour = Int(nSEC / 3600)
        nSEC = nSEC - nTimeHour * 3600

        nTimeMinute = Int(nSEC / 60)
        nSEC = nSEC - nTimeMinute * 60
        If is점빼기 Then
            Return drSTR(nTimeHour, 2) + STRZERO(nTimeMinute, 2) + STRZERO(nSEC, 2)
        Else
            Return drSTR(nTimeHour, 2) + ":" + STRZERO(nTimeMinute, 2) + ":" + STRZERO(nSEC, 2)
        End If
    End Function

    '서버시계교정함수
    '주기적으로 서버시계를 읽어서 클라이언트 시계보정을 시도한다.
    Public Sub F서버시계교정(ByVal nSTART As Long, ByVal nSTART서버시계 As Date)

    End Sub


    '해당시간의 msecond를 구한다.
    Public Function ToMiliSECOND(ByVal mDATE As Date) As Long
        ' Counts milliseconds since midnight and ignores the date part. The largest result,
        ' 86,399,999, fits easily in Long.
        Return mDATE.Hour * 3600000 + mDATE.Minute * 60000 + mDATE.Second * 1000 + mDATE.Millisecond
    End Function

    Public Function ToSECOND(ByVal mDATE As Date) As Long
        Return mDATE.Hour * 3600 + mDATE.Minute * 60 + mDATE.Second
    End Function


    Public Function F날짜차이(ByVal MDAY1 As String, ByVal MDAY2 As String) As Integer
        'C8형태의 날짜 2개
        Dim rNDAY As Integer
        ' Adding 1 makes the count inclusive: the same date twice gives 1, and consecutive days
        ' give 2. If MDAY2 is earlier than MDAY1, the result is zero or negative. Unparseable
        ' input is replaced by x가상시계 inside CTOD.
        rNDAY = CTOD(MDAY2).Subtract(CTOD(MDAY1)).Days + 1
        Return rNDAY
    End Function

    Public Function F시간차(ByVal c시작 As String, ByVal c끝 As String) As Integer
        Dim d시작, d끝 As DateTime
        Dim dTimeSPAN As TimeSpan
        ' Both strings must be in the dashed form F날짜변환C16TOD checks; a malformed string silently
        ' becomes x가상시계. Seconds are always 0, so TotalSeconds is a multiple of 60 before it is
        ' narrowed to Integer.
        d시작 = F날짜변환C16TOD(c시작)
        d끝 = F날짜변환C16TOD(c끝)
        dTimeSPAN = d끝.Subtract(d시작)

        F시간차 = dTimeSPAN.TotalSeconds
    End Function

    Public Function F시간초차(ByVal c시작 As String, ByVal c끝 As String) As Integer
        Dim d시작, d끝 As DateTime
        Dim dTimeSPAN As TimeSpan
        ' Expects 14 digits laid out as year, month, day, hour, minute and second with no
        ' separators. There is no validation here, so a bad field throws from the DateTime
        ' constructor instead of falling back.
        d시작 = F날짜변환C14TOD(c시작)
        d끝 = F날짜변환C14TOD(c끝)
        dTimeSPAN = d끝.Subtract(d시작)

        F시간초차 = dTimeSPAN.TotalSeconds
    End Function

    Public Function F날짜변환C16TOD(ByVal c날짜16 As String) As DateTime
        ' Checks only the separators at positions 5, 8 and 14; any mismatch returns x가상시계. The
        ' numeric substrings are converted implicitly, so a non-numeric or out-of-range field
        ' still throws. Seconds are fixed at 0.
        If SUBS(c날짜16, 5, 1) <> "-" Or SUBS(c날짜16, 8, 1) <> "-" Or SUBS(c날짜16, 14, 1) <> ":" Then
            Return x가상시계
        Else
            Dim dDATE As New DateTime(SUBS(c날짜16, 1, 4), SUBS(c날짜16, 6, 2), SUBS(c날짜16, 9, 2), SUBS(c날짜16, 12, 2), SUBS(c날짜16, 15, 2), 0)
            Return dDATE
        End If
    End Function

    Public Function F날짜변환C14TOD(ByVal c날짜14 As String) As DateTime
        Dim dDATE As New DateTime(SUBS(c날짜14, 1, 4), SUBS(c날짜14, 5, 2), SUBS(c날짜14, 7, 2), SUBS(c날짜14, 9, 2), SUBS(c날짜14, 11, 2), SUBS(c날짜14, 13, 2))
        Return dDATE
    End Function

    'YYYY-MM-DD 형태로 리턴
    Public Function DTOC(ByVal mDATE As Date, Optional ByVal is점빼기 As Boolean = False, Optional ByVal n영문표시 As Integer = 0) As String
        ' Mode 0 honours is점빼기, mode 1 always returns the dashed form, mode 2 returns an English
        ' month name, and any other value returns the placeholder "???? ?? ??".
        If n영문표시 = 0 Then
            If is점빼기 Then
                Return mDATE.ToString("yyyyMMdd")
            Else
                Return mDATE.ToString("yyyy-MM-dd")
            End If
        ElseIf n영문표시 = 1 Then
            Return mDATE.ToString("yyyy-MM-dd")
        ElseIf n영문표시 = 2 Then
            Dim 영문월(11) As String
            영문월(0) = "JANUARY"
            영문월(1) = "FEBRUARY"
            영문월(2) = "MARCH"
            영문월(3) = "APRIL"
            영문월(4) = "MAY"
            영문월(5) = "JUNE"
            영문월(6) = "JULY"
            영문월(7) = "AUGUST"
            영문월(8) = "SEPTEMBER"
            영문월(9) = "OCTOBER"
            영문월(10) = "NOVEMBER"
            영문월(11) = "DECEMBER"

            ' Month is always 1 to 12, so the index stays between 0 and 11. Month 3, day 5 gives
            ' "MARCH 05, " followed by the four-digit year.
            Return 영문월(mDATE.Month - 1) + mDATE.ToString(" dd, yyyy")
        End If

        Return "???? ?? ??"
    End Function

    'YYYY-MM-DD 형태로 리턴
    Public Function DTOC4(ByVal mDATE As Date, Optional ByVal is점빼기 As Boolean = False) As String
        ' Produces the same text as DTOC's default mode, but through the VB Format function.
        If is점빼기 Then
            Return Format(mDATE, "yyyyMMdd")
        Else
            Return Format(mDATE, "yyyy-MM-dd")
        End If
    End Function

    'YYYY-MM-DD 형태로 리턴
    Public Function DTOC4영문지원(ByVal mDATE As Date, ByVal is점빼기 As Boolean, ByVal n영문표시 As Integer) As String
        ' Mirrors DTOC mode for mode, including the placeholder for unknown modes, but formats
        ' through Format.
        If n영문표시 = 0 Then
            If is점빼기 Then
                Return Format(mDATE, "yyyyMMdd")
            Else
                Return Format(mDATE, "yyyy-MM-dd")
            End If
        ElseIf n영문표시 = 1 Then
            Return Format(mDATE, "yyyy-MM-dd")
        ElseIf n영문표시 = 2 Then
            Dim 영문월(11) As String
            영문월(0) = "JANUARY"
            영문월(1) = "FEBRUARY"
            영문월(2) = "MARCH"
            영문월(3) = "APRIL"
            영문월(4) = "MAY"
            영문월(5) = "JUNE"
            영문월(6) = "JULY"
            영문월(7) = "AUGUST"
            영문월(8) = "SEPTEMBER"
            영문월(9) = "OCTOBER"
            영문월(10) = "NOVEMBER"
            영문월(11) = "DECEMBER"

            Return 영문월(mDATE.Month - 1) + Format(mDATE, " dd, yyyy")
        End If

        Return "???? ?? ??"
    End Function

    Public Function dDateStr(ByVal day As Date) As String
        ' dDateStr and dDateStrShort both use DTOC's default, so they return identical dashed
        ' text.
        Return DTOC(day)
    End Function

    Public Function dDateStrShort(ByVal day As Date) As String
        Return DTOC(day)
    End Function

    Public ReadOnly Property dDateStrLong(ByVal day As Date) As String
        Get
            ' All three long-form properties delegate to DTOC4 with no flag, so they return the
            ' same yyyy-MM-dd text.
            Return DTOC4(day)
        End Get
    End Property

    Public ReadOnly Property dDateLongStr(ByVal day As Date) As String
        Get
            Return DTOC4(day)
        End Get
    End Property

    Public ReadOnly Property dDateLong(ByVal day As Date) As String
        Get
            Return DTOC4(day)
        End Get
    End Property


    '날짜 오류체크 YYYY-MM-DD or YYM-MM-DD
    Public Function F날짜오류체크(ByVal p날짜 As String, Optional ByVal is네자리 As Boolean = True) As Boolean
        Dim mDATE As DateTime
        p날짜 = STRT(p날짜, "-", "")

        If is네자리 Then
            If p날짜.Length <> 10 Then Return False
            If SUBS(p날짜, 5, 1) <> "-" Or SUBS(p날짜, 8, 1) <> "-" Then Return False
            Try
                ' The conversion follows the current culture's date parsing. Any exception turns
                ' into a False result rather than propagating.
                mDATE = CType(p날짜, Date)
            Catch ex As Exception
                Return False
            End Try
        Else
            If p날짜.Length <> 8 Then Return False
            If SUBS(p날짜, 3, 1) <> "-" Or SUBS(p날짜, 6, 1) <> "-" Then Return False
            Try
                ' The two-digit year is expanded by YEAR4 before conversion, and failures again
                ' just yield False.
                mDATE = CType(YEAR4(p날짜), Date)
            Catch ex As Exception
                Return False
            End Try
        End If
        Return True
    End Function

    <System.Runtime.CompilerServices.Extension()> Public Function CTOD(ByVal mDATE As String) As Date
        mDATE = mDATE.Trim

        ' Blank input, or any length other than 8 or 10, returns x가상시계. Callers cannot tell that
        ' result apart from a genuine date equal to the current clock value.
        If mDATE.Trim = "" Or (mDATE.Length <> 8 And mDATE.Length <> 10) Then
            Return x가상시계
        ElseIf mDATE.Length = 8 Then
            Try
                If SUBS(mDATE, 3, 1) <> "-" And SUBS(mDATE, 5, 1) <> "-" Then
                    Return x가상시계
                End If
                ' YEAR4's result is converted to Date, and any conversion failure lands in the
                ' Catch that returns x가상시계.
                Return (YEAR4(mDATE))
            Catch ex As Exception
                Return x가상시계
            End Try
        Else
            Try
                If SUBS(mDATE, 5, 1) <> "-" And SUBS(mDATE, 7, 1) <> "-" Then
                    Return x가상시계
                End If
                ' The string is converted implicitly to Date, and a parse failure returns x가상시계.
                Return (mDATE)
            Catch ex As Exception
                Return x가상시계
            End Try
        End If
    End Function

    Public Function FIRSTDAY(ByVal pDATE As String) As String
        Return drLEFT(pDATE, 5) + "01"
    End Function

    Public Function ENDDAY(ByVal pDATE As String) As String
        ' Takes the month from YEAR4's result, rebuilds the date on that month's last day and
        ' returns it in dashed four-digit form. February in a leap year ends on day 29.
        Dim nDATE As Date = YEAR4(pDATE)
        nDATE = New DateTime(nDATE.Year, nDATE.Month, LASTDAY(nDATE))
        Return DTOC(nDATE)
    End Function

    Public Function LASTDAY(ByVal pDATE As Date) As Integer
        Return System.DateTime.DaysInMonth(pDATE.Year, pDATE.Month)
    End Function

    Public Function YOIL(ByVal d날짜 As Date, Optional ByVal is영문표시 As Boolean = False) As String
        If is영문표시 = True Then
            Dim S요일영문(6) As String
            S요일영문(0) = "SUN"
            S요일영문(1) = "MON"
            S요일영문(2) = "TUE"
            S요일영문(3) = "WED"
            S요일영문(4) = "THU"
            S요일영문(5) = "FRI"
            S요일영문(6) = "SAT"
            ' DayOfWeek runs from Sunday = 0 to Saturday = 6, which matches the array order.
            Return S요일영문(d날짜.DayOfWeek)
        Else
            ' The +1 maps DayOfWeek onto character positions in the seven-character string, so
            ' Sunday (0) picks its first character.
            Return SUBS("일월화수목금토", d날짜.DayOfWeek + 1, 1)
        End If
    End Function

    Public Function YOIL(ByVal c날짜 As String, Optional ByVal is영문표시 As Boolean = False) As String
        ' Parses through CTOD, so an unparseable string yields the weekday of x가상시계.
        Return YOIL(CTOD(c날짜), is영문표시)
    End Function


    Public Function nYYYY(ByVal mYY As String) As Integer
        mYY = drLEFT(mYY, 2)
        ' Compares the two leading characters as strings. "00" to "50" map to the 2000s and "51"
        ' to "99" map to the 1900s, so "49" gives 2049 and "51" gives 1951.
        If mYY <= "50" Then
            nYYYY = 2000 + drVAL(mYY, True)
        Else
            nYYYY = 1900 + drVAL(mYY, True)
        End If
    End Function

    Public Function nYY4(ByVal mYY As String) As Integer
        mYY = drLEFT(mYY, 2)
        If mYY <= "50" Then
            ' Returns the year as an offset from 1900: "24" gives 124 and "75" gives 75.
            nYY4 = 100 + drVAL(mYY, True)
        Else
            nYY4 = drVAL(mYY, True)
        End If
    End Function

    Public Function cYY4(ByVal nYY As Integer) As String
        ' Reverses nYY4: 124 gives "24", 75 gives "75", and a negative value has 100 added.
        If nYY >= 100 Then
            cYY4 = STRZERO(nYY - 100, 2)
        ElseIf nYY < 0 Then
            cYY4 = STRZERO(nYY + 100, 2)
        Else
            cYY4 = STRZERO(nYY, 2)
        End If
    End Function

    Public Function cYY(ByVal nYYYY As Integer) As String
        ' Keeps the last two digits of the zero-padded four-digit year, so 1999 gives "99".
        Return SUBS(STRZERO(nYYYY, 4), 3, 2)
    End Function

End Module
