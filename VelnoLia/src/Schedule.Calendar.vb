Imports System.Web
Imports System.Web.Services
Imports System.Drawing

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography


Imports FarPoint.Win.Spread

Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    Private m달력폰트 As System.Drawing.Font                     '달력 글자 fonT
    Private m이전다음달폰트 As System.Drawing.Font                     '이전달/다음달 날짜 fonT
    ''' <summary>
    ''' Six week rows by seven weekday columns of date strings from DTOC4. Week i matches
    ''' month-sheet row i*2.
    ''' </summary>
    Private a월간일자(,) As String                   '월간 배열에 일자
    ''' <summary>
    ''' The 42 entries of a월간일자 in row-major order, so index = week*7 + weekday.
    ''' </summary>
    Private a주간일자() As String                      '주간 배열에 일자
    ''' <summary>
    ''' Set to True by every day-grid edit handler that writes "수정" into the save column.
    ''' </summary>
    Private is값변경 As Boolean                 '키보드 || 값변경시 재계산
    ''' <summary>
    ''' Column of the day-grid cell last entered or button-clicked. EditModeOn reads it to style the
    ''' memo editor.
    ''' </summary>
    Private n편집열 As Integer                       'dayS Edit Column저장변수(EditModeOn)

    ''' <summary>
    ''' Day-grid column indexes. A button click in any of them marks the row as changed.
    ''' </summary>
    Private akqw, akqx, akqy As Integer                  '제목, 체크,  읽기쓰기 전용변수
    Private col구분 As Integer                         '구분
    Private col메모 As Integer                '메모(제목 + 메모)
    Private col저장 As Integer                '저장
    ''' <summary>
    ''' Labels indexed by the combo's selected index, so their order must match the combo's item
    ''' order.
    ''' </summary>
    Private a구분명() As String                      '구분
    Dim m일정 As CSchedule            '일정 class -> 달력처리

    Dim c이전다음달배경 As System.Drawing.Color            '이전달/다음달 날짜 배경색
    Dim c해당월배경 As System.Drawing.Color            '해당월 날짜 배경색
    Dim c공휴일글자 As System.Drawing.Color            '공휴일, 일요일 날짜 폰트색
    ''' <summary>
    ''' Colors for the virtual-clock day: date row and contents row.
    ''' </summary>
    Dim c가상시계날짜, c가상시계내용 As System.Drawing.Color            '가상시계
    ''' <summary>
    ''' Annual-leave schedule rows. Refilled on every F기념일표시 call for the two matching branches.
    ''' </summary>
    Dim dt연차 As System.Data.DataTable           '연차


#Region "   날짜     "
    ''' <summary>
    ''' Every grid cell's text, font and back color is rewritten here before F기념일표시 appends to it,
    ''' so the marks are not doubled.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        dtEdit.Value = dt1.Value
        ' Shows SunToMoon's result for the chosen date after an opening parenthesis, keeping the
        ' part SUBS returns from position 6.
        Me.lb음력.Text = "(" & SUBS(SunToMoon(dt1.Value), 6, 10000000)

        Dim mysbdt, mysbed, mydt As Date
        Dim i, mydd, mydd2, mysc, mymd, mylc, mysr, mycc As Integer '루프, 일자, 다음달일자, 요일, 월말, 이전달월말, 시작행, 이전달일자 수

        ' Subtracting Day-1 gives the first of the month. On the 17th, AddDays(-16) lands on the
        ' 1st.
        mydt = dt1.Value.AddDays(-dt1.Value.Day + 1)    '첫날자
        mysbdt = dt1.Value.AddMonths(-1)                          '이전달
        mysbed = dt1.Value.AddMonths(1)                           '다음달
        ' Sunday is 0, so this is both the first day's weekday and the number of leading days
        ' taken from the previous month.
        mysc = mydt.DayOfWeek                                           '첫날 요일
        mymd = System.DateTime.DaysInMonth(dt1.Value.Year, dt1.Value.Month)               '월말
        mylc = System.DateTime.DaysInMonth(mysbdt.Year, mysbdt.Month)   '이전달월말

        '1주 - 이전달 날짜
        If mysc = 0 Then
            ' A month starting on Sunday still gets a full previous-month week in row 0, so the
            ' month itself begins in week row 1 (sheet row 2).
            mysr = 2 '시작행 : 일요일이 해당월 첫일자인 경우
            For i = 6 To 0 Step -1
                ' Fills right to left with counts down from the previous month's last day. With a
                ' 30-day previous month: 30, 29, 28, …
                FpMonthS.Cells(0, i).Text = mylc - mycc
                FpMonthS.Cells(0, i).Font = m이전다음달폰트
                FpMonthS.Cells(0, i).BackColor = c이전다음달배경
                a월간일자(0, i) = DTOC4(New Date(mysbdt.Year, mysbdt.Month, CInt(FpMonthS.Cells(0, i).Text)), False)
                mycc += 1
            Next
        Else
            ' The first week is shared. With a Wednesday start (mysc=3), cells 2,1,0 get the
            ' previous month's last three days, and the 1st lands in cell 3.
            mysr = 1 '시작행 : 1주부터 시작일경우
            For i = mysc - 1 To 0 Step -1
                FpMonthS.Cells(0, i).Text = mylc - mycc
                FpMonthS.Cells(0, i).Font = m이전다음달폰트
                FpMonthS.Cells(0, i).BackColor = c이전다음달배경
                a월간일자(0, i) = DTOC4(New Date(mysbdt.Year, mysbdt.Month, CInt(FpMonthS.Cells(0, i).Text)), False)
                mycc += 1
            Next
        End If

        '1주이후~마지막주 날짜 채움
        For i = mysr To 6
            ' Only the first filled week starts at the first day's column. Every later week starts
            ' at Sunday.
            If i = mysr Then
                mysc = mysc
            Else
                mysc = 0
            End If

            For j As Integer = mysc To 6
                mydd += 1

                ' After the month ends, numbering restarts at 1 from mydd2 and the dates belong to
                ' the next month (mysbed).
                If mydd > mymd Then
                    mydd2 += 1
                    ' i runs 1 to 6, so (i-1)*2 is the even date row of week rows 0 to 5, and
                    ' a월간일자(i-1, j) is its matching cell.
                    FpMonthS.Cells((i - 1) * 2, j).Text = mydd2
                    FpMonthS.Cells((i - 1) * 2, j).Font = m이전다음달폰트
                    FpMonthS.Cells((i - 1) * 2, j).BackColor = c이전다음달배경
                    a월간일자(i - 1, j) = DTOC4(New Date(mysbed.Year, mysbed.Month, mydd2), False)
                Else
                    FpMonthS.Cells((i - 1) * 2, j).Text = mydd
                    FpMonthS.Cells((i - 1) * 2, j).Font = m달력폰트
                    FpMonthS.Cells((i - 1) * 2, j).BackColor = c해당월배경
                    a월간일자(i - 1, j) = DTOC4(New Date(dt1.Value.Year, dt1.Value.Month, mydd), False)
                End If
            Next
        Next

        '주간 데이터 생성
        ReDim a주간일자(41)
        ' VB procedure locals start at zero on each call, so mydd, mydd2 and mycc need no reset
        ' before their first use above. Only mydd is reused here as the flat index.
        mydd = 0
        For i = 0 To 5
            For j As Integer = 0 To 6
                a주간일자(mydd) = a월간일자(i, j)
                mydd += 1
            Next
        Next

        Me.Cursor = Cursors.WaitCursor
        F기념일표시()
        ' Holiday marks are applied first so that the schedule display sees the finished date
        ' cells.
        F화면설정맨뒤(-1) '스케쥴 읽기 및 표시
        ' Bounds the period pickers to the whole visible grid, from the leading previous-month day
        ' to the trailing next-month day.
        dt기간1.Value = CTOD(a주간일자(0))
        dt기간2.Value = CTOD(a주간일자(a주간일자.Length - 1))
        Me.Cursor = Cursors.Arrow
    End Sub


    '주간날짜
    Private Sub F주간날짜표시()
        '날짜
        FpWeekS.RowCount = 0 : FpWeekS.RowCount = a주간일자.Length
        ' Builds one week-sheet row per grid date, using the same 42 entries as the month sheet,
        ' and recolors each row from scratch.
        Dim mydd, i As Integer
        For mydd = 0 To a주간일자.Length - 1
            FpWeekS.Cells(mydd, 0).Text = a주간일자(mydd) & " : " & YOIL(CTOD(a주간일자(mydd)), False) & "요일"
        Next

        '색깔 정리
        For mydd = 0 To a주간일자.Length - 1
            FpWeekS.Cells(mydd, 0).ForeColor = Color.Black
            FpWeekS.Cells(mydd, 0).BackColor = c해당월배경
            FpWeekS.Cells(mydd, 1).BackColor = Color.White
            ' Weekends share the holiday font color, unlike the month sheet, where Saturday's
            ' color comes from configuration.
            If CTOD(a주간일자(mydd)).DayOfWeek = DayOfWeek.Sunday Or CTOD(a주간일자(mydd)).DayOfWeek = DayOfWeek.Saturday Then
                FpWeekS.Cells(mydd, 0).ForeColor = c공휴일글자
            End If

            ' Two holiday lists are matched on different substrings of the same date string. Both
            ' paint the row in holiday color.
            i = m일정.al공휴일.IndexOf(SUBS(a주간일자(mydd), 3, 10000000))
            If i > -1 Then
                FpWeekS.Cells(mydd, 0).Text = FpWeekS.Cells(mydd, 0).Text & " : " & m일정.al공휴일제목(i)
                FpWeekS.Cells(mydd, 0).ForeColor = c공휴일글자
            End If

            i = m일정.al공휴일2.IndexOf(SUBS(a주간일자(mydd), 6, 5))
            If i > -1 Then
                FpWeekS.Cells(mydd, 0).Text = FpWeekS.Cells(mydd, 0).Text & " : " & m일정.al공휴일제목2(i)
                FpWeekS.Cells(mydd, 0).ForeColor = c공휴일글자
            End If

            ' The list is rebuilt for dt1's year on every row, so grid days spilling into the
            ' neighboring year are matched against that year's list.
            m일정.F평일과세_휴일회피처리(dt1.Value.Year)
            i = m일정.al평일과세_휴일회피처리.IndexOf(SUBS(a주간일자(mydd), 6, 5))
            If i > -1 Then
                ' These special days append with " ; " and keep the existing color, so they read
                ' differently from holidays.
                FpWeekS.Cells(mydd, 0).Text = FpWeekS.Cells(mydd, 0).Text & " ; " & m일정.al평일제목(i)
            End If

            i = m일정.al평일불규칙.IndexOf(SUBS(a주간일자(mydd), 3, 10000000))
            If i > -1 Then
                FpWeekS.Cells(mydd, 0).Text = FpWeekS.Cells(mydd, 0).Text & " ; " & m일정.al평일불규칙제목(i)
            End If
            ' The virtual-clock day is recolored last, so it overrides the weekday and holiday
            ' back colors set above.
            If a주간일자(mydd) = DTOC4(x가상시계, False) Then
                FpWeekS.Cells(mydd, 0).BackColor = c가상시계날짜
                FpWeekS.Cells(mydd, 1).BackColor = c가상시계내용
            End If
        Next
    End Sub

