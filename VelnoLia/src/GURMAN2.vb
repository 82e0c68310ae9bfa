' Builds a sales or purchase report, either as a ledger with one row per voucher line or as a
' summary with one row per item per customer, and hands it to a frmPRINT window. The print button
' checks the date range, creates the print form and starts a worker thread running Postime_Run.
' That thread loads customers, employees and items, reads the voucher tables for each year in
' range, filters the rows, fills the print grid, sorts it, adds totals and then sets PrnMsg.
' Timer1, started by TIMEStop(True), drives the progress bar from the shared PstIDX counter and
' shows the print form once PrnMsg is set. The close button doubles as a stop button that sets
' PstStop and waits for the thread.
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.OleDb
Imports System.Threading

Public Class GURMAN2
    ''' <summary>
    ''' 1 means sales, any other value purchase. Load reads it to check a radio button,
    ''' rd판매_CheckedChanged writes it back, and Postime_Run uses it to choose the voucher date
    ''' column.
    ''' </summary>
    Public MWORK1판매2구매 As Integer
    ''' <summary>
    ''' 1 means ledger rows, any other value the per-item summary. It selects the print column
    ''' layout, how rows are built and which sort keys are used.
    ''' </summary>
    Public MWORK1원장2현황 As Integer

    Private cfgFILE As String
    Private cfgKEY As String
    ''' <summary>
    ''' Option string read in Load. Its first character holds the pure-name sort checkbox, and
    ''' FormClosing writes the rebuilt string only when it differs from this value.
    ''' </summary>
    Private cfg내용A As String
    ''' <summary>
    ''' Worker thread running Postime_Run. bt종료 joins it after setting PstStop.
    ''' </summary>
    Private Postime As Thread
    ''' <summary>
    ''' Number of customer/detail pairs examined so far. The worker writes it and the timer copies
    ''' it into the progress bar.
    ''' </summary>
    Private PstIDX As Integer '인덱스
    ''' <summary>
    ''' Set by the worker as its last step. The timer then shows the print form once and clears the
    ''' flag.
    ''' </summary>
    Private PrnMsg As Boolean
    ''' <summary>
    ''' Set by the stop button. The worker checks it once per detail row and again after reading the
    ''' vouchers, and returns when it is set.
    ''' </summary>
    Private PstStop As Boolean
    ''' <summary>
    ''' ToSECOND value taken when a search starts. The timer subtracts it from the current value to
    ''' show elapsed time.
    ''' </summary>
    Private spINI As Integer

    Private CODE종류 As String
    Private IDX As String
    Private INDS As String
    Private ORDER As String
    ''' <summary>
    ''' Result of NTXSEL or NTXITEM. Its elements are read by position, as noted where they are
    ''' unpacked.
    ''' </summary>
    Private SORTSTR() As String
    Private arr금액() As Decimal
    ''' <summary>
    ''' Stays false while Load sets the radio buttons, so their CheckedChanged events do nothing
    ''' until loading is done.
    ''' </summary>
    Private IsLoadedForm As Boolean
    Private mDATE1 As String
    Private mDATE2 As String
    ''' <summary>
    ''' Filled by DemoCheck from the chosen dates. Postime_Run queries one voucher table for each
    ''' year from 전표년도F to 전표년도T.
    ''' </summary>
    Private 전표년도F As Integer
    Private 전표년도T As Integer
    Private arrIDX1() As Integer
    Private arrIDX2() As Integer
    Private arrIDX3() As Integer
    ''' <summary>
    ''' Each of these three flags is true when both range boxes of its group are empty, meaning that
    ''' group is not restricted.
    ''' </summary>
    Private 거래처전체여부 As Boolean
    Private 유저전체여부 As Boolean
    Private 품목전체여부 As Boolean
    ''' <summary>
    ''' Passed to G_EDIT. It is false after Enter in the customer start box and true after every
    ''' lookup.
    ''' </summary>
    Private bt거래처KEY As Boolean
    ''' <summary>
    ''' Code picked in a lookup (spVALUE1 for customers, spVALUE2 for employees). When the matching
    ''' checkbox is on and the value is above zero, the query is limited to INDEX1 equal to it.
    ''' </summary>
    Private spVALUE1 As Integer
    Private spVALUE2 As Integer
    Private V정렬범위내용A As String
    Private V정렬범위내용B As String
    Private V정렬범위내용C As String
    Private spCOL As Integer
    Private spLOOP As Integer
    Private spROW As Integer
    Private spROWx As Integer
    Private spCNT필드 As Integer
    Private sp행 As Integer
    Private PrnFORM As frmPRINT

    ''' <summary>
    ''' Rebuilds the option string from the controls and saves it only when it differs from what
    ''' Load read, so an unchanged form writes nothing.
    ''' </summary>
    Private Sub GURMAN2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim mENTSTR As String

        mENTSTR = ""
        ' Position 1 of the string is the pure-name sort checkbox. Load reads the same position
        ' with SUBS(cfg내용A, 1, 1).
        mENTSTR = mENTSTR & util.StrIF(ck순수상호만정렬.Checked, "1", "0")

        If cfg내용A <> mENTSTR Then
            Call util.cfg(cfgFILE, mENTSTR)
        End If

    End Sub
    Private Sub GURMAN2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see keys before its controls, which GURMAN2_KeyDown needs for Escape.
        Me.KeyPreview = True

        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            Call F버튼색상처리(Me.BackColor, bt거래처, bt사원, bt인쇄, bt종료, bt출력대분류)
        End If

        If MWORK1판매2구매 = 1 Then
            rd판매.Checked = True
        Else
            rd구매.Checked = True
        End If

        If MWORK1원장2현황 = 1 Then
            rd원장.Checked = True
        Else
            rd현황.Checked = True
        End If

        ' dt1 cannot go before 1 January of the start year. It defaults to the first day of the
        ' x가상시계 month, and dt2 defaults to that month's last day from ENDDAY.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "/01/01")
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) + "/01")
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))


        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년 MM월 dd일 dddd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년 MM월 dd일 dddd"

        cb품목정렬.DataSource = NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20

        cb거래처정렬.DataSource = NTXSEL("거래처정렬", -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20

        cb사원정렬.DataSource = NTXSEL("사원정렬", -1, "", "")
        cb사원정렬.MaxDropDownItems = 20

        Me.gb사원출력범위.Text = SaName("사원") + "출력범위"

        ' When nothing is saved, cfgKEY itself becomes the default string, and its first character
        ' then decides the checkbox.
        cfg내용A = cfgRead(cfgFILE, cfgKEY, "")
        If cfg내용A = "" Then cfg내용A = cfgKEY

        ck순수상호만정렬.Checked = BooIF(SUBS(cfg내용A, 1, 1) = "1", True, False)

        'LOAD 완료됨을 알림

        IsLoadedForm = True

        ' Called directly because the radio events fired during Load were suppressed. This sets
        ' the flags and the window title.
        Call rd판매_CheckedChanged(sender, e) '제목표시

    End Sub

    ''' <summary>
    ''' One handler serves all four radio buttons. Both flags are recomputed from the current state,
    ''' so a change in either group gives a title such as 판매현황 or 구매원장.
    ''' </summary>
    Private Sub rd판매_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd판매.CheckedChanged, rd구매.CheckedChanged, rd원장.CheckedChanged, rd현황.CheckedChanged
        If Not IsLoadedForm Then Return
        '///////////////////
        If rd판매.Checked Then MWORK1판매2구매 = 1 Else MWORK1판매2구매 = 2
        If rd원장.Checked Then MWORK1원장2현황 = 1 Else MWORK1원장2현황 = 2

        Me.Text = StrIF(MWORK1판매2구매 = 1, "판매", "구매") + StrIF(MWORK1원장2현황 = 1, "원장", "현황")

    End Sub
    ''' <summary>
    ''' Runs on the UI thread. It updates the progress bar and elapsed time, and once PrnMsg is set
    ''' it stops the timer and clears the flag so the print form is shown only once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call ProgressSet()
        Dim secs As Integer = ToSECOND(Now) - spINI
        If secs > 0 Then lbTIME.Text = ToTIME(secs, False)
        If PrnMsg Then
            Call TIMEStop(False)
            PrnMsg = False
            ' The print form is attached to the main MDI window only when this setting is 0.
            ' Otherwise it is shown as a separate window.
            If cfg숫자("인쇄시에 화면보여주기", Nothing, "") = 0 Then
                PrnFORM.MdiParent = n메인폼 '인쇄준비표시
            End If
            PrnFORM.Show()
        End If
    End Sub
    ''' <summary>
    ''' Does nothing until ProgressInit has set a maximum. For example, PstIDX 250 of 1000 shows
    ''' 25%. PstIDX cannot pass the maximum because the worker adds one per customer/detail pair,
    ''' which is how progMax is counted.
    ''' </summary>
    Private Sub ProgressSet()
        If PBar1.Maximum <= 0 Then Return

        PBar1.Value = PstIDX
        lbPer.Text = CStr(ROUND((PBar1.Value / PBar1.Maximum * 100), 1)) + "%"
    End Sub
    ''' <summary>
    ''' Reached through BeginInvoke from the worker, so the progress bar is changed on the UI
    ''' thread.
    ''' </summary>
    Private Sub ProgressInit(ByVal pMax As Integer)
        PBar1.Maximum = pMax
        Me.Cursor = Cursors.Arrow   '// 자판이 다시 돌아온다..
    End Sub
    ''' <summary>
    ''' True starts the timer, disables every input group and the print button, records the start
    ''' time and turns the close button into a stop button. False reverses this. Both reset the
    ''' progress to 0.
    ''' </summary>
    Private Sub TIMEStop(ByVal pb As Boolean)
        Timer1.Enabled = pb
        bt인쇄.Enabled = Not pb
        gb출력기간.Enabled = Not pb
        gb구분.Enabled = Not pb
        gb형식.Enabled = Not pb
        gb출력범위.Enabled = Not pb
        gb사원출력범위.Enabled = Not pb
        gb품목출력범위.Enabled = Not pb
        If pb Then
            spINI = ToSECOND(Now)
            PrnMsg = False
            bt종료.Text = "검색중지"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종   료"
        End If
        PstIDX = 0
        Call ProgressSet()
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' The button text decides whether the click closes the form or stops a running search.
        If bt종료.Text.Trim = "종   료" Then
            Me.Close()
        Else
            ' Join blocks the UI thread until the worker reaches one of its PstStop checks and
            ' returns. The controls are restored only after that.
            PstStop = True
            Postime.Join()
            Call TIMEStop(False)
        End If
    End Sub
    ''' <summary>
    ''' DemoCheck must pass and fill the year range before anything starts. A new print form is
    ''' registered in al독립폼 for each run.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        mDATE1 = DTOC(dt1.Value, False, 0)
        mDATE2 = DTOC(dt2.Value, False, 0)
        If Not DemoCheck(mDATE1, mDATE2, 전표년도F, 전표년도T, True) Then Return

        Me.Cursor = Cursors.WaitCursor

        PrnFORM = New frmPRINT
        al독립폼.Add(New Object() {PrnFORM, ""})


        ' PstStop is cleared after TIMEStop so the new thread does not see a stop request left
        ' over from an earlier run.
        Call TIMEStop(True)
        PstStop = False
        Postime = New Thread(AddressOf Postime_Run)
        Postime.Start() 'QueryData Run

    End Sub
    ''' <summary>
    ''' Runs on the worker thread. It loads the lookup tables and vouchers through one connection
    ''' and then fills PrnFORM.fpS customer by customer.
    ''' </summary>
    Private Sub Postime_Run()
        Dim arrQTY2합() As Decimal
        Dim CODE03() As String
        Dim arrSAMW() As Integer
        Dim arrQTY1합() As Decimal
        Dim arrAMT합() As Decimal
        Dim CodArr As ArrayList
        Dim MultiArr As ArrayList
        Dim da As OleDbDataAdapter
        Dim arrCAD1합() As Decimal
        Dim M규격 As String
        Dim con As OleDbConnection
        Dim mSAMW As Integer
        Dim SAMW As Integer
        Dim spNAMES1 As String
        Dim spPOSTR As String
        Dim spNAMES2 As String
        Dim spKNAM As String
        Dim SANGWHO As String
        Dim spDATE As String
        Dim mSAMW2 As Integer
        Dim m일자 As String
        Dim rowDTL As Integer
        Dim dt거래처 As DataTable
        Dim dtUser As DataTable
        Dim searchTable As DataTable
        Dim dtProd As DataTable
        Dim dv2 As DataView
        Dim dvUser As DataView
        Dim dvPre As DataView
        Dim dvProd As DataView
        Dim mQTY1 As Decimal
        Dim mDESC As String
        Dim mAMT As Decimal
        Dim pi As Integer
        Dim MCODCOL As Integer
        Dim LCODE As Integer
        Dim spPOS As Integer
        Dim row거래처 As Integer
        Dim ISvalid As Boolean
        Dim sSize As Integer
        Dim mPRICE As Decimal
        Dim spRCOD As Integer
        Dim WHERESTR As String
        Dim mMMM As String
        Dim mQTY1X As Decimal
        Dim mAMTX As Decimal
        Dim mCAD1X As Decimal
        Dim progMax As Integer
        Dim mCAD1 As Decimal

        ' The column set depends on ledger or summary mode. Each entry is a name followed by a
        ' picture format and a third value, and fp정의 then builds the grid from these arrays.
        If MWORK1원장2현황 = 1 Then
            PrnFORM.spFIELD = New String(,) {{"SumSAMW", "", ""}, {"SumMM", "", ""}, {"SumMIDX1", "", ""}, {"SumMIDX2", "", ""}, _
             {"SumMIDX3", "", ""}, {"MbookPRINT년월", "", ""}, {"MbookPRINT사원", "", ""}, {"합계1", xxPICEA, "가"}, _
             {"합계2", xxPICPR, ""}, {"합계3", xxPICGUM, ""}, {"합계4", xxPICGUM, ""}, {SaName("사원"), "", ""}}
        Else
            PrnFORM.spFIELD = New String(,) {{"SumSAMW", "", ""}, {"SumSAMW1", "", ""}, {"SumMM", "", ""}, {"SumMIDX1", "", ""}, _
            {"SumMIDX2", "", ""}, {"SumMIDX3", "", ""}, {"합계1", xxPICEA, ""}, {"합계2", xxPICEA, ""}, {"합계3", xxPICEA, ""}, _
            {"합계4", xxPICGUM, ""}, {"", xxPICGUM, ""}}
        End If

        PrnFORM.spEXTEND = New String(,) {{"기간From", ""}, {"기간To", ""}, {"총합계1", ""}}
        Call PrnFORM.fp정의(True, True)
        PrnFORM.Text = Me.Text
        PrnFORM.Title = Me.Text
        PrnFORM.c환경폭디폴트 = ""
        PrnFORM.c환경폰트디폴트 = ""

        거래처전체여부 = False
        유저전체여부 = False
        품목전체여부 = False

        ' Customers are chosen in one of three ways. With both boxes empty all rows are taken. A
        ' code picked through the lookup with the individual checkbox on gives one INDEX1.
        ' Otherwise the range condition IDX built by NTXSEL is used.
        If tb거래처시작범위.Text = "" And tb거래처끝범위.Text = "" Then
            거래처전체여부 = True
        End If
        SORTSTR = NTXSEL("거래처정렬", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
        IDX = SORTSTR(0) '.arrINDEX
        INDS = SORTSTR(1) '.arrINDS
        If INDS = "" Then INDS = ""
        ORDER = SORTSTR(2) '.arrORDER
        V정렬범위내용A = P정렬범위(ORDER, tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)

        If 거래처전체여부 Then
            WHERESTR = " where 1 > 0"
        Else
            If ck개별거래처.Checked And spVALUE1 > 0 Then
                WHERESTR = " where INDEX1 = " & CStr(spVALUE1)
            Else
                WHERESTR = " where " + IDX
            End If
        End If

        con = New OleDbConnection(ConnStr)
        ' Any failure while loading customers, employees or items closes the connection, restores
        ' the controls, shows the message and ends the thread.
        Try
        con.Open()
        da = New OleDbDataAdapter(WHERESTR, con)
        dt거래처 = New DataTable
        da.Fill(dt거래처)
        dv2 = New DataView(dt거래처)
        dv2.RowStateFilter = DataViewRowState.CurrentRows

        If tb사원시작범위.Text = "" And tb사원끝범위.Text = "" Then
            유저전체여부 = True
        End If
        ' Employees follow the same three-way choice as customers, using spVALUE2 and ck개별사원.
        SORTSTR = NTXSEL("사원정렬", cb사원정렬.SelectedIndex + 1, tb사원시작범위.Text, tb사원끝범위.Text)
        IDX = SORTSTR(0) '.arrINDEX
        INDS = SORTSTR(1) '.arrINDS
        ORDER = SORTSTR(2) '.arrORDER
        V정렬범위내용B = P정렬범위(ORDER, tb사원시작범위.Text, tb사원끝범위.Text, False, False)

        If 유저전체여부 Then
            WHERESTR = " where 1 > 0"
        Else
            If ck개별사원.Checked And spVALUE2 > 0 Then
                WHERESTR = " where INDEX1 = " & CStr(spVALUE2)
            Else
                WHERESTR = " where " + IDX
            End If
        End If

        da = New OleDbDataAdapter(WHERESTR, con)
        dtUser = New DataTable
        da.Fill(dtUser)
        dvUser = New DataView(dtUser)
        dvUser.RowStateFilter = DataViewRowState.CurrentRows
        ' Sorting on order1 makes the later dvUser.Find(spRCOD) look up employees by that column.
        dvUser.Sort = "order1"

        If tb품목시작범위.Text = "" And tb품목끝범위.Text = "" Then
            품목전체여부 = True
        End If
        SORTSTR = NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        CODE종류 = SORTSTR(0) '.arrCODE
        IDX = SORTSTR(1) '.arrINDEX
        INDS = SORTSTR(2) '.arrINDS
        ORDER = SORTSTR(3) '.arrORDER
        V정렬범위내용C = P정렬범위(ORDER, tb품목시작범위.Text, tb품목끝범위.Text, False, True)

        ' Items are always restricted to CODE01 = CODE종류, and the range condition is added only
        ' when a range was typed.
        If 품목전체여부 Then
            WHERESTR = " where CODE01 = " & CODE종류
        Else
            WHERESTR = " where CODE01 = " & CODE종류 + " and " + IDX
        End If

        da = New OleDbDataAdapter(WHERESTR, con)
        dtProd = New DataTable
        da.Fill(dtProd)
        Catch xcp As Exception
            con.Close()
            Me.Cursor = Cursors.Arrow
            Call TIMEStop(False)
            MsgBox(xcp.Message)
            Exit Sub
        End Try
        dvProd = New DataView(dtProd)
        dvProd.RowStateFilter = DataViewRowState.CurrentRows
        ' Sorting on SAMW makes dvProd.Find(MCODCOL) look up items by their code.
        dvProd.Sort = "SAMW"

        '///////물건이 존재하는지 확인 _ 다른회사물건은 제외
        For pi = dvProd.Count - 1 To 0 Step -1
            MCODCOL = dvProd(pi)("INDEX5")
            sSize = dvProd(pi)("INDEX8")
            If Not PART_FOUND(MCODCOL, sSize) Then
                dvProd(pi).Delete()
            End If
        Next

        ' Sales reports filter on the voucher date and purchase reports on the invoice date.
        If MWORK1판매2구매 = 1 Then
            mMMM = "전표일자D"
        Else
            mMMM = "계산서일자"
        End If

        searchTable = New DataTable

        ' One query per year table. All of them fill the same searchTable, so rows from every year
        ' accumulate in one table.
        For pi = 전표년도F To 전표년도T
            WHERESTR = "select * from [" & cYY(pi) & "전표파일]" & cYY(pi) & "" & mDATE1 & "" & mDATE2 & "" & mMMM

            da = New OleDbDataAdapter(WHERESTR, con)
            Try
                da.Fill(searchTable)
            Catch xcp As Exception
                con.Close()
                Me.Cursor = Cursors.Arrow
                Call TIMEStop(False)
                MsgBox(xcp.Message)
                Exit Sub
            End Try

        Next
        con.Close()
        ' A stop requested while the database was being read takes effect here, before any grid
        ' work starts.
        If PstStop Then Exit Sub

        dvPre = New DataView(searchTable)
        dvPre.RowStateFilter = DataViewRowState.CurrentRows
        dvPre.Sort = "SAMW,MM,순위"

        PrnFORM.SubTitle = New String() {YEAR4(mDATE1) + "" + YEAR4(mDATE2), V정렬범위내용A, V정렬범위내용B + "" + V정렬범위내용C}

        ' The inner loop scans every detail row for every customer, so the total is the product.
        ' For example, 50 customers × 2000 rows gives 100000 steps.
        progMax = dv2.Count * searchTable.Rows.Count

        PstIDX = 0
        Me.BeginInvoke(New Action(Of Integer)(AddressOf ProgressInit), progMax)

        PrnFORM.fpS.RowCount = 0

        '거래처먼저 하나 뽑는다...
        For row거래처 = 0 To dv2.Count - 1
            SAMW = dv2(row거래처)("Index1") '거래처코드
            SANGWHO = dv2(row거래처)("SangHo")

            CodArr = New ArrayList
            MultiArr = New ArrayList
            ' ReDim with upper bound -1 empties the summary accumulators for each customer.
            ReDim arrSAMW(-1)
            ReDim arrQTY1합(-1)
            ReDim arrQTY2합(-1)
            ReDim arrAMT합(-1)
            ReDim arrCAD1합(-1)
            ReDim CODE03(-1)

            For rowDTL = 0 To searchTable.Rows.Count - 1
                PstIDX = PstIDX + 1
                If PstStop Then Exit Sub
                With searchTable.Rows(rowDTL)
                    m일자 = .Item("")
                    LCODE = .Item("LCODE")
                    mSAMW = .Item("SAMW")
                    mSAMW2 = .Item("SAMW")
                    spRCOD = .Item("RCOD")
                    MCODCOL = .Item("CODE03")
                    M규격 = .Item("INDEX8") '규격

                    ISvalid = True

                    ' A detail row is dropped when its SAMW differs from the current customer's
                    ' code. LCODE 19 or 22 decides which of the two reads of SAMW is compared.
                    If ISvalid And ASCAN(New Integer() {19, 22}, LCODE) = -1 AndAlso mSAMW <> SAMW Then
                        ISvalid = False
                    End If
                    If ISvalid And ASCAN(New Integer() {19, 22}, LCODE) > -1 AndAlso mSAMW2 <> SAMW Then
                        ISvalid = False
                    End If

                    '////사원조건
                    spKNAM = ""
                    ' A nonzero employee code must exist in dvUser, or the row is dropped. Value1
                    ' of the employee found becomes the name shown.
                    If ISvalid And spRCOD > 0 Then
                        spROW = dvUser.Find(spRCOD)
                        If spROW = -1 Then
                            ISvalid = False
                        Else
                            spKNAM = dvUser(spROW)("Value1")
                        End If
                    End If

                    ' With all employees selected, rows without an employee are kept. With a
                    ' restricted range, they are dropped whenever dvUser has any rows.
                    If 유저전체여부 Then
                    ElseIf ISvalid And spRCOD = 0 And dvUser.Count > 0 Then
                        ISvalid = False
                    End If

                    '////품목조건
                    spDATE = ""
                    spPOSTR = ""
                    spNAMES1 = ""
                    spNAMES2 = ""
                    ' A nonzero item code must still be in dvProd after the company filter, or the
                    ' row is dropped. Code 0 passes with empty item fields.
                    If ISvalid And MCODCOL > 0 Then
                        spROWx = dvProd.Find(MCODCOL)
                        If spROWx = -1 Then
                            ISvalid = False
                        Else
                            spDATE = dvProd(spROWx)("Value1")
                            spPOSTR = dvProd(spROWx)("Value2")
                            spNAMES1 = dvProd(spROWx)("SS1")
                            spNAMES2 = dvProd(spROWx)("SS2")
                        End If
                    End If

                    If ISvalid Then
                        M규격 = .Item("")
                        mQTY1 = .Item("")
                        mPRICE = .Item("PRICE")
                        mAMT = .Item("")
                        mCAD1 = .Item("")
                        mDESC = TRA(CDec(.Item("")), "", "", -1, -1) + TRA(CDec(.Item("")), "", "", -1, -1)
                        CodArr.Add(New String() {m일자, spDATE, spPOSTR, spNAMES1, spNAMES2, M규격, mDESC, spKNAM})
                        MultiArr.Add(New Decimal() {LCODE, mQTY1, mPRICE, mAMT, mCAD1, MCODCOL})
                    End If
                End With
            Next

            For pi = 0 To CodArr.Count - 1
                LCODE = MultiArr(pi)(0)
                mQTY1 = MultiArr(pi)(1)
                mPRICE = MultiArr(pi)(2)
                mAMT = MultiArr(pi)(3)
                mCAD1 = MultiArr(pi)(4)
                MCODCOL = MultiArr(pi)(5)

                ' Ledger mode writes one grid row per collected detail. arrSAMW stays empty in
                ' this mode, so the summary loop below adds nothing.
                If MWORK1원장2현황 = 1 Then
                    mQTY1X = mQTY1
                    mAMTX = mAMT
                    mCAD1X = mCAD1

                    PrnFORM.fpS.RowCount += 1
                    sp행 = PrnFORM.fpS.RowCount - 1
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("MsumSAMW", True)).Text = SANGWHO & " : " & SAMW
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumSAMW1", True)).Text = SANGWHO
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumSAMW2", True)).Text = F순상호(SANGWHO) + SANGWHO & " : " & SAMW
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumSAMW", True)).Text = CodArr(pi)(0)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumMM", True)).Text = CodArr(pi)(1)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumMIDX1", True)).Text = CodArr(pi)(2)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumMIDX2", True)).Text = CodArr(pi)(3)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumMIDX3", True)).Text = CodArr(pi)(4)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("MbookPRINT년월", True)).Text = CodArr(pi)(5)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("MbookPRINT사원", True)).Text = CodArr(pi)(6)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("합계1", True)).Text = TRA(mQTY1X, xxPICEA, "", -1, -1)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("합계2", True)).Text = TRA(mPRICE, xxPICPR, "", -1, -1)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("합계3", True)).Text = TRA(mAMTX, xxPICGUM, "", -1, -1)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos("합계4", True)).Text = TRA(mCAD1X, xxPICGUM, "", -1, -1)
                    PrnFORM.fpS.Cells(sp행, PrnFORM.pos(SaName("사원"), True)).Text = CodArr(pi)(7)

                Else
                    ' arrSAMW holds the distinct item codes, and the other arrays grow beside it
                    ' starting at zero. For example, the first row with code 7 gives arrSAMW {7}
                    ' and spPOS 0, and later rows with code 7 add into slot 0.
                    spPOS = ASCAN(arrSAMW, MCODCOL)
                    If spPOS = -1 Then
                        AADD(arrSAMW, MCODCOL)
                        arrDecADD(arrQTY1합, 0)
                        arrDecADD(arrQTY2합, 0)
                        arrDecADD(arrAMT합, 0)
                        arrDecADD(arrCAD1합, 0)
                        arrStrADD(CODE03, "")
                        spPOS = arrSAMW.GetUpperBound(0)
                    End If

                    ' Keeps the first non-empty specification seen for each item.
                    If EMPTY(CODE03(spPOS)) Then CODE03(spPOS) = CodArr(pi)(5)
                    arrAMT합(spPOS) += mAMT
                    arrCAD1합(spPOS) += mCAD1

                    ' Positive quantities go into arrQTY1합 and negative ones into arrQTY2합 as
                    ' their size. 합계3 shows the difference, so +10 and -3 give 10, 3 and 7.
                    If mQTY1 >= 0 Then
                        arrQTY1합(spPOS) += mQTY1
                    Else
                        arrQTY2합(spPOS) += (mQTY1 * -1)
                    End If
                End If
            Next

            For pi = 0 To arrSAMW.Length - 1
                PrnFORM.fpS.RowCount += 1
                sp행 = PrnFORM.fpS.RowCount - 1
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumSAMW", True)).Text = SANGWHO & " : " & SAMW
                spROWx = dvProd.Find(arrSAMW(pi))
                spDATE = ""
                spPOSTR = ""
                spNAMES1 = ""
                spNAMES2 = ""
                If spROWx > -1 Then
                    spDATE = dvProd(spROWx)("Value1")
                    spPOSTR = dvProd(spROWx)("Value2")
                    spNAMES1 = dvProd(spROWx)("SS1")
                    spNAMES2 = dvProd(spROWx)("SS2")
                End If
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumSAMW1", True)).Text = SANGWHO
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumMIDX1", True)).Text = spDATE
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumMIDX2", True)).Text = spPOSTR
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumMIDX3", True)).Text = spNAMES1
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumSAMW2", True)).Text = spNAMES2
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("SumMs", True)).Text = CODE03(pi)
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("합계1", True)).Text = TRA(arrQTY1합(pi), xxPICEA, "", -1, -1)
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("합계2", True)).Text = TRA(arrQTY2합(pi), xxPICEA, "", -1, -1)
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("합계3", True)).Text = TRA(arrQTY1합(pi) - arrQTY2합(pi), xxPICEA, "", -1, -1)
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("합계4", True)).Text = TRA(arrAMT합(pi), xxPICGUM, "", -1, -1)
                PrnFORM.fpS.Cells(sp행, PrnFORM.pos("", True)).Text = TRA(arrCAD1합(pi), xxPICGUM, "", -1, -1)
            Next
        Next

        ' No matching rows ends the run with a message, and the print form is never shown.
        If PrnFORM.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            Call TIMEStop(False)
            MsgBox("자료가 존재하지않습니다")
            Exit Sub
        End If

        ' Four slots. Ledger mode fills three of them and summary mode adds the item column as the
        ' fourth key.
        Dim sSort(3) As FarPoint.Win.Spread.SortInfo

        If MWORK1원장2현황 = 1 Then
            ' The checkbox picks the column built with F순상호 as the first sort key instead of the
            ' plain name.
            If ck순수상호만정렬.Checked Then
                sSort(0) = New SortInfo(PrnFORM.pos("SumSAMW2", True), True, System.Collections.Comparer.Default)
            Else
                sSort(0) = New SortInfo(PrnFORM.pos("SumSAMW1", True), True, System.Collections.Comparer.Default)
            End If

            sSort(1) = New SortInfo(PrnFORM.pos("사업자등록번호", True), True, System.Collections.Comparer.Default)
            sSort(2) = New SortInfo(PrnFORM.pos("SumMIDX1", True), True, System.Collections.Comparer.Default)

        Else
            sSort(0) = New SortInfo(PrnFORM.pos("SumSAMW1", True), True, System.Collections.Comparer.Default)
            sSort(1) = New SortInfo(PrnFORM.pos("사업자등록번호", True), True, System.Collections.Comparer.Default)
            sSort(2) = New SortInfo(PrnFORM.pos("SumMIDX1", True), True, System.Collections.Comparer.Default)
            sSort(3) = New SortInfo(PrnFORM.pos("SumMs", True), True, System.Collections.Comparer.Default)
        End If

        Call PrnFORM.converter정렬(sSort)
        Call PrnFORM.P합계표시(True, False, "", 0, False, 1, False)

        ' Set only after sorting and totals are done, so the timer shows a finished grid.
        PrnMsg = True

    End Sub
    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        Call PARTSEL(False)
    End Sub
    ''' <summary>
    ''' The "all items" label shows only while both item range boxes are blank.
    ''' </summary>
    Private Sub tb시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품목시작범위.KeyUp, tb품목끝범위.KeyUp
        If tb품목시작범위.Text.Trim = "" And tb품목끝범위.Text.Trim = "" Then
            lb품목전체출력.Visible = True
        Else
            lb품목전체출력.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form from any control because KeyPreview is on.
    ''' </summary>
    Private Sub GURMAN2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' spVALUE1 is reset first, so a cancelled lookup leaves the typed range in use. A picked
    ''' record fills both boxes with the same value and stores its code.
    ''' </summary>
    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Me.Cursor = Cursors.WaitCursor
        spVALUE1 = 0
        Dim ITEM() As String = G_EDIT(0, tb거래처시작범위.Text, False, bt거래처KEY, False, False)
        bt거래처KEY = True '1회조회후 F2키 눌러도 조회되게
        If CDbl(ITEM(0)) > 0 Then
            tb거래처시작범위.Text = ITEM(1)
            tb거래처끝범위.Text = ITEM(1)
            spVALUE1 = ITEM(0)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tb거래처시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처시작범위.KeyUp
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            bt거래처KEY = False '엔터키로 조회할때는 ~키 입력시 전체조회로
            Call bt거래처_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the customer lookup, storing the picked employee code in spVALUE2.
    ''' </summary>
    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click
        spVALUE2 = 0
        Dim ITEM() As String = S_EDIT(0, tb사원시작범위.Text, False, False)
        If CDbl(ITEM(0)) > 0 Then
            tb사원시작범위.Text = ITEM(1)
            tb사원끝범위.Text = ITEM(1)
            spVALUE2 = ITEM(0)
        End If
    End Sub

    Private Sub tb사원시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원시작범위.KeyUp
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            Call bt사원_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The "all employees" label shows only while both employee range boxes are blank.
    ''' </summary>
    Private Sub tb사원시작범위_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb사원시작범위.TextChanged, tb사원끝범위.TextChanged
        If tb사원시작범위.Text.Trim = "" And tb사원끝범위.Text.Trim = "" Then
            lb사원전체출력.Visible = True
        Else
            lb사원전체출력.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The "all customers" label shows only while both customer range boxes are blank.
    ''' </summary>
    Private Sub tb거래처시작범위_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb거래처시작범위.TextChanged, tb거래처끝범위.TextChanged
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb거래처전체출력.Visible = True
        Else
            lb거래처전체출력.Visible = False
        End If
    End Sub
End Class
