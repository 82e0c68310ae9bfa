' Builds a day-by-day list of sales or purchase transactions per customer account, with running
' balances, in a frmPRINT grid. bt인쇄_Click checks the date range, creates the print form and
' starts 일계표초기Thread on a worker thread. That thread loads the customer, journal and per-month
' transaction tables, then calls SERIMF once for each day to append that day's rows. Progress
' passes through the shared fields nCount판매일자연속 and b작업진행: Timer1_Tick redraws the bar from the
' counter and shows the finished report once the flag is set. At인쇄STOP switches the controls
' between running and idle. Three checkbox settings are restored from a config string on load and
' written back on close.
Imports System
Imports System.Threading
Imports System.Data
Imports System.Data.OleDb
Imports dzNET.ComFunc
Imports FarPoint.Win


Public Class SERIM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These hold the values of the transaction row SERIMF is reading. As form fields, each row
    ''' read overwrites them.
    ''' </summary>
    Dim M일자, mPUMNAME, mOUDANGA As String
    Dim mURYANG, mPURCNO, mCUST, mJUCNO As Integer
    Dim mDANGA, mSUAMT, mSTQTY, mOUQTY As Decimal

    ''' <summary>
    ''' Worker running 일계표초기Thread. It is aborted on close and by the stop button while a run is
    ''' active.
    ''' </summary>
    Private th판매일자연속 As Thread
    ''' <summary>
    ''' Number of transaction rows SERIMF has visited, which is the progress numerator against
    ''' PBar1.Maximum. At인쇄STOP resets it to 0.
    ''' </summary>
    Dim nCount판매일자연속 As Integer
    ''' <summary>
    ''' The worker sets this to True as its very last step. Timer1_Tick then shows SERIMFRM, and
    ''' At인쇄STOP clears the flag again.
    ''' </summary>
    Dim b작업진행 As Boolean
    ''' <summary>
    ''' Start of the run in seconds, from ToSECOND, used to show the elapsed time in lbTIME.
    ''' </summary>
    Dim m시작시각 As Integer
    ''' <summary>
    ''' Gate for ck오늘_CheckedChanged, which does nothing while this is False.
    ''' </summary>
    Dim bDt변경이벤트취급 As Boolean = False
    ''' <summary>
    ''' Print form filled by the worker and shown by Timer1_Tick. A new one is created for every
    ''' run.
    ''' </summary>
    Dim SERIMFRM As frmPRINT
    ''' <summary>
    ''' Report range as DTOC strings taken from dt1 and dt2. The day loop, the JOBN query and the
    ''' view filters all use these strings.
    ''' </summary>
    Dim Mdatestr, Mdateend As String
    ''' <summary>
    ''' Bounds handed to DemoCheck and then used as the index range over cYY and the per-month
    ''' tables.
    ''' </summary>
    Dim vYY1, vYY2 As Integer

    ''' <summary>
    ''' One DTOC string per day in the range. Each entry becomes one block of report rows.
    ''' </summary>
    Dim a일자배열 As ArrayList
    ''' <summary>
    ''' JOBN rows of every month in the range, appended into this single table.
    ''' </summary>
    Dim rDB월MISU As DataTable
    ''' <summary>
    ''' Result of the CUST query. r관리코드Dv is a view over it, sorted by P_CUST and searched with
    ''' Find(mURYANG).
    ''' </summary>
    Dim r거래처최대 As DataTable
    ''' <summary>
    ''' GURAE rows in the chosen account range and customer condition. Its DefaultView is searched
    ''' with Find by customer number in SERIMF.
    ''' </summary>
    Dim r거래처DB As DataTable
    ''' <summary>
    ''' Two views over rDB월MISU. The first is filtered to the report dates and sorted by date then
    ''' customer; the second is unfiltered and sorted by customer then date, and goes to
    ''' CUSTJAN_DATE_DV.
    ''' </summary>
    Dim r월자료DV, r월자료DV거래처DV As DataView
    Dim r관리코드Dv As DataView
    ''' <summary>
    ''' One JURNAL table per month, at index m月 - vYY1. It lines up with rDB월일자, so a month key
    ''' found there selects its table here.
    ''' </summary>
    Dim rDB월ST As DataTable() = New DataTable(0) {}
    ''' <summary>
    ''' cYY key of each month's table. SERIMF searches it with Array.IndexOf using the first two
    ''' characters of a date.
    ''' </summary>
    Dim rDB월일자 As String() = New String(0) {}
    ''' <summary>
    ''' Customer condition taken from element 0 of NTXSEL and appended to the GURAE query. MID_CUST,
    ''' element 2, feeds the report subtitle.
    ''' </summary>
    Dim rJ_CUST As String
    Dim MID_CUST As String
    Dim J_CUSTNAME As String()
    ''' <summary>
    ''' Config key and default that cfgRead and cfg use for the saved settings string.
    ''' </summary>
    Dim strCfgFile_io As String = ""
    Dim strCfg_ini As String = ""
    ''' <summary>
    ''' Settings string as loaded, one character per setting: ck관리코드출력, the sales/purchase choice
    ''' and ck오늘. Closing compares against it so that an unchanged string is not rewritten.
    ''' </summary>
    Dim M기간F As String

    Public Sub New()
        MyBase.New()

        'Form은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '초기화 코드를 InitializeComponent() 호출 뒤에 추가하십시오.
    End Sub

    ''' <summary>
    ''' Writes the settings string only when it differs from the loaded one, then aborts the worker
    ''' if one was started. For example, 관리코드 checked, 매출 chosen and 오늘 unchecked builds "110".
    ''' </summary>
    Private Sub SERIM_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim chk관리코드 As String = ""
        chk관리코드 &= StrIF(ck관리코드출력.Checked, "1", "0")
        chk관리코드 &= StrIF(rd매출.Checked, "1", "0")
        chk관리코드 &= StrIF(ck오늘.Checked, "1", "0")
        If M기간F = chk관리코드 Then
        Else
            cfg(strCfgFile_io, chk관리코드)
        End If
        If th판매일자연속 Is Nothing Then
        Else
            th판매일자연속.Abort()
        End If
    End Sub

    ''' <summary>
    ''' Sets the colours and the default dates, locks the account range when permissions are
    ''' missing, then restores the saved checkboxes.
    ''' </summary>
    Private Sub SERIM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        If cfgFCOLOR = 0 Then
            BackColor = System.Drawing.SystemColors.Control
        Else
            BackColor = cfg메뉴바탕색
            F버튼색상처리(BackColor, bt인쇄, bt종료)
        End If
        cb거래처정렬.DataSource = NTXSEL("J_CUST2", -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20
        ' The earliest pickable date is 1 January of svSTARTYEAR. The default range runs from the
        ' first 8 characters of the virtual clock's DTOC string plus "01" to ENDDAY of that date,
        ' which is the whole current month.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt1.Value = CTOD((drLEFT(DTOC(x가상시계, False, 0), 8) & "01"))
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY((DTOC(x가상시계, False, 0))))
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년MM월dd일"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년MM월dd일"
        ' Both account spinners are capped at x계정최대인덱스.
        kind시작.Maximum = x계정최대인덱스
        kind끝.Maximum = x계정최대인덱스
        ' Unless both permission 44 and permission 45 pass, the spinners are locked to one
        ' account: 2 when 45 fails, otherwise 1.
        If ChkPass("거래처별매출집계표", 44, "") = False Or ChkPass("거래처별매출집계표", 45, "") = False Then
            kind시작.Enabled = False : kind끝.Enabled = False
            If ChkPass("거래처별매출집계표", 45, "") = False Then
                kind시작.Value = 2 : kind끝.Value = 2
            Else
                kind시작.Value = 1 : kind끝.Value = 1
            End If
        End If
        ' An empty saved string falls back to the default strCfg_ini.
        M기간F = cfgRead(strCfgFile_io, strCfg_ini, "")
        If M기간F = "" Then M기간F = strCfg_ini
        ' The gate opens before the checkboxes are restored, so restoring ck오늘 also reapplies its
        ' date range.
        bDt변경이벤트취급 = True
        ' Character 1 checks ck관리코드출력 whenever it is anything but "0". Characters 2 and 3 must be
        ' exactly "1" to check rd매입 and ck오늘.
        ck관리코드출력.Checked = BooIF(SUBS(M기간F, 1, 1) <> "0", True, False)
        rd매입.Checked = BooIF(SUBS(M기간F, 2, 1) = "1", True, False)
        ck오늘.Checked = BooIF(SUBS(M기간F, 3, 1) = "1", True, False)

    End Sub
    '****************************************************************************************************************************
    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' The caption tells the mode. The idle caption closes the form; during a run the button
        ' aborts the worker and returns the controls to idle.
        If bt종료.Text.Trim = "종      료" Then
            Me.Close()
        Else
            th판매일자연속.Abort()
            At인쇄STOP(False)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The timer is enabled only while a run is active. Each tick refreshes the progress bar and
    ''' elapsed time. Once the worker has finished, it stops the run and shows the report, placing
    ''' it inside the main window when METHOD/sum1 is 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        At진척도()
        ' Elapsed seconds since the start. The label is updated only when the value is positive.
        Dim i As Integer = (ToSECOND(Now) - m시작시각)
        If i > 0 Then
            lbTIME.Text = ToTIME(i, False)
        End If
        If b작업진행 Then
            At인쇄STOP(False)
            If cfg숫자("METHOD", "sum1", "") = 0 Then SERIMFRM.MdiParent = n메인폼
            SERIMFRM.Show()
        End If
    End Sub
    ''' <summary>
    ''' Returns early when no maximum is set or the count has passed it, so PBar1.Value stays in
    ''' range. For example, 150 of 600 shows 25%.
    ''' </summary>
    Private Sub At진척도()
        If PBar1.Maximum <= 0 Or nCount판매일자연속 > PBar1.Maximum Then Exit Sub
        PBar1.Value = nCount판매일자연속
        lbPer.Text = ROUND((PBar1.Value / PBar1.Maximum) * 100, 1) & "%"
    End Sub
    ''' <summary>
    ''' Passing True enters running mode: the timer starts, printing and the range box are disabled,
    ''' the start time is noted and the stop caption appears. Passing False returns to idle. Both
    ''' modes clear the completion flag and the counter.
    ''' </summary>
    Private Sub At인쇄STOP(ByVal a As Boolean)
        b작업진행 = False
        Timer1.Enabled = a
        bt인쇄.Enabled = Not a
        gb출력기간.Enabled = Not a
        If a Then
            m시작시각 = ToSECOND(Now)
            bt종료.Text = "작업중지"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종      료"
        End If
        nCount판매일자연속 = 0
        At진척도()
    End Sub

    ''' <summary>
    ''' Returns early when DemoCheck or MISUCHECK refuses the range. Otherwise it registers a fresh
    ''' print form in al독립폼 and starts the worker.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Mdatestr = DTOC(dt1.Value, False, 0)
        Mdateend = DTOC(dt2.Value, False, 0)
        If Not DemoCheck(Mdatestr, Mdateend, vYY1, vYY2, True) Then
            Exit Sub
        End If
        If Not MISUCHECK("J_SER", MONTHCH2(Mdatestr), Nothing) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        SERIMFRM = New frmPRINT
        al독립폼.Add(New Object() {SERIMFRM, ""})
        ' Running mode is set before the thread starts, so the timer and the stop button are live
        ' from the first tick.
        At인쇄STOP(True)
        th판매일자연속 = New Thread(AddressOf 일계표초기Thread)
        th판매일자연속.Start()
    End Sub
    ''' <summary>
    ''' Defines the report columns, loads all data on one connection, then writes one block of rows
    ''' per day. Each early exit calls At인쇄STOP(False), which returns the form to idle without
    ''' showing a report.
    ''' </summary>
    Private Sub 일계표초기Thread()
        Dim sbq As OleDbDataAdapter
        Dim ADOCON As OleDbConnection
        Dim vPosition As Integer
        Dim SERIMSum As Decimal
        Dim nTotal As Integer

        ' Column format table for frmPRINT with one row per column, 14 in all. Column 8 gets
        ' xxPICEA, column 9 gets xxPICPR and the last five get xxPICGUM.
        SERIMFRM.spFIELD = New String(,) {{"", "", ""},
                                         {"", "", ""},
                                         {"", "", ""},
                                         {"", "", ""},
                                         {"", "", ""},
                                         {"", "", ""},
                                         {"", "", ""},
                                         {"", xxPICEA, ""},
                                         {"", xxPICPR, ""},
                                         {"", xxPICGUM, ""},
                                         {"", xxPICGUM, ""},
                                         {"", xxPICGUM, ""},
                                         {"", xxPICGUM, ""},
                                         {"", xxPICGUM, ""}}

        SERIMFRM.spEXTEND = New String(0, 1) {{"", ""}}
        SERIMFRM.Text = Me.Text
        SERIMFRM.Title = Me.Text
        SERIMFRM.c환경폭디폴트 = ""
        SERIMFRM.c환경폰트디폴트 = ASPACE("적요", 20) & "       "
        SERIMFRM.fp정의(True, True)
        ' Purchase mode only relabels the customer, item and price headers; the columns themselves
        ' stay the same.
        If rd매입.Checked Then
            SERIMFRM.fpS.ColumnHeader.Cells(0, SERIMFRM.pos("거래처명", True)).Text = "거래처명"
            SERIMFRM.fpS.ColumnHeader.Cells(0, SERIMFRM.pos("품명", True)).Text = "매입품목"
            SERIMFRM.fpS.ColumnHeader.Cells(0, SERIMFRM.pos("매출단가", True)).Text = "매입단가"
        End If
        '일자 배열
        a일자배열 = New ArrayList
        ' Lists every day from Mdatestr through Mdateend as a DTOC string. Each step goes through
        ' CTOD of YEAR4 plus one day, and the bounds are compared as strings.
        M일자 = Mdatestr
        Do While M일자 >= Mdatestr And M일자 <= Mdateend
            a일자배열.Add(M일자)
            M일자 = DTOC(CTOD(YEAR4(M일자)).AddDays(1), False, 0)
        Loop

        'jurnal data
        ADOCON = New OleDbConnection(ConnStr)
        ADOCON.Open()

        ' Fetches only the largest P_FREE in CUST, as column L_LAST.
        sbq = New OleDbDataAdapter("SELECT MAX(P_FREE) AS L_LAST FROM CUST", ADOCON)
        r거래처최대 = New DataTable
        sbq.Fill(r거래처최대)

        r관리코드Dv = New DataView(r거래처최대)
        r관리코드Dv.RowStateFilter = DataViewRowState.CurrentRows
        r관리코드Dv.Sort = "P_CUST"

        '거래처배열
        J_CUSTNAME = NTXSEL("J_CUST2", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
        ' NTXSEL receives the sort choice as index + 1 together with the two range texts.
        rJ_CUST = J_CUSTNAME(0)
        MID_CUST = J_CUSTNAME(2)

        ' The subtitle holds three lines: the range through YEAR4, an empty line, and the sort
        ' range text from P정렬범위.
        SERIMFRM.SubTitle = New String() {YEAR4(Mdatestr) & " ∼ " & YEAR4(Mdateend),
                                          "",
                                          P정렬범위(MID_CUST, tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)}

        '쿼리문 
        Dim XQ거래처 As String
        ' Selects GURAE rows whose P_FREE2 lies between the two spinners and whose P_ACCT is 23,
        ' 28, 31 or 38, then appends the customer condition.
        XQ거래처 = "SELECT * FROM GURAE " _
                 & "WHERE P_FREE2>=" & kind시작.Value & " AND P_FREE2<=" & kind끝.Value & " AND (P_ACCT=23 OR P_ACCT=28 OR P_ACCT=31 OR P_ACCT=38) " _
                 & rJ_CUST
        sbq = New OleDbDataAdapter(XQ거래처, ADOCON)
        r거래처DB = New DataTable
        sbq.Fill(r거래처DB)
        ' This sort lets SERIMF find customers in the default view with Find.
        r거래처DB.DefaultView.Sort = "P_FREE2, P_CUST"

        Dim XQ월 As String

        ' One slot per month from vYY1 to vYY2. For example, vYY1 = 3 and vYY2 = 5 gives three
        ' tables, indexed 0 to 2.
        rDB월ST = New DataTable(vYY2 - vYY1) {}
        rDB월일자 = New String(vYY2 - vYY1) {}
        rDB월MISU = New DataTable
        ' For each month, loads the whole JURNAL table under its cYY key, then appends that
        ' month's JOBN rows up to Mdateend into the shared rDB월MISU.
        For m月 = vYY1 To vYY2
            lb날짜.Text = YEAR4(cYY(m月)) & " 월계표 처리중..."
            rDB월일자(m月 - vYY1) = cYY(m月)
            XQ월 = "SELECT * FROM JURNAL " & cYY(m月)
            sbq = New OleDbDataAdapter(XQ월, ADOCON)
            rDB월ST(m月 - vYY1) = New DataTable
            Try
                sbq.Fill(rDB월ST(m月 - vYY1))
            Catch ex As Exception
                ADOCON.Close()
                At인쇄STOP(False)
                MsgBox(ex.Message)
                Exit Sub
            End Try
            rDB월ST(m月 - vYY1).DefaultView.RowStateFilter = DataViewRowState.CurrentRows
            rDB월ST(m月 - vYY1).DefaultView.Sort = ""

            lb날짜.Text = YEAR4(cYY(m月)) & " 월계표(거래) 처리중..."
            ' The lower bound uses only the first five characters of Mdatestr. The exact day range
            ' is applied later by the filter on r월자료DV.
            XQ월 = "SELECT * FROM JOBN" & cYY(m月) _
                 & " WHERE P_DATE>= #" & drLEFT(Mdatestr, 5) & " #" _
                 & " AND P_DATE<= #" & Mdateend & " #"

            sbq = New OleDbDataAdapter(XQ월, ADOCON)
            Try
                sbq.Fill(rDB월MISU)
            Catch ex As Exception
                ADOCON.Close()
                Me.Cursor = Cursors.Arrow
                At인쇄STOP(False)
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Next

        ADOCON.Close()

        ' This date-filtered view drives both the progress total and every row scan in SERIMF.
        r월자료DV = New DataView(rDB월MISU)
        r월자료DV.RowStateFilter = DataViewRowState.CurrentRows
        If rd매입.Checked Then
            r월자료DV.RowFilter = "P_DATE>= #" & CStr(Me.Mdatestr) & " #" _
                                & " AND P_DATE<= #" & CStr(Me.Mdateend) & " #"
        Else
            r월자료DV.RowFilter = "P_DATE>= #" & CStr(Me.Mdatestr) & " #" _
                                & " AND P_DATE<= #" & CStr(Me.Mdateend) & "#"
        End If
        r월자료DV.Sort = "P_DATE , P_CUST"

        r월자료DV거래처DV = New DataView(rDB월MISU)
        r월자료DV거래처DV.RowStateFilter = DataViewRowState.CurrentRows
        r월자료DV거래처DV.Sort = "P_CUST, P_DATE"

        ' SERIMF visits every view row once per day, so 30 days over 200 rows gives a total of
        ' 6000 steps.
        nTotal = a일자배열.Count * r월자료DV.Count
        PBar1.Maximum = nTotal
        nCount판매일자연속 = 0
        Me.Cursor = Cursors.Arrow
        SERIMFRM.fpS.RowCount = 0
        SERIMFRM.fpS.RowCount = 0

        ' Each day first gets a header row holding the date with its weekday, plus the date again
        ' in the suryang column. SERIMF then fills that row and adds more rows below it.
        For nROW1 = 0 To a일자배열.Count - 1
            M일자 = a일자배열.Item(nROW1)
            lb날짜.Text = YEAR4(M일자)
            SERIMFRM.fpS.RowCount += 1
            vPosition = SERIMFRM.fpS.RowCount - 1

            SERIMFRM.fpS.Cells(vPosition, SERIMFRM.pos("거래일자", True)).Text = M일자 & " " & YOIL(CTOD(M일자), False) & "요일"
            SERIMFRM.fpS.Cells(vPosition, SERIMFRM.pos("suryang", True)).Text = M일자
            SERIMSum = SERIMSum + SERIMF(M일자)
        Next

        ' This is zero only when the day list was empty, because every day adds its header row.
        If SERIMFRM.fpS.RowCount = 0 Then
            At인쇄STOP(False)
            SIGN("sign2", 2, "출력자료가 없습니더.", True, False, True)
            Exit Sub
        End If

        ' Totals are added before b작업진행 is set, so Timer1_Tick shows the form only after every row
        ' is written.
        SERIMFRM.P합계표시(True, True, "", 0, False, 1, False)
        SERIMFRM.c환경폭디폴트 = ""
        SERIMFRM.c환경폰트디폴트 = ASPACE("적요", 20) & "       "
        b작업진행 = True
    End Sub
    ''' <summary>
    ''' Builds one day's block in three passes. It collects each account seen that day with the
    ''' index of its first row, reads their opening balances through CUSTJAN_DATE_DV, then writes
    ''' each account's rows with a running balance. Returns the balance of the last account written,
    ''' or 0 when no row matched the day.
    ''' </summary>
    Public Function SERIMF(ByVal mDate As String) As Decimal
        Dim Ju = New ArrayList
        Dim 투명잉크 As Boolean
        Dim nCountROW As Integer
        Dim 이월바구니 As Boolean
        Dim nACCTNO As Integer
        Dim nRowNumber As Integer
        Dim mQYHAP As Decimal
        Dim nCUST As Integer
        Dim vPosition, vPosition2, vPosition3, vPosition4, i1 As Integer

        ' Every view row advances the progress counter, whether or not it matches.
        For nROW3 = 0 To r월자료DV.Count - 1
            nCount판매일자연속 = nCount판매일자연속 + 1
            With r월자료DV(nROW3)
                mPURCNO = .Item("P_IO")
                mCUST = .Item("P_CUST")
                mJUCNO = .Item("P_ACCTNO2")
                vPosition = r거래처DB.DefaultView.Find(mCUST)
                vPosition2 = r거래처DB.DefaultView.Find(mJUCNO)
                ' A row counts when either P_CUST or P_ACCTNO2 is a listed customer and its P_DATE
                ' equals mDate.
                If (vPosition > -1 Or vPosition2 > -1) AndAlso .Item("P_DATE") = mDate Then
                    ' For IO codes 22, 23, 28 and 31 the account comes from P_ACCTNO2, and from
                    ' P_ACCTNO otherwise. The write loop below applies the same rule.
                    If mPURCNO = 22 Or mPURCNO = 23 Or mPURCNO = 28 Or mPURCNO = 31 Then
                        nACCTNO = .Item("P_ACCTNO2")
                    Else
                        nACCTNO = .Item("P_ACCTNO")
                    End If
                    vPosition3 = -1
                    ' Ju holds one entry per account as {account, first row index, balance}. A
                    ' linear search drops duplicates, so the earliest row of each account is kept.
                    For i100 = 0 To Ju.Count - 1
                        If nACCTNO = Ju.Item(i100)(0) Then
                            vPosition3 = i100
                            Exit For
                        End If
                    Next
                    If vPosition3 = -1 Then Ju.Add(New Object() {nACCTNO, nROW3, 0})
                End If
            End With
        Next nROW3
        If Ju.Count = 0 Then Return 0
        'JUCNO 생성
        Dim JUCNO, JUDANGA As New ArrayList
        For i = 0 To Ju.Count - 1
            JUCNO.Add(Ju(i)(0))
        Next
        ' Picks the month's JURNAL view by the first two characters of the date.
        i1 = Array.IndexOf(rDB월일자, drLEFT(mDate, 2))
        Dim JANODV As DataView = rDB월ST(i1).DefaultView
        ' The result is read by position: JUDANGA(i) becomes the opening balance of account
        ' JUCNO(i).
        JUDANGA = CUSTJAN_DATE_DV(r월자료DV거래처DV, JANODV, mDate, JUCNO, -1, Nothing, Nothing, True)

        For i = 0 To Ju.Count - 1
            Ju.Item(i)(2) = JUDANGA(i)
        Next i
        투명잉크 = True
        nRowNumber = SERIMFRM.fpS.RowCount - 1

        For nROW2 = 0 To Ju.Count - 1
            이월바구니 = True
            nCUST = Ju.Item(nROW2)(0)
            mQYHAP = Ju.Item(nROW2)(2)
            nCountROW = Ju.Item(nROW2)(1)

            ' Scans from the account's first matching row to the end of the view, since earlier
            ' rows cannot belong to it.
            For nROW4 = nCountROW To r월자료DV.Count - 1
                With r월자료DV(nROW4)
                    mPUMNAME = .Item("P_PUMNAME")
                    mPURCNO = .Item("P_IO")
                    mCUST = .Item("P_CUST")
                    mJUCNO = .Item("P_JUCNO")
                    mURYANG = .Item("P_QTY")
                    mDANGA = .Item("P_DANGA")
                    mSUAMT = .Item("P_SUAMT")
                    mSTQTY = .Item("P_STQTY")
                    mOUQTY = .Item("P_OUQTY")
                    mOUDANGA = .Item("P_OUDANGA")
                    If mPURCNO = 22 Or mPURCNO = 23 Or mPURCNO = 28 Or mPURCNO = 31 Then
                        nACCTNO = .Item("P_ACCTNO2")
                    Else
                        nACCTNO = .Item("P_ACCTNO")
                    End If
                End With

                If mDate = mPUMNAME And nACCTNO = nCUST Then
                    If Not 투명잉크 Then SERIMFRM.fpS.RowCount += 1 : nRowNumber = SERIMFRM.fpS.RowCount - 1
                    투명잉크 = False
                    ' The balance moves by DAECHAF2 for the four P_ACCTNO2 codes and by DAECHAF
                    ' otherwise. For example, an opening 1000 plus a change of 300 shows 1300 in
                    ' 거래후위.
                    If mPURCNO = 22 Or mPURCNO = 23 Or mPURCNO = 28 Or mPURCNO = 31 Then
                        mQYHAP = mQYHAP + DAECHAF2(mPURCNO, mSTQTY, mOUQTY)
                    Else
                        mQYHAP = mQYHAP + DAECHAF(mPURCNO, mJUCNO, mSTQTY, mOUQTY)
                    End If

                    SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("날자", True)).Text = mDate
                    SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("단위번호", True)).Text = CStr(nCUST)
                    SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("거래처명", True)).Text = DBUtil.GuraeRead("P_CUST", nCUST, False, False)
                    SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("품명", True)).Text = KSTR2(mPURCNO, 0)
                    If 이월바구니 Then SERIMFRM.fpS.Cells(nRowNumber, 1, nRowNumber, SERIMFRM.fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)
                    이월바구니 = False
                    '거래처 품명 수량 단가 매출 매출금액
                    If mPURCNO = 1 Or mPURCNO = 2 Then
                        ' IO 1 and 2 fill the purchase columns. Item details come from r관리코드Dv
                        ' only when the code in P_QTY is found there.
                        vPosition4 = r관리코드Dv.Find(mURYANG)
                        If vPosition4 > -1 Then
                            If ck관리코드출력.Checked Then SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매입수량", True)).Text = r관리코드Dv(vPosition4).Item("P_PUMNO")
                            SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("품명", True)).Text = r관리코드Dv(vPosition4).Item("P_PUMNAME")
                            SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("단위", True)).Text = r관리코드Dv(vPosition4).Item("P_DANWI")
                            SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("규격", True)).Text = r관리코드Dv(vPosition4).Item("P_KIKYEK")
                        End If
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매입수량", True)).Text = TRA(mDANGA, xxPICEA)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매입단가", True)).Text = TRA(mSUAMT, xxPICPR)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매입액", True)).Text = TRG(mSTQTY, xxPICGUM)

                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("증지대", True)).Text = TRG(mOUQTY, xxPICGUM)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출금액", True)).Text = TRG(mSTQTY + mOUQTY, xxPICGUM)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("세전합계", True)).Text = TRG(mSTQTY + mOUQTY, xxPICGUM)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("거래후위", True)).Text = TRG(mQYHAP, xxPICGUM)
                    ElseIf mPURCNO = 3 Or mPURCNO = 19 Or mPURCNO = 22 _
                        Or mPURCNO = 4 Or mPURCNO = 23 Then
                        ' IO 3, 4, 19, 22 and 23 fill the sales columns in the same way and leave
                        ' 세전합계 blank.
                        vPosition4 = r관리코드Dv.Find(mURYANG)
                        If vPosition4 > -1 Then
                            If ck관리코드출력.Checked Then SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출수량", True)).Text = r관리코드Dv(vPosition4).Item("P_PUMNO")
                            SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("품명", True)).Text = r관리코드Dv(vPosition4).Item("P_PUMNAME")
                            SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("단위", True)).Text = r관리코드Dv(vPosition4).Item("P_DANWI")
                            SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("규격", True)).Text = r관리코드Dv(vPosition4).Item("P_KIKYEK")
                        End If
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출수량", True)).Text = TRA(mDANGA, xxPICEA)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출단가", True)).Text = TRA(mSUAMT, xxPICPR)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출액", True)).Text = TRG(mSTQTY, xxPICGUM)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("증지대", True)).Text = TRG(mOUQTY, xxPICGUM)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출금액", True)).Text = TRG(mSTQTY + mOUQTY, xxPICGUM)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("세전합계", True)).Text = ""
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("거래후위", True)).Text = TRG(mQYHAP, xxPICGUM)

                    ElseIf mPURCNO = 5 Or mPURCNO = 11 Or mPURCNO = 8 Or mPURCNO = 9 _
                        Or mPURCNO = 28 Or mPURCNO = 6 Or mPURCNO = 12 Or mPURCNO = 31 Then
                        ' IO 5, 6, 8, 9, 11, 12, 28 and 31 show P_OUDANGA as the item name, blank
                        ' the quantity, price and amount columns, and put P_STQTY in 증지대.
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("품명", True)).Text = mOUDANGA
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매입수량", True)).Text = ""
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매입단가", True)).Text = ""
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매입액", True)).Text = ""
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출수량", True)).Text = ""
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출단가", True)).Text = ""
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("매출액", True)).Text = ""
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("증지대", True)).Text = TRG(mSTQTY, xxPICGUM)
                        SERIMFRM.fpS.Cells(nRowNumber, SERIMFRM.pos("거래후위", True)).Text = TRG(mQYHAP, xxPICGUM)
                    Else
                        ' Any other IO code is shown in a message box and fills none of the amount
                        ' columns.
                        MsgBox(mPURCNO)
                    End If
                End If
            Next nROW4
        Next nROW2
        Return mQYHAP
    End Function

    ''' <summary>
    ''' KeyPreview, set in Load, lets the form see Escape before the focused control does.
    ''' </summary>
    Private Sub SERIM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' When checked, both pickers are set to today. When cleared, the range goes back to the
    ''' virtual clock's whole month.
    ''' </summary>
    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If bDt변경이벤트취급 = False Then Exit Sub

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년MM월dd일"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년MM월dd일"

        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate
        If ck오늘.Checked Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            dt1.Value = CTOD((drLEFT(DTOC(x가상시계, False, 0), 8) & "01"))
            dt2.Value = CTOD(ENDDAY((DTOC(x가상시계, False, 0))))
        End If

    End Sub

    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    ''' <summary>
    ''' Moves to the Sunday-to-Saturday week before the one containing dt1. DayOfWeek counts from
    ''' Sunday as 0, so a Wednesday (3) steps back 10 days. An error, such as a date before MinDate,
    ''' is swallowed by the empty Catch.
    ''' </summary>
    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim w As Integer
        Dim eX As Exception
        w = dt1.Value.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * w - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch eX
        End Try
    End Sub

    ''' <summary>
    ''' Sets both pickers to the day before dt1.
    ''' </summary>
    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Dim eX As Exception
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch eX
        End Try
    End Sub

    ''' <summary>
    ''' Sets the range to the first through the last day of the virtual clock's month.
    ''' </summary>
    Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch eX As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Moves dt1 back one month and sets it to the 1st. dt2 becomes ENDDAY of the new dt1.
    ''' </summary>
    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Dim eX As Exception
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch eX
        End Try
    End Sub

    ''' <summary>
    ''' Sets the range to the Sunday-to-Saturday week that contains the virtual clock date. For
    ''' example, a Thursday (4) gives clock minus 4 through clock plus 2.
    ''' </summary>
    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim w As Integer
        w = x가상시계.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC((x가상시계).AddDays(-1 * w), False, 0))
            dt2.Value = CTOD(DTOC((x가상시계).AddDays(6 - w), False, 0))
        Catch eX As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The start becomes 1 January, built from the first four characters of the clock's DTOC
    ''' string.
    ''' </summary>
    Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC((x가상시계).AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC((x가상시계).AddYears(0), False, 0), 2) & "")
        Catch eX As Exception
        End Try
    End Sub

    ''' <summary>
    ''' dt1 becomes 1 January of the year before dt1's year.
    ''' </summary>
    Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Dim eX As Exception
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 2) & "")
        Catch eX
        End Try
    End Sub
    ''' <summary>
    ''' The title follows the radio choice, and 일계표초기Thread copies it into the print form's caption
    ''' and title.
    ''' </summary>
    Private Sub ck매출_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd매출.CheckedChanged, rd매입.CheckedChanged
        If rd매출.Checked Then
            Me.Text = "거래별매출집계표"
        Else
            Me.Text = "거래별매입집계표"
        End If
    End Sub
End Class