#End Region


    '달력화면에 기념일 표시
    Public Function F기념일표시() As Boolean
        ' Marks holidays, special days, the virtual-clock day and annual leave on the month sheet.
        ' It reads a월간일자 and appends to cell text, so dt1_ValueChanged must have refilled both
        ' first.
        Dim i, j, k, l As Integer

        '초기화
        For i = 0 To 5
            For j = 0 To 6
                ' Only date rows (i*2) are reset. Column 0 is Sunday and column 6 is Saturday.
                Select Case j
                    Case 0
                        FpMonthS.Cells(i * 2, j).ForeColor = color휴일
                    Case 6
                        ' Saturday's color comes from configuration: 1 means blue, 2 means the
                        ' holiday color, anything else means black.
                        Select Case cfg숫자("주말색변경", "토요일", "")
                            Case 1
                                FpMonthS.Cells(i * 2, j).ForeColor = Color.Blue
                            Case 2
                                FpMonthS.Cells(i * 2, j).ForeColor = color휴일
                            Case Else
                                FpMonthS.Cells(i * 2, j).ForeColor = Color.Black
                        End Select
                    Case Else
                        FpMonthS.Cells(i * 2, j).ForeColor = Color.Black
                End Select
            Next
        Next

        For i = 0 To 5
            For j = 0 To 6
                ' IndexOf returns the first match only, so a date listed twice shows just the
                ' first title.
                k = m일정.al공휴일.IndexOf(SUBS(a월간일자(i, j), 3, 10000000))
                If k > -1 Then
                    FpMonthS.Cells(i * 2, j).Text = FpMonthS.Cells(i * 2, j).Text & " : " & m일정.al공휴일제목(k)
                    FpMonthS.Cells(i * 2, j).ForeColor = color휴일
                End If
            Next
        Next

        ' Rebuilt again inside the loop below, each time for dt1's year.
        m일정.F평일과세_휴일회피처리(dt1.Value.Year)
        For i = 0 To 5
            For j = 0 To 6
                k = m일정.al공휴일2.IndexOf(SUBS(a월간일자(i, j), 6, 5))
                If k > -1 Then
                    FpMonthS.Cells(i * 2, j).Text = FpMonthS.Cells(i * 2, j).Text & " : " & m일정.al공휴일제목2(k)
                    FpMonthS.Cells(i * 2, j).ForeColor = color휴일
                End If

                m일정.F평일과세_휴일회피처리(dt1.Value.Year)
                k = m일정.al평일과세_휴일회피처리.IndexOf(SUBS(a월간일자(i, j), 6, 5))
                If k > -1 Then
                    FpMonthS.Cells(i * 2, j).Text = FpMonthS.Cells(i * 2, j).Text _
                    & " : " & m일정.al평일제목(k)
                End If

                k = m일정.al평일불규칙.IndexOf(SUBS(a월간일자(i, j), 3, 10000000))
                If k > -1 Then
                    FpMonthS.Cells(i * 2, j).Text = FpMonthS.Cells(i * 2, j).Text _
                    & " : " & m일정.al평일불규칙제목(k)
                End If

                '가상시계
                If a월간일자(i, j) = DTOC4(x가상시계, False) Then
                    ' Only the virtual-clock cell's date row gets a new back color. Every other
                    ' cell's contents row goes back to white, clearing any earlier highlight.
                    FpMonthS.Cells(i * 2, j).BackColor = c가상시계날짜
                    FpMonthS.Cells(i * 2 + 1, j).BackColor = c가상시계내용
                Else
                    FpMonthS.Cells(i * 2 + 1, j).BackColor = Color.White
                End If
            Next
        Next


        '지원 전용 연차조회
        If xJIGWON = "soldelix" Or xJIGWON = "경희심리" Then
            ' Annual leave is read directly from the database on every call, and only for these
            ' two branch values.
            Dim iConnection0 As OleDbConnection = New OleDbConnection(ConnStr)
            ' Only leave rows that have an actual assignee are read, newest start date first.
            Dim iCommand0 As New OleDbDataAdapter("SELECT * FROM 스케쥴 WHERE 사람ID = '연차' AND (g실제담당자 <>'')  ORDER BY 시작날짜 DESC", iConnection0)
            dt연차 = New DataTable : iCommand0.Fill(dt연차)

            Dim iAry0() As String, iAry() As String
            Dim dt연차일 As DateTime
            Dim ary연차내용 As New ArrayList, ary연차일 As New ArrayList

            '## 분리 및 읽어주기
            For i = 0 To dt연차.DefaultView.Count - 1
                ' One 내용 value holds several leave entries separated by ☆. Parts of 20 characters
                ' or fewer are dropped as not being full entries.
                iAry0 = drSPLIT(CStr(dt연차.DefaultView(i)("내용")), "☆", 0, 1000)
                For j = 0 To iAry0.Length - 1
                    If iAry0(j).Length > 20 Then
                        ary연차내용.Add(iAry0(j))
                    End If
                Next
            Next

            '## 실제 분리 
            For i = 0 To ary연차내용.Count - 1
                ' Fields are separated by ★. Field 1 holds the start date and field 2 the end
                ' date, each read from its first 10 characters.
                iAry = drSPLIT(CStr(ary연차내용(i)), "★", 0, 1000)

                dt연차일 = CTOD(drLEFT(iAry(1), 10))

                ' The start day is always added, even if the end is not after it. Days are then
                ' added until the next day's string passes the end string, so the end day itself
                ' is marked. A start on the 10th and end on the 12th gives the 10th, 11th and 12th.
                Do
                    If ary연차일.IndexOf(DTOC4(dt연차일, False)) = -1 Then
                        ary연차일.Add(DTOC4(dt연차일, False))
                    End If
                    dt연차일 = dt연차일.AddDays(+1)

                    ' The comparison is between strings, so it orders correctly only if DTOC4 and
                    ' the stored text share a sortable date format.
                    If DTOC4(dt연차일, False) > drLEFT(iAry(2), 10) Then Exit Do
                Loop
            Next

            '## 표시한다 
            For i = 0 To 5
                For j = 0 To 6
                    ' ary연차일 has no duplicates, so overlapping leave marks a day only once.
                    l = ary연차일.IndexOf(a월간일자(i, j))
                    If l > -1 Then
                        Dim cellText As String = FpMonthS.Cells(i * 2, j).Text

                        ' A cell holding only its day number (two characters or fewer) gets a dot
                        ' separator. A cell already carrying a holiday title gets just a space.
                        FpMonthS.Cells(i * 2, j).Text = cellText & StrIF(cellText.Length <= 2, " ㆍ연차", " 연차")
                    End If
                Next
            Next


        End If

    End Function

    '################################################################################################
    '#  컨트롤 변경 이벤트
    '################################################################################################

    '탭콘트롤 변경
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Button colors are reset first so that only tab 4 ends up with the sky-blue prev/next
        ' buttons.
        F화면설정기본()
        bt전월.BackColor = SystemColors.Control
        bt다음달.BackColor = SystemColors.Control
        bt전월.ForeColor = SystemColors.ControlText
        bt다음달.ForeColor = SystemColors.ControlText

        Select Case (TabControl1.SelectedIndex)
            Case 0 : Me.FpMonth.Focus()
            Case 1 : Me.FpWeek.Focus()
            Case 2 : Me.Fp반복.Focus()
            Case 3 : Me.FpDay.Focus()
            Case 4
                bt전월.BackColor = Color.SkyBlue
                bt다음달.BackColor = Color.SkyBlue
                bt전월.ForeColor = Color.White
                bt다음달.ForeColor = Color.White
                ' On tab 4, index 0 of cb오늘 is never left selected: it is moved to 1.
                If cb오늘.SelectedIndex = 0 Then cb오늘.SelectedIndex = 1
                Me.Web오늘.Focus()
        End Select


        ' Filters are hidden on every tab from index 2 upward, not only the day tab.
        ckID별.Visible = BooIF(TabControl1.SelectedIndex >= 2, False, True)                 'FpDay에서는 숨긴다 
        ck완료포함.Visible = BooIF(TabControl1.SelectedIndex >= 2, False, True)                 'FpDay에서는 숨긴다 
        ck공개only.Visible = BooIF(TabControl1.SelectedIndex >= 2, False, True)                 'FpDay에서는 숨긴다 
        ck컬러표시.Visible = BooIF(TabControl1.SelectedIndex >= 2, False, True)                     'FpDay에서는 숨긴다 
        ' These two also need ChkPass permission; the order filter needs both the order-management
        ' and schedule-order permissions.
        ck만기어음.Visible = BooIF(TabControl1.SelectedIndex >= 2, False, True) And ChkPass("스케쥴만기어음", 1, "")
        ck주문관리.Visible = BooIF(TabControl1.SelectedIndex >= 2, False, True) And ChkPass("주문관리", 1, "") And ChkPass("스케쥴주문관리", 1, "")

        ' Refresh shows only on tabs 0 to 2 and only when the per-ID view is off.
        bt새로고침.Visible = Not ckID별.Checked And TabControl1.SelectedIndex < 3
    End Sub

    Private Sub FpDay_ComboSelChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpDay.ComboSelChange
        Dim mysr, mysc As Integer
        ' Row comes from the sheet's active cell; the column value here is the combo's selected
        ' item index, not a sheet column.
        mysr = FpDayS.ActiveRowIndex : mysc = CType(e.EditingControl, FarPoint.Win.FpCombo).SelectedIndex

        ' Writes the matching a구분명 label into the category column, whichever column holds the
        ' combo.
        FpDayS.Cells(mysr, col구분).Text = a구분명(mysc)
        FpDayS.Cells(mysr, col저장).Text = "수정"
        ' Unlike a memo edit, a combo change repaints its row at once.
        is값변경 = True
        F입력변화체크화면색칠(mysr)
    End Sub

    Private Sub FpDay_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpDay.EditChange
        Dim mysr, mysc As Integer
        mysr = FpDayS.ActiveRowIndex : mysc = FpDayS.ActiveColumnIndex
        ' Only typing in the memo column counts as a change. Its repaint waits for EditModeOff.
        If mysc = col메모 Then
            FpDayS.Cells(mysr, col저장).Text = "수정"
            is값변경 = True
        End If
    End Sub

    Private Sub FpDay_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpDay.ButtonClicked
        Dim mysr, mysc As Integer
        mysr = FpDayS.ActiveRowIndex : mysc = FpDayS.ActiveColumnIndex

        n편집열 = mysc
        ' Button clicks in other columns still update n편집열 but leave the row unmarked.
        If mysc = akqw Or mysc = akqx Or mysc = akqy Then
            FpDayS.Cells(mysr, col저장).Text = "수정"
            is값변경 = True
            F입력변화체크화면색칠(mysr)
        End If
    End Sub

    Private Sub FpDay_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpDay.EnterCell
        ' Forcing edit mode on every cell entry raises EditModeOn, which reads the column just
        ' stored here.
        n편집열 = e.Column
        Me.FpDay.EditMode = True
    End Sub

    Private Sub FpDay_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpDay.EditModeOn
        If n편집열 = col메모 Then
            ' The cast assumes the memo column edits through a general cell type.
            Dim mye As FarPoint.Win.Spread.CellType.GeneralEditor = CType(FpDay.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
            mye.BackColor = Color.GreenYellow
            mye.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.Begindoc
            FpDay.ImeMode = Windows.Forms.ImeMode.Hangul
        End If
    End Sub
    Private Sub FpDay_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpDay.EditModeOff
        ' Passes -1 instead of the row index that the other day-grid handlers pass, so every
        ' pending memo edit is repainted when editing ends.
        F입력변화체크화면색칠(-1)
    End Sub


End Class
