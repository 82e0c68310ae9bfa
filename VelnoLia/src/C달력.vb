Imports FarPoint.Win.Spread

''' <summary>
''' Sets up a seven-column month grid on sheet and spread objects supplied by the caller. Fps달력 and
''' Fp달력 must be assigned before init runs.
''' </summary>
Public Class C달력
    Public Fps달력 As SheetView
    Public Fp달력 As FpSpread
    Public bt오늘 As System.Windows.Forms.Button
    Public is날짜이벤트금지 As Boolean
    Public a날짜(,) As String, p현위치날짜 As Date, point현위치날짜 As Point
    Public color셀바탕색 As System.Drawing.Color

    Private c일정 As CSchedule
    Private 오늘폰트, 요일폰트1, 휴일폰트, F달2자리 As Font

    ''' <summary>
    ''' Columns 0–6 are Sunday to Saturday, and rows 0–5 hold six weeks at height p높이. The Sunday
    ''' header is always drawn in the holiday colour. The Saturday header uses it only when 토요휴무 is
    ''' 2, and the value 1 changes nothing.
    ''' </summary>
    Sub init(ByVal p높이 As Integer)
        If config.cfgFCOLOR = 0 Then
            Fps달력.ActiveSkin = util_Farpoint.BlackSkin
        Else
            Fps달력.ActiveSkin = util_Farpoint.YellowSkin
        End If


        Fp달력.SetCursor(FarPoint.Win.Spread.CursorType.LockedCell, System.Windows.Forms.Cursors.Arrow)

        Fps달력.OperationMode = OperationMode.ReadOnly
        Fps달력.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single

        Fps달력.RowHeaderVisible = False

        Fps달력.ColumnHeader.Columns.Default.Resizable = False

        Fps달력.ColumnHeader.Cells(0, 0).Text = "일"
        Fps달력.ColumnHeader.Cells(0, 1).Text = "월"
        Fps달력.ColumnHeader.Cells(0, 2).Text = "화"

        Fps달력.ColumnHeader.Cells(0, 3).Text = "수"
        Fps달력.ColumnHeader.Cells(0, 4).Text = "목"
        Fps달력.ColumnHeader.Cells(0, 5).Text = "금"

        Fps달력.ColumnHeader.Cells(0, 6).Text = "토"

        Fps달력.ColumnHeader.Rows(0).Height = 17
        Fps달력.Rows(0, 5).Height = p높이

        Fps달력.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fps달력.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center

        Fps달력.DefaultStyle.Locked = True


        Fps달력.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        Fps달력.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fps달력.ColumnHeader.Cells(0, 0).ForeColor = config.color휴일

        Dim c토요휴 As Decimal = util.cfg숫자("토요휴무", , "")

        If c토요휴 = 1 Then

        ElseIf c토요휴 = 2 Then
            Fps달력.ColumnHeader.Cells(0, 6).ForeColor = config.color휴일
        End If

        F달력SizeChanged()
    End Sub

    ''' <summary>
    ''' Turns bt오늘 to the holiday colour on weekends, or when EqualOK, which is reset before the
    ''' call to F오늘기념일, is true after it. The text shows month and day on the first line, then the
    ''' weekday, "(" and the anniversary text.
    ''' </summary>
    Private Function 날짜표시(ByVal 날짜 As Date) As String
        Dim a기념일 As String, EqualOK As Boolean, s달력 As String, 앞 As Integer, 뒤 As Integer

        EqualOK = False
        a기념일 = c일정.F오늘기념일(util.DTOC4(날짜, False), EqualOK)

        If 날짜.DayOfWeek = DayOfWeek.Sunday Or 날짜.DayOfWeek = DayOfWeek.Saturday Or EqualOK Then
            bt오늘.ForeColor = config.color휴일
        Else
            bt오늘.ForeColor = Color.Black
        End If

        s달력 = Format(날짜, "yyyy년 MM월 dd일")

        앞 = 날짜.Month
        뒤 = 날짜.Day
        s달력 = 앞 & "월 " & 뒤 & "일 "

        bt오늘.Text = s달력 + vbCrLf + util.YOIL(날짜, False) + "(" + a기념일
        bt오늘.Font = 오늘폰트
    End Function

    ''' <summary>
    ''' Takes the caller's spread, sheet and today button, lays out the grid at row height p높이 and
    ''' shows the month of p날짜 with the cells on p셀바탕색.
    ''' </summary>
    Public Sub New(ByVal pFp달력 As FpSpread, ByVal pFps달력 As SheetView, ByVal pbt오늘 As System.Windows.Forms.Button, ByVal p날짜 As Date, ByVal p높이 As Integer, ByVal p셀바탕색 As System.Drawing.Color)
        Fp달력 = pFp달력
        Fps달력 = pFps달력
        bt오늘 = pbt오늘
        color셀바탕색 = p셀바탕색
        p현위치날짜 = p날짜
        ReDim a날짜(5, 6)

        오늘폰트 = New Font(bt오늘.Font, FontStyle.Bold)
        요일폰트1 = New Font(Fp달력.Font, FontStyle.Regular)
        휴일폰트 = New Font(Fp달력.Font, FontStyle.Bold)
        F달2자리 = New Font(Fp달력.Font, FontStyle.Regular)

        c일정 = New CSchedule
        c일정.F기념일(False)

        Fps달력.ColumnCount = 7
        Fps달력.RowCount = 6
        init(p높이)
        F달력표시(p날짜, True, False)
    End Sub

    ''' <summary>
    ''' Fills the six weeks around p날짜's month: a날짜 gets each cell's DTOC4 key, days of other
    ''' months are grey, Sundays, holidays (and Saturdays when 토요휴무 is 2) use the holiday colour.
    ''' point현위치날짜 becomes (column, row) of p날짜; is초기화 moves the active cell there again.
    ''' is다시읽기 reloads the anniversaries first. bt오늘 shows today's date.
    ''' </summary>
    Public Function F달력표시(ByVal p날짜 As Date, ByVal is초기화 As Boolean, ByVal is다시읽기 As Boolean) As Boolean
        If is다시읽기 Then c일정.F기념일(True)
        p현위치날짜 = p날짜
        If a날짜 Is Nothing Then ReDim a날짜(5, 6)

        Dim d첫날 As Date = New Date(p날짜.Year, p날짜.Month, 1)
        Dim d시작 As Date = d첫날.AddDays(-CInt(d첫날.DayOfWeek))
        Dim c토요휴 As Decimal = util.cfg숫자("토요휴무", , "")

        For r As Integer = 0 To 5
            For c As Integer = 0 To 6
                Dim d As Date = d시작.AddDays(r * 7 + c)
                Dim is휴일 As Boolean = False
                a날짜(r, c) = util.DTOC4(d, False)
                c일정.F오늘기념일(a날짜(r, c), is휴일)

                With Fps달력.Cells(r, c)
                    .Text = CStr(d.Day)
                    .BackColor = color셀바탕색
                    If d.Month <> p날짜.Month Then
                        .ForeColor = Color.Gray
                        .Font = 요일폰트1
                    ElseIf c = 0 Or is휴일 Or (c = 6 And c토요휴 = 2) Then
                        .ForeColor = config.color휴일
                        .Font = 휴일폰트
                    Else
                        .ForeColor = Color.Black
                        .Font = F달2자리
                    End If
                End With
                If d = p날짜.Date Then point현위치날짜 = New Point(c, r)
            Next
        Next

        If is초기화 Then Fps달력.SetActiveCell(point현위치날짜.Y, point현위치날짜.X)
        날짜표시(config.x가상시계.Date)
        Return True
    End Function

    Public Sub F달력SizeChanged()
        Dim IX As Integer

        ' Splits the width minus 5 evenly over seven columns, with 15 as the minimum. For example,
        ' a width of 355 gives 50 for columns 0–5 and 55 for column 6.
        IX = CInt(util.ROUND((Fp달력.Width - 5) / 7, 0))
        If IX < 15 Then
            IX = 15
        End If

        Fps달력.Columns(0, 5).Width = IX

        Fps달력.Columns(6).Width = IX + 5
    End Sub
End Class
