''' <summary>
''' Shows one month as a six-week grid in which each weekday owns two columns, with a date row above
''' a schedule row, and fills it from the selected site's schedule text. FNEW runs every refresh in
''' a fixed order. F일정읽기 parses the text into 일정, arR1 and arR2. F달력표시 writes the day numbers and
''' each cell's date key into ar요일체크, then adds holiday titles. F색칠 lays the courses onto the
''' schedule rows. These steps share those arrays by index, so the order matters, and navigation,
''' the site radios and saving all end in FNEW.
''' </summary>
Public Class 연수원
    Private CSchedule As CSchedule
    Private FONT11 As Font
    Private FONT11_BOLD As Font
    Private FONT13_BOLD As Font
    Private S평일_휴일표시 As String
    Private 글자색_휴일 As Color
    Private 색_평일 As Color
    Private 색_평일2 As Color
    Private 색_토요일 As Color
    Private 색_토요일월 As Color
    Private 색_일요일 As Color
    Private 색_일요일월 As Color
    Private 색_가상시계 As Color
    ''' <summary>
    ''' Date key of each grid cell, indexed by week row 0-5 and weekday column 0-6 with 0 = Sunday,
    ''' in DTOC4's form; holidays and courses are matched against it as strings.
    ''' </summary>
    Private ar요일체크(,) As String
    Private 요일체크() As String
    Private mTable As DataTable
    ''' <summary>
    ''' Site text as loaded, and below it its lines split on Chr(13); a line's index in 일정 is also
    ''' its index in arR1 and arR2.
    ''' </summary>
    Private 원본일정 As String
    Private 일정() As String
    ''' <summary>
    ''' Start and end dates of each line (first 10 characters of comma fields 1 and 2), kept in line
    ''' order so IndexOf results point back into 일정.
    ''' </summary>
    Private arR1 As ArrayList
    Private arR2 As ArrayList
    ''' <summary>
    ''' False until FORM_LOAD has run its own FNEW, so the picker and radio handlers do not refresh
    ''' while the form is being set up.
    ''' </summary>
    Private loading As Boolean

    Private Sub FORM_LOAD(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each weekday header spans its column pair, matching the two-column day cells below.
        FpS.ColumnHeader.Cells(0, 0).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 2).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 4).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 6).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 8).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 10).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 12).ColumnSpan = 2

        Fp.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating '마우스 오버 텍스트
        Fp.TextTipDelay = 1
        Fp.TextTipAppearance = TipApp

        FpS.DefaultStyle.Locked = True

        FpS.RowHeaderVisible = False
        FpS.DefaultStyle.Font = FONT11_BOLD
        FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FpS.ColumnHeader.Cells(0, 0).ForeColor = config.color휴일
        FpS.SelectionBackColor = Me.색_평일


        FpS.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors

        FpS.ColumnHeader.Cells(0, 12).ForeColor = config.color휴일

        ' Multiline so the Chr(13)-joined titles appended to a date cell show on separate lines.
        TxtCell.Multiline = True

        FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FpS.DefaultStyle.CellType = TxtCell
        ' Date rows are the even rows; their day numbers and titles are left-aligned while the odd
        ' schedule rows stay centred.
        FpS.Rows(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        CSchedule.F기념일(False)

        FNEW()

        loading = True

    End Sub
    ''' <summary>
    ''' Colours and annotates the date cells (even rows, left column of each pair). Titles are
    ''' appended after Chr(13), which works only because F달력표시 rewrites each date cell's text just
    ''' before calling this.
    ''' </summary>
    Public Function F기념일표시() As Boolean
        Dim iR As Integer, iC As Integer
        For iR = 0 To 5
            For iC = 0 To 6
                ' Column 0 (Sunday) gets the holiday colour; the Saturday column follows the 휴일/추석
                ' setting, with 1 for blue, 2 for the holiday colour and any other value for
                ' black.
                Select Case iC '일요일(빨강), 토요일(파랑)
                    Case 0
                        FpS.Cells(iR * 2, iC * 2).ForeColor = config.color휴일
                    Case 6
                        Select Case cfg숫자("휴일", "추석", "")
                            Case 1
                                FpS.Cells(iR * 2, iC * 2).ForeColor = Color.Blue
                            Case 2
                                FpS.Cells(iR * 2, iC * 2).ForeColor = config.color휴일
                            Case Else
                                FpS.Cells(iR * 2, iC * 2).ForeColor = Color.Black
                        End Select
                    Case Else
                        FpS.Cells(iR * 2, iC * 2).ForeColor = Color.Black
                End Select
            Next
        Next
        Dim I As Integer
        For iR = 0 To 5
            For iC = 0 To 6
                ' al공휴일 and al평일불규칙 are matched on SUBS(key, 3, 10000000) of the cell's date key,
                ' while al공휴일2 and the weekday list use SUBS(key, 6, 5), so each list must hold
                ' keys cut the same way.
                I = Me.CSchedule.al공휴일.IndexOf(SUBS(ar요일체크(iR, iC), 3, 10000000))
                If I > -1 Then
                    FpS.Cells(iR * 2, iC * 2).Text = FpS.Cells(iR * 2, iC * 2).Text & Chr(13) & Me.CSchedule.al공휴일제목(I)
                    FpS.Cells(iR * 2, iC * 2).ForeColor = config.color휴일
                End If
            Next
        Next
        CSchedule.F평일과세_휴일회피처리(Me.dt1.Value.Year)
        For iR = 0 To 5
            For iC = 0 To 6
                I = Me.CSchedule.al공휴일2.IndexOf(SUBS(ar요일체크(iR, iC), 6, 5))
                If I > -1 Then
                    FpS.Cells(iR * 2, iC * 2).Text = FpS.Cells(iR * 2, iC * 2).Text & Chr(13) & Me.CSchedule.al공휴일제목2(I)
                    FpS.Cells(iR * 2, iC * 2).ForeColor = config.color휴일
                End If
                CSchedule.F평일과세_휴일회피처리(Me.dt1.Value.Year) '휴일회피를 다시 실행함.
                I = Me.CSchedule.al평일과세_휴일회피처리.IndexOf(SUBS(ar요일체크(iR, iC), 6, 5))
                If I > -1 Then
                    ' Weekday titles are appended without changing the text colour.
                    FpS.Cells(iR * 2, iC * 2).Text = FpS.Cells(iR * 2, iC * 2).Text & Chr(13) & Me.CSchedule.al평일제목(I)
                End If
                I = Me.CSchedule.al평일불규칙.IndexOf(SUBS(ar요일체크(iR, iC), 3, 10000000))
                If I > -1 Then
                    FpS.Cells(iR * 2, iC * 2).Text = FpS.Cells(iR * 2, iC * 2).Text & Chr(13) & Me.CSchedule.al평일불규칙제목(I)
                End If
                ' Compared in the same DTOC4 form as ar요일체크, so only the cell on config.x가상시계's
                ' date gets the virtual-clock background.
                If ar요일체크(iR, iC) = DTOC4(config.x가상시계, False) Then
                    FpS.Cells(iR * 2, iC * 2).BackColor = Me.색_가상시계
                End If
            Next
        Next
    End Function
    Private Sub bt다음달_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다음달.Click
        ' Changing dt1 raises ValueChanged, which refreshes through FNEW once loading is True.
        dt1.Value = dt1.Value.AddMonths(1)
    End Sub
    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        dt1.Value = dt1.Value.AddMonths(-1)
    End Sub
    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
    End Sub
    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        FNEW()
    End Sub
    Private Sub dt1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        ' FORM_LOAD calls FNEW itself, so this skips the refresh during setup.
        If loading = False Then Exit Sub
        FNEW()
    End Sub
    ''' <summary>
    ''' F일정읽기 clears the schedule rows and parses the text, F달력표시 builds this month's keys, and F색칠
    ''' needs both. tb일정 is reloaded from the table each time, so unsaved edits there are lost. An
    ''' exception shows a message box and skips the remaining steps.
    ''' </summary>
    Private Sub FNEW()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Switches back to the calendar tab so the refreshed grid is what the user sees.
            TabControl1.SelectedIndex = 0
            F일정읽기()
            F달력표시()
            F색칠()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub F일정읽기()
        tb일정.Text = ""
        Dim OC As OleDb.OleDbConnection
        OC = New OleDb.OleDbConnection(config.ConnStr)
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM 일정 WHERE 명칭='부산제주'", OC)
        mTable = New DataTable
        ' Fill opens and closes the connection itself. Rows for both sites come back, and the
        ' RowFilter picks one by 항목; with no matching row, tb일정 stays empty.
        da.Fill(mTable)
        If rd부산.Checked = True Then
            mTable.DefaultView.RowFilter = "항목='부산'"
            If mTable.DefaultView.Count > 0 Then tb일정.Text = mTable.DefaultView(0).Item("내용")
            bt적용.Text = "부산공지적용"
            rd부산.ForeColor = Color.Blue
            rd제주.ForeColor = Color.Black
        Else
            mTable.DefaultView.RowFilter = "항목='제주'"
            If mTable.DefaultView.Count > 0 Then tb일정.Text = mTable.DefaultView(0).Item("내용")
            bt적용.Text = "제주공지적용"
            rd부산.ForeColor = Color.Black
            rd제주.ForeColor = Color.Blue
        End If
        원본일정 = tb일정.Text
        일정 = drSPLIT(원본일정, Chr(13), 0, 1000)

        Dim EA() As String
        arR1 = New ArrayList
        arR2 = New ArrayList
        For iR As Integer = 0 To 일정.Length - 1
            ' Comma fields are read as 1 start, 2 end and 3 title. Start and end must begin with a
            ' date in DTOC4's form because they are compared to ar요일체크 as strings, and anything
            ' from character 12 on is shown beside the title.
            EA = drSPLIT(일정(iR), ",", 0, 1000)
            arR1.Add(drLEFT(EA(1), 10)) '시작일
            arR2.Add(drLEFT(EA(2), 10)) '종료일
        Next
        ' Resets both halves of every schedule cell so F색칠 starts from empty, white, two-column
        ' cells.
        For iR As Integer = 0 To 5
            For iC As Integer = 0 To 6
                FpS.Cells(iR * 2 + 1, iC * 2).Note = ""
                FpS.Cells(iR * 2 + 1, iC * 2).Text = ""
                FpS.Cells(iR * 2 + 1, iC * 2).ColumnSpan = 2
                FpS.Cells(iR * 2 + 1, iC * 2).BackColor = Color.White
                FpS.Cells(iR * 2 + 1, iC * 2 + 1).Note = ""
                FpS.Cells(iR * 2 + 1, iC * 2 + 1).Text = ""
                FpS.Cells(iR * 2 + 1, iC * 2 + 1).BackColor = Color.White
            Next
        Next
    End Sub
    ''' <summary>
    ''' Fills the odd rows. A day's left half holds the first course on it and spans both columns; a
    ''' second course that day narrows the left half to one column and takes the right half. Notes
    ''' carry the title and drive the alternating colours at the end.
    ''' </summary>
    Private Sub F색칠()
        Dim EA() As String
        Dim dREAD As Date
        Dim alEA As ArrayList
        Dim iR As Integer, iC As Integer, II As Integer, I As Integer
        Dim 자료행 As Integer
        Dim eof As Boolean
        ' End days first: arR2.IndexOf finds the first line ending on a cell's date, and that
        ' course fills the left half, narrowed to one column so a course starting that day can use
        ' the right half.
        For 자료행 = 0 To arR2.Count - 1
            For iR = 0 To 5
                For iC = 0 To 6
                    I = arR2.IndexOf(ar요일체크(iR, iC))
                    If I > -1 Then
                        EA = drSPLIT(일정(I), ",", 0, 1000)
                        FpS.Cells(iR * 2 + 1, iC * 2).Text = EA(3) & "" & SUBS(EA(2), 12, 10000000) & ""
                        FpS.Cells(iR * 2 + 1, iC * 2).Note = EA(3)
                        FpS.Cells(iR * 2 + 1, iC * 2).ColumnSpan = 1
                    End If
                Next
            Next
        Next
        ' Then each line's days from start up to, but not including, its end. For example, start
        ' day 4 and end day 7 give 4, 5 and 6, since day 7 was handled above. The loop adds before
        ' it tests, so an end on or before the start still yields the start day alone.
        For 자료행 = 0 To arR1.Count - 1
            EA = drSPLIT(일정(자료행), ",", 0, 1000)
            alEA = New ArrayList
            dREAD = CTOD(CStr(arR1(자료행)))
            Do
                alEA.Add(DTOC4(dREAD, False))
                dREAD = dREAD.AddDays(1)
                If DTOC4(dREAD, False) >= arR2(자료행) Then Exit Do
            Loop
            For iR = 0 To 5
                For iC = 0 To 6
                    I = alEA.IndexOf(ar요일체크(iR, iC))
                    If I > -1 Then
                        ' If the left half is empty, this course takes the whole day, with the
                        ' start suffix only on its first day. Otherwise an ending course or an
                        ' earlier line already holds the left half, so this one goes to the right
                        ' half.
                        If FpS.Cells(iR * 2 + 1, iC * 2).Text = "" Then
                            If I = 0 Then
                                FpS.Cells(iR * 2 + 1, iC * 2).Text = EA(3) & "" & SUBS(EA(1), 12, 10000000) & ""
                            Else
                                FpS.Cells(iR * 2 + 1, iC * 2).Text = EA(3)
                            End If
                            FpS.Cells(iR * 2 + 1, iC * 2).Note = EA(3)
                            ' The right half gets the note too, so the colour pass treats the
                            ' spanned pair as one course.
                            FpS.Cells(iR * 2 + 1, iC * 2 + 1).Note = EA(3)
                            FpS.Cells(iR * 2 + 1, iC * 2).ColumnSpan = 2
                        Else
                            FpS.Cells(iR * 2 + 1, iC * 2 + 1).Text = EA(3) & "" & SUBS(EA(1), 12, 10000000) & ""
                            FpS.Cells(iR * 2 + 1, iC * 2 + 1).Note = EA(3)
                            FpS.Cells(iR * 2 + 1, iC * 2).ColumnSpan = 1
                        End If
                    End If
                Next
            Next
        Next
        ' Colours alternate by title. eof flips whenever a non-empty note differs from the last
        ' one seen, and empty notes are skipped without resetting it. Seeding oldText with the
        ' first cell's note stops that cell from flipping. For example, notes A, A, B, A give
        ' goldenrod, goldenrod, turquoise, goldenrod.
        Dim oldText As String = FpS.Cells(1, 0).Note
        If oldText <> "" Then
            If eof = True Then
                FpS.Cells(1, 0).BackColor = Color.PaleTurquoise
            Else
                FpS.Cells(1, 0).BackColor = Color.PaleGoldenrod
            End If
        End If
        For iR = 0 To 5
            For iC = 0 To 6
                For II = 0 To 1
                    If FpS.Cells(iR * 2 + 1, iC * 2 + II).Note <> "" Then
                        If oldText <> FpS.Cells(iR * 2 + 1, iC * 2 + II).Note Then
                            eof = Not eof
                            oldText = FpS.Cells(iR * 2 + 1, iC * 2 + II).Note
                        End If
                        If eof = True Then
                            FpS.Cells(iR * 2 + 1, iC * 2 + II).BackColor = Color.PaleTurquoise
                        Else
                            FpS.Cells(iR * 2 + 1, iC * 2 + II).BackColor = Color.PaleGoldenrod
                        End If
                    End If
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' If the 1st is a Sunday, row 0 shows the previous month's last seven days and the month
    ''' starts on row 1. Otherwise only the columns before the 1st's weekday hold previous-month
    ''' days. For example, a month starting on Wednesday (3) after a 30-day month puts 30, 29 and 28
    ''' in columns 2, 1 and 0.
    ''' </summary>
    Public Function F달력표시() As Boolean
        Dim view날 As Integer
        Dim view월 As Integer
        Dim 행카운트 As Integer
        Dim 열카운트 As Integer
        Dim d1 As Date
        Dim t월 As Date
        Dim next달 As Date
        Dim i전월말일 As Integer
        Dim t월시작요일 As Integer
        Dim t월말일 As Integer

        ' d1 is the 1st of dt1's month, and its DayOfWeek (0 = Sunday) is the column where day 1
        ' goes.
        d1 = Me.dt1.Value.AddDays(-(Me.dt1.Value.Day - 1))
        t월 = Me.dt1.Value.AddMonths(-1)
        next달 = Me.dt1.Value.AddMonths(1)
        t월시작요일 = d1.DayOfWeek
        t월말일 = Date.DaysInMonth(Me.dt1.Value.Year, Me.dt1.Value.Month)
        i전월말일 = Date.DaysInMonth(t월.Year, t월.Month)
        Dim i As Integer
        If t월시작요일 = 0 Then
            행카운트 = 2
            ' 열카운트 starts at 0, so filling right to left puts the previous month's last day in the
            ' rightmost of these columns and counts down.
            For i = 6 To 0 Step -1
                FpS.Cells(0, i * 2).ColumnSpan = 2
                FpS.Cells(0, i * 2).Text = i전월말일 - 열카운트
                FpS.Cells(0, i * 2).Font = FONT11_BOLD
                FpS.Cells(0, i * 2).BackColor = Me.색_일요일월
                ar요일체크(0, i) = DTOC4(New Date(t월.Year, t월.Month, FpS.Cells(0, i * 2).Text), False)
                열카운트 = 열카운트 + 1
            Next
        Else
            행카운트 = 1
            For i = (t월시작요일 - 1) To 0 Step -1
                FpS.Cells(0, i * 2).ColumnSpan = 2
                FpS.Cells(0, i * 2).Text = i전월말일 - 열카운트
                FpS.Cells(0, i * 2).Font = FONT11_BOLD
                FpS.Cells(0, i * 2).BackColor = Me.색_일요일월
                ar요일체크(0, i) = DTOC4(New Date(t월.Year, t월.Month, FpS.Cells(0, i * 2).Text), False)
                열카운트 = 열카운트 + 1
            Next
        End If

        Dim II As Integer
        ' Rows up to index 5 are filled. Once view날 passes the month's last day, view월 counts the
        ' next month's days from 1 in the other-month style; a 31-day month starting on Saturday
        ' fills 36 cells, and the last five get 1 to 5.
        For i = 행카운트 To 6
            If i = 행카운트 Then
                ' Only the first current-month row starts at the 1st's column; later rows start at
                ' Sunday.
                II = t월시작요일
            Else
                II = 0
            End If
            For II = II To 6
                view날 = view날 + 1
                If view날 > t월말일 Then
                    view월 = view월 + 1
                    FpS.Cells((i - 1) * 2, II * 2).ColumnSpan = 2
                    FpS.Cells((i - 1) * 2, II * 2).Text = view월
                    FpS.Cells((i - 1) * 2, II * 2).Font = FONT11_BOLD
                    FpS.Cells((i - 1) * 2, II * 2).BackColor = Me.색_일요일월
                    ar요일체크(i - 1, II) = DTOC4(New Date(next달.Year, next달.Month, view월), False)
                Else
                    FpS.Cells((i - 1) * 2, II * 2).ColumnSpan = 2
                    FpS.Cells((i - 1) * 2, II * 2).Text = view날
                    FpS.Cells((i - 1) * 2, II * 2).Font = FONT11
                    FpS.Cells((i - 1) * 2, II * 2).BackColor = Me.색_일요일
                    ar요일체크(i - 1, II) = DTOC4(New Date(Me.dt1.Value.Year, Me.dt1.Value.Month, view날), False)
                End If
            Next
        Next
        ' Runs after the date texts are rewritten, since F기념일표시 appends titles to them.
        F기념일표시()
    End Function
    ''' <summary>
    ''' Passes the edited text to Initial.svWrite, then FNEW reloads tb일정 from the table and redraws
    ''' the grid from what was read back.
    ''' </summary>
    Private Sub bt적용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt적용.Click
        If rd부산.Checked = True Then
            Initial.svWrite("", tb일정.Text, False, "")
        Else
            Initial.svWrite("", tb일정.Text, False, "")
        End If
        FNEW()
    End Sub
    ''' <summary>
    ''' Both radios share this handler, and a switch raises CheckedChanged on each of them, so FNEW
    ''' runs twice; F일정읽기 picks the site from rd부산.Checked.
    ''' </summary>
    Private Sub rd부산_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd부산.CheckedChanged, rd제주.CheckedChanged
        If loading = False Then Exit Sub
        FNEW()
    End Sub
End Class
