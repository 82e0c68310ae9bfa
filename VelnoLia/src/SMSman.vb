''' <summary>
''' Form that loads SMS and LMS send logs for the date range in dt1 and dt2 into one grid. The rows
''' come from two databases, and details for each sending number are looked up in a third table. It
''' shows either one row per log entry or one grouped row per sending number, depending on cb양식. It
''' restores its window size, position and column widths from a saved setting string, and writes
''' them back when the form closes.
''' </summary>
Public Class SMSman
    ''' <summary>
    ''' Leaves m_is거래처통계용 False, so Load opens the full list for today with unfinished logs.
    ''' </summary>
    Sub New()

        ' 이 호출은 Windows 폼 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    ''' <summary>
    ''' Stores the flag before Load runs, so Load can switch to the grouped view, the first day of
    ''' the month and completed logs.
    ''' </summary>
    Sub New(ByVal is거래처통계용 As Boolean)

        ' 이 호출은 Windows 폼 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        m_is거래처통계용 = is거래처통계용
    End Sub

    Dim m_is거래처통계용 As Boolean = False
    ''' <summary>
    ''' Replaced by an empty array at the end of every reload.
    ''' </summary>
    Dim c_M선택행 As Integer() = New Integer() {}
    ''' <summary>
    ''' Stays False until Load has finished. The CheckedChanged and SelectedIndexChanged handlers
    ''' check it, so the values Load assigns to ck완료로그 and cb양식 do not start extra reloads before
    ''' the grid is defined; Load runs the first query itself.
    ''' </summary>
    Dim m_폼로딩끝 As Boolean = False
    ''' <summary>
    ''' Built in Load. Its pos lookups turn column titles into column indexes for every method here.
    ''' </summary>
    Dim m_fpUtil As fp유틸
    ''' <summary>
    ''' Column-width part of the saved setting string, three characters per column.
    ''' </summary>
    Dim c_C환경Width As String
    ''' <summary>
    ''' Setting string as it was read at load; the closing handler compares against it so an
    ''' unchanged layout is not written again.
    ''' </summary>
    Dim c_dbCFG As String = ""
    Dim c_dbKEY As String = ""
    Dim c_dbTITLE2 As String = ""
    Dim c_dbTITLE As String
    ''' <summary>
    ''' Builds a fixed-width layout string: height in characters 1–4, width in 5–8, top in 9–13,
    ''' left in 14–18, then three characters for each column from 19 on. Load reads the same offsets
    ''' back, so the field sizes here and there must change together.
    ''' </summary>
    Private Sub F폼환경저장(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restores the normal window state first, so the saved size and position are those of the
        ' normal window rather than a maximized or minimized one.
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal

        Dim NEWc As String = ""
        Dim j As Integer

        '/// 폼사이즈,위치정보 기록 /////////////////////////////////////////
        NEWc = NEWc & util.drSTR(Me.Height, 4)
        NEWc = NEWc & util.drSTR(Me.Width, 4)
        '/////////////////////////////////////////////////////////////////////

        NEWc = NEWc & util.drSTR(Me.Top, 5)
        NEWc = NEWc & util.drSTR(Me.Left, 5)
        '///

        For j = 0 To fpS.Columns.Count - 1
            ' Column j takes characters j*3+1 to j*3+3 of the width section, the same slot F컬럼폭적용
            ' reads back.
            NEWc = NEWc & util.drSTR(fpS.Columns(j).Width, 3)
        Next

        ' Writes the setting only when the new string differs from the one read at load.
        If c_dbCFG <> NEWc Then util.cfg(c_dbTITLE2, NEWc)

    End Sub
    ''' <summary>
    ''' Load handler. The order of steps matters: date limits, view mode, permissions, grid
    ''' definition, styling, restored layout and widths, the first query, and finally the loaded
    ''' flag that enables the change handlers.
    ''' </summary>
    Private Sub F폼크기조절(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dt1.MinDate = CTOD("1990-01-01")
        dt2.MinDate = CTOD("1990-01-01")

        ' Limits both pickers to the server clock, so a future date cannot be chosen. The values
        ' are assigned after the maximum is set.
        dt1.MaxDate = x서버시계
        dt2.MaxDate = x서버시계

        dt1.Value = x서버시계
        dt2.Value = x서버시계

        '/////////////////////////////////////////////////////////////////////////////////////////////

        cb양식.DataSource = New String() {"전체보기", "문자번호내에 요합쳐서 표시"}

        '///거래처통계용창용
        If m_is거래처통계용 = True Then
            ' Selects the grouped view while m_폼로딩끝 is still False, so no reload fires here.
            cb양식.SelectedIndex = 1
            ' Takes the first eight characters of the server date text and appends "01". When that
            ' text starts with year and month, the result is the first day of the current month.
            dt1.Value = CTOD(util.drLEFT(DTOC(x서버시계, False, 0), 8) & "01")
            ck완료로그.Checked = True
            bt삭제.Enabled = False
        End If
        '///지원USER
        If Not xJIGWON = "ADMIN01" AndAlso Not xJIGWON = "ADMIN02" Then
            ' Only the two listed support user codes keep the delete button.
            bt삭제.Visible = False
        End If

        '/////////////////////////////////////////////////////////////////////////////////////////////
        m_fpUtil = New fp유틸(fp)
        With m_fpUtil
            ' Each row defines one grid column in display order. The first value is the title that
            ' pos searches for.
            .spFIELD = New String(,) { _
                    {"순번", "", ""}, _
                    {"SEQ", "", ""}, _
                    {"발송시간", "IMG_SENDTIME", ""}, _
                    {"(선택)", "", ""}, _
                    {"날자", "", ""}, _
                    {"시간", "", ""}, _
                    {"수신자", "", ""}, _
                    {"수신번호", "", ""}, _
                    {"송신자", "", ""}, _
                    {"송신번호", "", ""}, _
                    {"송신결과", "", ""}, _
                    {"원인", "", ""}, _
                    {"문자번호명", "", ""}, _
                    {"고객명", "", ""}, _
                    {"SMS", "", ""}, _
                    {"결과문자", "", ""}, _
                    {"적용요금", "", ""}, _
                    {"정산", "", ""}, _
                    {"명의자", "", ""}, _
                    {"사업자번호", "", ""}, _
                    {"통신사", "", ""}, _
                    {"", "", ""}}
            .spEXTEND = New String(-1, -1) {}
        End With
        ' Creates the sheet columns from spFIELD. It must run before any pos lookup and before the
        ' saved widths are applied.
        m_fpUtil.fp정의(False, True)

        ' Two-state checkbox with no caption, used for marking rows.
        Dim t As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim j As Integer
        t.ThreeState = False
        t.TextTrue = ""
        t.TextFalse = ""
        fpS.Columns(m_fpUtil.pos("선택", True, True)).CellType = t
        ' Unlocking this column makes it the only editable one once the sheet is protected and
        ' locked by default further down.
        fpS.Columns(m_fpUtil.pos("선택", True, True)).Locked = False

        ' Enables sorting on every column except column 0. A header click on column 0 is handled
        ' by fp_CellClick as select-all instead.
        For j = 1 To fpS.Columns.Count - 1
            fpS.Columns(j).AllowAutoSort = True
        Next

        fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        fpS.Rows.Default.Resizable = False

        ' A config value of 0 picks the dark skin and system colours; any other value uses the
        ' yellow skin and the configured background, and the buttons are recoloured to match.
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt문자보내기, bt불러오기, bt삭제, bt월별통계, bt인쇄, bt종료)
        End If

        ' With Protect on and the default style locked, every cell is read-only unless its column
        ' was unlocked above.
        fpS.Protect = True
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        '/////////////////////////////////////////////////////////////////////////////////////////////
        c_dbCFG = util.cfgRead(c_dbTITLE2, c_dbKEY, "")
        ' Arguments come from characters 9–13 (top), 14–18 (left), 5–8 (width) and 1–4 (height),
        ' the same layout the closing handler writes.
        F폼조정_독립(Me, util.drVAL(util.SUBS(c_dbCFG, 9, 5), True), util.drVAL(util.SUBS(c_dbCFG, 14, 5), True), util.drVAL(util.SUBS(c_dbCFG, 5, 4), True), util.drVAL(util.SUBS(c_dbCFG, 1, 4), True), False)

        ' Everything from character 19 on is the column-width section.
        c_C환경Width = util.SUBS(c_dbCFG, 19, 10000000)
        ' Must follow fp정의, because it sets the width of each column that exists.
        F컬럼폭적용()

        ' First query; the loaded flag is set only after it returns.
        Call F화면조회()
        m_폼로딩끝 = True
    End Sub
    Public Sub F조회환경()
    End Sub
    ''' <summary>
    ''' Column i reads three characters starting at i*3+1. For example, with "080120" column 0 gets
    ''' 80 and column 1 gets 120. A value that converts to 0 falls back to 50 pixels.
    ''' </summary>
    Private Sub F컬럼폭적용()
        '////////////////////////////////////////////////////////////////////////////////////
        '//출력환경/////////////////////////////////////////////////////////////////////////
        '////////////////////////////////////////////////////////////////////////////////////
        Dim i As Integer

        For i = 0 To fpS.Columns.Count - 1
            Dim widthHere As Integer = util.drVAL(util.SUBS(c_C환경Width, i * 3 + 1, 3), True)
            fpS.Columns(i).Width = IIf(widthHere = 0, 50, widthHere)
        Next
    End Sub

    '-----------------------------------------------------------------------
    Private Sub F화면조회_OLD(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt불러오기.Click
        ' Manual reload; it also clears the red highlight that a date change put on this button.
        Call F화면조회()
    End Sub
    ''' <summary>
    ''' Fills a lookup table for sending numbers, then fills the SMS log and the LMS log into the
    ''' same DataTable, so LMS rows follow the SMS rows. It then renders either one grid row per log
    ''' row or one row per distinct sending number.
    ''' </summary>
    Private Sub F화면조회()
        Me.Cursor = Cursors.WaitCursor
        Dim da As OleDb.OleDbDataAdapter
        Dim s수치2, s명칭, s번호, s금액, s수치1 As String
        Dim dt로그, dtHOST As DataTable
        Dim HOSTconn As New OleDb.OleDbConnection(HostConnStr)
        Dim LMSconn As OleDb.OleDbConnection
        Dim k, l, m, nSMS행수 As Integer
        Dim SMSconn As OleDb.OleDbConnection
        Dim SQL As String = ""
        da = New OleDb.OleDbDataAdapter(SQL, HOSTconn)
        dtHOST = New DataTable
        da.Fill(dtHOST)
        ' DefaultView.Find searches on the view's sort key, so the Find calls below depend on this
        ' Sort setting.
        dtHOST.DefaultView.Sort = ""
        SMSconn = New OleDb.OleDbConnection(SMSConnStr)
        Dim al명칭, al번호, al금액, al수치1, al수치2, al건수 As ArrayList
        Dim sortInfo() As FarPoint.Win.Spread.SortInfo
        ' In completed-log mode, dt1's year and zero-padded month are put into the query text
        ' ahead of both dates. dt2's month does not enter that part.
        If ck완료로그.Checked = True Then
            SQL = "" & dt1.Value.Year & util.STRZERO(dt1.Value.Month, 2) & "" & util.DTOC4(dt1.Value, False) & "" & util.DTOC4(dt2.Value, False) & ""
        Else
            SQL = "" & util.DTOC4(dt1.Value, False) & "" & util.DTOC4(dt2.Value, False) & ""
        End If
        da = New OleDb.OleDbDataAdapter(SQL, SMSconn)
        dt로그 = New DataTable
        Try
            ' A failed fill shows the error and carries on. Rendering then uses whatever rows have
            ' loaded so far.
            da.Fill(dt로그)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERROR")
            Me.Cursor = Cursors.Arrow
        End Try
        ' Rows from this index on come from the LMS log.
        nSMS행수 = dt로그.Rows.Count
        LMSconn = New OleDb.OleDbConnection(LMSConnStr)
        If ck완료로그.Checked = True Then
            SQL = "" & dt1.Value.Year & util.STRZERO(dt1.Value.Month, 2) & "" & util.DTOC4(dt1.Value, False) & "" & util.DTOC4(dt2.Value, False) & ""
        Else
            SQL = "" & util.DTOC4(dt1.Value, False) & "" & util.DTOC4(dt2.Value, False) & ""
        End If
        da = New OleDb.OleDbDataAdapter(SQL, LMSconn)
        Try
            ' Filling the same table again appends the LMS rows after the SMS rows.
            da.Fill(dt로그)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERROR")
            Me.Cursor = Cursors.Arrow
        End Try

        Select Case cb양식.SelectedIndex
            Case 0
                ' Setting RowCount to 0 first clears the cells of the previous result before the
                ' new count is set.
                fpS.RowCount = 0
                fpS.RowCount = dt로그.Rows.Count
                For k = 0 To dt로그.Rows.Count - 1
                    With dt로그.Rows(k)
                        ' Each new row starts unchecked. Its SEQ cell's Tag tells the delete
                        ' whether the row came from the LMS log.
                        fpS.Cells(k, 0).Value = False
                        fpS.Cells(k, m_fpUtil.pos("SEQ", True, True)).Tag = (k >= nSMS행수)
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        ' Maps this code to one of three display texts, with the last branch as
                        ' the fallback for any other value.
                        Dim s구분 As String = util.NullToStr(.Item(""))
                        If s구분 = "" Then
                            fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = ""
                        ElseIf s구분 = "" Then
                            fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = ""
                        Else
                            fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = ""
                        End If
                        ' CInt needs numeric text here; an empty or non-numeric value throws.
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = MainUt.SMS오류메시지(CInt(util.NullToStr(.Item(""))))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(.Item(""))
                        fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = ""
                        s번호 = util.NullToStr(.Item(""))
                        ' Returns the row index in the lookup view, or -1 when the number is not
                        ' there, which leaves the cell empty.
                        m = dtHOST.DefaultView.Find(s번호)
                        If m > -1 Then
                            fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.NullToStr(dtHOST.DefaultView(m)(""))
                        End If
                    End With
                Next
                Me.Text = "" & fpS.RowCount & ""
            Case 1
                ' Six parallel lists that share one index; al번호 is the key that decides whether a
                ' log row starts a new group.
                al명칭 = New ArrayList
                al금액 = New ArrayList
                al수치1 = New ArrayList
                al수치2 = New ArrayList
                al번호 = New ArrayList
                al건수 = New ArrayList
                For k = 0 To dt로그.Rows.Count - 1
                    With dt로그.Rows(k)
                        s번호 = util.NullToStr(.Item(""))
                        ' The first time a number appears, it gets a new entry holding its lookup
                        ' values and a count of 1. Later rows only raise the count. For example,
                        ' numbers A, B, A give al번호 {A, B} and al건수 {2, 1}.
                        l = al번호.IndexOf(s번호)
                        If l = -1 Then
                            m = dtHOST.DefaultView.Find(s번호)
                            If m > -1 Then
                                s명칭 = util.NullToStr(dtHOST.DefaultView(m)(""))
                                s금액 = util.TRG(util.NullToNum(dtHOST.DefaultView(m)("")), xxPICGUM, "")
                                s수치1 = CStr(util.NullToNum(dtHOST.DefaultView(m)("")))
                                s수치2 = CStr(util.NullToNum(dtHOST.DefaultView(m)("")))
                            Else
                                ' A number missing from the lookup table still gets a row and a
                                ' count, with empty details.
                                s명칭 = ""
                                s금액 = ""
                                s수치1 = ""
                                s수치2 = ""
                            End If
                            al명칭.Add(s명칭)
                            al번호.Add(s번호)
                            al금액.Add(s금액)
                            al수치1.Add(s수치1)
                            al수치2.Add(s수치2)
                            al건수.Add(1)
                        Else
                            al건수(l) += 1
                        End If
                    End With
                Next
                fpS.RowCount = 0
                fpS.RowCount = al명칭.Count
                For k = 0 To al명칭.Count - 1
                    fpS.Cells(k, 0).Value = False
                    fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = CStr(al명칭(k))
                    fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = util.TRA(CDec(al건수(k)), "", "", -1, -1)
                    fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = CStr(al번호(k))
                    fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = CStr(al금액(k))
                    fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = CStr(al수치1(k))
                    fpS.Cells(k, m_fpUtil.pos("", True, True)).Text = CStr(al수치2(k))
                Next
                ' Sorts the grouped rows in descending order on a single column, using
                ' Comparer.Default on the cell values.
                sortInfo = New FarPoint.Win.Spread.SortInfo() {New FarPoint.Win.Spread.SortInfo(m_fpUtil.pos("", True, True), False, System.Collections.Comparer.Default)}
                fpS.SortRows(0, fpS.RowCount, sortInfo)
                Me.Text = "" & fpS.RowCount & ""
        End Select

        ' Clears the red marker that shows the dates changed since the last load.
        bt불러오기.BackColor = Color.Transparent
        bt불러오기.ForeColor = Color.Black
        ' Resets the selected-row array after every reload.
        c_M선택행 = New Integer() {}
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Changing a date does not reload; it only marks the reload button red.
    ''' </summary>
    Private Sub F포커스(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        bt불러오기.BackColor = Color.Red
        bt불러오기.ForeColor = Color.White
    End Sub
    Private Sub F포커스2(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        bt불러오기.BackColor = Color.Red
        bt불러오기.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Deletes every checked row by its SEQ, from the database of the log it came from (SMS or LMS),
    ''' with one reused command, and then reloads the grid.
    ''' </summary>
    Private Sub bt_CLICK(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim j As Integer
        Dim i As Integer = fpS.ActiveRowIndex

        '/////////////////////////
        If fpS.RowCount = 0 Then Exit Sub
        If MsgBox("선택된 데이터를 삭제하시겠습니까?", MsgBoxStyle.YesNo, "DELETE OK CHECK") = MsgBoxResult.No Then Exit Sub
        '/////////////////////////
        Dim SMSconn As New OleDb.OleDbConnection(SMSConnStr)
        Dim LMSconn As New OleDb.OleDbConnection(LMSConnStr)
        SMSconn.Open()
        Try
        '/////////////////////////
        Dim command As OleDb.OleDbCommand = SMSconn.CreateCommand

        ' In completed-log mode nothing is deleted; the delete button is also disabled in that
        ' mode.
        If ck완료로그.Checked = True Then
        Else
            For j = 0 To fpS.RowCount - 1
                If fpS.Cells(j, 0).Value = True Then
                    Dim nSEQ As Integer = fpS.Cells(j, m_fpUtil.pos("SEQ", True, True)).Value

                    ' A row from the LMS log is deleted from the LMS database, where its SEQ is
                    ' that log's; that connection is opened at its first such row.
                    If CBool(fpS.Cells(j, m_fpUtil.pos("SEQ", True, True)).Tag) Then
                        If LMSconn.State <> ConnectionState.Open Then LMSconn.Open()
                        command.Connection = LMSconn
                    Else
                        command.Connection = SMSconn
                    End If
                    ' OleDb binds the ? placeholder by position, so the parameter's name does not
                    ' matter. The parameters are cleared before each row.
                    command.CommandText = "DELETE FROM HOST WHERE SEQ = ?"
                    command.Parameters.Clear()
                    command.Parameters.AddWithValue("@SEQ", nSEQ)
                    command.ExecuteNonQuery()

                End If
            Next
        End If
        ' The reload runs after the connections have closed, so the grid shows what remains.
        Finally
            SMSconn.Close()
            LMSconn.Close()
        End Try
        '/////////////////////////
        Call F화면조회()

    End Sub
    Private Sub F종료(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' Closing raises FormClosing, which saves the layout.
        Me.Close()
    End Sub
    '------------------------------------------------------------
    Private Sub F문자보내기(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt문자보내기.Click
        ' Opens the sending form as a modal dialog and reloads afterwards, so new sends show up.
        Dim frm As New SMSimg

        frm.ShowDialog()
        Call F화면조회()
    End Sub
    Private Sub ck완료로그_CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck완료로그.CheckedChanged
        ' Ignores the change while Load is still running.
        If m_폼로딩끝 = False Then Exit Sub
        bt삭제.Enabled = Not ck완료로그.Checked
        Call F화면조회()
    End Sub

    ''' <summary>
    ''' A click on the header of column 0 sets every row to the opposite of row 0's current state.
    ''' If row 0 is checked, all rows become unchecked, whatever their mix before.
    ''' </summary>
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If fpS.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            Dim i As Integer
            Dim selAll As Boolean = Not fpS.Cells(0, 0).Value
            '////////////////////
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, 0).Value = selAll
            Next
        End If
    End Sub



    ''' <summary>
    ''' Print form reference, replaced on each print.
    ''' </summary>
    Dim F인쇄 As frmPRINT
    ''' <summary>
    ''' Puts a clone of this sheet on the print form, then hides the selection column and the column
    ''' range from 순번 to SEQ on that form's sheet. The designer makes this button invisible.
    ''' </summary>
    Private Sub bt인쇄_CLICK(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        '//////////////////////////////////////////////////////////////////////////////////////
        Me.F인쇄 = New frmPRINT
        al독립폼.Add(New Object() {Me.F인쇄, ""})
        Me.F인쇄.Text = APP제목 & " PRINT"
        Me.F인쇄.Title = Me.F인쇄.Text
        Me.F인쇄.c환경폭디폴트 = ""

        '/////////////////////////////////////////////////////////////////////////////////////////////
        F인쇄.fp.Sheets.Remove(F인쇄.fpS)
        F인쇄.fp.Sheets.Add(fpUTIL.fpClone(fpS))
        With F인쇄.fp.Sheets(0)
            .Columns(m_fpUtil.pos("선택", True, True)).Visible = False
            ' Hides every column from the 순번 index to the SEQ index, inclusive.
            .Columns(m_fpUtil.pos("순번", True, True), m_fpUtil.pos("SEQ", True, True)).Visible = False
        End With
        '/////////////////////////////////////////////////////////////////////////////////////////////
        Me.F인쇄.ShowDialog()

    End Sub
    '------------------------------------------------------
    Private Sub bt월별통계_CLICK(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt월별통계.Click
        '//////////////////////////////////////////////////////////////////////////////////////
        Dim F월별통계 As New frmPRINT
        al독립폼.Add(New Object() {F월별통계, ""})
        ' Default column widths and font settings passed to the print form.
        F월별통계.c환경폭디폴트 = "8,10,10,20"
        F월별통계.c환경폰트디폴트 = "10,1,-354,355,300,추정사용금액, false, 돋움체"
        F월별통계.Text = "월별통계"
        F월별통계.Title = F월별통계.Text
        '/////////////////////////////////////////////////////////////////////////////////////////////
        F월별통계.spFIELD = New String(,) { _
                        {"매입처", "", ""}, _
                        {"1월", xxPICGUM, "R"}, _
                        {"2월", xxPICGUM, "R"}, _
                        {"3월", xxPICGUM, "R"}, _
                        {"4월", xxPICGUM, "R"}, _
                        {"5월", xxPICGUM, "R"}, _
                        {"6월", xxPICGUM, "R"}, _
                        {"7월", xxPICGUM, "R"}, _
                        {"8월", xxPICGUM, "R"}, _
                        {"9월", xxPICGUM, "R"}, _
                        {"10월", xxPICGUM, "R"}, _
                        {"11월", xxPICGUM, "R"}, _
                        {"12월", xxPICGUM, "R"}}
        F월별통계.spEXTEND = New String(-1, -1) {}
        F월별통계.fp정의(False, True)
        '/////////////////////////////////////////////////////////////////////////////////////////////
        F월별통계.SubTitle = New String() {dt1.Value.Year}
        '///
        Dim i As Integer

        Dim SMSconn As New OleDb.OleDbConnection(SMSConnStr)
        F월별통계.fpS.RowCount = 1

        Try
            Dim dt As New DataTable
            ' Compares the first six characters of the server date with dt1's year followed by the
            ' two-digit month. For a past year all twelve months are queried; in the current year,
            ' months after the present one are skipped and stay blank.
            For i = 1 To 12

                If util.drLEFT(util.STRT(util.DTOC4(x서버시계, False), "", ""), 6) >= dt1.Value.Year & STRZERO(i, 2) Then
                    Dim SQL As String = "SELECT COUNT(*) AS CNT FROM HOST " & _
                            "WHERE IMG_SENDTIME >= " & _
                            "#" & dt1.Value.Year & STRZERO(i, 2) & ""
                    Dim da As New OleDb.OleDbDataAdapter(SQL, SMSconn)
                    dt = New DataTable
                    da.Fill(dt)
                    ' COUNT(*) returns a single row with one value.
                    Dim n As Integer = dt.Rows(0)(0)
                    ' Finds the column by the month title defined in spFIELD above, such as 3월 for
                    ' i = 3.
                    F월별통계.fpS.Cells(0, F월별통계.pos(i & "월", True)).Text = n
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERROR")
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
        '///
        If cfg숫자("MDI_USE", CONFIG_FILE, "") = 0 Then F월별통계.MdiParent = n메인폼
        F월별통계.Show()
    End Sub

	''' <summary>
	''' Switching the view mode reloads the grid, except during Load.
	''' </summary>
	Private Sub cb양식_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb양식.SelectedIndexChanged
        If m_폼로딩끝 = False Then Exit Sub
        F화면조회()
    End Sub
End Class
