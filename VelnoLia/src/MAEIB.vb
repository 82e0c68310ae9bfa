' A Windows form builds a report of item movements and sales for one chosen purchase customer. The
' user picks the customer with bt거래처, which sets mCust and enables printing, then sets a date
' range and options. bt인쇄 starts a worker thread running 인쇄출력, which queries the database, fills
' the grid of a new frmPRINT and finally sets bProgress. Timer1 polls the shared counter int수량 for
' the progress bar and, once bProgress is set, restores the controls and shows the report form.
' The four option checkboxes are saved as an O/X string on close and read back on load.
Imports System.Data.OleDb
Imports DzNet
Imports FarPoint.Win.Spread
Imports System.Threading
Public Class MAEIB
    ''' <summary>
    ''' Code of the selected purchase customer, set by bt거래처_Click and put straight into the SQL in
    ''' 인쇄출력; 0 means none is chosen.
    ''' </summary>
    Public mCust As Integer
    Public mCustName As String

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Worker thread for the current report run; bt종료_Click and the closing handler abort it.
    ''' </summary>
    Dim Thx2 As Thread
    ''' <summary>
    ''' Progress count, raised by the worker thread and read by the timer; it is kept within
    ''' PBar1.Maximum by the totals planned in 인쇄출력.
    ''' </summary>
    Dim int수량 As Integer
    ''' <summary>
    ''' Set by the worker when the grid is complete; Timer1_Tick clears it and shows the report
    ''' form.
    ''' </summary>
    Dim bProgress As Boolean
    ''' <summary>
    ''' Start of the run, in the units returned by ToSECOND, used for the elapsed-time label.
    ''' </summary>
    Dim mStartTime As Integer
    ''' <summary>
    ''' False only while an Enter key press in tb거래처 is being handled; passed to G_EDIT.
    ''' </summary>
    Dim bTabKey As Boolean = True
    Dim s시작출력일자 As String
    Dim s종료출력일자 As String
    Dim s출력시작년도 As Integer
    Dim s출력종료년도 As Integer
    Dim s출력시작월 As Integer
    Dim s출력종료월 As Integer
    Dim sFRM As String
    Dim c환경폭디폴트 As String
    Dim typeid As Integer
    Dim c환경폰트디폴트 As String
    Dim s예비 As String
    ''' <summary>
    ''' Key under which the four-character checkbox string is stored; iniSect is also used as the
    ''' fallback text when nothing is stored.
    ''' </summary>
    Dim iniMain As String = "매입처별 품목판매 현황"
    Dim iniSect As String = "매입처별 품목판매 현황"
    Dim cfgCHKS As String
    Dim s대분류정보 As Array
    Dim frm As frmPRINT

    ''' <summary>
    ''' KeyPreview lets MAEIB_KeyUp catch Escape even when a child control has focus.
    ''' </summary>
    Private Sub MAEIB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, bt거래처, bt인쇄, bt종료, bt출력대분류)
        End If
        Me.Text = "매입처별 품목판매 현황"
        bt인쇄.Enabled = False
        ' The layout-change button is enabled only if the permission check for this report passes.
        Me.bt양식변경.Enabled = config.ChkPass("매입처별 품목판매 현황", 70, "")

        cb품목정렬.DataSource = MainUt.NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20
        Me.dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "-01-01")
        ' Defaults the range to the first day of the month given by the virtual clock, and dt2 to
        ' that month's last day; both pickers stop at the configured start year.
        Me.dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계, False, 0), 8) & "01")
        Me.dt2.MinDate = dt1.MinDate
        Me.dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계, False, 0)))
        Me.dt1.Format = DateTimePickerFormat.Custom
        Me.dt1.CustomFormat = "yyyy년 M월 d일"
        Me.dt2.Format = DateTimePickerFormat.Custom
        Me.dt2.CustomFormat = "yyyy년 M월 d일"

        cfgCHKS = cfgRead(iniMain, iniSect, "")
        ' With no stored string, the report title is parsed instead; none of its characters is O
        ' or X, so only the management-code box ends up checked.
        If cfgCHKS = "" Then cfgCHKS = iniSect
        ' Each checkbox maps to one character position: 1 in/out, 2 management code (checked
        ' unless X), 3 per-item supplier, 4 sales only. The closing handler writes them in the
        ' same order.
        ck입출고.Checked = BooIF(SUBS(cfgCHKS, 1, 1) = "O", True, False)
        ck관리코드출력.Checked = BooIF(SUBS(cfgCHKS, 2, 1) <> "X", True, False)
        ck품목별매입처조건.Checked = BooIF(SUBS(cfgCHKS, 3, 1) = "O", True, False)
        ck매출만출력.Checked = BooIF(SUBS(cfgCHKS, 4, 1) = "O", True, False)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        F진행상황표시()
        ' Elapsed seconds since the run started; the label changes only once at least one second
        ' has passed.
        Dim s As Integer = ToSECOND(Now()) - mStartTime
        If s > 0 Then Me.lbTIME.Text = ToTIME(s, False)
        If bProgress = True Then
            진행상황버튼TEXT_CHANGE(False)
            bProgress = False
            ' When processing-method setting 121 is 0, the report opens as an MDI child of the
            ' main form; otherwise it opens as its own window.
            If cfg숫자("처리방법", "121", "") = 0 Then frm.MdiParent = config.n메인폼
            frm.Show()
        End If
    End Sub

    Private Sub F진행상황표시()
        ' Skips the update when no maximum is set yet or the count has passed it, because the
        ' progress bar rejects a value above its maximum.
        If PBar1.Maximum <= 0 Or int수량 > PBar1.Maximum Then Exit Sub
        PBar1.Value = int수량
        ' Percentage to one decimal, e.g. 37 of 120 gives 30.8%.
        Me.lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"
    End Sub

    ''' <summary>
    ''' True locks the input controls, starts the timer and changes the close button to cancel mode;
    ''' False does the reverse. Either way the counter goes back to 0.
    ''' </summary>
    Private Sub 진행상황버튼TEXT_CHANGE(ByVal 진행중 As Boolean)
        Me.Timer1.Enabled = 진행중
        Me.bt인쇄.Enabled = Not 진행중
        Me.gb출력기간.Enabled = Not 진행중
        Me.gb매입처.Enabled = Not 진행중
        Me.gb품목범위.Enabled = Not 진행중
        Me.ck입출고.Enabled = Not 진행중
        If 진행중 = True Then
            bProgress = False
            mStartTime = ToSECOND(Now())
            bt종료.Text = "취     소"
        Else
            Cursor = Cursors.Arrow
            Me.bt종료.Text = "종      료"
        End If
        int수량 = 0 '초기화
        F진행상황표시()
    End Sub

    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' The mode is read from the button caption, so the spaced text here must stay identical to
        ' the captions set in 진행상황버튼TEXT_CHANGE.
        If bt종료.Text.Trim = "종      료" Then
            Me.Close()
        Else
            Thx2.Abort()
            진행상황버튼TEXT_CHANGE(False)
        End If
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        s시작출력일자 = DTOC(dt1.Value, False, 0)
        s종료출력일자 = DTOC(dt2.Value, False, 0)
        ' The year fields passed here are the ones that later pick the yearly tables in
        ' UNION_ALL_전표; if the check fails, nothing starts.
        If config.DemoCheck(s시작출력일자, s종료출력일자, s출력시작년도, s출력종료년도, True) = False Then Exit Sub
        Cursor = Cursors.WaitCursor
        진행상황버튼TEXT_CHANGE(True)
        ' A new report form is made for each run and added to the list of independent forms before
        ' the worker starts filling it.
        frm = New frmPRINT
        config.al독립폼.Add(New Object() {frm, ""})
        Thx2 = New Thread(AddressOf 인쇄출력)
        Thx2.Start()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and does the following steps in order: it lays out the columns,
    ''' collects the customer's item codes, loads the item master and the sale lines, fills one row
    ''' per matching item, adds up the sale lines and filters the rows, then formats them and sets
    ''' bProgress. int수량 is kept so that it ends at PBar1.Maximum.
    ''' </summary>
    Private Sub 인쇄출력()
        Dim ADO As OleDbDataAdapter
        Dim conn As OleDbConnection
        Dim s평문 As String
        Dim ss As String
        Dim s전표 As String   '조건
        Dim itemcnt As Integer
        Dim i항목 As Integer
        Dim p항목 As Integer
        Dim row As Integer
        Dim iNo As Integer
        Dim dt As DataTable
        Dim dt품목 As DataTable
        Dim dt3 As DataTable
        Dim solta() As Integer     '매입처ARRAY
        Dim rd As DataRow
        Dim rs As DataRow
        Dim master_row As Integer
        Dim shipCD As Integer
        Dim 전표구분 As Integer
        Dim SHIPNAME As String
        Dim 수금거래처코드 As Integer
        Dim i채권 As Integer
        Dim int년도 As Integer
        Dim 수량 As Decimal
        Dim 금액 As Decimal
        Dim v10 As Decimal
        Dim v11 As Decimal
        Dim 원가 As Decimal
        Dim 매입이익 As Decimal
        Dim p사업자구분 As Integer
        Dim n품목수 As Integer   '실제품목 수
        Dim n최대값 As Integer
        Dim chk As Integer
        Dim v21, v22, v23, v24 As Decimal
        Dim v6, v7, v9 As Decimal
        Dim r출고, r입고, r기말 As Decimal
        Dim gtat As Object
        Dim i As Integer
        Dim dp As CDatePrice = Nothing
        Dim stk As C본사재고

        ' The field table: row 0 holds the default layout string and the other rows hold the
        ' column definitions that the layout indexes.
        s대분류정보 = F049_매입처별품목판매현황()
        Dim a항목(s대분류정보.GetUpperBound(0), 5) As Object
        sFRM = "양식변경"

        ' A saved layout wins; if its first two characters do not parse to a count, the default
        ' layout from row 0 is used.
        s평문 = util.cfgRead(sFRM, s대분류정보(0, 0), "")
        If Val(util.SUBS(s평문, 1, 2)) = 0 Then
            s평문 = s대분류정보(0, 0)
        End If
        itemcnt = Val(util.SUBS(s평문, 1, 2))
        ' A layout that fails validation ends the run here, with the controls unlocked again.
        If CHK_FORM(itemcnt, s대분류정보.GetUpperBound(0), s평문, "") = False Then
            진행상황버튼TEXT_CHANGE(False)
            Exit Sub
        End If
        For i항목 = 1 To itemcnt
            ' Slot numbers start at character 3 and then come every four characters, so slot 1
            ' reads characters 3-4, slot 2 reads 7-8, and so on; the number read is a row of the
            ' field table.
            p항목 = Val(util.SUBS(s평문, (4 * i항목 - 1), 2))
            ' Column 0 keeps the zero-based field index, so field table row 5 is stored as 4.
            a항목(i항목, 0) = p항목 - 1
            a항목(i항목, 1) = s대분류정보(p항목, 1)
            a항목(i항목, 2) = s대분류정보(p항목, 2)
            a항목(i항목, 4) = s대분류정보(p항목, 4)
            a항목(i항목, 5) = s대분류정보(p항목, 5)
        Next
        frm.spFIELD = New String(itemcnt - 1, 4) {}
        For i항목 = 1 To itemcnt
            frm.spFIELD(i항목 - 1, 0) = a항목(i항목, 1)
            ' The first column gets an empty value in column 1, and every other column gets its
            ' setting from the field table.
            If i항목 = 1 Then
                frm.spFIELD(i항목 - 1, 1) = ""
            Else
                frm.spFIELD(i항목 - 1, 1) = a항목(i항목, 4)
            End If
            frm.spFIELD(i항목 - 1, 2) = a항목(i항목, 5)
            frm.spFIELD(i항목 - 1, 4) = a항목(i항목, 0)
        Next
        frm.F항목변경값불러오기(sFRM, 0)

        ' Pairs of placeholder caption and value key for the report header; the ones with an empty
        ' key have no value here.
        frm.spEXTEND = New String(,) { _
            {"거래처명", "SHIPNAME"}, _
            {"거래처시작", "SNAME"}, _
            {"거래처종료", "ENAME"}, _
            {"출력시작일자", "SDATE"}, _
            {"출력종료일자", "EDATE"}, _
            {"출력시작년도", "SYEAR"}, _
            {"출력시작월", "SMONTH"}, _
            {"출력종료년도", "EYEAR"}, _
            {"출력종료월", "EMONTH"}, _
            {"출력시작전표", ""}, _
            {"출력종료전표", ""}, _
            {"품목범위시작", ""}, _
            {"품목범위종료", ""}, _
            {"PROGID", ""}, _
            {"출력합계항목여부", ""}, _
            {"현재고", ""}, _
            {"출고량", ""}, _
            {"입고량", ""}, _
            {"출고액", ""}, _
            {"입고액", ""}, _
            {"입고이익액", ""}, _
            {"매출액", ""}, _
            {"미수금액", ""}, _
            {"전년매출", ""}, _
            {"전년미수", ""}, _
            {"첨부파일명", ""}, _
            {"첨부전화명", ""}}

        Call frm.fp정의(True, True)
        frm.Text = Me.Text
        frm.Title = Me.Text
        frm.c환경폭디폴트 = c환경폭디폴트
        frm.c환경폰트디폴트 = c환경폰트디폴트

        ' The dates are read again on the worker thread, just before the queries use them.
        s시작출력일자 = DTOC(dt1.Value, False, 0)
        s종료출력일자 = DTOC(dt2.Value, False, 0)
        If config.DemoCheck(s시작출력일자, s종료출력일자, s출력시작년도, s출력종료년도, True) = False Then Exit Sub
        conn = New OleDbConnection(ConnStr)
        conn.Open()

        dt = New DataTable
        Dim 시작년 As Integer = Today.Year()
        Dim 직전년 As Integer
        ' The item-supplier lookup covers the last cfgPRICE_YEAR years, up to the current one; for
        ' example, 3 gives the current year and the two before it. It never starts before the
        ' system start year, and a setting of 0 leaves it at the start year.
        If cfgPRICE_YEAR > 0 Then 직전년 = 시작년 - cfgPRICE_YEAR + 1
        If 직전년 < config.svSTARTYEAR Then 직전년 = config.svSTARTYEAR
        ' With the per-item supplier option the link comes from the purchase-status table;
        ' otherwise it comes from the item-supplier table joined to the item master and merged
        ' across the year span.
        If ck품목별매입처조건.Checked = True Then
            ss = " SELECT 품목코드,SHIPCODE " & _
                 " FROM [##BUYSTATUS##] WHERE SHIPCODE=" & mCust
        Else
            ss = " SELECT 품목별매입처.품목코드,품목별매입처.SHIPCODE" & _
                 " FROM [##SHIPITEM##] AS 품목별매입처,[##ITEMMAST##] AS 품목" & _
                 " WHERE 품목별매입처.SHIPCODE=" & mCust & " AND 품목별매입처.품목코드=품목.품목코드 " & _
                 " GROUP BY 품목별매입처.품목코드,품목별매입처.SHIPCODE " & _
                 " ORDER BY 품목별매입처.품목코드"
            ss = UNION_ALL_전표(직전년, 시작년, ss, 1)
        End If
        ADO = New OleDbDataAdapter(ss, conn)
        ' A failed fill closes the connection, unlocks the controls and shows the error text.
        Try
            ADO.Fill(dt)
        Catch ex As Exception
            conn.Close()
            Cursor = Cursors.Arrow
            진행상황버튼TEXT_CHANGE(False)
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' Builds a list of distinct item codes linked to the customer; ASCAN returns -1 for a code
        ' not yet in the list.
        ReDim solta(-1)
        For row = 0 To dt.Rows.Count - 1
            If ASCAN(solta, dt.Rows(row).Item("품목코드")) = -1 Then
                AADD(solta, dt.Rows(row).Item("품목코드"))
            End If
        Next
        If solta.Length = 0 Then
            conn.Close()
            Cursor = Cursors.Arrow
            SIGN("자료가 없습니다.", 2)
            진행상황버튼TEXT_CHANGE(False)
            Exit Sub
        End If
        '--그룹조건 처리
        Dim a품목정렬() As String
        Dim a시작품목 As String
        Dim a끝품목 As String
        Dim a정렬 As String
        ' The sort choice is passed as its position + 1 (0 means none) and gives back the lower
        ' bound, upper bound, ORDER clause and code label in that order.
        a품목정렬 = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        a시작품목 = a품목정렬(0)
        a끝품목 = a품목정렬(1)
        a정렬 = a품목정렬(2)
        Dim G코드표시 As String = a품목정렬(3)

        frm.SubTitle = New String() { _
            Me.mCustName & "  " & YEAR4(s시작출력일자) & "~" & YEAR4(s종료출력일자), _
            P정렬범위(G코드표시, tb품목시작범위.Text, tb품목끝범위.Text, True, True), _
            ""}

        ' The item master is read between the two bounds, in the chosen order; the bounds are put
        ' into the SQL exactly as returned.
        s전표 = "SELECT 품목.*, 전표    FROM [##ITEMMAST##] AS 품목     " & _
                " WHERE 전표     >= " & a시작품목 & _
                "   AND 전표     <= " & a끝품목 & _
                " " & a정렬
        Try
        ADO = New OleDbDataAdapter(s전표, conn)
        dt품목 = New DataTable
        ADO.Fill(dt품목)
        n품목수 = dt품목.Rows.Count  '실제품목 수

        ' Progress plan: two steps per item, plus one more per item when the in/out filter pass
        ' will run, plus one per sale line added after the fill.
        n최대값 = n품목수 * 2
        If ck입출고.Checked = False Then n최대값 = n최대값 + n품목수

        dt = New DataTable
        ' The filter on slip types 2 and 4 applies only when both the per-item supplier and
        ' sales-only options are checked.
        If ck품목별매입처조건.Checked = True AndAlso ck매출만출력.Checked = True Then
            s전표 = "SELECT * FROM [##SALEITEM##] WHERE 일자>= " & s시작출력일자 & " AND 일자<=" & s종료출력일자 & " AND(전표종류=2 OR 전표종류=4)"
        Else
            s전표 = "SELECT * FROM [##SALEITEM##] WHERE 일자 >= " & s시작출력일자 & " AND 일자<=" & s종료출력일자
        End If
        s전표 = UNION_ALL_전표(s출력시작년도, s출력종료년도, s전표, 1)
        ADO = New OleDbDataAdapter(s전표, conn)
        ADO.Fill(dt)
        Finally
            ' The connection is closed on every path out of the block, but errors inside it are
            ' not caught here.
            conn.Close()
        End Try

        n최대값 = n최대값 + dt.Rows.Count

        ' Example: 10 items, the in/out box unchecked and 50 sale lines give a maximum of 20 + 10
        ' + 50 = 80.
        PBar1.Maximum = n최대값
        int수량 = 0 : Cursor = Cursors.Arrow
        '일단 품목 매입처가 있는지 없는지 check하면서 출력

        frm.fpS.RowCount = n품목수

        ' Rows are packed from the top: row moves ahead only for kept items, and the count is
        ' trimmed afterwards.
        row = -1
        For iNo = 0 To dt품목.Rows.Count - 1         '일단 품목을 세팅한다.
            rd = dt품목.Rows(iNo)
            ' An item is kept only if it is linked to the customer and its two group codes pass
            ' PART_FOUND.
            If ASCAN(solta, rd("품목코드")) > -1 AndAlso PART_FOUND(rd("품목그룹1코드"), rd("품목그룹2코드")) Then
                int수량 = int수량 + 1
                row = row + 1
                frm.fpS.Cells(row, frm.pos("코드", True)).Value = rd("품목코드")
                If ck관리코드출력.Checked Then
                    frm.fpS.Cells(row, frm.pos("관리코드", True)).Text = rd("관리코드")
                Else
                    frm.fpS.Cells(row, frm.pos("관리코드", True)).Text = PSTR(rd("코드시리얼"))
                End If
                frm.fpS.Cells(row, frm.pos("품목그룹1코드", True)).Text = rd("품목그룹1코드")
                frm.fpS.Cells(row, frm.pos("품목명", True)).Text = rd("품목명")
                frm.fpS.Cells(row, frm.pos("규격", True)).Text = rd("규격")
                frm.fpS.Cells(row, frm.pos("단위", True)).Text = TRA(rd("단위"), xxPICPR, "", -1, -1) '단위
                frm.fpS.Cells(row, frm.pos("단가", True)).Text = TRA(rd("제1판매가"), xxPICEA, "", -1, -1) '제1판매가
                p사업자구분 = rd("사업자구분")
                ' A business-type value outside the table falls back to the first tax label.
                If p사업자구분 >= 0 And p사업자구분 <= config.a세무처리.Length - 1 Then
                    frm.fpS.Cells(row, frm.pos("세무", True)).Text = config.a세무처리(p사업자구분)
                Else
                    frm.fpS.Cells(row, frm.pos("세무", True)).Text = config.a세무처리(0)
                End If
            Else
                ' A skipped item counts twice, so it also covers the step its missing grid row
                ' would take later.
                int수량 = int수량 + 2
            End If
        Next
        ' Example: if 3 of 10 items are kept, row ends at 2 and the grid is trimmed to 3 rows.
        frm.fpS.RowCount = row + 1
        If frm.fpS.RowCount = 0 Then
            Cursor = Cursors.Arrow
            MsgBox("출력자료가 없습니다.")
            진행상황버튼TEXT_CHANGE(False)
            Exit Sub
        End If
        ' The cost-price helper is built only when the layout contains that cost-based field.
        If frm.pos체크("매입처별품목판매현황.dbo", True) > -1 Then
            dp = New CDatePrice(conn, s시작출력일자, s종료출력일자)
        End If

        For row = 0 To dt.Rows.Count - 1
            int수량 = int수량 + 1  '출력4번째
            rs = dt.Rows(row)
            shipCD = rs("SHIPCODE")
            ' Finds the grid row whose 관리코드 column holds the sale line's SHIPCODE; -1 means the
            ' line is ignored.
            master_row = FnumSCAN(frm.fp, shipCD, frm.pos("관리코드", True))
            If master_row > -1 Then

                전표구분 = rs("전표구분")
                SHIPNAME = rs("SHIPNAME")
                수금거래처코드 = rs("수금거래처코드")
                i채권 = rs("채권매출")    'IF(매출.입수시료=0,1,IF(매출.입수시료>0,3,19))
                int년도 = rs("전표년도")
                수량 = rs("수량")
                금액 = rs("금액")
                v10 = rs("이자")
                v11 = rs("수금액")

                ' Values 1, 3, 19 and 22 are handled as movement lines, and the sign of the
                ' quantity picks the side: zero or more is incoming, below zero is outgoing.
                If i채권 = 1 Or i채권 = 3 Or i채권 = 19 Or i채권 = 22 Then
                    If 수량 >= 0 Then
                        frm.fpS.Cells(master_row, frm.pos("입고량", True)).Value += 수량
                        ' For type 19 the two amounts go to separate columns; other types combine
                        ' them with PANVAT.
                        If i채권 = 19 Then
                            frm.fpS.Cells(master_row, frm.pos("매입가", True)).Value += v10
                            frm.fpS.Cells(master_row, frm.pos("매입금액", True)).Value += v11
                        Else
                            frm.fpS.Cells(master_row, frm.pos("매입금액", True)).Value += PANVAT(v10, v11)
                        End If
                        ' The profit for each line comes from its cost through Q원가 and ITEMMARG,
                        ' and only when the cost-based field is present.
                        If frm.pos체크("매입처별품목판매현황.dbo", True) > -1 Then
                            원가 = Q원가(dp, SHIPNAME, 수금거래처코드, i채권, shipCD, 수량, 금액, 전표구분, -1, "")
                            매입이익 = ITEMMARG(shipCD, 금액, 원가, 수량)
                            frm.fpS.Cells(master_row, frm.pos("입고이익", True)).Value += 매입이익
                        End If
                    Else
                        ' Outgoing quantities and amounts are stored as absolute values, and their
                        ' profit is taken away from 입고이익.
                        frm.fpS.Cells(master_row, frm.pos("출고량", True)).Value += ABS(수량)
                        If i채권 = 19 Then '금액, 이자, 수금, 금액-이자-수금
                            frm.fpS.Cells(master_row, frm.pos("출고금액", True)).Value += ABS(v10)
                            frm.fpS.Cells(master_row, frm.pos("입고이익", True)).Value -= ABS(v11)
                        Else
                            frm.fpS.Cells(master_row, frm.pos("출고금액", True)).Value += ABS(PANVAT(v10, v11))
                        End If

                        If frm.pos체크("매입처별품목판매현황.dbo", True) > -1 Then
                            ' When svBANIB_SUN is not 0, outgoing lines take nothing off the
                            ' profit.
                            If config.svBANIB_SUN = 0 Then
                                원가 = Q원가(dp, SHIPNAME, 수금거래처코드, i채권, shipCD, 수량, 금액, 전표구분, -1, "")
                                매입이익 = ITEMMARG(shipCD, 금액, 원가, 수량)
                            Else
                                매입이익 = 0
                            End If
                            frm.fpS.Cells(master_row, frm.pos("입고이익", True)).Value -= 매입이익  '입고이익
                        End If
                    End If
                ElseIf (i채권 = 2 Or i채권 = 4) And int년도 < s출력종료년도 Then '금액, 이자, 수금, 금액-이자-수금
                    ' Types 2 and 4 from a slip year before the end year are added to the
                    ' prior-year columns.
                    frm.fpS.Cells(master_row, frm.pos("전년매출", True)).Value += 수량
                    frm.fpS.Cells(master_row, frm.pos("전년미수", True)).Value += PANVAT(v10, v11)
                End If
            End If
        Next
        ' With the in/out box unchecked, rows where 입고량, 입고금액, 매입금액 and 전년미수 are all zero are
        ' removed.
        If ck입출고.Checked = False Then  '입고 출고전표가 없는 품목삭제
            ' chk is the index of the last kept row, and each kept row is copied cell by cell to
            ' the next free slot. For example, if row 0 is all zero and row 1 is not, row 1 is
            ' copied to row 0 and the count becomes 1.
            chk = -1
            For master_row = 0 To frm.fpS.RowCount - 1
                int수량 = int수량 + 1
                v21 = frm.fpS.Cells(master_row, frm.pos("입고량", True)).Value()
                v22 = frm.fpS.Cells(master_row, frm.pos("입고금액", True)).Value()
                v24 = frm.fpS.Cells(master_row, frm.pos("전년미수", True)).Value()
                v23 = frm.fpS.Cells(master_row, frm.pos("매입금액", True)).Value()
                If Not (v21 = 0) Or Not (v22 = 0) Or Not (v23 = 0) Or Not (v24 = 0) Then  '입고전표가 있으면
                    chk = chk + 1
                    If chk <> master_row Then
                        For i = 0 To frm.fpS.ColumnCount - 1
                            frm.fpS.Cells(chk, i).Value = frm.fpS.Cells(master_row, i).Value
                        Next
                    End If
                End If
            Next
            frm.fpS.RowCount = chk + 1
        End If
        ' If nothing is left, the report form is disposed and the user is told there is no data.
        If frm.fpS.RowCount = 0 Then
            frm.Dispose()
            Cursor = Cursors.Arrow
            진행상황버튼TEXT_CHANGE(False)
            SIGN("출력자료가 없습니다.", 2)
            Exit Sub
        End If

        ' The counter jumps to the value that makes the final loop end exactly at the maximum.
        int수량 = PBar1.Maximum - frm.fpS.RowCount

        dt3 = New DataTable
        Dim itemcode조건 As String = ""
        ' When the stock helper asks for a code filter, the kept codes are joined into an SQL list
        ' that starts with a fixed extra entry. For example, codes 5 and 9 give ('WZZZ',5,9) after
        ' the trailing comma is cut.
        If frm.fpS.RowCount > 0 AndAlso C매장재고.is재고조건처리(frm.fpS.RowCount) Then
            itemcode조건 = "('WZZZ',"
            For row = 0 To frm.fpS.RowCount - 1
                itemcode조건 += frm.fpS.Cells(row, frm.pos("코드", True)).Value & ","
            Next
            itemcode조건 = util.drLEFT(itemcode조건, itemcode조건.Length - 1) & ")"
        End If
        ' The stock calculator fills dt3 with the stock on hand, limited by the code list when
        ' there is one, and is then asked about each row's code.
        stk = New C본사재고(dt3)
        stk.itemcode조건 = itemcode조건
        stk.F본사현재고산출(conn)

        For row = 0 To frm.fpS.RowCount - 1
            int수량 = int수량 + 1
            ' The item code is read into master_row so it can serve as the key for the stock
            ' lookup.
            master_row = frm.fpS.Cells(row, frm.pos("코드", True)).Value
            frm.fpS.Cells(row, frm.pos("현재고", True)).Text = TRA(stk.F본사현재고(master_row), xxPICEA, "", -1, -1)
            v9 = frm.fpS.Cells(row, frm.pos("출고량", True)).Value()
            v23 = frm.fpS.Cells(row, frm.pos("출고금액", True)).Value()
            v7 = frm.fpS.Cells(row, frm.pos("전년매출", True)).Value()
            v6 = frm.fpS.Cells(row, frm.pos("전년미수", True)).Value()
            r출고 = frm.fpS.Cells(row, frm.pos("출고액", True)).Value()
            r입고 = frm.fpS.Cells(row, frm.pos("입고금액", True)).Value()
            v11 = frm.fpS.Cells(row, frm.pos("입고액", True)).Value()
            v24 = frm.fpS.Cells(row, frm.pos("입고량", True)).Value()
            ' r기말 is 출고액 minus 입고금액 minus 전년매출. It is also written below as the 현재고 text, which
            ' replaces the stock value set at the top of this loop.
            r기말 = r출고 - r입고 - v7
            frm.fpS.Cells(row, frm.pos("미수금액", True)).Text = TRG(v6, xxPICGUM, "")
            frm.fpS.Cells(row, frm.pos("출고량", True)).Text = TRA(v9, xxPICEA, "", -1, -1)
            frm.fpS.Cells(row, frm.pos("출고금액", True)).Text = TRA(v23, xxPICEA, "", -1, -1)
            frm.fpS.Cells(row, frm.pos("입고금액", True)).Text = TRA(v11, xxPICEA, "", -1, -1)
            ' Each cell is written from a value read above, and some values are placed under
            ' different column names: 입고량 gets 출고금액 minus 입고액, while the prior-year columns get
            ' 출고액 and 입고금액.
            frm.fpS.Cells(row, frm.pos("입고량", True)).Text = TRA(v23 - v11, xxPICEA, "", -1, -1)
            frm.fpS.Cells(row, frm.pos("전년매출", True)).Text = TRG(r출고, xxPICGUM, "")
            frm.fpS.Cells(row, frm.pos("전년미수", True)).Text = TRG(r입고, xxPICGUM, "")
            '현재고산출 방법 : 입고수량 - 출고수량 - 반품수량
            frm.fpS.Cells(row, frm.pos("현재고", True)).Text = TRG((r출고 - r입고 - v7), xxPICGUM, "")
            frm.fpS.Cells(row, frm.pos("입고이익", True)).Text = TRG(v24, xxPICGUM, "")
            '입고이익률=입고이익/(입고량-출고량-반품량)
            If r기말 = 0 Then
                ' Guards against division by zero; for example, 40 over an r기말 of 200 gives 20%.
                gtat = 0
            Else
                gtat = (v24 / r기말) * 100
            End If
            frm.fpS.Cells(row, frm.pos("입고이익율", True)).Text = TRA(gtat, "", "%", -1, -1)

        Next
        ' Adds the totals after the data rows have been formatted.
        frm.P합계출력(frm.fpS, 0)

        ' row has now run past the loop to RowCount, so this reads and writes the row just after
        ' the last data row. It runs only when all three sales fields are in the layout.
        If frm.pos체크("매출액", True) > -1 And frm.pos체크("매출수익", True) > -1 And frm.pos체크("매출수익률", True) > -1 Then
            Dim mt As Decimal
            Dim ig As Decimal
            mt = drVAL(frm.fpS.Cells(row, frm.pos("매출액", True)).Text, True)
            ig = drVAL(frm.fpS.Cells(row, frm.pos("매출수익", True)).Text, True)
            ' The rate divides by the absolute sales amount so that a negative total keeps the
            ' sign of the profit; zero sales shows 0%.
            If mt <> 0 Then
                frm.fpS.Cells(row, frm.pos("매출수익률", True)).Text = TRA((ig / ABS(mt)) * 100, "", "%", -1, -1)
            Else
                frm.fpS.Cells(row, frm.pos("매출수익률", True)).Text = TRA(0, "", "%", -1, -1)
            End If

        End If
        ' The timer on the UI thread picks this up, unlocks the controls and shows the report
        ' form.
        bProgress = True

    End Sub

    Private Sub tb거래처_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb거래처.GotFocus
        ' Setting 1 starts Korean input, setting 2 starts Latin input, and other values leave the
        ' input mode unchanged.
        Select Case config.cfgFHAN_ON1
            Case 1
                tb거래처.ImeMode = ImeMode.Hangul
            Case 2
                tb거래처.ImeMode = ImeMode.Alpha
        End Select
    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            ' Marks the lookup as coming from Enter for this one call; bt거래처_Click sets it back to
            ' True afterwards.
            bTabKey = False
            bt거래처_Click(sender, e)
        End If
    End Sub

    Private Sub bt거래처_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Cursor = Cursors.WaitCursor
        ' Moves focus away from the text box before the lookup.
        Me.PBar1.Focus()
        ' Clears the customer first, so a failed lookup leaves no customer selected.
        mCust = 0
        Dim s() As String = G_EDIT(0, Me.tb거래처.Text, False, bTabKey, False, False)
        bTabKey = True
        ' G_EDIT returns the code and name; a code of 0 or less means nothing was chosen, and the
        ' first element must be numeric for CDbl.
        If CDbl(s(0)) > 0 Then
            mCust = s(0)
            mCustName = s(1)
            Me.tb거래처.Text = s(1)
            bt인쇄.Enabled = True
            bt인쇄.Focus()
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Calls MainUt.PARTSEL with False; nothing else in this form depends on the result.
    ''' </summary>
    Private Sub bt출력대분류_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        MainUt.PARTSEL(False)
    End Sub

    Private Sub MAEIB_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.FormClosing
        Dim set평문 As String
        set평문 = ""
        ' Builds the O/X string in the same position order that MAEIB_Load reads, for example
        ' OXXO.
        set평문 = set평문 & StrIF(ck입출고.Checked = True, "O", "X")
        set평문 = set평문 & StrIF(ck관리코드출력.Checked = True, "O", "X")
        set평문 = set평문 & StrIF(ck품목별매입처조건.Checked = True, "O", "X")
        set평문 = set평문 & StrIF(ck매출만출력.Checked = True, "O", "X")

        ' The setting is written only when it differs from the value read at load.
        If cfgCHKS <> set평문 Then
            util.cfg(iniMain, set평문)
        End If

        ' Any thread started by this form is aborted on close, whether or not it is still running.
        If Not (Thx2 Is Nothing) Then
            Thx2.Abort()
        End If
    End Sub

    Private Sub MAEIB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the layout dialog modally and disposes it once it returns.
    ''' </summary>
    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        Dim dlg As frm양식변경
        dlg = New frm양식변경(49)
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

End Class
