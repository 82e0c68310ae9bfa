''' <summary>
''' Runs the management-fee income report. Load fills the year and month pickers and the fee-type
''' list. A click on 인쇄 builds the month-range strings, checks them with config.DemoCheck and
''' MainUt.WOLGEMAGAM, reads the day range, and then calls one of two output methods. Each output
''' method reads the ledger rows for the range in YYMM order, adds them into a running array, and
''' writes one sheet row (or a pair of rows) per year-month into a new frmPRINT. The class-level
''' date, year, day, connection and reader fields are filled by the click handler and shared with
''' both output methods. The month and year change handlers keep the start of the range no later
''' than the end.
''' </summary>
Public Class WOLGEYY

    ''' <summary>
    ''' Declared here and not read anywhere in this class.
    ''' </summary>
    Dim MYFYNO As String  '파일번호
    ''' <summary>
    ''' The connection, command and reader are shared by both output methods. Each method opens the
    ''' connection and closes it before it returns, so no connection stays open between clicks.
    ''' </summary>
    Dim db_conn As OleDb.OleDbConnection
    Dim mycommand As OleDb.OleDbCommand
    Dim mydr As OleDb.OleDbDataReader
    ''' <summary>
    ''' These hold the range as text built from the pickers: the start month, and the end month
    ''' after util.ENDDAY. The output methods read them, so bt인쇄_Click must set them first.
    ''' </summary>
    Dim FR_DATE As String     '시작년월
    Dim TO_DATE As String    '종료년월
    ''' <summary>
    ''' These are the first seven characters of util.YEAR4 of FR_DATE and TO_DATE. They become part
    ''' of table names and the 분기계정 filter, and they appear in the printed subtitle.
    ''' </summary>
    Dim FR_YM As String
    Dim TO_YM As String

    ''' <summary>
    ''' Passed into config.DemoCheck in bt인쇄_Click and later read by the table loop in P보고서출력. The
    ''' prior-year comparison lowers FR_YY by one.
    ''' </summary>
    Dim FR_YY As Integer      '시작년도
    Dim TO_YY As Integer      '종료년도
    Dim arrGARR As ArrayList
    ''' <summary>
    ''' Holds the index of the sheet row just added. It is a Decimal and is used as a row number.
    ''' </summary>
    Dim mySAVE As Decimal
    ''' <summary>
    ''' DA fills one DataTable from each yearly table. DV then filters that table by month to
    ''' produce the 항목15 sum.
    ''' </summary>
    Dim DA As OleDb.OleDbDataAdapter
    Dim DV As DataView

    ''' <summary>
    ''' The per-month total of 금액 plus 부가세, taken from DV.
    ''' </summary>
    Dim myRET As Decimal

    ''' <summary>
    ''' The inclusive day range from the two text boxes. It is applied to 수입일자 only when 특정일 범위 is
    ''' checked.
    ''' </summary>
    Dim FR_DD As Integer
    Dim TO_DD As Integer

    ''' <summary>
    ''' The print form built by the most recent output call. It is also added to config.al독립폼.
    ''' </summary>
    Dim ff As frmPRINT

    Private Sub WOLGEYY_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form receive key events before the focused control, so WOLGEYY_KeyUp
        ' sees Escape from any field.
        KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, New Button() {bt인쇄, bt종료})
        End If

        ' Both years run from config.svSTARTYEAR to one past the virtual clock's year. The default
        ' range starts in January of the clock year and ends in the clock's month.
        tbYear1.Minimum = config.svSTARTYEAR
        tbYear1.Maximum = config.x가상시계.Year + 1
        tbYear1.Value = config.x가상시계.Year

        tbMonth1.Value = 1

        tbYear2.Minimum = config.svSTARTYEAR
        tbYear2.Maximum = config.x가상시계.Year + 1
        tbYear2.Value = config.x가상시계.Year

        tbMonth2.Value = config.x가상시계.Month

        tb시작일.Text = 1
        tb끝일.Text = 31

        cb관리비.MaxDropDownItems = 20
        Dim I As Integer

        ' Index 0 of config.BIARR is skipped, so combo item k holds BIARR(k+1). That is why the
        ' query later uses SelectedIndex + 1 as the SW value.
        For I = 1 To config.BIARR.Length - 1
            cb관리비.Items.Add(config.BIARR(I))
        Next

        ' If BIARR has one element or none, the list is empty and Items(0) throws.
        cb관리비.Text = cb관리비.Items(0)

        If config.MAINWORK = "PLC" Then
            cb관리비.Enabled = False
        End If

        ' myfps serves only as a column-header template, which P그래프출력 copies with fp속성복사. The grid
        ' is never shown on this form.
        myfp.Visible = False
    End Sub


    Private Sub bt인쇄_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt인쇄.Click
        ' FR_DATE is the first month with 년 and 월 suffixes. TO_DATE is the end month passed
        ' through util.ENDDAY.
        FR_DATE = util.cYY(tbYear1.Value) & "년" & util.STRZERO(tbMonth1.Value, 2) & "월"
        TO_DATE = util.ENDDAY(util.cYY(tbYear2.Value) & "년" & util.STRZERO(tbMonth2.Value, 2) & "월")

        ' If the check fails, the click stops before any database access. FR_YY and TO_YY are
        ' passed in and read afterwards by P보고서출력.
        If Not config.DemoCheck(FR_DATE, TO_DATE, FR_YY, TO_YY, True) Then
            Exit Sub
        End If
        FR_YM = util.drLEFT(util.YEAR4(FR_DATE), 7)
        TO_YM = util.drLEFT(util.YEAR4(TO_DATE), 7)

        '마감이 되어있는지 확인합퀴드아
        Dim NNDB As New OleDb.OleDbConnection(config.ConnStr)
        NNDB.Open()
        If MainUt.WOLGEMAGAM(NNDB, TO_DATE, False) = False Then
            NNDB.Close()
            Exit Sub
        End If
        NNDB.Close()

        ' The text is converted to Integer implicitly. Non-numeric text throws here, even when 월
        ' 전체 is selected and the days would not be used.
        FR_DD = tb시작일.Text
        TO_DD = tb끝일.Text
        ' With 보고서 checked, P그래프출력 runs; otherwise P보고서출력 runs. The designer starts with 간이그래프
        ' checked.
        If rd보고서.Checked Then
            P그래프출력()
        Else
            P보고서출력()
        End If
    End Sub

    Private Sub tbYear1_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbYear1.ValueChanged
        ' This keeps the two years at most one apart and the start no later than the end. For
        ' example, if year1 = Y and year2 = Y+3, year2 is set to Y. Setting tbYear2 raises
        ' tb년2_ValueChanged in turn.
        If tbYear2.Value - tbYear1.Value > 1 Then
            tbYear2.Value = tbYear1.Value
        End If

        If tbYear1.Value > tbYear2.Value Then
            tbYear2.Value = tbYear1.Value
        End If

        ' Runs the month check directly, because changing years can make them equal while month1
        ' is past month2.
        tbMonth1_ValueChanged(eventSender, eventArgs)
    End Sub

    Private Sub tb년2_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbYear2.ValueChanged
        ' Mirrors tbYear1_ValueChanged, but moves the start year to follow the end year.
        If tbYear2.Value - tbYear1.Value > 1 Then
            tbYear1.Value = tbYear2.Value
        End If

        If tbYear1.Value > tbYear2.Value Then
            tbYear1.Value = tbYear2.Value
        End If
        tbMonth2_ValueChanged(eventSender, eventArgs)

    End Sub

    Private Sub tbMonth1_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbMonth1.ValueChanged

        ' The months are compared only when both years are equal. For example, within one year,
        ' start 5 and end 3 raises the end to 5.
        If tbYear1.Value = tbYear2.Value And _
                        tbMonth1.Value > tbMonth2.Value Then
            tbMonth2.Value = tbMonth1.Value
        End If
    End Sub

    Private Sub tbMonth2_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbMonth2.ValueChanged

        ' The same rule as tbMonth1_ValueChanged, except the start month is pulled down to the end
        ' month.
        If tbYear1.Value = tbYear2.Value And _
                    tbMonth1.Value > tbMonth2.Value Then
            tbMonth1.Value = tbMonth2.Value
        End If
    End Sub


    Private Sub bt종료_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the report sheet with one row per year-month and, optionally, prior-year columns
    ''' filled beside those rows. It uses a control-break loop over a reader, along with a DataView
    ''' that sums amounts for the selected fee type.
    ''' </summary>
    Private Sub P보고서출력()
        Dim sv년월 As String
        Dim I As Integer
        Dim BOOLREAD As Boolean
        Dim BOOLFIRST As Boolean
        Dim myAMT As Decimal
        Dim myYM As String
        Dim mySCH As String
        Dim myROW As Integer

        ' Index 0 is unused. Indexes 1 to 22 accumulate the fields of the current year-month
        ' group, and they are cleared after each row is written.
        Dim arrRET(22) As Decimal
        Dim SW As String = ""
        Dim sqlstring As String
        '' 출력하는거
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Me.Text = "보고서 출력중"
        ff = New frmPRINT
        config.al독립폼.Add(New Object() {ff, ""})
        ' Lists the columns that ff.POS looks up by name. Every name used in a Cells(…,
        ' ff.POS(name, True)) call below must appear in this array.
        ff.spFIELD = New String(,) {
            {"년월", "", ""},
            {"난방비", config.xxPICGUM, "R"},
            {"전기료", config.xxPICGUM, "R"},
            {"정화조수수료", config.xxPICGUM, "R"},
            {"소계", config.xxPICGUM, "R"},
            {"수도료", config.xxPICGUM, "R"},
            {"오수료", config.xxPICGUM, "R"},
            {"TV수신료", config.xxPICGUM, "R"},
            {"폐기물처리비", config.xxPICGUM, "R"},
            {"직원관리비", config.xxPICGUM, "R"},
            {"직원퇴직적립", config.xxPICGUM, "R"},
            {"총계", config.xxPICGUM, "R"},
            {"항목12", config.xxPICGUM, "R"},
            {"항목13", config.xxPICGUM, "R"},
            {"항목14", config.xxPICGUM, "R"},
            {"항목15", config.xxPICGUM, "R"}}
        Dim FR_전년 As String
        Dim TO_전년 As String
        ' The same range moved back one year. sv년월 keeps the first four characters, which prefix
        ' the prior-year column names.
        FR_전년 = util.drLEFT(util.DTOC4(util.CTOD(FR_DATE).AddYears(-1), False), 7)
        TO_전년 = util.drLEFT(util.DTOC4(util.CTOD(TO_DATE).AddYears(-1), False), 7)
        sv년월 = util.drLEFT(FR_전년, 4)
        If ck전년비교.Checked Then
            ' In comparison mode, each current column is followed by a column of the same name
            ' prefixed with sv년월.
            ff.spFIELD = New String(,) {
                {"년월", "", ""},
                {"난방비", config.xxPICGUM, "R"},
                {sv년월 & "난방비", config.xxPICGUM, "R"},
                {"전기료", config.xxPICGUM, "R"},
                {sv년월 & "전기료", config.xxPICGUM, "R"},
                {"정화조수수료", config.xxPICGUM, "R"},
                {sv년월 & "정화조수수료", config.xxPICGUM, "R"},
                {"소계", config.xxPICGUM, "R"},
                {sv년월 & "소계", config.xxPICGUM, "R"},
                {"수도료", config.xxPICGUM, "R"},
                {sv년월 & "수도료", config.xxPICGUM, "R"},
                {"오수료", config.xxPICGUM, "R"},
                {sv년월 & "오수료", config.xxPICGUM, "R"},
                {"TV수신료", config.xxPICGUM, "R"},
                {sv년월 & "TV수신료", config.xxPICGUM, "R"},
                {"폐기물처리비", config.xxPICGUM, "R"},
                {sv년월 & "폐기물처리비", config.xxPICGUM, "R"},
                {"직원관리비", config.xxPICGUM, "R"},
                {sv년월 & "직원관리비", config.xxPICGUM, "R"},
                {"직원퇴직적립", config.xxPICGUM, "R"},
                {sv년월 & "직원퇴직적립", config.xxPICGUM, "R"},
                {"총계", config.xxPICGUM, "R"},
                {sv년월 & "총계", config.xxPICGUM, "R"},
                {"항목12", config.xxPICGUM, "R"},
                {sv년월 & "항목12", config.xxPICGUM, "R"},
                {"항목13", config.xxPICGUM, "R"},
                {sv년월 & "항목13", config.xxPICGUM, "R"},
                {"항목14", config.xxPICGUM, "R"},
                {sv년월 & "항목14", config.xxPICGUM, "R"},
                {"항목15", config.xxPICGUM, "R"},
                {sv년월 & "항목15", config.xxPICGUM, "R"}}
        End If
        ff.spEXTEND = New String(,) {}
        ff.Text = Me.Text
        ff.Title = Me.Text
        ff.c환경폭디폴트 = "대신소모품"
        ff.c환경폰트디폴트 = "대신경영보고서"
        ff.SubTitle = New String() {FR_YM & " ~ " & TO_YM}

        ff.fp정의( _
                         True, True)
        '파일을연다 관리비수입세세
        db_conn = New OleDb.OleDbConnection(config.ConnStr)
        db_conn.Open()

        Dim DT As New DataTable

        ' The SW clause filters by fee type (SelectedIndex + 1) and YYMM. In comparison mode the
        ' YYMM range begins a year earlier and FR_YY is lowered, so the loop also reads the prior
        ' year's table.
        If ck전년비교.Checked Then  '비교
            FR_YY = FR_YY - 1
            SW = "세세 WHERE SW = " & cb관리비.SelectedIndex + 1 & " AND YYMM Between '" & util.SUBS(FR_전년, 3, 5) & "' AND '" & util.drLEFT(TO_DATE, 5) & "'"
        Else    ''아니면
            SW = "세세 WHERE SW = " & cb관리비.SelectedIndex + 1 & " AND YYMM Between '" & util.drLEFT(FR_DATE, 5) & "' AND '" & util.drLEFT(TO_DATE, 5) & "'"
        End If

        ' One table per year, named by util.cYY of the year. A failed Fill shows the message and
        ' moves on to the next year, so a missing table only leaves out that year's rows.
        For I = FR_YY To TO_YY
            sqlstring = "SELECT * FROM 관리비수입" & util.cYY(I) & SW
            DA = New OleDb.OleDbDataAdapter(sqlstring, db_conn)
            Try
                DA.Fill(DT)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
        DV = New DataView(DT)

        ' Only current rows are kept, sorted by YYMM, SA, SW. Each month's RowFilter is then
        ' applied to this view.
        DV.RowStateFilter = DataViewRowState.CurrentRows
        DV.Sort = "YYMM, SA, SW"

        BOOLFIRST = True
        myYM = "SCH"
        mySCH = ""

        util.AFILL(arrRET, 0)

        mycommand = db_conn.CreateCommand
        ' The main reader uses only the table named by FR_YM and filters on BUNGI through 분기계정 for
        ' TO_YM. It does not filter by fee type, which reaches the sheet only through the 항목15
        ' sum.
        mycommand.CommandText = "SELECT * FROM 관리비수입" & FR_YM & "세세 WHERE ( BUNGI='0' OR BUNGI IN (Select BUNGI From 분기계정 WHere YYYYMM='" & TO_YM & "') ) ORDER BY YYMM, SA, SW"
        mydr = mycommand.ExecuteReader()
        ff.fpS.RowCount = 0
        BOOLREAD = mydr.Read()

        Do While BOOLREAD
            If BOOLFIRST = True Then
                myAMT = mydr("순금액")
                myYM = util.drLEFT(mydr("YYMM"), 7)
                BOOLFIRST = False
            End If
            ' A row counts if 월 전체 is checked, or if the two characters at position 9 of 수입일자,
            ' converted by drVAL, fall between FR_DD and TO_DD inclusive. Rows outside the range
            ' still move the grouping forward and still set myAMT.
            If rd월전체.Checked OrElse _
               (rd특정일범위.Checked And util.drVAL(util.SUBS(mydr("수입일자"), 9, 2), True) >= FR_DD And util.drVAL(util.SUBS(mydr("수입일자"), 9, 2), True) <= TO_DD) Then
                ' For example, 난방전기 100 with 난방전기VAT 10 adds 110 here, and 110 again to arrRET(5).
                arrRET(1) = arrRET(1) + (mydr("난방전기") + mydr("난방전기VAT"))
                arrRET(2) = arrRET(2) + mydr("기본난방")
                ' For example, 난방전기 100, 전기공급자부가세 10 and 공동전기 30 add 80.
                arrRET(3) = arrRET(3) + ((mydr("난방전기") + mydr("전기공급자부가세")) - mydr("공동전기"))
                arrRET(4) = arrRET(4) + mydr("정화조수수료")
                arrRET(5) = arrRET(5) + (mydr("난방전기") + mydr("난방전기VAT"))
                arrRET(6) = arrRET(6) + mydr("수도요금")
                arrRET(7) = arrRET(7) + mydr("기본오수")
                arrRET(8) = arrRET(8) + mydr("텔레비젼수신료")
                arrRET(9) = arrRET(9) + mydr("폐기물처리비")
                arrRET(10) = arrRET(10) + mydr("인건관리비")
                arrRET(11) = arrRET(11) + mydr("인건관리비VAT")
                arrRET(12) = arrRET(12) + mydr("일반관리비")
                arrRET(13) = arrRET(13) + mydr("유지보수비")
                arrRET(14) = arrRET(14) + (mydr("인건관리비") - mydr("퇴직금적립금"))
                arrRET(15) = arrRET(15) + mydr("퇴직금적립금")
                arrRET(16) = arrRET(16) + mydr("단수료")
                arrRET(17) = arrRET(17) + mydr("환경부담금")
                arrRET(18) = arrRET(18) + mydr("징수비")
                arrRET(19) = arrRET(19) + mydr("전기사용료")
                arrRET(20) = arrRET(20) + mydr("전기사용료부가세")
                arrRET(21) = arrRET(21) + mydr("개별전기료")
                arrRET(22) = arrRET(22) + (mydr("단수료") - mydr("단수료VAT"))
            End If
            ' At the break, myAMT holds the 순금액 of the group's last row, so 항목14 shows that row's
            ' value and not a sum.
            myAMT = mydr("순금액")
            BOOLREAD = mydr.Read()

            If BOOLREAD Then
                ' The grouping key is the first seven characters of the next row's YYMM. "END"
                ' marks that the reader is exhausted, so the last group is still written.
                mySCH = util.drLEFT(mydr("YYMM"), 7)
            Else
                mySCH = "END"
            End If

            ' Control break. For example, with myYM = K and rows K, K, K2, the break comes after
            ' the second K row: one sheet row is written for K from both rows' sums, the array is
            ' cleared, and myYM becomes K2.
            If mySCH <> myYM Then
                If myYM <> "END" Then
                    ff.fpS.RowCount += 1
                    mySAVE = ff.fpS.RowCount - 1
                    ff.fpS.Cells(mySAVE, ff.POS("년월", True)).Text = util.SUBS(myYM, 3, 10000000)

                    ' Each column combines accumulators. For example, 난방비 = arrRET(1) +
                    ' arrRET(12), so 110 and 5 give 115.
                    ff.fpS.Cells(mySAVE, ff.POS("난방비", True)).Text = _
                                util.TRG(arrRET(1) + arrRET(12), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("전기료", True)).Text = _
                                util.TRG(arrRET(2) + arrRET(13), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("정화조수수료", True)).Text = _
                                util.TRG(arrRET(3) + arrRET(14), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("소계", True)).Text = _
                                util.TRG(arrRET(4) + arrRET(15), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("수도료", True)).Text = _
                                util.TRG(arrRET(7) + arrRET(18), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("오수료", True)).Text = _
                                util.TRG(arrRET(5), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("TV수신료", True)).Text = _
                                util.TRG(arrRET(16), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("폐기물처리비", True)).Text = _
                                util.TRG(arrRET(5) - arrRET(16), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("직원관리비", True)).Text = _
                                util.TRG((arrRET(4) + arrRET(15)) - (arrRET(7) + arrRET(18)), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("직원퇴직적립", True)).Text = _
                                util.TRG((arrRET(3) + arrRET(14)) - (arrRET(5) - arrRET(16)), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("총계", True)).Text = _
                                util.TRG((arrRET(5) - arrRET(16)) + (arrRET(7) + arrRET(18)), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("항목12", True)).Text = _
                                util.TRG(((arrRET(3) + arrRET(14)) - (arrRET(5) - arrRET(16))) - (arrRET(7) + arrRET(18)), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("항목13", True)).Text = _
                                util.TRG(arrRET(22), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, ff.POS("항목14", True)).Text = _
                                util.TRG(myAMT, config.xxPICGUM, "")

                    util.AFILL(arrRET, 0)

                    myRET = 0
                    ' Sums 금액 plus 부가세 from the fee-type-filtered view for this month into 항목15.
                    ' The RowFilter replaces the previous month's filter each time.
                    DV.RowFilter = "YYMM = '" & util.SUBS(myYM, 3, 10000000) & "'"
                    For I = 0 To DV.Count - 1
                        myRET = myRET + (DV(I)("금액") + DV(I)("부가세"))
                    Next
                    ff.fpS.Cells(mySAVE, ff.POS("항목15", True)).Text = _
                                util.TRG(myRET, config.xxPICGUM, "")
                End If
                myYM = mySCH
                If BOOLREAD Then
                    myAMT = mydr("순금액")
                End If
            End If
        Loop

        If ck전년비교.Checked Then
            ' The prior-year pass writes into rows already made by the first pass, by position and
            ' starting at row 0, and adds no rows. So the Nth prior-year month lands beside the
            ' Nth current-year month.
            myROW = -1
            myYM = "SCH"
            mySCH = ""

            util.AFILL(arrRET, 0)

            ' The first reader must be closed before a second command runs on the same connection.
            mydr.Close()
            mycommand = db_conn.CreateCommand
            ' Mirrors the first query, with the table and 분기계정 month shifted back one year.
            mycommand.CommandText = "SELECT * FROM 관리비수입" & FR_전년 & "세세 WHERE ( BUNGI='0' OR BUNGI IN (Select BUNGI From 분기계정 WHere YYYYMM='" & TO_전년 & "') ) ORDER BY YYMM, SA, SW"
            mydr = mycommand.ExecuteReader()

            BOOLREAD = mydr.Read()
            If BOOLREAD Then myYM = util.drLEFT(mydr("YYMM"), 7)

            Do While BOOLREAD
                ' BOOLFIRST is already False after the first pass, so this branch does not run in
                ' the second loop.
                If BOOLFIRST = True Then
                    myAMT = mydr("순금액")
                    BOOLFIRST = False
                End If

                If rd월전체.Checked OrElse _
                   (rd특정일범위.Checked And util.drVAL(util.SUBS(mydr("수입일자"), 9, 2), True) >= FR_DD And util.drVAL(util.SUBS(mydr("수입일자"), 9, 2), True) <= TO_DD) Then
                    arrRET(1) = arrRET(1) + (mydr("난방전기") + mydr("난방전기VAT"))
                    arrRET(2) = arrRET(2) + mydr("기본난방")
                    arrRET(3) = arrRET(3) + ((mydr("난방전기") + mydr("전기공급자부가세")) - mydr("공동전기"))
                    arrRET(4) = arrRET(4) + mydr("정화조수수료")
                    arrRET(5) = arrRET(5) + (mydr("난방전기") + mydr("난방전기VAT"))
                    arrRET(6) = arrRET(6) + mydr("수도요금")
                    arrRET(7) = arrRET(7) + mydr("기본오수")
                    arrRET(8) = arrRET(8) + mydr("텔레비젼수신료")
                    arrRET(9) = arrRET(9) + mydr("폐기물처리비")
                    arrRET(10) = arrRET(10) + mydr("인건관리비")
                    arrRET(11) = arrRET(11) + mydr("인건관리비VAT")
                    arrRET(12) = arrRET(12) + mydr("일반관리비")
                    arrRET(13) = arrRET(13) + mydr("유지보수비")
                    arrRET(14) = arrRET(14) + (mydr("인건관리비") - mydr("퇴직금적립금"))
                    arrRET(15) = arrRET(15) + mydr("퇴직금적립금")
                    arrRET(16) = arrRET(16) + mydr("단수료")
                    arrRET(17) = arrRET(17) + mydr("환경부담금")
                    arrRET(18) = arrRET(18) + mydr("징수비")
                    arrRET(19) = arrRET(19) + mydr("전기사용료")
                    arrRET(20) = arrRET(20) + mydr("전기사용료부가세")
                    arrRET(21) = arrRET(21) + mydr("개별전기료")
                    arrRET(22) = arrRET(22) + (mydr("단수료") - mydr("단수료VAT"))
                End If
                myAMT = mydr("순금액")
                BOOLREAD = mydr.Read()

                If BOOLREAD Then
                    mySCH = util.drLEFT(mydr("YYMM"), 7)
                Else
                    mySCH = "END"
                End If

                If mySCH <> myYM Then
                    If myYM <> "END" Then
                        myROW = myROW + 1
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "난방비", True)).Text = util.TRG(arrRET(1) + arrRET(12), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "전기료", True)).Text = util.TRG(arrRET(2) + arrRET(13), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "정화조수수료", True)).Text = util.TRG(arrRET(3) + arrRET(14), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "소계", True)).Text = util.TRG(arrRET(4) + arrRET(15), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "수도료", True)).Text = util.TRG(arrRET(7) + arrRET(18), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "오수료", True)).Text = util.TRG(arrRET(5), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "TV수신료", True)).Text = util.TRG(arrRET(16), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "폐기물처리비", True)).Text = util.TRG(arrRET(5) - arrRET(16), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "직원관리비", True)).Text = util.TRG((arrRET(4) + arrRET(15)) - (arrRET(7) + arrRET(18)), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "직원퇴직적립", True)).Text = util.TRG((arrRET(3) + arrRET(14)) - (arrRET(5) - arrRET(16)), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "총계", True)).Text = util.TRG((arrRET(5) - arrRET(16)) + (arrRET(7) + arrRET(18)), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "항목12", True)).Text = util.TRG(((arrRET(3) + arrRET(14)) - (arrRET(5) - arrRET(16))) - (arrRET(7) + arrRET(18)), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "항목13", True)).Text = util.TRG(arrRET(22), config.xxPICGUM, "")
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "항목14", True)).Text = util.TRG(myAMT, config.xxPICGUM, "")

                        util.AFILL(arrRET, 0)

                        myRET = 0
                        ' The prior-year month key is looked up in the same DV. DV covers the
                        ' prior year only because FR_YY was lowered when the comparison was
                        ' requested.
                        DV.RowFilter = "YYMM = '" & util.SUBS(myYM, 3, 10000000) & "'"
                        For I = 0 To DV.Count - 1
                            myRET = myRET + (DV(I)("금액") + DV(I)("부가세"))
                        Next
                        ff.fpS.Cells(myROW, ff.POS(sv년월 & "항목15", True)).Text = util.TRG(myRET, config.xxPICGUM, "")
                    End If
                    myYM = mySCH
                    If BOOLREAD Then
                        myAMT = mydr("순금액")
                    End If
                End If
            Loop
        End If

        mydr.Close()
        db_conn.Close()

        ' Totals are added by frmPRINT.P합계출력. After that, the last row's 항목14 is overwritten with
        ' the row above it, because that column holds a per-row 순금액 rather than an amount to add.
        ff.P합계출력(ff.fpS, 0)

        If ff.fpS.RowCount >= 2 Then
            ff.fpS.Cells(ff.fpS.RowCount - 1, ff.POS("항목14", True)).Text = ff.fpS.Cells(ff.fpS.RowCount - 2, ff.POS("항목14", True)).Text
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' When the 시트ROWOBTAIN setting is 0, the print form opens inside the main MDI window;
        ' otherwise it opens on its own.
        If util.cfg숫자("시트ROWOBTAIN", "", "") = 0 Then ff.MdiParent = config.n메인폼
        ff.Show()

    End Sub

    ''' <summary>
    ''' Builds the sheet with two rows per year-month: the first row shows accumulators 1 to 11, and
    ''' the second shows 12 to 21 plus the month's last 순금액. A pair of 합계 rows at the end is taken
    ''' from a second array that is never cleared.
    ''' </summary>
    Private Sub P그래프출력()
        Dim BOOLREAD As Boolean
        Dim BOOLFIRST As Boolean
        Dim myAMT As Decimal
        Dim myYM As String
        Dim mySCH As String

        '' 출력하는거
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Me.Text = "간이그래프 출력중"
        ff = New frmPRINT
        config.al독립폼.Add(New Object() {ff, ""})
        ff.spFIELD = New String(,) {{"년월", "", ""}, {"난방비", config.xxPICGUM, "R"}, {"전기료", config.xxPICGUM, "R"}, {"정화조수수료", config.xxPICGUM, "R"}, {"소계", config.xxPICGUM, "R"}, {"수도료", config.xxPICGUM, "R"}, {"오수료", config.xxPICGUM, "R"}, {"TV수신료", config.xxPICGUM, "R"}, {"폐기물처리비", config.xxPICGUM, "R"}, {"직원관리비", config.xxPICGUM, "R"}, {"직원퇴직적립", config.xxPICGUM, "R"}, {"소계", config.xxPICGUM, "R"}}
        ff.spEXTEND = New String(,) {}
        ff.Text = Me.Text
        ff.Title = "관리비수입세세"
        ff.c환경폭디폴트 = "대신소모품"
        ff.c환경폰트디폴트 = "대신경영보고서"

        ff.is차트지원 = False

        ' All columns are right-aligned text cells and the year-month column is centered. The
        ' two-row column header is then copied from the hidden myfps template.
        ff.fpS.Columns(0, ff.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        ff.fpS.Columns(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ff.fpS.Columns(0, ff.fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType

        fpUTIL.fp속성복사(ff.fpS, myfps, False)

        ff.SubTitle = New String() {FR_YM & " ~ " & TO_YM}

        ' arrRET1 is cleared after each month. arrRET2 gets the same additions but is never
        ' cleared, so it ends as the total of the whole range.
        Dim arrRET1(22) As Decimal
        Dim arrRET2(22) As Decimal

        myYM = ""
        mySCH = ""
        BOOLFIRST = True

        'SELECT 문정의
        db_conn = New OleDb.OleDbConnection(config.ConnStr)
        db_conn.Open()


        mycommand = db_conn.CreateCommand
        ' Uses the same single-table query as the report, with no fee-type filter and no DataView.
        mycommand.CommandText = "SELECT * FROM 관리비수입" & FR_YM & "세세 WHERE ( BUNGI='0' OR BUNGI IN (Select BUNGI From 분기계정 WHere YYYYMM='" & TO_YM & "') ) ORDER BY YYMM, SA, SW"
        mydr = mycommand.ExecuteReader()
        ff.fpS.RowCount = 0
        BOOLREAD = mydr.Read()

        Do While BOOLREAD
            If BOOLFIRST = True Then
                myAMT = mydr("순금액")
                myYM = util.drLEFT(mydr("YYMM"), 7)
                BOOLFIRST = False
            End If

            ' Uses the same inclusive day-range test as P보고서출력.
            If rd월전체.Checked OrElse _
               (rd특정일범위.Checked And util.drVAL(util.SUBS(mydr("수입일자"), 9, 2), True) >= FR_DD And util.drVAL(util.SUBS(mydr("수입일자"), 9, 2), True) <= TO_DD) Then
                arrRET1(1) = arrRET1(1) + (mydr("난방전기") + mydr("난방전기VAT"))
                arrRET1(2) = arrRET1(2) + mydr("기본난방")
                arrRET1(3) = arrRET1(3) + ((mydr("난방전기") + mydr("전기공급자부가세")) - mydr("공동전기"))
                arrRET1(4) = arrRET1(4) + mydr("정화조수수료")
                arrRET1(5) = arrRET1(5) + (mydr("난방전기") + mydr("난방전기VAT"))
                arrRET1(6) = arrRET1(6) + mydr("수도요금")
                arrRET1(7) = arrRET1(7) + mydr("기본오수")
                arrRET1(8) = arrRET1(8) + mydr("텔레비젼수신료")
                arrRET1(9) = arrRET1(9) + mydr("폐기물처리비")
                arrRET1(10) = arrRET1(10) + mydr("인건관리비")
                arrRET1(11) = arrRET1(11) + mydr("인건관리비VAT")
                arrRET1(12) = arrRET1(12) + mydr("일반관리비")
                arrRET1(13) = arrRET1(13) + mydr("유지보수비")
                arrRET1(14) = arrRET1(14) + (mydr("인건관리비") - mydr("퇴직금적립금"))
                arrRET1(15) = arrRET1(15) + mydr("퇴직금적립금")
                arrRET1(16) = arrRET1(16) + mydr("단수료")
                arrRET1(17) = arrRET1(17) + mydr("환경부담금")
                arrRET1(18) = arrRET1(18) + mydr("징수비")
                arrRET1(19) = arrRET1(19) + mydr("전기사용료")
                arrRET1(20) = arrRET1(20) + mydr("전기사용료부가세")
                arrRET1(21) = arrRET1(21) + mydr("개별전기료")
                arrRET2(1) = arrRET2(1) + (mydr("난방전기") + mydr("난방전기VAT"))
                arrRET2(2) = arrRET2(2) + mydr("기본난방")
                arrRET2(3) = arrRET2(3) + ((mydr("난방전기") + mydr("전기공급자부가세")) - mydr("공동전기"))
                arrRET2(4) = arrRET2(4) + mydr("정화조수수료")
                arrRET2(5) = arrRET2(5) + (mydr("난방전기") + mydr("난방전기VAT"))
                arrRET2(6) = arrRET2(6) + mydr("수도요금")
                arrRET2(7) = arrRET2(7) + mydr("기본오수")
                arrRET2(8) = arrRET2(8) + mydr("텔레비젼수신료")
                arrRET2(9) = arrRET2(9) + mydr("폐기물처리비")
                arrRET2(10) = arrRET2(10) + mydr("인건관리비")
                arrRET2(11) = arrRET2(11) + mydr("인건관리비VAT")
                arrRET2(12) = arrRET2(12) + mydr("일반관리비")
                arrRET2(13) = arrRET2(13) + mydr("유지보수비")
                arrRET2(14) = arrRET2(14) + (mydr("인건관리비") - mydr("퇴직금적립금"))
                arrRET2(15) = arrRET2(15) + mydr("퇴직금적립금")
                arrRET2(16) = arrRET2(16) + mydr("단수료")
                arrRET2(17) = arrRET2(17) + mydr("환경부담금")
                arrRET2(18) = arrRET2(18) + mydr("징수비")
                arrRET2(19) = arrRET2(19) + mydr("전기사용료")
                arrRET2(20) = arrRET2(20) + mydr("전기사용료부가세")
                arrRET2(21) = arrRET2(21) + mydr("개별전기료")
            End If
            myAMT = mydr("순금액")
            BOOLREAD = mydr.Read()

            If BOOLREAD Then
                mySCH = util.drLEFT(mydr("YYMM"), 7)
            Else
                mySCH = "END"
            End If

            ' Control break on the seven-character YYMM key. For example, the rows of month K go
            ' into arrRET1 until the next row's key differs; then two sheet rows are written for K
            ' and arrRET1 is cleared.
            If mySCH <> myYM Then
                If myYM <> "END" Then
                    ff.fpS.RowCount = ff.fpS.RowCount + 1
                    mySAVE = ff.fpS.RowCount - 1
                    ' A top border separates each month's pair from the one above. Row 0 gets
                    ' none.
                    If mySAVE > 0 Then ff.fpS.Cells(mySAVE, 0, mySAVE, ff.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
                    ff.fpS.Cells(mySAVE, 0).Text = util.SUBS(myYM, 3, 10000000)
                    ff.fpS.Cells(mySAVE, 1).Text = util.TRG(arrRET1(1), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 2).Text = util.TRG(arrRET1(2), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 3).Text = util.TRG(arrRET1(3), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 4).Text = util.TRG(arrRET1(4), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 5).Text = util.TRG(arrRET1(5), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 6).Text = util.TRG(arrRET1(6), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 7).Text = util.TRG(arrRET1(7), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 8).Text = util.TRG(arrRET1(8), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 9).Text = util.TRG(arrRET1(9), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 10).Text = util.TRG(arrRET1(10), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 11).Text = util.TRG(arrRET1(11), config.xxPICGUM, "")
                    ff.fpS.RowCount = ff.fpS.RowCount + 1
                    mySAVE = ff.fpS.RowCount - 1
                    ' Merges the year-month cell across the month's two rows.
                    ff.fpS.Cells(mySAVE - 1, 0).RowSpan = 2

                    ff.fpS.Cells(mySAVE, 1).Text = util.TRG(arrRET1(12), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 2).Text = util.TRG(arrRET1(13), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 3).Text = util.TRG(arrRET1(14), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 4).Text = util.TRG(arrRET1(15), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 5).Text = util.TRG(arrRET1(16), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 6).Text = util.TRG(arrRET1(17), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 7).Text = util.TRG(arrRET1(18), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 8).Text = util.TRG(arrRET1(19), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 9).Text = util.TRG(arrRET1(20), config.xxPICGUM, "")
                    ff.fpS.Cells(mySAVE, 10).Text = util.TRG(arrRET1(21), config.xxPICGUM, "")
                    ' Column 11 of the second row shows the 순금액 of the month's last row, not a
                    ' total.
                    ff.fpS.Cells(mySAVE, 11).Text = util.TRG(myAMT, config.xxPICGUM, "")

                    util.AFILL(arrRET1, 0)

                End If
                myYM = mySCH
                If BOOLREAD Then
                    myAMT = mydr("순금액")
                End If
            End If
        Loop

        mydr.Close()
        db_conn.Close()

        ' The 합계 pair uses the same layout as a month pair. Column 11 of its second row is not
        ' filled.
        ff.fpS.RowCount = ff.fpS.RowCount + 1
        mySAVE = ff.fpS.RowCount - 1
        ff.fpS.Cells(mySAVE, 0, mySAVE, ff.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        ff.fpS.Cells(mySAVE, 0).Text = "합계"

        ff.fpS.Cells(mySAVE, 1).Text = util.TRG(arrRET2(1), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 2).Text = util.TRG(arrRET2(2), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 3).Text = util.TRG(arrRET2(3), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 4).Text = util.TRG(arrRET2(4), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 5).Text = util.TRG(arrRET2(5), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 6).Text = util.TRG(arrRET2(6), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 7).Text = util.TRG(arrRET2(7), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 8).Text = util.TRG(arrRET2(8), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 9).Text = util.TRG(arrRET2(9), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 10).Text = util.TRG(arrRET2(10), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 11).Text = util.TRG(arrRET2(11), config.xxPICGUM, "")
        ff.fpS.RowCount = ff.fpS.RowCount + 1
        mySAVE = ff.fpS.RowCount - 1
        ff.fpS.Cells(mySAVE - 1, 0).RowSpan = 2

        ff.fpS.Cells(mySAVE, 1).Text = util.TRG(arrRET2(12), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 2).Text = util.TRG(arrRET2(13), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 3).Text = util.TRG(arrRET2(14), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 4).Text = util.TRG(arrRET2(15), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 5).Text = util.TRG(arrRET2(16), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 6).Text = util.TRG(arrRET2(17), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 7).Text = util.TRG(arrRET2(18), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 8).Text = util.TRG(arrRET2(19), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 9).Text = util.TRG(arrRET2(20), config.xxPICGUM, "")
        ff.fpS.Cells(mySAVE, 10).Text = util.TRG(arrRET2(21), config.xxPICGUM, "")

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        If util.cfg숫자("시트ROWOBTAIN", "", "") = 0 Then ff.MdiParent = config.n메인폼
        ff.Show()


    End Sub


    ''' <summary>
    ''' The fee-type box is enabled only when 간이그래프 is checked, which is the case where bt인쇄_Click
    ''' runs P보고서출력.
    ''' </summary>
    Private Sub rd그래프_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rd보고서.CheckedChanged, rd그래프.CheckedChanged
        gb관리비.Enabled = rd그래프.Checked
    End Sub

    Private Sub WOLGEYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case eventArgs.KeyCode
            Case System.Windows.Forms.Keys.Escape
                ' Escape closes the form. Handled stops the key from being processed further.
                eventArgs.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub rd월전체_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd특정일범위.CheckedChanged, rd월전체.CheckedChanged
        ' The day boxes are editable only under 특정일 범위. Their values are still read on every
        ' click.
        tb시작일.Enabled = rd특정일범위.Checked
        tb끝일.Enabled = rd특정일범위.Checked
    End Sub
End Class
