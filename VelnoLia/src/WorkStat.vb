''' <summary>
''' Builds a month-by-day attendance grid in the Spread sheet. F사원정보 loads the employee numbers
''' once, and F읽기 rebuilds every column, row and colour for the month picked in dt1. An employee's
''' index in alEMPLOYEENO is that employee's grid row, day n is column n, and three summary columns
''' follow the last day. F읽기 fills a row-by-day string array from the query results, overwrites days
''' found in the WorkState table, and counts red cells only on days is정상근무일 accepts. Load must call
''' F사원정보 before F읽기, and bOK keeps the radio buttons from starting a read before load has finished.
''' </summary>
Public Class WorkStat
    ''' <summary>
    ''' Stays False until WorkStat_Load ends; InitializeComponent sets rd출근.Checked, which raises
    ''' CheckedChanged before the employee list exists.
    ''' </summary>
    Dim bOK As Boolean

    ''' <summary>
    ''' Filled by F사원정보 in EMPLOYEENO order; IndexOf on this list maps an employee number to a grid
    ''' row, so with duplicate numbers only the first row ever receives times.
    ''' </summary>
    Dim alEMPLOYEENO As ArrayList
    ''' <summary>
    ''' Recreated on every F읽기 call, together with its column definition arrays.
    ''' </summary>
    Dim fputil As fp유틸

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' 화면 Load 이벤트
    ''' </summary>
    Private Sub WorkStat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The skin and back colour are chosen once per load from cfgFCOLOR; later reads keep them.
        If cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
        End If

        ' Setting the date raises dt1_ValueChanged and flags the read button; the F읽기 call below
        ' clears that flag again.
        dt1.Value = x서버시계

        F사원정보()
        F읽기()

        Label1.Text = "정상근무일의 지각/출근, 조퇴/퇴근은 '적색' 배경의 처리사유 입니다"

        bOK = True
    End Sub

    Public Sub F사원정보()
        '//버전 1.0.6 정보시스템에서 관리하는 사원들(퇴직자 제외)
        alEMPLOYEENO = New ArrayList

        Dim adp As OleDb.OleDbDataAdapter
        Dim conn As New OleDb.OleDbConnection(ConnStr)
        Dim tbl As DataTable
        Dim lData As DataRow
        Dim limax As Integer

        ' The query has no WHERE clause, so the READDATE check in the loop decides which employees
        ' get a row.
        Dim SqlStr As String = "SELECT " & EMPLOYEENO & "," & READDATE & " FROM " & DB.Insa & " ORDER BY " & EMPLOYEENO '//K2

        adp = New OleDb.OleDbDataAdapter(SqlStr, conn)
        tbl = New DataTable
        adp.Fill(tbl)

        For limax = 0 To tbl.Rows.Count - 1
            lData = tbl.Rows(limax)
            ' Rows whose READDATE is empty are skipped; the order of the rows kept becomes the
            ' grid row order.
            If lData.Item(READDATE) <> "" Then
                alEMPLOYEENO.Add(NullToStr(lData(EMPLOYEENO)))
            End If
            lData = Nothing
        Next

    End Sub
    Private Sub bt읽기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt읽기.Click
        '//버전 1.0.6
        F읽기()
    End Sub

    ''' <summary>
    ''' 근무현황
    ''' </summary>
    Public Sub F읽기()
        '//버전 1.0.6
        Me.Cursor = Cursors.WaitCursor

        Dim alDate As ArrayList
        Dim adp As OleDb.OleDbDataAdapter
        Dim conn As New OleDb.OleDbConnection(ConnStr)
        alDate = New ArrayList

        Dim li As Integer = 1
        Dim State1, State2 As String


        ' One entry per day of the picked month, holding the day number and the DayOfWeek value
        ' (Sunday 0, Saturday 6); for example, February in a leap year gives 29 entries.
        For li = 1 To DateTime.DaysInMonth(dt1.Value.Year, dt1.Value.Month)
            Dim xDate As DateTime = New DateTime(dt1.Value.Year, dt1.Value.Month, li)
            alDate.Add(New Integer() {li, xDate.DayOfWeek})
        Next

        fputil = New fp유틸(fp)

        ' The upper bounds give rows 0 to Count+3, one per grid column. For a 30-day month, row 0
        ' is the name, rows 1 to 30 are the days and rows 31 to 33 are the three summary headers;
        ' the column indices used below rely on that layout.
        fputil.spFIELD = New String(alDate.Count + 3, 3) {}

        fputil.spFIELD(0, 0) = "사원명"
        fputil.spFIELD(0, 2) = "" '약자, 
        fputil.spFIELD(0, 3) = ""

        fputil.spFIELD(alDate.Count + 1, 0) = "출근수"
        fputil.spFIELD(alDate.Count + 1, 2) = ""   '문자열위치, 
        fputil.spFIELD(alDate.Count + 1, 3) = ""   '최대자리수    

        fputil.spFIELD(alDate.Count + 2, 0) = "근무시간"
        fputil.spFIELD(alDate.Count + 2, 2) = ""
        fputil.spFIELD(alDate.Count + 2, 3) = ""

        fputil.spFIELD(alDate.Count + 3, 0) = "월급"
        fputil.spFIELD(alDate.Count + 3, 2) = ""
        fputil.spFIELD(alDate.Count + 3, 3) = ""

        For li = 1 To alDate.Count
            fputil.spFIELD(li, 0) = alDate(li - 1)(0)
            fputil.spFIELD(li, 2) = ""   '문자열위치, 
            fputil.spFIELD(li, 3) = "" '최대자리수    
        Next

        fputil.spEXTEND = New String(-1, -1) {}

        ' Clearing both counts first drops the previous read's columns and cells, so a shorter
        ' month leaves no stale day columns.
        fpS.ColumnCount = 0
        fpS.RowCount = 0

        fpS.RowCount = alEMPLOYEENO.Count
        fputil.fp정의(False, True)

        fpS.OperationMode = 2
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        fpS.DefaultStyle.Locked = True
        fpS.RowHeaderVisible = False
        fpS.FrozenColumnCount = 1

        fpS.ColumnHeader.Columns(0).BackColor = Color.Blue
        fpS.ColumnHeader.Columns(0).ForeColor = Color.White

        fpS.Columns(0).BackColor = Color.LightSkyBlue

        ' The last three columns are the summary columns: the late count (ColumnCount-3), the text
        ' from the personnel record (ColumnCount-2) and the hours value (ColumnCount-1).
        fpS.Columns(fpS.ColumnCount - 3, fpS.ColumnCount - 1).HorizontalAlignment = 2

        fpS.ColumnHeader.Columns(fpS.ColumnCount - 3).BackColor = Color.Red
        fpS.ColumnHeader.Columns(fpS.ColumnCount - 3).ForeColor = Color.White
        fpS.ColumnHeader.Columns(fpS.ColumnCount - 1).BackColor = Color.Blue
        fpS.ColumnHeader.Columns(fpS.ColumnCount - 1).ForeColor = Color.White

        fpS.Columns(fpS.ColumnCount - 1).BackColor = Color.LightSkyBlue

        fpS.Columns(0, fpS.ColumnCount - 1).AllowAutoSort = True

        fpS.Columns(0).Width = 43
        For li = 1 To fpS.ColumnCount - 1
            fpS.Columns(li).Width = 33
        Next

        For li = 0 To alEMPLOYEENO.Count - 1
            fpS.Cells(li, 0).Text = alEMPLOYEENO.Item(li)
        Next

        '//버전 1.0.6
        Dim strInTime(alEMPLOYEENO.Count, 31) As String
        Dim iOutTotal(alEMPLOYEENO.Count) As Integer

        ' Every slot starts as "", because the fill loop below only writes into a slot that is
        ' still "".
        For li = 0 To alEMPLOYEENO.Count
            For iROW As Integer = 0 To 31
                strInTime(li, iROW) = ""
            Next
        Next

        Dim lAdp As OleDb.OleDbDataAdapter
        Dim lTable As DataTable

        ' Selects the WorkState rows whose WORKSTATE begins with the 7-character month prefix of
        ' dt1; this table is kept in memory and later filtered per employee and day.
        State1 = "SELECT " & WORKSTATE & "," & EMPLOYEENO & "," & State출입 & " FROM " & DB.WorkState _
            & " WHERE LEFT(" & WORKSTATE & ",7) = ?"

        lAdp = New OleDb.OleDbDataAdapter(State1, conn)
        ' OleDb binds ? placeholders by position, so the "@p1" name does not matter, but the order
        ' of the added parameters does.
        lAdp.SelectCommand.Parameters.AddWithValue("@p1", drLEFT(DTOC4(dt1.Value, False), 7))
        lTable = New DataTable
        lAdp.Fill(lTable)

        If rd출근.Checked = True Then

            ' Arrival mode: keeps the WorkTime rows for the 5-character prefix where the trimmed
            ' IN_TIME출근, padded with spaces and cut to INTIME8SIZE characters, sorts before
            ' REAL_INTIME출근 padded the same way. Padding both sides to the same width makes the
            ' string comparison line up character by character.
            State2 = "SELECT " & WORKSTATE & "," & EMPLOYEENO & "," & State출입 & " FROM " & DB.WorkTime _
                     & " WHERE LEFT(" & WORKSTATE & ",5) = ? AND " _
                     & " LEFT(RTRIM(LTRIM(" & IN_TIME출근 & ")) + SPACE(8)," & INTIME8SIZE & ") < LEFT(RTRIM(LTRIM(" & REAL_INTIME출근 & ")) + SPACE(8)," & INTIME8SIZE & ") AND " _
                     & IN_TIME출근 & " >= 'A'  "

        Else
            ' Leaving mode compares OUT_TIME퇴근 with REAL_OUTTIME퇴근 at OUTTIME8SIZE width, but
            ' still filters on IN_TIME출근 >= 'A'.
            State2 = "SELECT " & WORKSTATE & "," & EMPLOYEENO & "," & State출입 & " FROM " & DB.WorkTime _
                      & " WHERE LEFT(" & WORKSTATE & ",5) = ? AND " _
                      & " LEFT(RTRIM(LTRIM(" & OUT_TIME퇴근 & ")) + SPACE(8)," & OUTTIME8SIZE & ") < LEFT(RTRIM(LTRIM(" & REAL_OUTTIME퇴근 & ")) + SPACE(8)," & OUTTIME8SIZE & ") AND " _
                      & IN_TIME출근 & " >= 'A'  "
        End If

        adp = New OleDb.OleDbDataAdapter(State2, conn)
        adp.SelectCommand.Parameters.AddWithValue("@p1", drLEFT(DTOC(dt1.Value, False, 0), 5))
        Dim tbl As New DataTable
        adp.Fill(tbl)

        For li = 0 To tbl.Rows.Count - 1
            Dim lDr As DataRow
            lDr = tbl.Rows(li)
            Dim lstr() As String

            ' The State출입 value is split on commas: piece 0 yields the day, piece 1 the time, and
            ' piece 4 (arrival) or piece 6 (leaving) the employee number.
            lstr = Split(lDr.Item(State출입), ",")

            Dim lDay As Integer
            ' lDay is used directly as the second index of strInTime, so a value outside 0 to 31
            ' would throw.
            lDay = CInt(drVAL(SUBS(lstr(0), 7, 2), True))
            Dim lNowTime As String
            Dim lEmployeeNo As String
            Dim lIndex As Integer

            lNowTime = SUBS(lstr(1), 1, 5)

            If rd출근.Checked = True Then
                lEmployeeNo = lstr(4)
                If lNowTime >= "A" Then
                    lIndex = alEMPLOYEENO.IndexOf(lEmployeeNo)
                    ' Only the first matching row per employee and day is kept, and the query has
                    ' no ORDER BY, so the database's row order decides which time is shown.
                    If lIndex > -1 AndAlso strInTime(lIndex, lDay) = "" Then
                        strInTime(lIndex, lDay) = lNowTime
                    End If
                End If
            Else
                lEmployeeNo = lstr(6)
                If lNowTime >= "A" Then
                    lIndex = alEMPLOYEENO.IndexOf(lEmployeeNo)
                    If lIndex > -1 AndAlso strInTime(lIndex, lDay) = "" Then
                        strInTime(lIndex, lDay) = lNowTime
                    End If
                End If
            End If
            lDr = Nothing
        Next

        '//토,일요일색상 변경
        For li = 1 To alDate.Count
            ' Sunday headers turn red and Saturday headers blue; the is정상근무일 check below then
            ' turns any non-working day red, which overrides a Saturday's blue.
            Dim lDayOfWeek As Object
            lDayOfWeek = alDate(li - 1)(1)
            If lDayOfWeek = 0 Then
                fpS.ColumnHeader.Columns(li).ForeColor = Color.Red
            ElseIf lDayOfWeek = 6 Then
                fpS.ColumnHeader.Columns(li).ForeColor = Color.Blue
            End If

            '//버전 1.0.6 비정상근무일
            If is정상근무일(New DateTime(dt1.Value.Year, dt1.Value.Month, li)) = False Then
                fpS.ColumnHeader.Columns(li).ForeColor = Color.Red
            End If
        Next

        Dim lDr1 As DataRow
        For li = 0 To alEMPLOYEENO.Count - 1
            ' One query per employee, with the employee number and the month prefix bound in that
            ' order.
            State1 = "SELECT " & EMPLOYEENO & ", " & ATTEND & ", " & LEAVE & " FROM " & DB.Insa & " WHERE " _
                       & EMPLOYEENO & " = ? AND " _
                       & READDATE & " = ? " '//K2

            adp = New OleDb.OleDbDataAdapter(State1, conn)
            adp.SelectCommand.Parameters.AddWithValue("@p1", alEMPLOYEENO.Item(li))
            adp.SelectCommand.Parameters.AddWithValue("@p2", drLEFT(DTOC4(dt1.Value, False), 7))
            Dim _tbl As New DataTable
            adp.Fill(_tbl)

            If _tbl.Rows.Count > 0 Then
                lDr1 = _tbl.Rows(0)
                Dim lout As String
                Dim lin As String
                Dim lStart As String
                ' The text after the ATTEND marker is cut at the LEAVE marker and then split at
                ' the LeaveTime marker. The part before that marker is the start value and the
                ' part after it is the end value; the hours cell gets end minus start.
                Dim lIndexOf As Integer = drAT(ATTEND, lDr1.Item(ATTEND), False)
                lout = SUBS(lDr1.Item(ATTEND), lIndexOf + 1, 10000000)
                lIndexOf = drAT(LEAVE, lout, False)
                lout = SUBS(lout, 1, lIndexOf - 1)
                lIndexOf = drAT(LeaveTime, lout, False)
                lin = SUBS(lout, lIndexOf + 1, 10000000)
                lStart = SUBS(lout, 1, lIndexOf - 1)

                fpS.Cells(li, fpS.ColumnCount - 2).Text = lout
                fpS.Cells(li, fpS.ColumnCount - 1).Text = drVAL(lin, True) - drVAL(lStart, True)
                fpS.Cells(li, fpS.ColumnCount - 1).ForeColor = Color.Blue
            End If


            For lj As Integer = 1 To alDate.Count
                ' Single quotes are doubled because DataView filter syntax needs that. SDATE is
                ' matched against the first 8 characters of the month text plus the day from
                ' STRZERO at width 2.
                lTable.DefaultView.RowFilter = EMPLOYEENO & " = '" & CStr(alEMPLOYEENO.Item(li)).Replace("'", "''") & "' AND " & SDATE & " = '" _
                                                & SUBS(DTOC4(dt1.Value, False), 1, 8) & STRZERO(CDec(lj), 2) & "' "

                If lTable.DefaultView.Count > 0 Then
                    ' A day found in WorkState replaces any time with the "출근상태" marker in violet,
                    ' and the late check below then skips that cell.
                    strInTime(li, lj) = "출근상태" '//
                    fpS.Cells(li, lj).ForeColor = Color.Violet
                End If

                fpS.Cells(li, lj).Text = strInTime(li, lj)

                '//버전 1.0.6
                If strInTime(li, lj) >= "0.3" And strInTime(li, lj) <> "출근상태" Then
                    ' The two checks above compare strings, not numbers, so the cell text is
                    ' ordered as text.
                    Dim lDate As DateTime = New DateTime(dt1.Value.Year, dt1.Value.Month, lj)
                    If rd출근.Checked = True Then
                        If is정상근무일(lDate) = True Then
                            '//토,일요일 제외
                            If alDate(lj - 1)(1) <> 6 Then
                                If alDate(lj - 1)(1) <> 0 Then
                                    fpS.Cells(li, lj).BackColor = Color.Red
                                    fpS.Cells(li, lj).ForeColor = Color.White
                                    '//버전 1.0.6
                                    iOutTotal(li) += 1 '//지각출근합산기능
                                End If
                            End If
                        End If

                        ' The count text is written again for each qualifying cell in arrival
                        ' mode, so after the last day it shows the final total. In leaving mode
                        ' this line never runs, and the column stays blank.
                        fpS.Cells(li, fpS.ColumnCount - 3).Text = TRA(CDec(iOutTotal(li)), "0", "○ ", -1, -1).Trim
                        fpS.Cells(li, fpS.ColumnCount - 3).ForeColor = Color.Red

                    End If
                End If
            Next
        Next

        Dim loSortInfo(1) As FarPoint.Win.Spread.SortInfo

        ' The current-day highlight and the two-key sort apply only when the picked date equals
        ' x서버시계.
        If dt1.Value.Date() = x서버시계 Then

            fpS.ColumnHeader.Columns(x서버시계.Day).BackColor = Color.Green
            fpS.ColumnHeader.Columns(x서버시계.Day).ForeColor = Color.White
            fpS.Columns(x서버시계.Day).BackColor = Color.LightGreen

            ' Scrolls so that the current day's column is in view.
            fp.ShowColumn(0, x서버시계.Day, CType(1, FarPoint.Win.Spread.HorizontalPosition))

            ' Rows are sorted first by the current day's column, then by the last column.
            loSortInfo(0) = New FarPoint.Win.Spread.SortInfo(x서버시계.Day, True, System.Collections.Comparer.Default)
            loSortInfo(1) = New FarPoint.Win.Spread.SortInfo(fpS.ColumnCount - 1, True, System.Collections.Comparer.Default)
        Else
            fp.ShowColumn(0, fpS.ColumnCount - 1, CType(1, FarPoint.Win.Spread.HorizontalPosition))

            loSortInfo(0) = New FarPoint.Win.Spread.SortInfo(fpS.ColumnCount - 1, True, System.Collections.Comparer.Default)
        End If

        ' Sorts every row in place, so grid rows no longer follow alEMPLOYEENO order after this
        ' call.
        fpS.SortRows(0, fpS.RowCount, loSortInfo)


        Me.Text = drLEFT(DTOC4(dt1.Value, False), 7) & "   - 관리자 / 직원현황"

        ' Clears the warning on the read button that dt1_ValueChanged sets.
        F버튼경고(bt읽기, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' One handler for both buttons; a toggle raises CheckedChanged on both, so F읽기 runs twice per
    ''' switch once bOK is True.
    ''' </summary>
    Private Sub rd출근_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd출근.CheckedChanged, rd퇴근.CheckedChanged
        If bOK = False Then Exit Sub
        F읽기()
    End Sub

    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        ' A date change only flags the button; the grid is reloaded when bt읽기 is clicked.
        F버튼경고(bt읽기, True)
    End Sub

    ''' <summary>
    ''' 지정된 휴일은 False 리턴
    ''' </summary>
    Public Function is정상근무일(ByVal d날짜 As DateTime) As Boolean
        Dim alMon As ArrayList
        Dim alMonShow As ArrayList
        Dim alYoil As ArrayList
        Dim alYoilShow As ArrayList

        ' The holiday lists are rebuilt on every call, and F읽기 calls this once per day for the
        ' headers and again for each candidate late cell.
        alMon = New ArrayList
        alMonShow = New ArrayList
        alYoil = New ArrayList
        alYoilShow = New ArrayList

        alMon.Add("20060101") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20060301") : alMonShow.Add("절)  3.1절") '//설명, ex)신정
        alMon.Add("20060505") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20060606") : alMonShow.Add("절)  어린이날") '//설명, ex)신정
        alMon.Add("20060815") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20060926") : alMonShow.Add("절)  광복절") '//설명, ex)신정
        alMon.Add("20061002") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20061009") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20061225") : alMonShow.Add("절)  개천절") '//설명, ex)신정
        alMon.Add("20070101") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20070301") : alMonShow.Add("절)  한글날") '//설명, ex)신정
        alMon.Add("20070505") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20070606") : alMonShow.Add("절)  성탄절") '//설명, ex)신정
        alMon.Add("20070815") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20070926") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20071002") : alMonShow.Add("절)  3.1절") '//설명, ex)신정
        alMon.Add("20071009") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20071225") : alMonShow.Add("절)  어린이날") '//설명, ex)신정
        alMon.Add("20080101") : alMonShow.Add("") '//설명, ex)신정
        alMon.Add("20080301") : alMonShow.Add("절)  광복절") '//설명, ex)신정
        alMon.Add("20080505") : alMonShow.Add("") '//설명, ex)신정

        alYoil = New ArrayList
        alYoilShow = New ArrayList

        alYoil.Add("0001") : alYoilShow.Add("일요일")
        alYoil.Add("0015") : alYoilShow.Add("일요일")
        alYoil.Add("0022") : alYoilShow.Add("일요일")
        alYoil.Add("0023") : alYoilShow.Add("일요일")
        alYoil.Add("0029") : alYoilShow.Add("일요일")
        alYoil.Add("0212") : alYoilShow.Add("일요일")
        alYoil.Add("0513") : alYoilShow.Add("일요일")

        Dim lDate As String = DTOC(d날짜, False, 0)

        ' Dates are compared as strings, so any date whose text sorts before ClaimStartDay counts
        ' as not a regular working day.
        If lDate < ClaimStartDay Then Return False '//불량클레임등록검사출고대장 시작년월일

        ' An exact match on the full date string, or a match of the part taken by SUBS against
        ' alYoil, makes the day a holiday.
        If alMon.IndexOf(lDate) > -1 Then Return False
        If alYoil.IndexOf(SUBS(DTOC(d날짜, True, 0), 5, 4)) > -1 Then Return False

        Return True
    End Function

End Class
