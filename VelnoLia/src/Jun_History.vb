Imports System.Data.OleDb
Imports StringProtection

''' <summary>
''' Turns a date range, a set of change-kind checkboxes, an optional user ID and search text into
''' one query whose rows fill a frmPRINT report grid. The print button runs F전표히스토리인쇄, which checks
''' Config.ChkPass and Config.DemoCheck, defines the report columns, builds filter clauses from the
''' controls, reads rows over OLE DB and then shows the report. The period buttons only rewrite dt1
''' and dt2, and several derive the new range from the current dt1, so repeated clicks keep stepping
''' back. The connection, command, reader and report form live in fields and are replaced on every
''' run.
''' </summary>
Public Class Jun_History
    Dim conn As OleDbConnection
    Dim Cmd As OleDbCommand
    Dim Rd As OleDbDataReader
    ''' <summary>
    ''' c1 and c2 hold the start and end dates as Util.DTOC text; they are set on each run and
    ''' handed to Config.DemoCheck together with nn and nR.
    ''' </summary>
    Dim c1 As String
    Dim c2 As String
    Dim nn As Integer
    Dim nR As Integer
    ''' <summary>
    ''' A new report window is assigned here on every run, so this field only refers to the most
    ''' recent one.
    ''' </summary>
    Dim f As frmPRINT
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Me.Cursor = Cursors.WaitCursor
        ' Called with no arguments, so the optional position, delete and top clauses stay empty
        ' and only this dialog's controls filter the rows.
        F전표히스토리인쇄()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Setting Cancel before closing lets a caller that opened this dialog with ShowDialog see
        ' that nothing was printed.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the enabled state changes; the individual boxes keep their checks, and F전표히스토리인쇄
    ''' ignores them while the all box is checked. The handler does nothing when
    ''' ProtectedStrings.IsSet(13184) is true.
    ''' </summary>
    Private Sub ck전체출력_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체출력.CheckedChanged
        If ProtectedStrings.IsSet(13184) Then Return
        ck거래처추가수정삭제.Enabled = Not Me.ck전체출력.Checked
        ck거래표및일반출력물.Enabled = Not Me.ck전체출력.Checked
        ck기타.Enabled = Not Me.ck전체출력.Checked
        ck기타자료수정삭제.Enabled = Not Me.ck전체출력.Checked
        ck전표수정.Enabled = Not Me.ck전체출력.Checked
        ck전표삭제.Enabled = Not Me.ck전체출력.Checked
        ck품목추가삭제.Enabled = Not Me.ck전체출력.Checked
        ck환경변경.Enabled = Not Me.ck전체출력.Checked
    End Sub
    ''' <summary>
    ''' A positive n수정위치 adds a clause built from that number and makes the report modal; a
    ''' non-empty c삭제쿼리 supplies a clause of its own; a non-empty cTop쿼리 is spliced into the query
    ''' and also selects a different trailing fragment.
    ''' </summary>
    Sub F전표히스토리인쇄(Optional ByVal n수정위치 As Integer = 0, Optional ByVal c삭제쿼리 As String = "", Optional ByVal cTop쿼리 As String = "")
        ' The whole method does nothing unless ProtectedStrings.IsSet(13188) is true.
        If Not ProtectedStrings.IsSet(13188) Then Return
        ' A failed check shows a message and returns before any window or connection is created.
        If Config.ChkPass(ProtectedStrings.Decode(2353486), 19, "") = False Then
            MsgBox(ProtectedStrings.Decode(2353494))
            Return
        End If
        c1 = util.DTOC(dt1.Value, False, 0)
        c2 = util.DTOC(dt2.Value, False, 0)
        ' DemoCheck can stop the run here, before the report window is built.
        If Config.DemoCheck(c1, c2, Me.nn, Me.nR, True) = False Then Return

        f = New frmPRINT
        ' The new report window is registered in Config.al독립폼 as a pair whose second element is
        ' empty.
        Config.al독립폼.Add(New Object() {f, ""})
        f.SubTitle = New String() {Util.YEAR4(c1) + ProtectedStrings.Decode(2353520) + Util.YEAR4(c2)}
        f.Text = ProtectedStrings.Decode(2353530)
        f.Title = ProtectedStrings.Decode(2353548)
        f.c환경폭디폴트 = ProtectedStrings.Decode(2353566)
        f.c환경줄디폴트 = ProtectedStrings.Decode(2353590)
        f.c환경폰트디폴트 = ProtectedStrings.Decode(2353666)
        ' There are 20 rows of three strings each: a column name, an optional format (the
        ' Config.xxPIC values mark quantity, price and amount columns) and a third value. The data
        ' loop below looks columns up by name with f.pos, so this must be set before fp정의 builds
        ' the grid.
        f.spFIELD = New String(19, 2) {{ProtectedStrings.Decode(2353716), ProtectedStrings.Decode(2353724), ""}, {ProtectedStrings.Decode(2353738), "", ""}, {ProtectedStrings.Decode(2353746), ProtectedStrings.Decode(2353758), ""}, {ProtectedStrings.Decode(2353774), "", ""}, {ProtectedStrings.Decode(2353782), "", ""}, {ProtectedStrings.Decode(2353790), "", ""}, {ProtectedStrings.Decode(2353800), "", ""}, {ProtectedStrings.Decode(2353808), "", ""}, {ProtectedStrings.Decode(2353816), "", ""}, {ProtectedStrings.Decode(2353824), Config.xxPICEA, ProtectedStrings.Decode(2353832)}, {ProtectedStrings.Decode(2353842), Config.xxPICPR, ""}, {ProtectedStrings.Decode(2353850), Config.xxPICGUM, ProtectedStrings.Decode(2353858)}, {ProtectedStrings.Decode(2353868), Config.xxPICGUM, ProtectedStrings.Decode(2353878)}, {ProtectedStrings.Decode(2353888), "", ""}, {ProtectedStrings.Decode(2353896), "", ""}, {ProtectedStrings.Decode(2353904), "", ""}, {ProtectedStrings.Decode(2353914), "", ""}, {ProtectedStrings.Decode(2353924), "", ""}, {ProtectedStrings.Decode(2353938), "", ""}, {ProtectedStrings.Decode(2353946), "", ""}}
        f.spEXTEND = New String(-1, -1) {}
        f.fp정의(False, True)
        Dim c수정위치 As String = ProtectedStrings.Decode(2353964)
        If cTop쿼리.Length > 0 Then c수정위치 = ProtectedStrings.Decode(2353988)

        ' Each later condition replaces the earlier ones, and only the user ID clause is appended.
        ' Example: n수정위치 = 5 plus search text leaves just the search clause, with the ID clause
        ' added after it.
        Dim c조건쿼리 As String = ""
        If n수정위치 > 0 Then c조건쿼리 = ProtectedStrings.Decode(2354024) & n수정위치
        If c삭제쿼리 <> "" Then c조건쿼리 = ProtectedStrings.Decode(2354052) + c삭제쿼리
        ' Doubling single quotes keeps text such as O'Neil inside the quoted literal.
        If tb검색문자열.Text.Trim <> "" Then c조건쿼리 = ProtectedStrings.Decode(2354066) + tb검색문자열.Text.Trim.Replace("'", "''") + ProtectedStrings.Decode(2354110)
        If tb아이디.Text.Trim <> "" Then c조건쿼리 = c조건쿼리 + ProtectedStrings.Decode(2354118) + tb아이디.Text.Trim.Replace("'", "''") + ProtectedStrings.Decode(2354162)

        ' Checked kinds are joined with a separator only between items; for example, checking 전표수정
        ' and 환경변경 gives the first fragment, a separator, then the second. If no kind is checked,
        ' no kind clause is added and every kind is listed, just as with the all box.
        Dim c제목포함 As String = ""
        If Me.ck전체출력.Checked = False Then
            If ck전표수정.Checked = True Then
                If c제목포함 <> "" Then c제목포함 = c제목포함 + ProtectedStrings.Decode(2354170)
                c제목포함 = c제목포함 + ProtectedStrings.Decode(2354182)
            End If
            If ck전표삭제.Checked = True Then
                If c제목포함 <> "" Then c제목포함 = c제목포함 + ProtectedStrings.Decode(2354452)
                c제목포함 = c제목포함 + ProtectedStrings.Decode(2354464)
            End If
            If Me.ck기타자료수정삭제.Checked = True Then
                If c제목포함 <> "" Then c제목포함 = c제목포함 + ProtectedStrings.Decode(2354570)
                c제목포함 = c제목포함 + ProtectedStrings.Decode(2354582)
            End If
            If Me.ck거래처추가수정삭제.Checked = True Then
                If c제목포함 <> "" Then c제목포함 = c제목포함 + ProtectedStrings.Decode(2354858)
                c제목포함 = c제목포함 + ProtectedStrings.Decode(2354870)
            End If
            If Me.ck품목추가삭제.Checked = True Then
                If c제목포함 <> "" Then c제목포함 = c제목포함 + ProtectedStrings.Decode(2355448)
                c제목포함 = c제목포함 + ProtectedStrings.Decode(2355460)
            End If
            If Me.ck환경변경.Checked = True Then
                If c제목포함 <> "" Then c제목포함 = c제목포함 + ProtectedStrings.Decode(2355982)
                c제목포함 = c제목포함 + ProtectedStrings.Decode(2355994)
            End If
            If ck거래표및일반출력물.Checked = True Then
                If c제목포함 <> "" Then c제목포함 = c제목포함 + ProtectedStrings.Decode(2356870)
                c제목포함 = c제목포함 + ProtectedStrings.Decode(2356882)
            End If
            If ck기타.Checked = True Then
                If c제목포함 <> "" Then c제목포함 = c제목포함 + ProtectedStrings.Decode(2357196)
                c제목포함 = c제목포함 + ProtectedStrings.Decode(2357208)
            End If
            If c제목포함 <> "" Then c조건쿼리 = c조건쿼리 + ProtectedStrings.Decode(2357814) + c제목포함 + ProtectedStrings.Decode(2357830)
        End If

        Dim c마지막줄 As String = ProtectedStrings.Decode(2357836)
        ' Each picker's date goes into the query twice, once per date comparison. The condition
        ' clauses come next, and c수정위치 closes the query text.
        Dim c쿼리 As String = ProtectedStrings.Decode(2358242) + cTop쿼리 + ProtectedStrings.Decode(2358260) + c마지막줄 + ProtectedStrings.Decode(2358610) + Util.DTOC(dt1.Value, False, 0) + ProtectedStrings.Decode(2358654) + Util.DTOC(dt2.Value, False, 0) + ProtectedStrings.Decode(2358692) + Util.DTOC(dt1.Value, False, 0) + ProtectedStrings.Decode(2358746) + Util.DTOC(dt2.Value, False, 0) + ProtectedStrings.Decode(2358798) + c조건쿼리 + ProtectedStrings.Decode(2358808) + c수정위치
        ' A fresh connection is opened for every run and closed once the reader is drained.
        conn = New OleDbConnection(Config.ConnStr)
        conn.Open()
        Cmd = conn.CreateCommand
        Cmd.CommandText = c쿼리
        Try
            Rd = Cmd.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.Message)
            conn.Close()
            Return
        End Try

        Dim n행 As Integer
        ' The grid starts empty and grows by one row per record; n행 is the index of the row just
        ' added.
        Try
        f.fpS.RowCount = 0
        Do While Rd.Read()
            f.fpS.RowCount = f.fpS.RowCount + 1
            n행 = f.fpS.RowCount - 1
            ' The first column holds the running row number, formatted through Util.TRA.
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358832), True)).Text = Util.TRA(f.fpS.RowCount, ProtectedStrings.Decode(2358840), ProtectedStrings.Decode(2358854), -1, -1)
            ' Some fields are read by ordinal (0 to 11) and others by name. Only the values
            ' wrapped in NullToStr or NullToNum are converted when they come back as database
            ' nulls.
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358860), True)).Text = Rd.Item(3)
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358868), True)).Text = Rd.Item(4)
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358876), True)).Text = MainUt.KSTR2(Rd.Item(5), 0)
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358884), True)).Text = Util.NullToStr(Rd.Item(0))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358894), True)).Text = Util.NullToStr(Rd.Item(ProtectedStrings.Decode(2358902)))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358914), True)).Text = Util.NullToStr(Rd.Item(ProtectedStrings.Decode(2358922)))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358932), True)).Text = Rd.Item(6)
            ' Ordinals 7 to 10 are formatted with the same Config.xxPIC formats that spFIELD gives
            ' those columns.
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358940), True)).Text = Util.TRA(Rd.Item(7), Config.xxPICEA, ProtectedStrings.Decode(2358948), -1, -1)
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358954), True)).Text = Util.TRA(Rd.Item(8), Config.xxPICPR, ProtectedStrings.Decode(2358962), -1, -1)
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358968), True)).Text = Util.TRA(Rd.Item(9), Config.xxPICGUM, ProtectedStrings.Decode(2358976), -1, -1)
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358982), True)).Text = Util.TRA(Rd.Item(10), Config.xxPICGUM, ProtectedStrings.Decode(2358992), -1, -1)
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2358998), True)).Text = Util.NullToStr(Rd.Item(2))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2359006), True)).Text = Util.NullToStr(Rd.Item(1))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2359014), True)).Text = Util.TRA(Rd.Item(11), ProtectedStrings.Decode(2359026), ProtectedStrings.Decode(2359040), -1, -1)
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2359046), True)).Text = Util.NullToNum(Rd.Item(ProtectedStrings.Decode(2359064)))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2359080), True)).Text = Rd.Item(ProtectedStrings.Decode(2359090))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2359100), True)).Text = Rd.Item(ProtectedStrings.Decode(2359110))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2359124), True)).Text = Util.NullToNum(Rd.Item(ProtectedStrings.Decode(2359138)))
            f.fpS.Cells(n행, f.pos(ProtectedStrings.Decode(2359152), True)).Text = Util.NullToStr(Rd.Item(ProtectedStrings.Decode(2359160)))
        Loop
        Finally
            Rd.Close()
            conn.Close()
        End Try
        Me.Cursor = Cursors.Arrow
        ' With zero rows, a Util.SIGN notice is shown and the report window is never displayed.
        If f.fpS.RowCount = 0 Then
            Util.SIGN(ProtectedStrings.Decode(2359174), 2, ProtectedStrings.Decode(2359206), True, False, True)
        Else
            ' A positive position shows the report modally. Otherwise a cfg숫자 setting of 0 makes
            ' it an MDI child of Config.n메인폼, any other value leaves it top-level, and Show
            ' returns at once.
            If n수정위치 > 0 Then
                f.ShowDialog()
            Else
                If Util.cfg숫자(ProtectedStrings.Decode(2359218), ProtectedStrings.Decode(2359234), "") = 0 Then
                    f.MdiParent = Config.n메인폼
                End If
                f.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' This box is hidden in the designer. When it runs (that is, when IsSet(13192) is false), it
    ''' resets both pickers' formats and minimum dates from Config.svSTARTYEAR, then picks today
    ''' when checked or otherwise the x가상시계 month from its first day to Util.ENDDAY.
    ''' </summary>
    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If ProtectedStrings.IsSet(13192) Then Return
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = ProtectedStrings.Decode(2359240)
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = ProtectedStrings.Decode(2359274)
        dt1.MinDate = Util.CTOD(Util.drSTR(Config.svSTARTYEAR, 4) + ProtectedStrings.Decode(2359308))
        ' The end picker gets the same floor as the start picker.
        dt2.MinDate = dt1.MinDate
        If ck오늘.Checked = True Then
            dt1.Value = Today()
            dt2.Value = Today()
        Else
            dt1.Value = Util.CTOD(Util.drLEFT(Util.DTOC(Config.x가상시계, False, 0), 6) + ProtectedStrings.Decode(2359324))
            dt2.Value = Util.CTOD(Util.ENDDAY(Util.DTOC(Config.x가상시계, False, 0)))
        End If
    End Sub

    ''' <summary>
    ''' This uses the system date, unlike 금월, 금주 and 금년, which use Config.x가상시계.
    ''' </summary>
    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today()
        dt2.Value = Today()
    End Sub

    Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        ' Errors are swallowed. If dt1 was assigned before the failure, the range is left
        ' half-updated.
        Try
            dt1.Value = Util.CTOD(Util.drLEFT(Util.DTOC(Config.x가상시계, False, 0), 6) + ProtectedStrings.Decode(2359332))
            dt2.Value = Util.CTOD(Util.ENDDAY(Util.DTOC(Config.x가상시계, False, 0)))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            ' Counting from the current dt1, not the clock, means each click moves one more month
            ' back; dt2 is then derived from the new dt1.
            dt1.Value = Util.CTOD(Util.drLEFT(Util.DTOC(dt1.Value.AddMonths(-1), False, 0), 6) + ProtectedStrings.Decode(2359340))
            dt2.Value = Util.CTOD(Util.ENDDAY(Util.DTOC(dt1.Value, False, 0)))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        ' DayOfWeek counts from Sunday = 0. For example, a Wednesday dt1 gives i = 3.
        Dim i As Integer = CInt(dt1.Value.DayOfWeek)
        Try
            ' With i = 3, this goes back 10 days to the Sunday of the previous week, and dt2
            ' becomes the following Saturday. Repeated clicks keep moving one week back.
            dt1.Value = Util.CTOD(Util.DTOC(dt1.Value.AddDays(-1 * i - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Going through DTOC and then CTOD rebuilds the date from its text form. Both pickers
            ' end up on the same day before the current dt1.
            dt1.Value = Util.CTOD(Util.DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        ' For example, a clock on Thursday gives i = 4: the start is 4 days back (Sunday) and the
        ' end is 2 days ahead (Saturday).
        Dim i As Integer = CInt(Config.x가상시계.DayOfWeek)
        Try
            dt1.Value = Util.CTOD(Util.DTOC(Config.x가상시계.AddDays(-1 * i), False, 0))
            dt2.Value = Util.CTOD(Util.DTOC(Config.x가상시계.AddDays(6 - i), False, 0))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' AddYears(0) leaves the clock unchanged. Both ends keep the first two characters of
            ' the DTOC text and append fixed fragments.
            dt1.Value = Util.CTOD(Util.drLEFT(Util.DTOC(Config.x가상시계.AddYears(0), False, 0), 2) + ProtectedStrings.Decode(2359348))
            dt2.Value = Util.CTOD(Util.drLEFT(Util.DTOC(Config.x가상시계.AddYears(0), False, 0), 2) + ProtectedStrings.Decode(2359364))
        Catch ex As Exception

        End Try


    End Sub

    Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' This steps back from dt1's year, not the clock's, and dt2 is built from the newly
            ' set dt1, so both ends stay in the same year.
            dt1.Value = Util.CTOD(Util.drLEFT(Util.DTOC(dt1.Value.AddYears(-1), False, 0), 2) + ProtectedStrings.Decode(2359380))
            dt2.Value = Util.CTOD(Util.drLEFT(Util.DTOC(dt1.Value, False, 0), 2) + ProtectedStrings.Decode(2359396))
        Catch ex As Exception

        End Try

    End Sub
End Class
