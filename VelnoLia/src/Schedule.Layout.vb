Imports FarPoint.Win.Spread

Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds four grids in a fixed order: the day grid for dt1.Value, then the recurring grid,
    ''' then the month grid, then the week grid. All of them read from one OleDb connection, which
    ''' is handed to F기간내역취득 before the first query. The day grid uses only dt1.Value. The month and
    ''' week grids take their dates from a월간일자 (six rows by seven columns) and a주간일자 (one date per
    ''' FpWeekS row, whose first and last entries bound the task queries), and their extra entries
    ''' from the rows already held in DTA, DTA2 and DTA3. The locals dtSchedule and dtSchedule반복
    ''' are refilled with different tables as the method moves on, so each step must run after the
    ''' fill it depends on. The optional argument, when zero or more, is the FpDayS row to select in
    ''' place of the default.
    ''' </summary>
    Private Sub F화면설정맨뒤(Optional ByVal a As Integer = -1)
        Dim tArr1 As ArrayList
        Dim tArr2 As ArrayList
        Dim tArr3 As ArrayList

        Dim adapt As OleDb.OleDbDataAdapter
        ' Every query below uses this one connection; OleDbDataAdapter.Fill opens a closed
        ' connection for the call and closes it again afterwards.
        Dim Conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)

        Dim Fostr As String
        Dim str10 As String
        Dim Ghour As String
        Dim Gtime As String
        Dim Mday As String
        Dim Hday As String
        Dim Group_s As String
        Dim Nid As String
        Dim Hailday As String

        Dim dtSchedule As DataTable
        Dim dtSchedule반복 As DataTable = New DataTable
        Dim dt일감 As DataTable
        Dim dt반복일정 As DataTable

        Dim Ddate As DateTime

        Dim irow As Integer
        Dim icol As Integer
        Dim ii As Integer

        Dim drow As DataRow

        Dim i As Integer
        Dim ckid As Integer
        Dim Hbuf As Integer
        Dim nn As Integer
        Dim Findex As Integer
        Dim bstr As Integer
        Dim Rbuf As Integer

        ' Floor for the row heights set in the day, recurring and week grids: a computed height
        ' under 30 is raised to 30.
        Const 최소높이 As Integer = 30

        Dim strsql As String = ""

        Call F기간내역취득(Conn)

        Dim str20 As String
        Dim ArrData As ArrayList
        Dim Can_no_array As ArrayList
        Dim ArrAmt As ArrayList
        Dim ArrQty As ArrayList
        Dim str30 As String
        Dim str40 As String
        Dim str50 As String
        Dim ArrData2 As ArrayList
        Dim Can_no_array2 As ArrayList
        Dim ArrAmt2 As ArrayList
        Dim ArrQty2 As ArrayList
        Dim str60 As String
        Dim str70 As String

        ' Only rows whose REE5 equals dt1.Value in DTOC4 form and that belong to config.xID are
        ' read, leaving out REE2 values of '999'.
        strsql = "SELECT * FROM " & MainUt.gs스케줄 & " WHERE REE5 = '" & DTOC4(dt1.Value, False) & "' AND REE1 = " & config.xID & " AND REE2 <> '999'"
        If config.XDB = "Access" Then
            strsql = STRT(strsql, " ", " % ")
        End If
        adapt = New OleDb.OleDbDataAdapter(strsql, Conn)
        dtSchedule = New DataTable
        adapt.Fill(dtSchedule)

        ' These recurring rows are read here only so they can be passed to the merge below; the
        ' recurring grid reads the table again later.
        strsql = "SELECT * FROM " & MainUt.gs반복일정 & " WHERE REE0 = " & config.xID & " AND REE1 <> '999'"
        If config.XDB = "Access" Then
            strsql = STRT(strsql, " ", " % ")
        End If
        adapt = New OleDb.OleDbDataAdapter(strsql, Conn)
        dtSchedule반복 = New DataTable
        adapt.Fill(dtSchedule반복)

        ' Runs before the sort, so whatever the merge leaves in dtSchedule for dt1.Value is sorted
        ' and listed with the rest.
        m일정.F반복일정머지(dtSchedule, dtSchedule반복, dt1.Value, False, True)

        ' The loop reads DefaultView by index, so this sort sets the grid order: REE6, then REE7,
        ' then REE6S.
        dtSchedule.DefaultView.Sort = "REE6,REE7,REE6S"

        ' Setting zero rows first clears the spans, colors and checkbox values left from the
        ' previous refresh, because the loop only writes some cells when a flag is set.
        FpDayS.RowCount = 0
        FpDayS.RowCount = dtSchedule.DefaultView.Count

        For i = 0 To dtSchedule.DefaultView.Count - 1
            Dim crow As DataRowView = dtSchedule.DefaultView(i)

            ' REE7 is read from its twelfth character on. The first two characters of that tail
            ' are the hour and characters 4-5 are the minutes, so a tail of '15:40' gives hour
            ' '15' and minute text '40'.
            Gtime = SUBS(crow("REE7"), 12, 10000000)
            Ghour = SUBS(Gtime, 1, 2)

            ' Hour '00' is an all-day entry: the hour cell spans both time columns and shows the
            ' literal text instead of a time.
            If Ghour = "00" Then
                FpDayS.Cells(i, col시).ColumnSpan = 2
                FpDayS.Cells(i, col시, i, col분).ForeColor = Color.Black
                FpDayS.Cells(i, col시).Text = "하루종일"
            Else
                FpDayS.Cells(i, col시).ColumnSpan = 1

                bstr = drVAL(Ghour, True)

                ' Hours 9 to 17 are drawn blue and every other hour black.
                If bstr >= 9 And bstr < 18 Then
                    FpDayS.Cells(i, col시, i, col분).ForeColor = Color.Blue
                Else
                    FpDayS.Cells(i, col시, i, col분).ForeColor = Color.Black
                End If

                ' Shows a 12-hour value: 15 becomes 3, while 12 stays 12 because only 13 and above
                ' are reduced.
                FpDayS.Cells(i, col시).Text = IntIF(bstr >= 13, CInt(bstr - 12), CInt(bstr))
                FpDayS.Cells(i, col분).Text = SUBS(Gtime, 4, 2)
            End If

            If crow("WRE3") = 1 Then
                FpDayS.Cells(i, akqw).Value = True
            End If

            If crow("WRE4") = 1 Then
                FpDayS.Cells(i, akqx).Value = True
            End If

            ' A first REE10 character of '0' ticks akqy. If WRE6 is also above zero, REE10S on the
            ' view row is overwritten with 4, and this must happen before the cycle text further
            ' down reads REE10S from the same row.
            If SUBS(crow("REE10"), 1, 1) = "0" Then
                FpDayS.Cells(i, akqy).Value = True

                If crow("WRE6") > 0 Then
                    crow("REE10S") = 4
                End If
            End If

            ' Character 33 of REE10 is used as an index into cb휴일넘김's items, so it must fall
            ' within that list's item count; drSTR's result is appended after the item text.
            Rbuf = drVAL(SUBS(crow("REE10"), 33, 1), True)
            FpDayS.Cells(i, col휴일넘김).Text = cb휴일넘김.Items(Rbuf) & drSTR(Rbuf, 5)

            ' REE11 wins over REE12: a row with both flags set gets config.color휴일, not silver.
            If crow("REE11") = 1 Then
                FpDayS.Cells(i, col메모).ForeColor = config.color휴일
            ElseIf crow("REE12") = 1 Then
                FpDayS.Cells(i, col메모).ForeColor = Color.Silver
            Else
                FpDayS.Cells(i, col메모).ForeColor = Color.Black
            End If

            ' REE10S is used directly as an item index into cb반복주기, so every stored value must
            ' fall within that list.
            FpDayS.Cells(i, col반복주기).Text = cb반복주기.Items(crow("REE10S"))

            ' The second character of REE2 is looked up in a구분문자. Its position picks the label in
            ' a구분명 and the RGB triple in a구분색상, so these three arrays must stay aligned index for
            ' index.
            Nid = SUBS(crow("REE2"), 2, 1)

            ckid = Array.IndexOf(a구분문자, Nid)

            FpDayS.Cells(i, col구분).ForeColor = Color.White

            ' An unknown character falls back to a구분명's first label on a black background.
            If ckid = -1 Then
                FpDayS.Cells(i, col구분).Text = a구분명(0)
                FpDayS.Cells(i, col구분).BackColor = Color.Black
            Else
                FpDayS.Cells(i, col구분).Text = a구분명(ckid)

                FpDayS.Cells(i, col구분).BackColor = Color.FromArgb(a구분색상(ckid, 0), a구분색상(ckid, 1), a구분색상(ckid, 2))
            End If

            FpDayS.Cells(i, akrc).Text = crow("REE9")

            FpDayS.Cells(i, col메모).Text = crow("REE14")

            FpDayS.Cells(i, akre).Text = SUBS(crow("REE15"), 12, 10000000)
            FpDayS.Cells(i, akrg).Text = SUBS(crow("MHIS1"), 3, 10000000)
            FpDayS.Cells(i, akrh).Text = crow("REE13")

            ' Height grows by 16 for each line counted by F엔터갯수. Two counted breaks give (2 + 1) *
            ' 16 = 48, while none gives 16, which is raised to the floor of 30.
            Hbuf = (F엔터갯수(crow("REE13"), "") + 1) * 16

            FpDayS.Rows(i).Height = IntIF(Hbuf < 최소높이, 최소높이, Hbuf)

            crow = Nothing
        Next i

        If FpDayS.RowCount > 0 Then
            ' A caller that passes a row index keeps that row selected. With the default of -1,
            ' the first row is chosen and then moved if the day shown matches the virtual clock.
            If a > -1 Then
                FpDayS.SetActiveCell(a, 2)
                FpDayS.AddSelection(a, 2, 1, 1)
            Else
                FpDayS.SetActiveCell(0, 2)
                FpDayS.AddSelection(0, 2, 1, 1)

                ' Compares dt1.Value and config.x가상시계 after formatting both with DTOC. The loop
                ' never exits early, so if several rows match the clock's hour, the last one
                ' becomes active.
                If DTOC(dt1.Value, False, 0) = DTOC(config.x가상시계, False, 0) Then
                    For irow = 0 To FpDayS.RowCount - 1
                        If config.x가상시계.Hour = drVAL(FpDayS.Cells(irow, 0).Text, True) Then
                            FpDayS.SetActiveCell(irow, 2)
                            FpDayS.AddSelection(irow, 2, 1, 1)
                        End If
                    Next irow
                End If
            End If
        End If

        '반복일정
        strsql = "SELECT * FROM " & MainUt.gs반복일정 & " WHERE REE0 = " & config.xID & " AND REE1 <> '999'"
        If config.XDB = "Access" Then
            strsql = STRT(strsql, " ", " % ")
        End If
        ' Same query as the one used for the merge, so this grid is built from a freshly filled
        ' table rather than the one the merge received.
        adapt = New OleDb.OleDbDataAdapter(strsql, Conn)
        dtSchedule반복 = New DataTable
        adapt.Fill(dtSchedule반복)

        '반복주기로 정렬
        dtSchedule반복.DefaultView.Sort = "REE10S"

        ' Setting zero rows first wipes old 'v' marks, since those cells are only written when
        ' WRE3 or WRE4 is 1.
        Fp반복S.RowCount = 0
        Fp반복S.RowCount = dtSchedule반복.DefaultView.Count

        Mday = ""

        For i = 0 To dtSchedule반복.DefaultView.Count - 1
            Dim crow As DataRowView = dtSchedule반복.DefaultView(i)

            Fp반복S.Cells(i, akrm).Text = SUBS(crow("REE10"), 1, 10)
            Fp반복S.Cells(i, akrn).Text = SUBS(crow("REE15"), 12, 10000000)

            If crow("WRE3") = 1 Then
                Fp반복S.Cells(i, akro).Text = "v"
            End If

            If crow("WRE4") = 1 Then
                Fp반복S.Cells(i, akrp).Text = "v"
            End If

            Mday = ""
            ' Lunar rows get characters 5-10 of REE10 joined to the virtual clock's year and
            ' converted by MoonToSun. The cell then shows characters 6-10 of the result, the
            ' weekday from YOIL in parentheses, and REE13. REE10S is forced to 4 here too.
            If SUBS(crow("REE10"), 1, 1) = "0" Then
                Fp반복S.Cells(i, akrq).Text = "음"
                crow("REE10S") = 4

                Mday = config.x가상시계.Year & SUBS(crow("REE10"), 5, 6)
                Mday = MoonToSun(Mday)

                Fp반복S.Cells(i, akru).Text = SUBS(Mday, 6, 5) & "(" & YOIL(CTOD(Mday), False) & ")" & crow("REE13")
            Else
                Fp반복S.Cells(i, akru).Text = crow("REE13")
            End If
            Rbuf = drVAL(SUBS(crow("REE10"), 33, 1), True)
            Fp반복S.Cells(i, akrr).Text = cb휴일넘김.Items(Rbuf) & drSTR(Rbuf, 5)

            If crow("REE11") = 1 Then
                Fp반복S.Cells(i, akru).ForeColor = config.color휴일
            ElseIf crow("REE12") = 1 Then
                Fp반복S.Cells(i, akru).ForeColor = Color.Silver
            Else
                Fp반복S.Cells(i, akru).ForeColor = Color.Black
            End If

            ' Reads REE10S after the lunar branch may have changed it to 4.
            Fp반복S.Cells(i, akrs).Text = cb반복주기.Items(crow("REE10S"))

            Fp반복S.Cells(i, akrt).Text = crow("REE9")

            Hbuf = (F엔터갯수(crow("REE13"), "") + 1) * 16

            Fp반복S.Rows(i).Height = IntIF(Hbuf < 최소높이, 최소높이, Hbuf)

            crow = Nothing
        Next i

        If Fp반복S.RowCount > 0 Then
            Fp반복S.SetActiveCell(0, 1)
            Fp반복S.AddSelection(0, 1, 1, 1)
        End If

        ' Fostr gathers the extra WHERE terms for the task queries. ckID별 chooses whether
        ' config.xID is matched against WRE0 or WRE2, an unticked ck완료포함 drops WRE3 = 1, and a
        ' ticked ck공개only drops WRE4 = 1.
        Fostr = ""

        If ckID별.Checked Then
            Fostr = Fostr & " AND WRE0 = " & config.xID & " "
        Else
            Fostr = Fostr & " AND WRE2 = " & config.xID & " "
        End If

        If ck완료포함.Checked = False Then
            Fostr = Fostr & " AND WRE3 <> 1"
        End If

        If ck공개only.Checked = True Then
            Fostr = Fostr & " AND WRE4 <> 1"
        End If

        ' Only WRE6 = 0 rows are read, ordered by TRK3 and then WRE5 descending. From here on
        ' dtSchedule반복 holds this task table, and it is the table merged per day further down.
        strsql = "SELECT * FROM " & MainUt.gs일감전용 & " WHERE WRE6 = 0" & Fostr & " ORDER BY TRK3,WRE5 DESC"

        If config.XDB = "Access" Then
            strsql = STRT(strsql, " ", " % ")
        End If

        adapt = New OleDb.OleDbDataAdapter(strsql, Conn)
        dtSchedule반복 = New DataTable
        adapt.Fill(dtSchedule반복)

        ' Rebuilt from the same checkboxes, so the copied-task and recurring queries get identical
        ' terms.
        Fostr = ""

        If ckID별.Checked Then
            Fostr = Fostr & " AND WRE0 = " & config.xID & " "
        Else
            Fostr = Fostr & " AND WRE2 = " & config.xID & " "
        End If

        If ck완료포함.Checked = False Then
            Fostr = Fostr & " AND WRE3 <> 1"
        End If

        If ck공개only.Checked = True Then
            Fostr = Fostr & " AND WRE4 <> 1"
        End If

        ' TODAY is compared as text with a주간일자's first and last entries, so a주간일자 must be non-empty
        ' and those two strings must bound every date in it.
        strsql = "SELECT * FROM " & MainUt.gs일감복사 & " WHERE (TODAY >= '" & a주간일자(0) & "' AND TODAY <= '" & a주간일자(a주간일자.Length - 1) & "')" & Fostr & " AND WRE6 = 0" & " ORDER BY TRK3"
        If config.XDB = "Access" Then
            strsql = STRT(strsql, " ", " % ")
        End If

        dt반복일정 = New DataTable

        adapt = New OleDb.OleDbDataAdapter(strsql, Conn)
        dt일감 = New DataTable

        adapt.Fill(dt일감)

        '반복처리
        strsql = "SELECT * FROM " & MainUt.gs반복일정 & " WHERE REE1 <> '999'" & Fostr

        If config.XDB = "Access" Then
            strsql = STRT(strsql, " ", " % ")
        End If

        adapt = New OleDb.OleDbDataAdapter(strsql, Conn)
        dt반복일정 = New DataTable
        adapt.Fill(dt반복일정)

        ' Each recurring row adds zero or more copies to dt일감; no rows are removed from dt반복일정.
        For irow = dt반복일정.Rows.Count - 1 To 0 Step -1

            Dim crow As DataRow = dt반복일정.Rows(irow)

            ' For REE10S = 0, the first ten characters of REE10 go through MoonToSun once, and a
            ' copy is added only if the result lies between a주간일자's first and last dates.
            If crow("REE10S") = 0 Then

                Mday = MoonToSun(drLEFT(crow("REE10"), 10))

                If drLEFT(Mday, 10) >= a주간일자(0) And drLEFT(Mday, 10) <= a주간일자(a주간일자.Length - 1) Then

                    drow = dt일감.NewRow

                    ' Columns are copied by position, so dt일감 must not have more columns than
                    ' dt반복일정, and both must keep the same column order.
                    For icol = 0 To dt일감.Columns.Count - 1
                        drow(icol) = crow(icol)
                    Next icol

                    ' The copy's REE6 gets characters 6-10 of the source REE10 in parentheses. Its
                    ' REE10 becomes the converted date, then '(' and characters 12-16 of the
                    ' copied REE10.
                    drow("REE6") = crow("REE6") & "(" & SUBS(crow("REE10"), 6, 5) & ")"

                    drow("REE10") = Mday & "(" & SUBS(drow("REE10"), 12, 5)

                    dt일감.Rows.Add(drow)
                End If

            Else
                ' Other rows keep characters 5 onward of REE10's first ten and try both the
                ' previous and the current year of dt1. When a주간일자's range reaches back into the
                ' prior year, the prior-year try is the one that can land in range.
                str10 = drLEFT(crow("REE10"), 10)

                For ii = dt1.Value.Year - 1 To dt1.Value.Year
                    str10 = STRZERO(ii, 4) & SUBS(str10, 5, 10000000)

                    Mday = MoonToSun(str10)

                    Ddate = CTOD(Mday)

                    If drLEFT(Mday, 10) >= a주간일자(0) And drLEFT(Mday, 10) <= a주간일자(a주간일자.Length - 1) Then

                        ' A character 33 of '1' or '2' sends the date through m일정.F휴일넘김처리 with
                        ' True or False. The range test above checks the date before this shift,
                        ' so a shifted copy can carry a date outside a주간일자's range.
                        If SUBS(crow("REE10"), 33, 1) = "1" Or SUBS(crow("REE10"), 33, 1) = "2" Then
                            If SUBS(crow("REE10"), 33, 1) = "1" Then
                                Ddate = m일정.F휴일넘김처리(Ddate, True)
                            Else
                                Ddate = m일정.F휴일넘김처리(Ddate, False)
                            End If
                        End If

                        drow = dt일감.NewRow

                        For icol = 0 To dt일감.Columns.Count - 1
                            drow(icol) = crow(icol)
                        Next icol

                        drow("REE6") = crow("REE6") & "(" & SUBS(crow("REE10"), 6, 5) & ")"
                        ' The same copy as above, but REE10 starts with the shifted date in DTOC4
                        ' form.
                        drow("REE10") = DTOC4(Ddate, False) & "(" & SUBS(drow("REE10"), 12, 5)
                        dt일감.Rows.Add(drow)
                    End If
                Next ii

            End If

            crow = Nothing
        Next irow

        ' The month and week grids work on a copy, so the per-day merge and the view filters below
        ' leave dt일감 as filled.
        dtSchedule = dt일감.Copy

        ' Each a주간일자 date is merged on its own with the task table now in dtSchedule반복, using the
        ' flags True and False, the reverse of the day grid's merge.
        For irow = 0 To a주간일자.Length - 1
            m일정.F반복일정머지(dtSchedule, dtSchedule반복, CTOD(a주간일자(irow)), True, False)
        Next irow

        Hday = ""
        Hailday = ""
        tArr1 = New ArrayList
        tArr2 = New ArrayList
        tArr3 = New ArrayList

        ' Six rows of seven cells; a월간일자 gives each cell's date string, and that string drives
        ' every filter inside the cell.
        For irow = 0 To 5
            For icol = 0 To 6

                str10 = a월간일자(irow, icol)

                ' The filter and sort on the shared DefaultView are replaced for every cell,
                ' dropping whatever the previous cell set.
                dtSchedule.DefaultView.RowFilter = "REE1 = '" & str10 & "'"

                dtSchedule.DefaultView.Sort = "REE7"

                ' tArr1 holds the display texts, tArr2 one code per text, and tArr3 the value
                ' marked cwidth. Every branch below adds to all three together because TextToRtf
                ' reads them side by side, so they must stay the same length.
                tArr1 = New ArrayList
                tArr2 = New ArrayList
                tArr3 = New ArrayList

                ' Cells in column zero start with SunToMoon's text for the cell date, from its
                ' sixth character on, with code '0'.
                If icol = 0 Then
                    Hday = SUBS(SunToMoon(CTOD(str10)), 6, 10000000)

                    tArr1.Add(Hday)
                    tArr2.Add("0") '구분
                    tArr3.Add(n줄폭) 'cwidth
                Else
                    Hday = ""
                End If

                '미수,외상
                If ck만기어음.Checked Then

                    str20 = ""

                    ' Each DTA row due on the cell date with WRE13 other than 1 adds one line. It
                    ' starts with '∮' and code 6 when WRE3 is 1, or '→' and code 7 otherwise, then
                    ' the WRE21 amount formatted by TRG, WRE6, WRE5 in parentheses, and WRE9.
                    DTA.DefaultView.RowFilter = "REE11 = '" & str10 & "'" & " AND WRE13 <> 1"

                    For ii = 0 To DTA.DefaultView.Count - 1

                        Dim crow As DataRowView = DTA.DefaultView(ii)

                        If crow("WRE3") = 1 Then
                            str20 = "∮"
                            tArr2.Add("6")
                        Else
                            str20 = "→"
                            tArr2.Add("7")
                        End If

                        str20 = str20 & TRG(crow("WRE21"), config.xxPICGUM, "N").Trim & ")"

                        str20 = str20 & NullToStr(crow("WRE6")) & "("

                        str20 = str20 & NullToStr(crow("WRE5")) & ")"

                        str20 = str20 & NullToStr(crow("WRE9")) & " "

                        tArr1.Add(str20)

                        tArr3.Add(n줄폭) 'cwidth

                        crow = Nothing
                    Next ii

                End If

                '주문
                If ck주문관리.Checked Then

                    str30 = ""
                    str40 = ""

                    ArrData = New ArrayList
                    Can_no_array = New ArrayList
                    ArrQty = New ArrayList
                    ArrAmt = New ArrayList

                    '주문 마스터 검색으로
                    DTA2.DefaultView.RowFilter = "KEY1 = '" & SUBS(str10, 3, 10000000) & "'"

                    ' DTA2 rows are matched on the cell date from its third character on and
                    ' grouped by TRK2. The first row of a group stores its label; later rows only
                    ' add to that group's totals.
                    For ii = 0 To DTA2.DefaultView.Count - 1

                        Dim crow As DataRowView = DTA2.DefaultView(ii)

                        str40 = NullToStr(crow("TRK2")) '판매번호

                        str30 = "주문"

                        ' For example, two rows sharing a TRK2, with GRE6 of 2 and 3, GRE11 of 2
                        ' and 3, and GRE13 of 100 each, give one entry with quantity 5 and amount
                        ' 2 * 100 + 3 * 100 = 500.
                        ckid = Can_no_array.IndexOf(str40)

                        If ckid = -1 Then

                            str30 = str30 & NullToStr(crow("GRE4")) & "("
                            str30 = str30 & str40 & ")"
                            str30 = str30 & NullToStr(crow("GRE5")) & " "

                            ArrData.Add(str30)
                            Can_no_array.Add(str40)
                            ArrQty.Add(NullToNum(crow("GRE6")))
                            ArrAmt.Add(NullToNum(crow("GRE11")) * NullToNum(crow("GRE13")))

                        Else
                            ArrQty(ckid) = ArrQty(ckid) + NullToNum(crow("GRE6"))
                            ArrAmt(ckid) = ArrAmt(ckid) + NullToNum(crow("GRE11")) * NullToNum(crow("GRE13")) '원가 = 수량 * 단가

                        End If

                        crow = Nothing
                    Next ii

                    For ii = 0 To ArrData.Count - 1
                        ' Each group becomes one line: its label, ')', the quantity formatted by
                        ' TRA, '[' and the amount formatted by TRG, all with code 8.
                        tArr1.Add(ArrData(ii) & ")" & TRA(CDec(ArrQty(ii)), config.xxPICEA, "N", -1, -1).Trim & "[" & TRG(CDec(ArrAmt(ii)), config.xxPICGUM, "N").Trim) '판매번호
                        tArr2.Add("8")
                        tArr3.Add(n줄폭) 'cwidth
                    Next ii

                    '수금
                    ArrData = New ArrayList
                    ' The lists are emptied again, so groups built from DTA3 never join an order
                    ' group even when a GUP2 equals a TRK2.
                    Can_no_array = New ArrayList
                    ArrQty = New ArrayList
                    ArrAmt = New ArrayList

                    '외상금 검색으로
                    DTA3.DefaultView.RowFilter = "KEY1 = '" & SUBS(str10, 3, 10000000) & "'"

                    ' Grouped the same way, by GUP2, summing GUP6 and GUP11 * GUP13.
                    For ii = 0 To DTA3.DefaultView.Count - 1

                        Dim crow As DataRowView = DTA3.DefaultView(ii)

                        str40 = NullToStr(crow("GUP2")) '판매번호

                        str30 = "수금"

                        ckid = Can_no_array.IndexOf(str40)

                        If ckid = -1 Then

                            str30 = str30 & NullToStr(crow("GUP4")) & "("
                            str30 = str30 & str40 & ")"
                            str30 = str30 & NullToStr(crow("GUP5")) & " "

                            ArrData.Add(str30)
                            Can_no_array.Add(str40)
                            ArrQty.Add(NullToNum(crow("GUP6")))
                            ArrAmt.Add(NullToNum(crow("GUP11")) * NullToNum(crow("GUP13")))

                        Else
                            ArrQty(ckid) = ArrQty(ckid) + NullToNum(crow("GUP6"))
                            ArrAmt(ckid) = ArrAmt(ckid) + NullToNum(crow("GUP11")) * NullToNum(crow("GUP13"))

                        End If

                        crow = Nothing
                    Next ii

                    For ii = 0 To ArrData.Count - 1
                        tArr1.Add(ArrData(ii) & ")" & TRA(CDec(ArrQty(ii)), config.xxPICEA, "N", -1, -1).Trim & "[" & TRG(CDec(ArrAmt(ii)), config.xxPICGUM, "N").Trim) '판매번호
                        tArr2.Add("8")
                        tArr3.Add(n줄폭)
                    Next ii

                End If

                ' Schedule rows come after the bills, orders and collections, so they are listed
                ' last in the cell.
                For ii = 0 To dtSchedule.DefaultView.Count - 1
                    Dim crow As DataRowView = dtSchedule.DefaultView(ii)

                    ' '-' marks WRE6 = 0 and '→' any other value.
                    Hailday = StrIF(crow("WRE6") = 0, "-", "→") '구분

                    Gtime = SUBS(crow("REE7"), 12, 10000000)

                    ' Only a tail of exactly '00' is replaced by the literal, and only when
                    ' F특수업종(38) returns False; otherwise the raw tail is shown.
                    If Gtime = "00" And MainUt.F특수업종(38) = False Then
                        Gtime = "하루"
                    End If

                    Hday = Gtime & Hailday & crow("REE6")

                    tArr1.Add(Hday)

                    ' A REE11 of 1 forces code '0'; other rows use the second character of REE10
                    ' as their code.
                    If crow("REE11") = 1 Then
                        tArr2.Add("0") '휴일워드칼라
                    Else
                        tArr2.Add(SUBS(crow("REE10"), 2, 1)) '구분
                    End If

                    ' The cwidth value is up to 30 characters of REE13, starting at its third
                    ' character.
                    tArr3.Add(SUBS(crow("REE13"), 3, 30)) 'cwidth

                    crow = Nothing
                Next ii

                ' Only odd rows of FpMonthS are written: month row irow goes to grid row irow * 2
                ' + 1, so month row 2 fills grid row 5.
                FpMonthS.Cells((irow * 2) + 1, icol).Value = TextToRtf(tArr1, tArr2, tArr3, ck컬러표시.Checked, is리치텍스트)

                ' The cell type depends on is리치텍스트 as it stands after the TextToRtf call: ty리치텍스트 when
                ' True, ty텍스트 otherwise.
                If is리치텍스트 Then
                    FpMonthS.Cells((irow * 2) + 1, icol).CellType = ty리치텍스트
                Else
                    FpMonthS.Cells((irow * 2) + 1, icol).CellType = ty텍스트
                End If

                ' The cell whose date equals dt1 in DTOC4 form becomes active.
                If str10 = DTOC4(dt1.Value, False) Then
                    FpMonthS.SetActiveCell((irow * 2) + 1, icol)
                    FpMonthS.AddSelection((irow * 2) + 1, icol, 1, 1)
                End If

            Next icol
        Next irow

        aksu()

        Group_s = ""

        ' Builds one FpWeekS row per a주간일자 date with the same steps as a month cell, except that no
        ' SunToMoon line is added.
        For irow = 0 To a주간일자.Length - 1

            str10 = a주간일자(irow)

            dtSchedule.DefaultView.RowFilter = "REE1 = '" & str10 & "'"

            dtSchedule.DefaultView.Sort = "REE7"

            Hday = ""
            Group_s = ""

            nn = dtSchedule.DefaultView.Count

            tArr1 = New ArrayList
            tArr2 = New ArrayList
            tArr3 = New ArrayList

            '미수,외상
            If ck만기어음.Checked Then

                str50 = ""

                DTA.DefaultView.RowFilter = "REE11 = '" & str10 & "'" & " AND WRE13 <> 1"

                For ii = 0 To DTA.DefaultView.Count - 1

                    Dim crow As DataRowView = DTA.DefaultView(ii)

                    If crow("WRE3") = 1 Then
                        str50 = "∮"
                        tArr2.Add("6")
                    Else
                        str50 = "→"
                        tArr2.Add("7")
                    End If

                    str50 = str50 & TRG(crow("WRE21"), config.xxPICGUM, "N").Trim & ")"

                    str50 = str50 & NullToStr(crow("WRE6")) & "("

                    str50 = str50 & NullToStr(crow("WRE5")) & ")"

                    str50 = str50 & NullToStr(crow("WRE9")) & " "

                    tArr1.Add(str50)

                    tArr3.Add(n줄폭)
                    nn = nn + 1

                    crow = Nothing
                Next ii

            End If

            '주문
            If ck주문관리.Checked Then

                str60 = ""
                str70 = ""

                ArrData2 = New ArrayList
                Can_no_array2 = New ArrayList
                ArrQty2 = New ArrayList
                ArrAmt2 = New ArrayList

                '주문 마스터 검색으로
                DTA2.DefaultView.RowFilter = "KEY1 = '" & SUBS(str10, 3, 10000000) & "'"

                For ii = 0 To DTA2.DefaultView.Count - 1

                    Dim crow As DataRowView = DTA2.DefaultView(ii)

                    str70 = NullToStr(crow("TRK2")) '판매번호

                    str60 = "주문"

                    ckid = Can_no_array2.IndexOf(str70)

                    If ckid = -1 Then

                        str60 = str60 & NullToStr(crow("GRE4")) & "("
                        str60 = str60 & str70 & ")"
                        str60 = str60 & NullToStr(crow("GRE5")) & " "

                        ArrData2.Add(str60)
                        Can_no_array2.Add(str70)
                        ArrQty2.Add(NullToNum(crow("GRE6")))
                        ArrAmt2.Add(NullToNum(crow("GRE11")) * NullToNum(crow("GRE13")))
                        nn = nn + 1

                    Else
                        ArrQty2(ckid) = ArrQty2(ckid) + NullToNum(crow("GRE6"))
                        ArrAmt2(ckid) = ArrAmt2(ckid) + NullToNum(crow("GRE11")) * NullToNum(crow("GRE13"))

                    End If

                    crow = Nothing
                Next ii

                For ii = 0 To ArrData2.Count - 1
                    tArr1.Add(ArrData2(ii) & ")" & TRA(CDec(ArrQty2(ii)), config.xxPICEA, "N", -1, -1).Trim & "[" & TRG(CDec(ArrAmt2(ii)), config.xxPICGUM, "N").Trim) '판매번호
                    tArr2.Add("8")
                    tArr3.Add(n줄폭)
                Next ii

                '수금
                ArrData2 = New ArrayList
                Can_no_array2 = New ArrayList
                ArrQty2 = New ArrayList
                ArrAmt2 = New ArrayList

                '외상금 검색으로
                DTA3.DefaultView.RowFilter = "KEY1 = '" & SUBS(str10, 3, 10000000) & "'"

                For ii = 0 To DTA3.DefaultView.Count - 1

                    Dim crow As DataRowView = DTA3.DefaultView(ii)

                    str70 = NullToStr(crow("GUP2")) '판매번호

                    str60 = "수금"

                    ckid = Can_no_array2.IndexOf(str70)

                    If ckid = -1 Then

                        str60 = str60 & NullToStr(crow("GUP4")) & "("
                        str60 = str60 & str70 & ")"
                        str60 = str60 & NullToStr(crow("GUP5")) & " "

                        ArrData2.Add(str60)
                        Can_no_array2.Add(str70)
                        ArrQty2.Add(NullToNum(crow("GUP6")))
                        ArrAmt2.Add(NullToNum(crow("GUP11")) * NullToNum(crow("GUP13")))
                        nn = nn + 1

                    Else
                        ArrQty2(ckid) = ArrQty2(ckid) + NullToNum(crow("GUP6"))
                        ArrAmt2(ckid) = ArrAmt2(ckid) + NullToNum(crow("GUP11")) * NullToNum(crow("GUP13"))

                    End If

                    crow = Nothing
                Next ii

                For ii = 0 To ArrData2.Count - 1
                    tArr1.Add(ArrData2(ii) & ")" & TRA(CDec(ArrQty2(ii)), config.xxPICEA, "N", -1, -1).Trim & "[" & TRG(CDec(ArrAmt2(ii)), config.xxPICGUM, "N").Trim) '판매번호
                    tArr2.Add("8")
                    tArr3.Add(n줄폭)
                Next ii

            End If

            For icol = 0 To dtSchedule.DefaultView.Count - 1
                Dim crow As DataRowView = dtSchedule.DefaultView(icol)

                Group_s = Group_s & crow("REE6") & "  + "

                Hailday = StrIF(crow("WRE6") = 0, "-", "→") '구분

                Gtime = SUBS(crow("REE7"), 12, 10000000)

                If Gtime = "00" And MainUt.F특수업종(38) = False Then
                    Gtime = "하루"
                End If

                ' With ckID별 ticked, WRE1 is left out; otherwise it is shown in parentheses before
                ' REE6.
                If ckID별.Checked Then
                    Hday = Gtime & Hailday & crow("REE6")
                Else
                    Hday = Gtime & Hailday & "(" & crow("WRE1") & ")" & crow("REE6")
                End If

                tArr1.Add(Hday)

                If crow("REE11") = 1 Then
                    tArr2.Add("0") '휴일워드칼라
                Else
                    tArr2.Add(SUBS(crow("REE10"), 2, 1)) '구분
                End If

                tArr3.Add(SUBS(crow("REE13"), 3, 30)) 'cwidth

                nn = nn + F엔터갯수(crow("REE13"), "")

                crow = Nothing
            Next icol

            FpWeekS.Cells(irow, 1).Value = TextToRtf(tArr1, tArr2, tArr3, ck컬러표시.Checked, is리치텍스트)

            If is리치텍스트 = True Then
                FpWeekS.Cells(irow, 1).CellType = ty리치텍스트
            Else
                FpWeekS.Cells(irow, 1).CellType = ty텍스트
            End If

            ' Row height comes from F주간행높이 over the texts and cwidth values, with the same floor of
            ' 30.
            Hbuf = F주간행높이(tArr1, tArr3)

            FpWeekS.Rows(irow).Height = IntIF(Hbuf < 최소높이, 최소높이, Hbuf)

        Next irow

        ' Findex is -1 when dt1 is not among a주간일자's dates, and in that case the week selection and
        ' scroll position stay unchanged.
        Findex = Array.IndexOf(a주간일자, DTOC4(dt1.Value, False))

        If Findex > -1 Then
            FpWeekS.SetActiveCell(Findex, 1)
            FpWeekS.AddSelection(Findex, 1, 1, 1)

            ' Scrolls FpWeek so the selected day's row sits at the top.
            FpWeek.ShowRow(0, Findex, VerticalPosition.Top)

        End If

        ' Alarms are read for config.x가상시계 only after every grid has been filled.
        config.x일정관리 = m일정.F실시간알람읽기(config.x가상시계)

        config.xis일정변경 = True

        bt추가.Enabled = True

        bt수정.Enabled = True

        bt삭제.Enabled = True

        bt저장.Enabled = False

        bt폰트.Enabled = False

        bt종료.Text = "종료"

        akts(True)

        ' Tab indexes 0 to 3 focus the month, week, recurring and day grids; any other index
        ' leaves focus where it is.
        Select Case TabControl1.SelectedIndex
            Case 0
                FpMonth.Focus()

            Case 1
                FpWeek.Focus()

            Case 2
                Fp반복.Focus()

            Case 3
                FpDay.Focus()

        End Select

    End Sub

End Class
