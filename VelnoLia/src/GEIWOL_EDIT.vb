Option Strict Off
Option Explicit On
Imports System.Data.OleDb


''' <summary>
''' Shows one fiscal year's accounts in a grid, lets the user edit each account's carried-over
''' amount, and writes the changes back to that year's table. bt확인_Click loads the year's table into
''' a DataSet sorted by account code and copies one formatted row per account into the display table
''' ndt. bt확인_LostFocus saves that DataSet, and every reload, year change and close calls it first.
''' The cell-change handler compares an edited carry-over with gIWONAME and BASECHANGE, then updates
''' that row's balance and the two carry-over totals step by step. The second tab shows a
''' month-by-month breakdown for the selected account, and two buttons print the account-code list
''' and recompute all carry-overs from posted entries.
''' </summary>
Public Class GEIWOL_EDIT

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Adapter, data set and code-sorted view for the selected year's table. bt확인_Click replaces
    ''' them on each load, grid edits are written into the view's rows, and bt확인_LostFocus saves
    ''' them through the adapter's generated commands.
    ''' </summary>
    Dim ds As DataSet
    Dim cbSQL As OleDbCommandBuilder
    Dim da As OleDbDataAdapter
    Dim dv As DataView
    Dim con As New OleDbConnection
    Dim cmd As OleDbCommand
    ''' <summary>
    ''' Display table bound to DataGrid1; its name must match the table style's MappingName set in
    ''' the Load handler, or the column styles are not applied.
    ''' </summary>
    Dim ndt As New DataTable("temp")
    Dim r As DataColumn
    Dim nr As DataRow
    ''' <summary>
    ''' Table name for the year shown, built by cYY from numUp's value; both loading and the
    ''' automatic carry-over set it.
    ''' </summary>
    Dim seYRS$
    Dim sum월중합計, sum연초합計 As Decimal
    ''' <summary>
    ''' REBETIOLAMOUNT is scratch for the carry-over being processed. BASECHANGE holds the current
    ''' row's carry-over as it was when that cell became current, so an edit can be backed out of
    ''' the totals.
    ''' </summary>
    Dim REBETIOLAMOUNT, BASECHANGE As Decimal
    ''' <summary>
    ''' Row and column of the cell that was current before the latest change; the change handler
    ''' reads the edit from here before moving them.
    ''' </summary>
    Dim gCurRow, gCurCol As Integer
    ''' <summary>
    ''' Last known carry-over per account code, filled on load and updated on each accepted edit; it
    ''' has slots 0 through 700.
    ''' </summary>
    Dim gIWONAME() As Decimal = New Decimal(700) {}
    ''' <summary>
    ''' Stays False until Load finishes, so setting numUp's range and value there does not trigger a
    ''' reload.
    ''' </summary>
    Dim okf As Boolean = False

    ''' <summary>
    ''' True when the next name search should start from the first row.
    ''' </summary>
    Dim isFirstSEARCH As Boolean = True

    Dim imsiForm As frmPRINT

    Private Sub GEIWOL_EDIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyUp handler see Escape while a child control has focus.
        KeyPreview = True
        Dim con As OleDbConnection

        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt계정과목코드표, bt반복, bt전기이월자동정산, bt확인)
        End If
        TabPage1.BackColor = Me.BackColor
        TabPage2.BackColor = Me.BackColor

        ' When this check fails the form keeps no year range or data; dv and da stay Nothing,
        ' which the tab handler and the save both check.
        If Not MISUCHECK("", "", Nothing) Then Exit Sub

        ' Years run from svSTARTYEAR to the virtual clock's year and default to the latest. The
        ' ValueChanged this raises is ignored because okf is still False.
        numUp.Minimum = svSTARTYEAR
        numUp.Maximum = (x가상시계.Year)
        numUp.Value = numUp.Maximum

        Label1.Text = ""
        ListView1.CheckBoxes = False
        ListView1.View = View.Details
        ListView1.FullRowSelect = True
        ListView1.GridLines = True
        ListView1.Columns.Add("월별", 40, HorizontalAlignment.Left)
        ListView1.Columns.Add("수입", 120, HorizontalAlignment.Right)
        ListView1.Columns.Add("지출", 120, HorizontalAlignment.Right)
        ListView1.Columns.Add("잔고", 120, HorizontalAlignment.Right)

        ndt.Columns.Add(New DataColumn("계정과목"))
        ndt.Columns.Add(New DataColumn("계정명칭"))
        ndt.Columns.Add(New DataColumn("세부명칭"))
        ndt.Columns.Add(New DataColumn("전년이월"))
        ndt.Columns.Add(New DataColumn("월차합계"))
        ndt.Columns.Add(New DataColumn("연초+월중합"))
        ndt.Columns.Add(New DataColumn("잔액"))

        ' Rows come only from bt확인_Click, so the grid may neither add nor delete them.
        ndt.DefaultView.AllowNew = False
        ndt.DefaultView.AllowDelete = False

        Dim tableStyle As New DataGridTableStyle
        Dim IDColumnStyle As New DataGridTextBoxColumn
        Dim NameColumnStyle As New DataGridTextBoxColumn
        Dim COMPANYColumnStyle As New DataGridTextBoxColumn
        Dim PRICEColumnStyle As New DataGridTextBoxColumn
        Dim TAXColumnStyle As New DataGridTextBoxColumn
        Dim WONCHAstyle As New DataGridTextBoxColumn
        Dim WONDAEstyle As New DataGridTextBoxColumn

        DataGrid1.DataSource = ndt
        DataGrid1.CaptionVisible = False
        DataGrid1.RowHeadersVisible = False
        tableStyle.MappingName = "temp"

        IDColumnStyle.MappingName = "계정과목"
        IDColumnStyle.HeaderText = "계정"
        IDColumnStyle.Width = 40
        IDColumnStyle.Alignment = HorizontalAlignment.Right
        IDColumnStyle.ReadOnly = True

        NameColumnStyle.MappingName = "계정명칭"
        NameColumnStyle.HeaderText = "KEY"
        NameColumnStyle.Width = 40
        NameColumnStyle.ReadOnly = True

        COMPANYColumnStyle.MappingName = "세부명칭"
        COMPANYColumnStyle.HeaderText = "계정과목"
        COMPANYColumnStyle.Width = 155
        COMPANYColumnStyle.ReadOnly = True

        ' 전년이월 is the only column not set ReadOnly, so it is the only editable value; the change
        ' handler watches column 3 for that reason.
        PRICEColumnStyle.MappingName = "전년이월"
        PRICEColumnStyle.HeaderText = "전년이월"
        PRICEColumnStyle.Width = 115
        PRICEColumnStyle.Alignment = HorizontalAlignment.Right

        TAXColumnStyle.MappingName = "월차합계"
        TAXColumnStyle.HeaderText = "월차합계"
        TAXColumnStyle.Width = 115
        TAXColumnStyle.Alignment = HorizontalAlignment.Right
        TAXColumnStyle.ReadOnly = True


        WONCHAstyle.MappingName = "연초+월중합"
        WONCHAstyle.HeaderText = "연초+월중합"
        WONCHAstyle.Width = 115
        WONCHAstyle.Alignment = HorizontalAlignment.Right
        WONCHAstyle.ReadOnly = True

        WONDAEstyle.MappingName = "잔액"
        WONDAEstyle.HeaderText = "잔고"
        WONDAEstyle.Width = 115
        WONDAEstyle.Alignment = HorizontalAlignment.Right
        WONDAEstyle.ReadOnly = True

        tableStyle.GridColumnStyles.Add(IDColumnStyle)
        tableStyle.GridColumnStyles.Add(NameColumnStyle)
        tableStyle.GridColumnStyles.Add(COMPANYColumnStyle)
        tableStyle.GridColumnStyles.Add(PRICEColumnStyle)
        tableStyle.GridColumnStyles.Add(TAXColumnStyle)
        tableStyle.GridColumnStyles.Add(WONCHAstyle)
        tableStyle.GridColumnStyles.Add(WONDAEstyle)
        DataGrid1.TableStyles.Add(tableStyle)
        DataGrid1.AllowSorting = False

        con = New OleDbConnection(ConnStr)
        con.Open()

        GEJONG_READ(con)

        con.Close()
        ' Read-only until data is loaded; bt확인_Click unlocks it at its end.
        DataGrid1.ReadOnly = True

        ' Enables year-change reloads from here on, then does the first load by hand.
        okf = True
        bt확인_Click(sender, e)
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim con As OleDbConnection
        Dim i, ix, index, indexGK계정 As Integer
        Dim sumCHA, sumDAE, sumIWOLCHA, sumIWOLDAE As Decimal
        ' Saves any pending edits to the previous DataSet before it is replaced below.
        bt확인_LostFocus(sender, e)
        Cursor.Current = Cursors.WaitCursor

        seYRS = cYY(CInt(numUp.Value))
        con = New OleDbConnection(ConnStr)
        con.Open()
        ds = New DataSet
        ' The command builder derives update commands from this SELECT, and the save in
        ' bt확인_LostFocus relies on them.
        da = New OleDbDataAdapter("SELECT * FROM " & seYRS, con)
        cbSQL = New OleDbCommandBuilder(da)

        da.Fill(ds, "temp")
        dv = New DataView(ds.Tables("temp"))
        dv.RowStateFilter = DataViewRowState.CurrentRows
        ' Sorting on 계정과목 is what lets dv.Find locate a row by account code.
        dv.Sort = "계정과목"
        con.Close()

        ndt.Clear()
        ' Rebinding after Clear refreshes the grid with the new rows.
        DataGrid1.DataSource = Nothing
        DataGrid1.DataSource = ndt

        ' Walks display positions from 10 up to x계정최대인덱스. GURARR인덱스정렬 maps each position to an
        ' account code, so the grid follows that mapping rather than code order.
        For i = 10 To x계정최대인덱스
            indexGK계정 = GURARR인덱스정렬(i)
            index = dv.Find(indexGK계정)
            ' A mapped code with no row in the year table stops the load and closes the form
            ' instead of showing a partial list.
            If index < 0 Then
                MsgBox("계정과목 코드와 순서 매칭 " & i & "번째 " & indexGK계정 & "값 없음;" & index, MsgBoxStyle.Critical, "해지후 개발자에게 문의 요망")
                Me.Close()
                Exit Sub
            End If
            nr = ndt.NewRow
            nr.Item("계정과목") = indexGK계정
            nr.Item("계정명칭") = SUBS(GURARR(indexGK계정), 1, 4)
            nr.Item("세부명칭") = GURSTR_Int_Str(indexGK계정, 6, 16)

            REBETIOLAMOUNT = CDec(dv.Item(index).Item("전년이월"))
            nr.Item("전년이월") = TRG(REBETIOLAMOUNT)
            ' Remembered so that a later edit can be recognised by comparing against it.
            gIWONAME(indexGK계정) = REBETIOLAMOUNT
            sum월중합計 = 0
            sum연초합計 = 0

            ' Sums the twelve monthly columns 월차합01..12 and 대차대01..12 for this account; both sums
            ' also feed the grand totals.
            For ix = 1 To 12
                sum월중합計 = sum월중합計 + dv.Item(index).Item("월차합" & STRZERO(ix, 2))
                sum연초합計 = sum연초합計 + dv.Item(index).Item("대차대" & STRZERO(ix, 2))
            Next

            sumCHA = sumCHA + sum월중합計
            sumDAE = sumDAE + sum연초합計

            ' Carry-overs are split into two totals by isCHA, so each side's label can be adjusted
            ' on its own when a carry-over is edited.
            If isCHA(indexGK계정) Then
                '차변적인거
                sumIWOLCHA = sumIWOLCHA + REBETIOLAMOUNT
            Else
                sumIWOLDAE = sumIWOLDAE + REBETIOLAMOUNT
            End If

            nr.Item("월차합계") = TRG(sum월중합計)
            nr.Item("연초+월중합") = TRG(sum연초합計)
            nr.Item("잔액") = TRG(CDec(dv.Item(index).Item("잔액")))
            ndt.Rows.Add(nr)
        Next i
        btSUMCHA.Text = TRG(sumCHA)
        btSUMDAE.Text = TRG(sumDAE)
        btSUMIWOLCHA.Text = TRG(sumIWOLCHA)
        btSUMIWOLDAE.Text = TRG(sumIWOLDAE)
        gCurRow = 0
        gCurCol = 0

        ' Baseline for the first row, which is current after the reload.
        BASECHANGE = CDec(drVAL(DataGrid1.Item(gCurRow, 3), True))

        For i = 0 To ndt.Rows.Count - 1
            DataGrid1.UnSelect(i)
        Next

        DataGrid1.Select(0)
        Cursor.Current = Cursors.Arrow
        DataGrid1.ReadOnly = False
    End Sub

    Private Sub bt확인_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Does nothing before the first load. Update writes ds's changed rows through the
        ' builder's commands, and a general-edit entry is logged even when no row changed.
        If da IsNot Nothing Then
            Dim cnt As Integer
            Cursor.Current = Cursors.WaitCursor
            cnt = da.Update(ds, "temp")
            Dim con As New OleDbConnection(ConnStr)
            con.Open()
            F작업로그기록(con, "", x로그일반작업_일반수정, False, "", 0, "")
            con.Close()
            Cursor.Current = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Runs when the current cell changes and, through the Leave handler, when the grid loses
    ''' focus. It acts on the cell that was current before, held in gCurRow and gCurCol, and only
    ''' for column 3 when the value differs from gIWONAME. Afterwards the tracked cell and
    ''' BASECHANGE move to the new current cell.
    ''' </summary>
    Private Sub DataGrid1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Dim na As Integer
        Dim 세목별index, i As Integer
        Dim sumIWOLCHA, sumIWOLDAE As Decimal
        na = DataGrid1.Item(gCurRow, 0)

        REBETIOLAMOUNT = CDec(drVAL(DataGrid1.Item(gCurRow, 3), True))

        If Not (REBETIOLAMOUNT = gIWONAME(na)) And gCurCol = 3 Then
            Cursor.Current = Cursors.WaitCursor

            sumIWOLCHA = CDec(drVAL(btSUMIWOLCHA.Text, True))
            sumIWOLDAE = CDec(drVAL(btSUMIWOLDAE.Text, True))

            gIWONAME(na) = REBETIOLAMOUNT

            세목별index = dv.Find(na)

            ' The old carry-over, captured in BASECHANGE, is taken out of its side's total and the
            ' new one is added below; for example, 500 changed to 800 raises that total by 300.
            If isCHA(na) Then
                sumIWOLCHA = sumIWOLCHA - BASECHANGE
            Else
                sumIWOLDAE = sumIWOLDAE - BASECHANGE
            End If

            DataGrid1.Item(gCurRow, 3) = TRG(REBETIOLAMOUNT)

            ' Writing into the view's row marks it modified, so the next save stores it.
            dv.Item(세목별index).Item("전년이월") = REBETIOLAMOUNT

            If isCHA(na) Then
                sumIWOLCHA = sumIWOLCHA + REBETIOLAMOUNT
            Else
                sumIWOLDAE = sumIWOLDAE + REBETIOLAMOUNT
            End If

            sum월중합計 = 0
            sum연초합計 = 0

            For i = 1 To 12
                sum월중합計 = sum월중합計 + dv.Item(세목별index).Item("월차합" & STRZERO(i, 2))
                sum연초합計 = sum연초합計 + dv.Item(세목별index).Item("대차대" & STRZERO(i, 2))
            Next i

            ' Balance is carry-over plus the 월차합 sum minus the 대차대 sum for isCHA accounts, and the
            ' reverse for others; a carry-over of 1000 with sums of 300 and 100 gives 1200 or 800.
            If isCHA(na) Then
                DataGrid1.Item(gCurRow, 6) = TRG(REBETIOLAMOUNT + sum월중합計 - sum연초합計)
                dv.Item(세목별index).Item("잔액") = REBETIOLAMOUNT + sum월중합計 - sum연초합計
            Else
                DataGrid1.Item(gCurRow, 6) = TRG(REBETIOLAMOUNT + sum연초합計 - sum월중합計)
                dv.Item(세목별index).Item("잔액") = REBETIOLAMOUNT + sum연초합計 - sum월중합計
            End If

            btSUMIWOLCHA.Text = TRG(sumIWOLCHA)
            btSUMIWOLDAE.Text = TRG(sumIWOLDAE)

            ' Only for account code 10 does the new carry-over also reseed the running balances in
            ' the table named by YEAR4(seYRS).
            If na = 10 Then
                DB_Update_GEIWOL(REBETIOLAMOUNT)
            End If

            Cursor.Current = Cursors.Arrow
        End If

        gCurRow = DataGrid1.CurrentCell.RowNumber
        gCurCol = DataGrid1.CurrentCell.ColumnNumber
        BASECHANGE = CDec(drVAL(DataGrid1.Item(gCurRow, 3), True))
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        bt확인_LostFocus(sender, e)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Rewrites the rows in 년월 order as a running balance starting from BEFORE금액. Each row's 잔액 is
    ''' the balance before it, and 월잔 is that balance plus its 월차합계; starting at 100 with 30 and
    ''' then -10 gives 100/130, then 130/120.
    ''' </summary>
    Private Sub DB_Update_GEIWOL(ByVal BEFORE금액 As Decimal)
        Dim con As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Dim dv As DataView
        Dim 월 As Integer

        con = New OleDbConnection(ConnStr)
        con.Open()
        ds = New DataSet
        da = New OleDbDataAdapter("SELECT * FROM " & YEAR4(seYRS), con)
        cbSQL = New OleDbCommandBuilder(da)
        da.Fill(ds, "temp")
        dv = New DataView(ds.Tables("temp"))
        dv.RowStateFilter = DataViewRowState.CurrentRows
        dv.Sort = "년월"
        con.Close()

        Dim imsi As Decimal = BEFORE금액
        For 월 = 0 To dv.Count - 1
            dv.Item(월).Item("잔액") = imsi
            imsi = imsi + dv.Item(월).Item("월차합계")
            dv.Item(월).Item("월잔") = imsi
        Next

        da.Update(ds, "temp")
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim ix, 월, i As Integer
        Dim s和収入, S和支出 As Decimal
        Dim 총계금일수입, 총계금일지출 As Decimal
        Dim indexGK계정 As Integer

        ' Builds the breakdown only when switching to the second tab and only after a load.
        If TabControl1.SelectedIndex = 0 Then Exit Sub
        If dv Is Nothing Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        ' Shows whichever account row is current in the grid.
        ix = DataGrid1.CurrentRowIndex
        indexGK계정 = DataGrid1.Item(ix, 0)
        Label1.Text = DataGrid1.Item(ix, 1) + " / " + DataGrid1.Item(ix, 2)
        i = dv.Find(indexGK계정)

        ListView1.Items.Clear()
        ' Row 0 holds the prior-year balance; 월 is still 0 here, so it indexes that row.
        ListView1.Items.Add("전년잔고")

        ListView1.Items(월).SubItems.Add(YEAR4(seYRS) & "年度　")
        ListView1.Items(월).SubItems.Add("")

        REBETIOLAMOUNT = CDec(dv.Item(i).Item("전년이월"))
        ListView1.Items(월).SubItems.Add(TRG(REBETIOLAMOUNT))

        ' Rows 1 to 12 are the months. For isCHA accounts the running balance adds 대차대 and
        ' subtracts 대차차; for others it does the reverse.
        For 월 = 1 To 12
            s和収入 = CDec(dv.Item(i).Item("대차대" & STRZERO(월, 2)))
            S和支出 = CDec(dv.Item(i).Item("대차차" & STRZERO(월, 2)))
            If isCHA(indexGK계정) Then
                REBETIOLAMOUNT = REBETIOLAMOUNT + s和収入 - S和支出
            Else
                REBETIOLAMOUNT = REBETIOLAMOUNT - s和収入 + S和支出
            End If

            ListView1.Items.Add(drSTR(CDec(월), 2) & "月　")
            ListView1.Items(월).SubItems.Add(TRG(s和収入))
            ListView1.Items(월).SubItems.Add(TRG(S和支出))
            ListView1.Items(월).SubItems.Add(TRG(REBETIOLAMOUNT))
            '총계합산
            총계금일수입 = 총계금일수입 + s和収入
            총계금일지출 = 총계금일지출 + S和支出
        Next 월

        ' After the loop 월 is 13, the index of this totals row, which shows the summed columns and
        ' the final running balance.
        ListView1.Items.Add("現合計")
        ListView1.Items(월).SubItems.Add(TRG(총계금일수입))
        ListView1.Items(월).SubItems.Add(TRG(총계금일지출))
        ListView1.Items(월).SubItems.Add(TRG(REBETIOLAMOUNT))

        Cursor.Current = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Fills a frmPRINT spread with one row per account, in the same order as the grid, and shows
    ''' it modally; the form is also added to al독립폼.
    ''' </summary>
    Private Sub bt계정과목코드표_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt계정과목코드표.Click
        imsiForm = New frmPRINT
        al독립폼.Add(New Object() {imsiForm, ""})
        imsiForm.Text = "복식부기계정과목코드표"
        imsiForm.Title = imsiForm.Text
        imsiForm.SubTitle = New String(-1) {}
        imsiForm.spFIELD = New String(3, 2) {{"계정순", "", ""}, {"과목표기", "", ""}, {"계정명칭[계정코드]", "", ""}, {"관리항목", "", ""}}
        imsiForm.spEXTEND = New String(-1, -1) {}
        imsiForm.fp정의(False, True)
        imsiForm.c환경폭디폴트 = "2,4,50,14"
        imsiForm.c환경폰트디폴트 = ASPACE("1,맑은 고딕,9.75,9.75,", 20) & ",2,0,0"

        ' Always merge joins adjacent cells with equal text in the account column, top-aligned.
        imsiForm.fpS.Columns(imsiForm.pos("계정과목", True)).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always
        imsiForm.fpS.Columns(imsiForm.pos("계정과목", True)).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top

        ' One row per position from 10 to x계정최대인덱스, so 60 gives 51 rows; ix is the separate
        ' zero-based spread row.
        imsiForm.fpS.RowCount = (x계정최대인덱스 - 10) + 1

        Dim ix, i, indexGK계정 As Integer

        ix = 0
        Dim GEJONG As New GEJONG_EDIT
        For i = 10 To x계정최대인덱스
            indexGK계정 = GURARR인덱스정렬(i)
            imsiForm.fpS.Cells(ix, imsiForm.pos("계정과목", True)).Text = indexGK계정
            imsiForm.fpS.Cells(ix, imsiForm.pos("계정명칭[계정코드]", True)).Text = SUBS(GURARR(indexGK계정), 1, 4)
            imsiForm.fpS.Cells(ix, imsiForm.pos("계정과목USERINPUT", True)).Text = GURSTR_Full(indexGK계정)
            imsiForm.fpS.Cells(ix, imsiForm.pos("관리항목", True)).Text = GEJONG.KindStr(SUBS(GURARR(indexGK계정), 1, 2))
            ix = ix + 1
        Next
        imsiForm.ShowDialog()
    End Sub

    Private Sub DataGrid1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Leave
        ' Commits an edit made in the last cell when focus leaves the grid without a cell change.
        DataGrid1_LostFocus(sender, e)
    End Sub

    Private Sub numUp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numUp.ValueChanged
        ' Saves the old year before loading the new one; ignored while Load is still running.
        If okf = False Then Exit Sub
        bt확인_LostFocus(sender, e)
        ndt.Clear()
        bt확인_Click(sender, e)
    End Sub

    Private Sub bt반복_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt반복.Click
        Dim i As Integer
        Dim ok As Boolean
        ' Searches forward from the row after the current one for a 세부명칭 containing the typed
        ' text, with spaces removed on both sides. A first search, or one starting past the last
        ' row, begins at row 0, and a miss resets the flag so the next search starts over.
        Dim 시작행 As Integer = DataGrid1.CurrentRowIndex + 1
        If isFirstSEARCH Or 시작행 > ndt.Rows.Count - 1 Then
            시작행 = 0
        End If
        For i = 0 To ndt.Rows.Count - 1
            DataGrid1.UnSelect(i)
        Next
        ok = False
        For i = 시작행 To ndt.Rows.Count - 1
            If drAT(STRT(tb계정과목명.Text, " ", ""), STRT(DataGrid1.Item(i, 2), " ", ""), False) > 0 Then
                DataGrid1.CurrentRowIndex = i
                ok = True
                isFirstSEARCH = False
                DataGrid1.Select(i)
                Exit For
            End If
        Next
        If Not ok Then
            SIGN("일치하는 계정과목이 없습니다.", 2, "검색", True, False, True)
            isFirstSEARCH = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the form's KeyUp, which KeyPreview routes here from any control, and closes the form
    ''' on Escape.
    ''' </summary>
    Private Sub DataGrid1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes every account's 전년이월 and 잔액 for the selected year from entries stored in the same
    ''' table, saves them, reloads the grid and returns to the first tab.
    ''' </summary>
    Private Sub bt전기이월자동정산_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전기이월자동정산.Click
        If MsgBox(numUp.Value & "년도 결산이월 계정이 재계산처리됩니다." & vbCr & "계속하시겠습니까?", MsgBoxStyle.YesNo, numUp.Value & "년 전년이월금액 자동설정") = MsgBoxResult.No Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        bt확인_LostFocus(sender, e)
        seYRS = cYY(CInt(numUp.Value))

        Dim conWON As New OleDbConnection(ConnStr)
        Dim ADAPTERDAE, ADAPTERCHA As OleDbDataAdapter
        Dim cbCHA As OleDbCommandBuilder
        Dim CHANGE_DATA_TABLE As New DataTable
        Dim MotherTABLE As New DataTable
        Dim SQL As String
        Dim ix, iy, i, N As Integer
        Dim SUMCHANGE, 월계, 월계累計 As Decimal

        SQL = "SELECT * FROM " & seYRS & " WHERE 계정과목 <= " & x계정최대인덱스

        ' MotherTABLE is a lookup copy only; it has no command builder and is never saved.
        ADAPTERDAE = New OleDbDataAdapter(SQL, conWON)
        ADAPTERDAE.Fill(MotherTABLE)
        Dim crossDAE As New DataView(MotherTABLE)
        crossDAE.RowStateFilter = DataViewRowState.CurrentRows

        SQL = "SELECT * FROM " & seYRS & " WHERE 계정과목 <= " & x계정최대인덱스
        ADAPTERCHA = New OleDbDataAdapter(SQL, conWON)
        ' Only CHANGE_DATA_TABLE gets generated commands, so only its rows are written back.
        cbCHA = New OleDbCommandBuilder(ADAPTERCHA)
        ADAPTERCHA.Fill(CHANGE_DATA_TABLE)


        Dim crossCHA As New DataView(CHANGE_DATA_TABLE)
        crossCHA.RowStateFilter = DataViewRowState.CurrentRows
        crossCHA.Sort = "계정과목"

        For i = 0 To crossCHA.Count - 1
            '각 항목에 대해 
            SUMCHANGE = 0
            월계 = 0
            월계累計 = 0
            With crossCHA.Item(i)
                N = .Item("계정과목")
                ' Totals 발생분개금액, passed through NullToNum, over every row whose 발생분개상대계정 is this
                ' account.
                crossDAE.RowFilter = "발생분개상대계정 = " & N
                For ix = 0 To crossDAE.Count - 1
                    SUMCHANGE = SUMCHANGE + NullToNum(crossDAE.Item(ix).Item("발생분개금액"))
                Next
                For iy = 1 To 12
                    월계 = 월계 + .Item("월차합" & STRZERO(iy, 2))
                    월계累計 = 월계累計 + .Item("대차대" & STRZERO(iy, 2))
                Next
                ' isCHA accounts take the sum as is and others take it negated, so a sum of 500 on
                ' a non-isCHA account gives 전년이월 -500. 잔액 then uses the same formula as a grid
                ' edit.
                If isCHA(N) Then
                    '차변계정은 차변으로 
                    .Item("전년이월") = SUMCHANGE
                    .Item("잔액") = .Item("전년이월") + 월계 - 월계累計
                Else
                    .Item("전년이월") = SUMCHANGE * -1
                    .Item("잔액") = .Item("전년이월") + 월계累計 - 월계
                End If
            End With
        Next i

        ' Nothing is saved until every account is recomputed; the reload that follows shows the
        ' new values.
        ADAPTERCHA.Update(CHANGE_DATA_TABLE)

        Cursor.Current = Cursors.Arrow
        bt확인_Click(sender, e)
        TabControl1.SelectedIndex = 0
    End Sub

End Class
