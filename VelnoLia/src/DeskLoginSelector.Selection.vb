Imports System.Data.OleDb
Partial Public Class DeskLoginSelector
    Inherits System.Windows.Forms.Form

    Dim f날짜글꼴 As System.Drawing.Font
    Dim f기본글꼴 As System.Drawing.Font
    Dim c선택배경색 As System.Drawing.Color
    Dim c다른달배경색 As System.Drawing.Color
    Dim c이번달배경색 As System.Drawing.Color
    Dim c주말글자색 As System.Drawing.Color
    ''' <summary>
    ''' Date keys of the visible grid, indexed (week 0 to 5, weekday 0 to 6, Sunday first). F달력표시
    ''' fills it, and the entry painter and FP_EnterCell read it to turn a cell back into a date.
    ''' </summary>
    Dim s날짜키(,) As String
    Dim a시작목록 As ArrayList
    Dim a종료목록 As ArrayList
    ''' <summary>
    ''' Stays False until F달력초기화 has built the grid once, so dt0 changes made before that do not
    ''' redraw.
    ''' </summary>
    Dim b달력초기화 As Boolean

    Dim n번호열 As Integer
    Dim n시작시간열 As Integer
    Dim n종료시간열 As Integer
    Dim n비고열 As Integer
    ''' <summary>
    ''' Redraw request. The month buttons and FP_EnterCell set it, and dt0_ValueChanged consumes and
    ''' clears it.
    ''' </summary>
    Dim b다시그리기 As Boolean

    ''' <summary>
    ''' Each NO is read as a one-based position, so a stored 3 selects index 2. Changing
    ''' SelectedIndex raises the combos' SelectedIndexChanged handlers, so the previews navigate
    ''' before the labels are copied.
    ''' </summary>
    Private Sub F현재값표시()
        'lb메인현재값 , lb공지현재값 , lb베너현재값,cb메인화면,cb공지화면,cb베너화면에 현재값을 표시한다.

        Dim Conn As OleDbConnection = New OleDbConnection(HostConnStr)
        Dim Cmd As OleDbCommand = Conn.CreateCommand
        Try
            Conn.Open()
            ' Dock_Location holds the main choice, X_Location the notice choice and Y_Location the
            ' banner choice. The save buttons write the same three rows.
            Dim SQL As String = "SELECT NO FROM Config_back where ent='" & "" & "'" & " AND gubun='main_exe'" & " And name='Dock_Location' order by ent,gubun,name"
            Cmd.CommandText = SQL
            cb메인화면.SelectedIndex = drVAL(Cmd.ExecuteScalar, True) - 1
            lb메인현재값.Text = cb메인화면.Text

            SQL = "SELECT NO FROM Config_back where ent='" & "" & "'" & " AND gubun='main_exe'" & " And name='X_Location' order by ent,gubun,name"
            Cmd.CommandText = SQL
            cb공지화면.SelectedIndex = drVAL(Cmd.ExecuteScalar, True) - 1
            lb공지현재값.Text = cb공지화면.Text

            SQL = "SELECT NO FROM Config_back where ent='" & "" & "'" & " AND gubun='main_exe'" & " And name='Y_Location' order by ent,gubun,name"
            Cmd.CommandText = SQL
            cb베너화면.SelectedIndex = drVAL(Cmd.ExecuteScalar, True) - 1
            lb베너현재값.Text = cb베너화면.Text

        Catch ex As Exception
            ' A failure, such as a stored NO outside a combo's range, skips the remaining loads.
            ' Finally still closes the connection.
            MsgBox(ex.Message)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes all three choices over one connection, then mirrors them into the labels. It stores
    ''' each combo's Text, while F현재값표시 reads NO back as a position, so the round trip holds only
    ''' when each item's text equals its one-based position.
    ''' </summary>
    Private Sub bt전체저장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전체저장.Click

        Dim Conn As OleDbConnection = New OleDbConnection(HostConnStr)
        Dim SQL1 As String = "update Config_back set NO =?" & " where ent='" & "" & "'" & " And gubun='main_exe'" & " And name='Dock_Location'"
        Dim SQL2 As String = "update Config_back set NO =?" & " where ent='" & "" & "'" & " And gubun='main_exe'" & " And name='X_Location'"
        Dim SQL3 As String = "update Config_back set NO =?" & " where ent='" & "" & "'" & " And gubun='main_exe'" & " And name='Y_Location'"
        Dim Cmd As OleDbCommand = Conn.CreateCommand
        Try

            ' Both previews return to their base addresses, dropping the parameters the combo
            ' handlers added.
            wb로그인.Navigate(platform)
            wb베너.Navigate(platform베너)

            Conn.Open()
            Cmd.CommandText = SQL1
            ' OleDb binds "?" placeholders by position, not by name, so "@NO" is only a label.
            Cmd.Parameters.AddWithValue("@NO", cb메인화면.Text)
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = SQL2
            ' The clear is needed before each reuse of the command. A leftover parameter would sit
            ' first and bind to the "?" in place of the new value.
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@NO", cb공지화면.Text)
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = SQL3
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@NO", cb베너화면.Text)
            Cmd.ExecuteNonQuery()
            ' Labels change only after all three updates succeed. An exception skips them,
            ' although any update already executed stays in the table.
            lb메인현재값.Text = cb메인화면.Text
            lb공지현재값.Text = cb공지화면.Text
            lb베너현재값.Text = cb베너화면.Text
            MsgBox("전체저장되었습니다.")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the main and notice combos. Either change reloads the login preview with both
    ''' current selections, e.g. platform &amp; "&amp;main=2&amp;Ynotice=1".
    ''' </summary>
    Private Sub cb메인화면_SelectedIndexChanged_1(ByVal a As Object, ByVal b As System.EventArgs) Handles cb메인화면.SelectedIndexChanged, cb공지화면.SelectedIndexChanged
        wb로그인.Navigate(platform & "&main=" & cb메인화면.Text & "&Ynotice=" & cb공지화면.Text)
    End Sub
    Private Sub cb베너화면_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles cb베너화면.SelectedIndexChanged
        wb베너.Navigate(platform베너 & "&link=" & cb베너화면.Text)
    End Sub

    Private Sub bt닫기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Show is modeless, so this dialog stays usable beside LoginWebForm.
    ''' </summary>
    Private Sub bt현재화면_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt현재화면.Click
        LoginWebForm.Show()
    End Sub

    ''' <summary>
    ''' Same steps as the full save, limited to the Y_Location row and the banner preview.
    ''' </summary>
    Private Sub bt베너선택저장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt베너선택저장.Click

        Dim Conn As OleDbConnection = New OleDbConnection(HostConnStr)
        Dim SQL As String = "update Config_back set NO =?" & " where ent='" & "" & "'" & " And gubun='main_exe'" & " And name='Y_Location'"
        Dim Cmd As OleDbCommand = Conn.CreateCommand
        Try
            wb베너.Navigate(platform베너)
            Conn.Open()
            Cmd.CommandText = SQL
            Cmd.Parameters.AddWithValue("@NO", cb베너화면.Text)
            Cmd.ExecuteNonQuery()
            lb베너현재값.Text = cb베너화면.Text
            MsgBox("베너가 선택저장되었습니다.")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves only Dock_Location and resets the login preview.
    ''' </summary>
    Private Sub bt메인선택저장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt메인선택저장.Click

        Dim Conn As OleDbConnection = New OleDbConnection(HostConnStr)
        Dim SQL As String = "update Config_back set NO =?" & " where ent='" & "" & "'" & " And gubun='main_exe'" & " And name='Dock_Location'"
        Dim Cmd As OleDbCommand = Conn.CreateCommand
        Try
            wb로그인.Navigate(platform)
            Conn.Open()
            Cmd.CommandText = SQL
            Cmd.Parameters.AddWithValue("@NO", cb메인화면.Text)
            Cmd.ExecuteNonQuery()
            lb메인현재값.Text = cb메인화면.Text
            MsgBox("메인창이 선택저장되었습니다.")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The notice choice shares the login preview with the main choice, so that preview is the one
    ''' reset here.
    ''' </summary>
    Private Sub bt공지선택저장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt공지선택저장.Click

        Dim Conn As OleDbConnection = New OleDbConnection(HostConnStr)
        Dim SQL As String = "update Config_back set NO =?" & " where ent='" & "" & "'" & " And gubun='main_exe'" & " And name='X_Location'"

        Dim Cmd As OleDbCommand = Conn.CreateCommand
        Try
            wb로그인.Navigate(platform)
            Conn.Open()
            Cmd.CommandText = SQL
            Cmd.Parameters.AddWithValue("@NO", cb공지화면.Text)
            Cmd.ExecuteNonQuery()
            lb공지현재값.Text = cb공지화면.Text
            MsgBox("공지창이 선택저장되었습니다.")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every click while the second tab is selected rebuilds the calendar, which also moves it back
    ''' to the current month.
    ''' </summary>
    Private Sub TabControl메인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles TabControl메인.Click
        If TabControl메인.SelectedIndex = 1 Then
            F달력초기화()
        End If

    End Sub
    ''' <summary>
    ''' Shapes the sheet as a month grid with two columns per weekday. Even rows carry day numbers
    ''' and odd rows the entries for those days. It then points all three pickers at now and draws
    ''' the month, setting b달력초기화 last so the picker assignments here cause no redraw.
    ''' </summary>
    Private Sub F달력초기화()
        '달력초기화 및 세팅
        FpS.ColumnHeader.Cells(0, 0).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 2).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 4).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 6).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 8).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 10).ColumnSpan = 2
        FpS.ColumnHeader.Cells(0, 12).ColumnSpan = 2

        Fp.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Fp.TextTipDelay = 1


        FpS.DefaultStyle.Locked = True
        FpS.RowHeaderVisible = False
        FpS.DefaultStyle.Font = f기본글꼴
        FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        ' Header columns 0 and 12 start the Sunday and Saturday pairs, which get their own fore
        ' color.
        FpS.ColumnHeader.Cells(0, 0).ForeColor = c주말글자색
        FpS.SelectionBackColor = c선택배경색
        FpS.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        FpS.ColumnHeader.Cells(0, 12).ForeColor = c주말글자색

        ' A multiline text type lets entry cells wrap. The centered defaults here replace the left
        ' alignment set just above.
        Dim Fpt As New FarPoint.Win.Spread.CellType.TextCellType
        Fpt.Multiline = True
        FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FpS.DefaultStyle.CellType = Fpt

        ' Only the even day-number rows are left aligned; entry rows keep the centered default.
        FpS.Rows(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpS.Rows(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left


        '달력에 날짜를 표시한다.
        dt0.Value = Now
        dt1.Value = dt0.Value
        dt2.Value = dt0.Value
        ' F예약종보기 runs before the grid is drawn, and F예약종표시 is not called on this path.
        F예약종보기()
        F달력표시(True, True)
        b달력초기화 = True

    End Sub

    ''' <summary>
    ''' The month buttons only flag a redraw; the change to dt0 fires dt0_ValueChanged, which draws.
    ''' AddMonths clamps the day, so Jan 31 becomes Feb 28 or 29.
    ''' </summary>
    Private Sub bt다음달_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt다음달.Click
        b다시그리기 = True
        dt0.Value = dt0.Value.AddMonths(1)
    End Sub

    Private Sub bt전월_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전월.Click
        b다시그리기 = True
        dt0.Value = dt0.Value.AddMonths(-1)
    End Sub

    ''' <summary>
    ''' If dt0 already holds Today, no ValueChanged fires and b다시그리기 stays True, so the next dt0 change
    ''' of any kind redraws.
    ''' </summary>
    Private Sub bt오늘_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt오늘.Click
        b다시그리기 = True
        dt0.Value = Today
    End Sub

    ''' <summary>
    ''' Redraws only after initialization and only when a caller set b다시그리기. A date picked in the
    ''' control itself leaves b다시그리기 False and the grid unchanged. Dates are drawn before entries
    ''' because F예약종표시 matches against s날짜키.
    ''' </summary>
    Private Sub dt0_ValueChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles dt0.ValueChanged
        If b달력초기화 = False Then
            Exit Sub
        End If
        If b다시그리기 Then
            F달력표시()
            F예약종표시()
            b다시그리기 = False
        End If


    End Sub

    ''' <summary>
    ''' Fills six week rows for dt0's month and stores each cell's date in s날짜키. Previous-month days
    ''' precede the 1st, current days start at the 1st's weekday, and next-month days fill the rest,
    ''' so all 42 cells get a date.
    ''' </summary>
    Public Function F달력표시() As Boolean
        Dim LDay As Integer
        Dim LastDay1 As Integer
        Dim FDate As Date
        Dim PDate As Date
        Dim NDate As Date
        Dim MyValue As Integer
        Dim CPD As Integer
        Dim SPD As Integer
        Dim CFD As Integer
        Dim RStD, CStD As Integer
        Dim RStM As Integer
        Dim RCDow As Integer
        Dim CCDow As Integer
        ' The first of the month: dt0 on the 17th subtracts 16 days.
        FDate = dt0.Value.AddDays(0 - (dt0.Value.Day - 1))
        PDate = dt0.Value.AddMonths(-1)
        NDate = dt0.Value.AddMonths(1)

        CFD = FDate.DayOfWeek
        LDay = Date.DaysInMonth(dt0.Value.Year, dt0.Value.Month)
        LastDay1 = Date.DaysInMonth(PDate.Year, PDate.Month)
        SPD = 0
        CPD = 0
        ' A month starting on Sunday gets a full first row of the previous month's last seven
        ' days, and its own days start on the second row. The For loop leaves CStD at -1, so the
        ' While below is skipped.
        If CFD = 0 Then
            RStD = 2
            For CStD = 6 To 0 Step -1
                FpS.Cells(0, CStD * 2).ColumnSpan = 2
                FpS.Cells(0, CStD * 2).Text = LastDay1 - SPD
                FpS.Cells(0, CStD * 2).Font = f기본글꼴
                FpS.Cells(0, CStD * 2).BackColor = c다른달배경색
                s날짜키(0, CStD) = DTOC4(New Date(PDate.Year, PDate.Month, FpS.Cells(0, CStD * 2).Text), False)
                SPD = SPD + 1
            Next
        Else
            ' Otherwise the 1st is in the first row, and the cells before it count back from the
            ' previous month's last day. A Wednesday start (CFD = 3) after a 30-day month puts 30,
            ' 29, 28 in columns 2, 1, 0.
            RStD = 1
            CStD = CFD - 1
        End If
        While CStD >= 0
            With FpS.Cells(0, CStD * 2)
                .ColumnSpan = 2
                .Text = LastDay1 - SPD
                .Font = f기본글꼴
                .BackColor = c다른달배경색
            End With

            ' The day just written as text is read back to build the date.
            s날짜키(0, CStD) = DTOC4(New Date(PDate.Year, PDate.Month, FpS.Cells(0, CStD * 2).Text), False)

            SPD = SPD + 1
            CStD = CStD - 1
        End While

        '일자계산
        For RStM = RStD To 6
            ' Week RStM uses sheet row (RStM - 1) * 2 and s날짜키 row RStM - 1. Only the first
            ' current-month week starts at CFD. A 31-day month starting Wednesday ends at 31 in
            ' row 4, column 5, and next-month 1 to 8 fill the rest.
            If RStM = RStD Then
                RCDow = CFD
            Else
                RCDow = 0
            End If
            For CCDow = RCDow To 6
                MyValue = MyValue + 1
                ' Past LDay, CPD counts from 1 as next-month days with the outside-day style.
                If MyValue > LDay Then
                    CPD = CPD + 1
                    FpS.Cells(((RStM - 1) * 2), CCDow * 2).ColumnSpan = 2
                    FpS.Cells(((RStM - 1) * 2), CCDow * 2).Text = CPD
                    FpS.Cells(((RStM - 1) * 2), CCDow * 2).Font = f기본글꼴
                    FpS.Cells(((RStM - 1) * 2), CCDow * 2).BackColor = c다른달배경색
                    s날짜키((RStM - 1), CCDow) = DTOC4(New Date(NDate.Year, NDate.Month, CPD), False)
                Else
                    FpS.Cells(((RStM - 1) * 2), CCDow * 2).ColumnSpan = 2
                    FpS.Cells(((RStM - 1) * 2), CCDow * 2).Text = MyValue
                    FpS.Cells(((RStM - 1) * 2), CCDow * 2).Font = f날짜글꼴
                    FpS.Cells(((RStM - 1) * 2), CCDow * 2).BackColor = c이번달배경색
                    s날짜키((RStM - 1), CCDow) = DTOC4(New Date(dt0.Value.Year, dt0.Value.Month, MyValue), False)
                End If
            Next
        Next
    End Function

    '휴가 및 회의표시/////////////////////////////////////////////////////////////////////////
    Private Sub F예약종표시()
        ' Paints entries from fp1 onto the odd rows. The first pass writes each fp1 row whose a종료목록
        ' entry contains a cell's key. The second spreads each a시작목록 start up to its a종료목록 end, and
        ' the last pass colors the cells. fp1 rows are read by the same index as a시작목록 and a종료목록, so
        ' these must stay aligned.
        Dim Rno As Integer, Rrg As Integer
        Dim Cno As Integer
        Dim SDate As Date
        Dim ArrWeek As ArrayList
        Dim ArrDay As String
        Dim AArrDay As String
        Dim AArrSay As String
        Dim CRGOK As Integer
        Dim BsS As String
        Dim BeS As String
        Dim BtS As String
        Dim Nt As String
        Dim ChColor As Boolean
        For Rrg = 0 To 5
            For Cno = 0 To 13
                With FpS.Cells(((Rrg * 2) + 1), Cno)
                    .ColumnSpan = 1
                    .Text = ""
                    .Note = ""
                    .BackColor = System.Drawing.Color.Empty
                End With
            Next
        Next
        If fp1_Sheet1.RowCount <= 0 Then
            Exit Sub
        End If
        For Rno = 0 To a종료목록.Count - 1
            BsS = "" & fp1.ActiveSheet.Cells(Rno, n번호열).Value & ""
            BeS = BsS & "|" & "~" & "|" & fp1.ActiveSheet.Cells(Rno, n종료시간열).Value
            BtS = BsS & "|" & fp1.ActiveSheet.Cells(Rno, n비고열).Value
            For Rrg = 0 To 5
                For Cno = 0 To 6
                    ' Any IndexOf result above -1 counts as a match. A match narrows the cell to
                    ' one column, leaving the right half free for a second entry.
                    CRGOK = a종료목록(Rno).IndexOf(s날짜키(Rrg, Cno))
                    If CRGOK > -1 Then
                        FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).Text = BeS
                        FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).Note = BtS
                        FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).ColumnSpan = 1
                    End If
                Next
            Next
        Next

        For Rno = 0 To a시작목록.Count - 1
            ArrWeek = New ArrayList()
            SDate = CTOD(a시작목록(Rno))
            ' The day is added before the end test, so at least one day is listed and the end day
            ' is left out: start 10th, end 13th gives 10th, 11th, 12th. The end is compared as
            ' text, so keys must sort in date order.
            While True
                ArrWeek.Add(DTOC4(SDate, False))
                SDate = SDate.AddDays(1)
                If DTOC4(SDate, False) >= a종료목록(Rno) Then Exit While
            End While

            ArrDay = "" & fp1.ActiveSheet.Cells(Rno, n번호열).Value & ""
            AArrDay = ArrDay & "합계" & "" & "" & fp1.ActiveSheet.Cells(Rno, n시작시간열).Value
            AArrSay = ArrDay & "" & fp1.ActiveSheet.Cells(Rno, n비고열).Value

            For Rrg = 0 To 5
                For Cno = 0 To 6
                    CRGOK = ArrWeek.IndexOf(s날짜키(Rrg, Cno))
                    If CRGOK > -1 Then
                        ' An empty left half takes the entry across both halves, with AArrDay on
                        ' its first listed day and AArrSay afterwards. An occupied left half keeps
                        ' its text, and the entry goes to the right half with the left span set
                        ' back to 1.
                        If FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).Text = "" Then

                            If CRGOK = 0 Then
                                FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).Text = AArrDay
                            Else
                                FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).Text = AArrSay
                            End If
                            FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).Note = AArrSay
                            FpS.Cells(((Rrg * 2) + 1), (Cno * 2 + 1)).Note = AArrSay
                            FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).ColumnSpan = 2

                        Else
                            FpS.Cells(((Rrg * 2) + 1), (Cno * 2 + 1)).Text = AArrDay
                            FpS.Cells(((Rrg * 2) + 1), (Cno * 2 + 1)).Note = AArrSay
                            FpS.Cells(((Rrg * 2) + 1), (Cno * 2)).ColumnSpan = 1
                        End If

                    End If
                Next
            Next
        Next

        ' ChColor starts False, so the first noted cell is PaleGoldenrod. The scan goes week by
        ' week, left half then right, and flips the color when a note differs from the last one
        ' seen. A multi-day entry keeps one color, and neighbouring entries alternate.
        Nt = FpS.Cells(1, 0).Note
        If Nt <> "" Then
            If ChColor = True Then
                FpS.Cells(1, 0).BackColor = System.Drawing.Color.PaleTurquoise
            Else
                FpS.Cells(1, 0).BackColor = System.Drawing.Color.PaleGoldenrod
            End If
        End If
        For Rrg = 0 To 5
            For Cno = 0 To 6
                For Rno = 0 To 1
                    If FpS.Cells(((Rrg * 2) + 1), (Cno * 2) + Rno).Note <> "" Then
                        If Nt <> FpS.Cells(((Rrg * 2) + 1), (Cno * 2) + Rno).Note Then
                            ChColor = Not ChColor
                            Nt = FpS.Cells(((Rrg * 2) + 1), (Cno * 2) + Rno).Note
                        End If
                        If ChColor = True Then
                            FpS.Cells(((Rrg * 2) + 1), (Cno * 2) + Rno).BackColor = System.Drawing.Color.PaleTurquoise
                        Else
                            FpS.Cells(((Rrg * 2) + 1), (Cno * 2) + Rno).BackColor = System.Drawing.Color.PaleGoldenrod
                        End If
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' An entry row and the day row above it share a s날짜키 row, and each column pair shares a
    ''' weekday, so sheet row 3, column 5 gives s날짜키(1, 2).
    ''' </summary>
    Private Sub FP_EnterCell(ByVal Sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        Dim MyValue As String
        With Me.Fp.ActiveSheet
            MyValue = ""
            If .ActiveRowIndex Mod 2 = 1 Then
                MyValue = s날짜키((.ActiveRowIndex - 1) / 2, .ActiveColumnIndex \ 2).ToString
            Else
                MyValue = s날짜키((.ActiveRowIndex) / 2, .ActiveColumnIndex \ 2).ToString
            End If

            ' A day in dt0's year and month clears b다시그리기, so moving the pickers does not redraw. A
            ' spill-over day sets b다시그리기, and the assignment below redraws that month. This relies on
            ' the key text starting in yyyy-MM form and parsing with CDate.
            If MyValue.Substring(0, 7) = dt0.Value.ToString("yyyy-MM") Then
                b다시그리기 = False
            Else
                b다시그리기 = True
            End If

            dt0.Value = CDate(MyValue)
            dt1.Value = dt0.Value
            dt2.Value = dt0.Value

        End With
    End Sub

End Class
