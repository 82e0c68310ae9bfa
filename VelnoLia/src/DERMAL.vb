' Builds a month-by-month summary of ledger activity per customer for the chosen month range, in
' sales or purchase mode, and hands the finished sheet to a separate frmPRINT window. bt인쇄_Click
' validates the inputs, calls PUSE(True) and starts SUB_FIND on a worker thread. SUB_FIND loads
' the customers, the employee filter and the ledger rows, adds amounts into five rows per customer
' plus five total rows, removes the rows for unchecked items and for customers with no activity,
' formats the cells and finally sets dSTOP. Timer1 meanwhile reads TOCNT to move the progress bar,
' and once dSTOP is set it calls PUSE(False) and shows frm출력. TOCNT, dSTOP, PBar1.Maximum and
' frm출력 are the state the worker and the timer share, so PUSE(True) must run before the thread
' starts.
Imports System.Data.OleDb
Imports System.Threading
Imports FarPoint.Win

Public Class DERMAL

    Public Sub New()
        MyBase.New()
        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Worker running SUB_FIND; bt종료_Click and the Closing handler abort it.
    ''' </summary>
    Private th As Thread
    ''' <summary>
    ''' Progress counter that SUB_FIND increments and ProgressView copies into PBar1 on each timer
    ''' tick; PUSE resets it to 0.
    ''' </summary>
    Private TOCNT As Integer
    ''' <summary>
    ''' Handoff flag: SUB_FIND sets it only after a complete run, and Timer1_Tick clears it and
    ''' shows frm출력 once.
    ''' </summary>
    Private dSTOP As Boolean         '=====출력여부
    ''' <summary>
    ''' Second count of config.x가상시계 when the run started; Timer1_Tick subtracts it to show the
    ''' elapsed time.
    ''' </summary>
    Private iSECT As Integer         '시작 시각(초)
    Private dSTART As String    'From( 5)
    Private dEND As String      'To(  5)
    ''' <summary>
    ''' Passed to DemoCheck together with the date range, then used as the bounds of the
    ''' table-number loop and as the suffix of the 거래처 table queried first.
    ''' </summary>
    Private dno출력시작 As Integer
    Private dno출력종료 As Integer

    ''' <summary>
    ''' Month keys in order, one per output column; each key is the same 5-character prefix that
    ''' drLEFT(일자, 5) takes from a ledger date, so pos(key) finds a row's column.
    ''' </summary>
    Private m_DATES() As String
    Private print_title As String
    Private m_MAXCOL As Integer
    Private dYYYY As Integer
    Private dMM As Integer
    ''' <summary>
    ''' Reused as the month-loop cursor in SUB_FIND and then as the column key of each ledger row.
    ''' </summary>
    Private dYG As String = drLEFT(DTOC(config.x가상시계, False, 0), 5) '월별변수
    ''' <summary>
    ''' Row cursor while SUB_FIND labels the sheet, and later the loop variable of the headcount
    ''' search.
    ''' </summary>
    Private CoMsg As Integer

    Private SELKIND As Integer
    Private 출력직원 As String
    ''' <summary>
    ''' Filled from NTXSEL: a WHERE fragment, an ORDER BY list and a range name for the subtitle, in
    ''' that order.
    ''' </summary>
    Private 출력거래처 As String
    Private 출력거래처정렬 As String
    Private 출력거래처명 As String
    Private 출력직원명 As String
    ''' <summary>
    ''' submi is the employee WHERE fragment and is blanked when both employee range boxes are
    ''' empty, which turns off the per-row employee filter; inno feeds the subtitle.
    ''' </summary>
    Private submi As String
    Private sano As String
    Private inno As String
    Private s범위() As String
    Private 금액() As Decimal

    ''' <summary>
    ''' Created fresh on each run by SUB_FIND and shown by Timer1_Tick once dSTOP is set.
    ''' </summary>
    Private frm출력 As frmPRINT

#Region " 폼 이벤트 "

    Private Sub DERMAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Lets ADJUST_KeyUp receive Escape even when a child control has focus.
        Me.KeyPreview = True

        '폼색상처리
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            Dim ColorField As Color = Me.BackColor
            Dim arr버튼() As Button = {Me.bt인쇄, Me.bt종료}
            F버튼색상처리(ColorField, arr버튼)
        End If

        ' NTXSEL with index -1 and empty ranges supplies the combo's item list; SUB_FIND later
        ' calls it with SelectedIndex + 1 to get the SQL pieces for the chosen sort.
        Me.cb거래처정렬.DataSource = NTXSEL("거래처작업용정렬", -1, "", "")
        Me.cb거래처정렬.MaxDropDownItems = 20
        Me.cb거래처정렬.MaxDropDownItems = 20

        Me.cb사원정렬.DataSource = NTXSEL("사원작업용정렬", -1, "", "")
        Me.cb사원정렬.MaxDropDownItems = 20
        Me.cb사원정렬.MaxDropDownItems = 20

        Me.gb사원출력범위.Text = SaName("이름") & " 출력 범위"

        ' Earliest selectable date is 1 January of svSTARTYEAR.
        Me.dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & ".01.01")

        ' Defaults to the current month of the virtual clock. The pickers show only year and
        ' month, and bt인쇄_Click rebuilds the days itself, so the day part of both pickers is never
        ' used.
        Me.dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계, False, 0), 6) & ".01")
        Me.dt2.MinDate = Me.dt1.MinDate
        Me.dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계, False, 0)))

        Me.dt1.Format = DateTimePickerFormat.Custom
        Me.dt1.CustomFormat = "yyyy-MM"
        Me.dt2.Format = DateTimePickerFormat.Custom
        Me.dt2.CustomFormat = "yyyy-MM"

        ' The two spinners bound the 구분 BETWEEN filter of the customer query.
        kind시작.Maximum = x계정최대인덱스
        kind끝.Maximum = x계정최대인덱스

        ' Without both permissions the range is locked. Traced: 45 missing gives 2 whether or not
        ' 44 is present; 44 missing while 45 is present gives 1; with both present the spinners
        ' stay free.
        If ChkPass("03", 44, "") = False Or ChkPass("03", 45, "") = False Then
            kind시작.Enabled = False
            kind끝.Enabled = False
            If ChkPass("03", 45, "") = False Then
                kind시작.Value = 2
                kind끝.Value = 2
            Else
                kind시작.Value = 1
                kind끝.Value = 1
            End If
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The worker only bumps TOCNT; the bar is updated here on the UI thread.
        ProgressView()

        ' Elapsed time is shown only once it is positive.
        Dim n시간 As Integer = ToSECOND(config.x가상시계) - iSECT
        If n시간 > 0 Then lbTIME.Text = ToTIME(n시간, False) '분 초로 변환

        '===인쇄
        If dSTOP = True Then
            PUSE(False)
            dSTOP = False

            ' When the help setting 111 reads 0 the result opens inside the main MDI window,
            ' otherwise as a free window.
            If cfg숫자("도움말", "111", "") = 0 Then frm출력.MdiParent = config.n메인폼
            frm출력.Show()
        End If

    End Sub
#End Region

    '========================================
    Private Sub ProgressView()
        '진행율
        If Me.PBar1.Maximum <= 0 Then Return
        ' Value has to stay within 0..Maximum. SUB_FIND sizes Maximum so that its three counting
        ' loops end exactly on it: ledger rows, plus customers when ck미수미지급금 is on, plus customers
        ' again in the pruning pass.
        Me.PBar1.Value = TOCNT
        ' Example: 30 of 120 steps gives 25%.
        Me.lbPer.Text = ROUND((Me.PBar1.Value / Me.PBar1.Maximum) * 100, 1) & "%"     '바뀌지 않아도 상관없다.

        If Me.PBar1.Value = Me.PBar1.Maximum Then
        End If

    End Sub

    ''' <summary>
    ''' True enters the running state (timer on, inputs locked, start time taken, exit button turned
    ''' into an abort button); False restores the idle form. Both reset TOCNT.
    ''' </summary>
    Private Sub PUSE(ByVal a As Boolean)

        Me.Timer1.Enabled = a
        Me.bt인쇄.Enabled = Not a
        Me.gb출력범위.Enabled = Not a
        Me.gb사원출력범위.Enabled = Not a
        Me.gb출력항목.Enabled = Not a
        Me.gb출력기간.Enabled = Not a

        If a = True Then
            iSECT = ToSECOND(config.x가상시계)
            dSTOP = False
            ' The trailing "(" keeps this label from matching "종료" after Trim, so bt종료_Click
            ' aborts the worker instead of closing the form.
            Me.bt종료.Text = "종료("
        Else
            bt종료.Text = "종료"
        End If

        TOCNT = 0

        ProgressView() '진행율 표시

    End Sub

    '========================================
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click

        '=== 종료
        If Me.bt종료.Text.Trim = "종료" Then
            ' Idle: the button simply closes the form.
            Me.Close()
        Else
            Me.Cursor = Cursors.Arrow
            ' Running: the "종료(" label is set only by PUSE(True), which bt인쇄_Click calls right
            ' before it creates th.
            th.Abort()
            Me.Timer1.Enabled = False
            PUSE(False)
        End If

    End Sub

    '=========================================================
    '전표 인쇄 
    '=========================================================
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' The day parts come from the month: the start is pinned to day 01 and ENDDAY supplies the
        ' last day of the end month.
        dSTART = drLEFT(DTOC(dt1.Value, False, 0), 5) & ".01"
        dEND = ENDDAY(DTOC(dt2.Value, False, 0))
        ' DemoCheck may refuse the range; it also receives the two table numbers that SUB_FIND
        ' loops over.
        If DemoCheck(dSTART, dEND, dno출력시작, dno출력종료, True) = False Then Exit Sub

        'SELCET
        If Me.ck방문횟수.Checked = False And Me.ck미수미지급금.Checked = False And Me.ck입금.Checked = False And Me.ck반품.Checked = False And Me.ck실판매.Checked = False Then
            ' At least one of the five output items must be checked; SUB_FIND's headcount divides
            ' by the number of checked items.
            SIGN("항목", 2, "확인", True, False, True)
            Exit Sub
        End If

        '⊙계정년월 Check
        If MISUCHECK("m", dEND, Nothing) = False Then Exit Sub

        ' Must come before the thread starts so TOCNT and dSTOP are reset and the timer is already
        ' polling.
        PUSE(True)

        th = New System.Threading.Thread(AddressOf SUB_FIND)
        th.Start()
    End Sub

    '========================================================
    '스레드에서 실행 부분
    '========================================================
    Private Sub SUB_FIND()
        ' Every early exit below restores the arrow cursor and calls PUSE(False), because dSTOP is
        ' not set on those paths and the timer would otherwise keep running.
        Me.Cursor = Cursors.WaitCursor

        ' Cleared on each run because arrStrADD appends.
        m_DATES = New String() {}
        dYYYY = nYY4(dSTART)
        dMM = Val(SUBS(dSTART, 4, 2))
        ' Walks month by month and wraps at 12. Example: start month 11, end month 02 of the next
        ' year gives keys for 11, 12, 01 and 02. The exit test compares strings, so it depends on
        ' the keys sharing the fixed layout of drLEFT(dEND, 5).
        Do
            dYG = cYY4(dYYYY) & "." & STRZERO(dMM, 2)
            If dYG > drLEFT(dEND, 5) Then Exit Do
            arrStrADD(m_DATES, dYG)
            dMM += 1
            If dMM > 12 Then
                dYYYY += 1
                dMM = 1
            End If
        Loop

        m_MAXCOL = 5
        ' Happens when the end month is before the start month.
        If m_DATES.Length = 0 Then
            Me.Cursor = Cursors.Arrow
            PUSE(False)
            SIGN("처리 기간", 2, "확인", True, False, True)
            Exit Sub
        End If

        print_title &= YEAR4(m_DATES(0)) & " - " & YEAR4(m_DATES(m_DATES.GetUpperBound(0)))
        ' Each run builds a new output form and adds it to al독립폼.
        frm출력 = New frmPRINT
        al독립폼.Add(New Object() {frm출력, ""})

        frm출력.spEXTEND = New String(0, 1) {{"1", ""}}
        frm출력.Text = STRT(MyBase.Text, "", "")
        If rd매출.Checked = True Then
            frm출력.Text = "거 래 총 괄 표 - [매 출 분]"
        Else
            frm출력.Text = "거 래 총 괄 표 - [매 입 분]"
        End If

        frm출력.Title = frm출력.Text
        frm출력.c환경폭디폴트 = "0" & REPL("0", 20)
        frm출력.c환경폰트디폴트 = ASPACE("[10,0,1,9]", 20) & "000000"

        ' Two fixed column rows, one row per month key with the number picture xxPICGUM, and a
        ' final 합계 row; for 4 months the upper bound is 6, giving entries 0 to 6.
        ReDim frm출력.spFIELD(2 + m_DATES.Length, 2)
        frm출력.spFIELD(0, 0) = "가로 폭비율" : frm출력.spFIELD(1, 0) = "수검 내 용"
        For i As Integer = 0 To 1
            For J As Integer = 1 To 2
                frm출력.spFIELD(i, J) = ""
            Next
        Next

        For i As Integer = 0 To m_DATES.Length - 1
            ' Month columns are named by their key so the filling code can locate them through
            ' frm출력.pos(dYG).
            frm출력.spFIELD(i + 2, 0) = m_DATES(i)
            frm출력.spFIELD(i + 2, 1) = xxPICGUM
            frm출력.spFIELD(i + 2, 2) = ""
        Next
        frm출력.spFIELD(2 + m_DATES.Length, 0) = "합계"
        frm출력.spFIELD(2 + m_DATES.Length, 1) = xxPICGUM
        frm출력.spFIELD(2 + m_DATES.Length, 2) = ""
        frm출력.fp정의(False, True)

        ' Customer range and sort become a WHERE fragment, an ORDER BY list and a name for the
        ' subtitle.
        s범위 = NTXSEL("거래처작업용정렬", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
        출력거래처 = s범위(0)
        출력거래처정렬 = s범위(1)
        출력거래처명 = s범위(2)

        Dim 거래처() As Integer = {}, 거래처명() As String = {}, 거래처구분() As String = {}, d금액() As Decimal = {}
        ' Only the start month is used: AMT00 plus AMT01 to AMT(start-1) are summed per customer
        ' into d금액. Example: a start month of 4 reads AMT00..AMT03; a start month of 1 reads AMT00
        ' alone.
        Dim iFrom개월 As Integer = util.MONTH(CTOD(YEAR4(dSTART)))
        Dim iTo개월 As Integer = util.MONTH(CTOD(YEAR4(dEND)))
        Dim strCommand As String = "AMT00" '월합계금액 합계변수
        For J As Integer = 1 To iFrom개월 - 1
            strCommand &= ", AMT" & STRZERO(J, 2)
        Next

        '조건에 맞는 거래처 데이타 뽑아 오기
        Dim connSQL As New OleDbConnection(ConnStr)
        ' The outer Finally closes this connection on every path; the inner catch blocks close it
        ' early as well, and OleDbConnection allows Close on a closed connection.
        connSQL.Open()
        Try
        Dim cmd As OleDbCommand, dr As OleDbDataReader
        cmd = connSQL.CreateCommand()

        ' The customer list comes from the table numbered dno출력시작, filtered by the kind spinners
        ' and the customer range.
        cmd.CommandText = "SELECT INDEX, 회사명, 구분, " & strCommand & " FROM 거래처" & cYY(dno출력시작) & " WHERE 구분 BETWEEN " & kind시작.Value & " AND " & kind끝.Value & " AND " & 출력거래처 & " ORDER BY " & 출력거래처정렬
        Try
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            connSQL.Close()
            PUSE(False)
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' 거래처, 거래처명, 거래처구분 and d금액 are parallel arrays that share each index.
        Do While dr.Read
            AADD(거래처, dr.Item("INDEX")) '가나다순코드값(↓)
            arrStrADD(거래처명, dr.Item("회사명"))
            arrStrADD(거래처구분, NullToStr(dr.Item("구분")))

            Dim dGM As Decimal = NullToNum(dr.Item("AMT00"))
            For J As Integer = 1 To iFrom개월 - 1
                dGM += NullToNum(dr.Item("AMT" & STRZERO(J, 2))) '월합계금액 합계변수
            Next
            arrDecADD(d금액, dGM)
        Loop
        dr.Close()
        ' With no matching customer there is nothing to lay out, so the run ends with a message.
        If 거래처.Length = 0 Then
            connSQL.Close()
            Me.Cursor = Cursors.Arrow
            PUSE(False)
            SIGN("기간", 2, "확인", True, False, True)
            Exit Sub
        End If

        s범위 = NTXSEL("사원작업용정렬", cb사원정렬.SelectedIndex + 1, tb사원시작범위.Text, tb사원끝범위.Text)
        submi = s범위(0)
        sano = s범위(1)
        inno = s범위(2)

        Dim 사원() As Integer = {}, 사원구분() As String = {}

        ' Both employee boxes empty means all employees; clearing submi makes every ledger row
        ' pass the bOK test below.
        If tb사원시작범위.Text.Trim = "" AndAlso tb사원끝범위.Text.Trim = "" Then
            cmd.CommandText = "SELECT INDEX, 회사명 FROM 사원 ORDER BY 회사명"
            submi = ""
        Else
            cmd.CommandText = "SELECT INDEX, 회사명 FROM 사원 WHERE " & submi
        End If
        dr = cmd.ExecuteReader

        Do While dr.Read
            AADD(사원, dr.Item("INDEX"))
            arrStrADD(사원구분, dr.Item("회사명"))
        Loop

        dr.Close()
        cmd.CommandText = "SELECT SUM(AMT00) FROM 거래처"
        Dim 시점 As Decimal = NullToNum(cmd.ExecuteScalar())

        ' The second subtitle line is the customer range, the single employee's name, or the
        ' employee range; when a non-empty employee range matches no one, SubTitle is left
        ' unchanged.
        If tb사원시작범위.Text.Trim = "" AndAlso tb사원끝범위.Text.Trim = "" Then
            frm출력.SubTitle = New String() {YEAR4(m_DATES(0)) & " - " & YEAR4(m_DATES(m_DATES.GetUpperBound(0))), MainUt.P정렬범위(출력거래처명, tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)}
        ElseIf 사원.Length = 1 Then
            frm출력.SubTitle = New String() {YEAR4(m_DATES(0)) & " - " & YEAR4(m_DATES(m_DATES.GetUpperBound(0))), " " & SaName("이름") & " : " & 사원구분(0)}
        ElseIf 사원.Length > 1 Then
            frm출력.SubTitle = New String() {YEAR4(m_DATES(0)) & " - " & YEAR4(m_DATES(m_DATES.GetUpperBound(0))), MainUt.P정렬범위(inno, tb사원시작범위.Text, tb사원끝범위.Text, False, False)}
        End If

        ' Row offsets within each customer's block of five rows, and within the five total rows.
        Dim 실판매 As Integer = 0, 반품 As Integer = 1, 입금 As Integer = 2
        Dim 미수금 As Integer = 3, 방문 As Integer = 4
        Dim nCNT미수금 As Integer, nCNT방문횟수 As Integer = 0, nCNT항목 As Integer = 0

        ' Every row of a block carries the customer's name and INDEX. The later code adds these
        ' offsets to the row FnumSCAN returns, so it depends on that row being the block's first.
        frm출력.fpS.RowCount = 거래처.Length * 5
        CoMsg = -1
        For nI As Integer = 0 To 거래처.GetUpperBound(0)
            For nJ As Integer = 0 To 4
                CoMsg += 1
                frm출력.fpS.Cells(CoMsg, frm출력.pos("가로폭", True)).Text = 거래처명(nI)
                frm출력.fpS.Cells(CoMsg, frm출력.pos("INDEX", True)).Text = 거래처(nI)
                Select Case nJ
                    Case 0
                        frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = StrIF(rd매출.Checked, " ◇ 실판매액(량)", " ▷ 반품액(량)")
                    Case 1
                        frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = StrIF(rd매출.Checked, "  ◇ 반품액(량)", "  ◇ 실판매액(량)")
                    Case 2
                        frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = "    ㆍ입금액(량)"
                    Case 3
                        frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = StrIF(rd매출.Checked, "   ㆍ미수금", "   ㆍ미지급금")
                    Case 4
                        frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = "   방문횟수"
                End Select
            Next
        Next

        ' Positions of the total rows, worked out before the loop below appends them. With 3
        ' customers the blocks take rows 0-14 and the totals take rows 15-19.
        Dim 실판매총계 As Integer = frm출력.fpS.RowCount + 0
        Dim 반품총계 As Integer = frm출력.fpS.RowCount + 1
        Dim 입금총계 As Integer = frm출력.fpS.RowCount + 2
        Dim 미수금총계 As Integer = frm출력.fpS.RowCount + 3
        Dim 방문총계 As Integer = frm출력.fpS.RowCount + 4

        Dim ncount As Integer = 0
        Do
            frm출력.fpS.RowCount += 1
            CoMsg = frm출력.fpS.RowCount - 1
            frm출력.fpS.Cells(CoMsg, frm출력.pos("가로폭", True)).Text = "합계 *"
            ' INDEX -1 marks a total row, which no customer INDEX matches during FnumSCAN.
            frm출력.fpS.Cells(CoMsg, frm출력.pos("INDEX", True)).Text = -1 '파란색

            Select Case ncount
                Case 0
                    frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = StrIF(rd매출.Checked, " ◇ 실판매액(량)", " ▷ 반품액(량)")
                Case 1
                    frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = StrIF(rd매출.Checked, "  ◇ 반품액(량)", "  ◇ 실판매액(량)")
                Case 2
                    frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = "   ㆍ입금액(량)"
                Case 3
                    frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = StrIF(rd매출.Checked, "   ㆍ미수금", "   ㆍ미지급금")
                Case 4
                    frm출력.fpS.Cells(CoMsg, frm출력.pos("수검_내_용", True)).Text = "  방문횟수"
            End Select

            ncount = ncount + 1

        Loop Until ncount = 5

        ' Progress budget: one step per customer for the carry-forward pass when it runs, and one
        ' per customer for the pruning pass; the ledger row count is added after the load.
        If ck미수미지급금.Checked Then
            nCNT미수금 = 거래처.Length * 2
        Else
            nCNT미수금 = 거래처.Length
        End If

        Dim dTable As New DataTable, sWHERE As String = "", da As OleDbDataAdapter
        ' Rows of every numbered 계정 table in the chosen range are appended into one DataTable,
        ' each joined to its customer to get the customer kind.
        For J As Integer = dno출력시작 To dno출력종료
            Dim sql As String = "SELECT 계정.*, 거래처.구분 AS 거래처구분 FROM 거래처, 계정" & cYY(J) & " AS 계정 WHERE 계정.거래처INDEX = 거래처.INDEX AND 계정.일자 BETWEEN '" & dSTART & "' AND '" & dEND & "'" & sWHERE
            da = New OleDbDataAdapter(sql, connSQL)
            Try
                da.Fill(dTable)
            Catch ex As Exception
                connSQL.Close()
                PUSE(False)
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Next

        nCNT미수금 += dTable.Rows.Count

        ' Must be set before the loop below starts incrementing TOCNT.
        PBar1.Maximum = nCNT미수금
        TOCNT = 0  'STOP 비율

        Me.Cursor = Cursors.Arrow

        Dim row As Integer, COL As Integer

        '(1) 방문횟수 실판매 입금 반품 출력====================
        For J As Integer = 0 To dTable.Rows.Count - 1

            Dim dr0 As DataRow = dTable.Rows(J)
            ' One progress step per ledger row, whether or not the row is used.
            TOCNT += 1
            Dim dYMD As String = dr0.Item("일자")
            Dim DNO As Integer = dr0.Item("구분번호")
            Dim nGO As Integer = dr0.Item("거래처INDEX")
            Dim nKG As Integer = dr0.Item("계정INDEX")
            Dim nGR As Integer = dr0.Item("거래처구분")
            Dim dBM As Decimal = dr0.Item("반품액")
            Dim dWM As Decimal = dr0.Item("입금액")
            Dim dGM As Decimal = dr0.Item("금액")
            Dim dRMa As Decimal = dr0.Item("가이익")
            Dim nSA As Integer = dr0.Item("사원INDEX")

            ' The date prefix selects the month column that this row adds into.
            dYG = drLEFT(dYMD, 5)
            Dim bOK As Boolean = True
            ' With an employee filter active, rows whose 사원INDEX is not in the selected list add
            ' nothing.
            If submi <> "" AndAlso Array.IndexOf(사원, nSA) = -1 Then bOK = False

            '계정 DB 자료 출력 루틴 ----------------
            row = FnumSCAN(frm출력.fp, nGO, frm출력.pos("INDEX", True))
            COL = FnumSCAN(frm출력.fp, nKG, frm출력.pos("INDEX", True))
            If row > -1 Then
                If bOK = True Then
                    ' The 미수금 row collects DAECHAF for every row before any type check; the 2-1
                    ' pass later turns these monthly amounts into a running balance.
                    With frm출력.fpS.Cells(row + 미수금, frm출력.pos(dYG, True))
                        .Value += DAECHAF(DNO, nKG, dGM, dRMa)
                    End With

                    ' Each amount added to a customer row below is also added to the matching
                    ' total row, except 미수금, whose total is built in 2-1. The DNO code sets differ
                    ' between sales and purchase mode.
                    If rd매출.Checked Then
                        If ASCAN(New Integer() {1}, DNO) > -1 Then
                            With frm출력.fpS.Cells(row + 입금, frm출력.pos(dYG, True))
                                .Value += PANVAT(dGM, dRMa)
                            End With
                            With frm출력.fpS.Cells(입금총계, frm출력.pos(dYG, True))
                                .Value += PANVAT(dGM, dRMa)
                            End With
                        End If
                    Else
                        If ASCAN(New Integer() {2}, DNO) > -1 Then
                            With frm출력.fpS.Cells(row + 입금, frm출력.pos(dYG, True))
                                .Value += PANVAT(dGM, dRMa)
                            End With
                            With frm출력.fpS.Cells(입금총계, frm출력.pos(dYG, True))
                                .Value += PANVAT(dGM, dRMa)
                            End With
                        End If
                    End If

                    If rd매출.Checked Then
                        ' These codes add amount plus 가이익 as entered, without PANVAT.
                        If ASCAN(New Integer() {5, 7, 11}, DNO) > -1 Then
                            With frm출력.fpS.Cells(row + 입금, frm출력.pos(dYG, True))
                                .Value += (dGM + dRMa)
                            End With
                            With frm출력.fpS.Cells(입금총계, frm출력.pos(dYG, True))
                                .Value += (dGM + dRMa)
                            End With
                        End If
                    Else
                        If ASCAN(New Integer() {6, 12}, DNO) > -1 Then
                            With frm출력.fpS.Cells(row + 입금, frm출력.pos(dYG, True))
                                .Value += dGM
                            End With
                            With frm출력.fpS.Cells(입금총계, frm출력.pos(dYG, True))
                                .Value += dGM
                            End With
                        End If
                    End If

                    If rd매출.Checked Then
                        ' In sales mode DNO 1 also matched the 입금 test above, so such a row adds
                        ' PANVAT into both 입금 and 실판매.
                        If ASCAN(New Integer() {1, 3}, DNO) > -1 Then
                            With frm출력.fpS.Cells(row + 실판매, frm출력.pos(dYG, True))
                                .Value += PANVAT(dGM, dRMa)
                            End With
                            With frm출력.fpS.Cells(실판매총계, frm출력.pos(dYG, True))
                                .Value += PANVAT(dGM, dRMa)
                            End With

                            ' The sign of 반품액 decides where the row counts again: zero or above
                            ' adds 반품액 into 방문, but only for customers of kind 1; below zero adds
                            ' the negated PANVAT into 반품.
                            If dBM >= 0 Then
                                If nGR = 1 Then
                                    With frm출력.fpS.Cells(row + 방문, frm출력.pos(dYG, True))
                                        .Value += dBM
                                    End With
                                    With frm출력.fpS.Cells(방문총계, frm출력.pos(dYG, True))
                                        .Value += dBM
                                    End With
                                End If
                            Else
                                With frm출력.fpS.Cells(row + 반품, frm출력.pos(dYG, True))
                                    .Value += PANVAT(dGM, dRMa) * -1
                                End With
                                With frm출력.fpS.Cells(반품총계, frm출력.pos(dYG, True))
                                    .Value += PANVAT(dGM, dRMa) * -1
                                End With
                            End If
                        End If
                    Else
                        If ASCAN(New Integer() {2, 4}, DNO) > -1 Then
                            With frm출력.fpS.Cells(row + 실판매, frm출력.pos(dYG, True))
                                .Value += PANVAT(dGM, dRMa)
                            End With
                            With frm출력.fpS.Cells(실판매총계, frm출력.pos(dYG, True))
                                .Value += PANVAT(dGM, dRMa)
                            End With

                            If dBM >= 0 Then
                                If nGR = 1 Then
                                    With frm출력.fpS.Cells(row + 방문, frm출력.pos(dYG, True))
                                        .Value += dBM
                                    End With
                                    With frm출력.fpS.Cells(방문총계, frm출력.pos(dYG, True))
                                        .Value += dBM
                                    End With
                                End If
                            Else
                                With frm출력.fpS.Cells(row + 반품, frm출력.pos(dYG, True))
                                    .Value += PANVAT(dGM, dRMa) * -1
                                End With
                                With frm출력.fpS.Cells(반품총계, frm출력.pos(dYG, True))
                                    .Value += PANVAT(dGM, dRMa) * -1
                                End With
                            End If
                        End If
                    End If

                    If rd매출.Checked Then
                        ' DNO 19 follows the same pattern but uses the raw 금액 instead of PANVAT.
                        If ASCAN(New Integer() {19}, DNO) > -1 Then
                            With frm출력.fpS.Cells(row + 실판매, frm출력.pos(dYG, True))
                                .Value += dGM
                            End With
                            With frm출력.fpS.Cells(실판매총계, frm출력.pos(dYG, True))
                                .Value += dGM
                            End With

                            If dBM >= 0 Then
                                If nGR = 1 Then
                                    With frm출력.fpS.Cells(row + 방문, frm출력.pos(dYG, True))
                                        .Value += dBM
                                    End With
                                    With frm출력.fpS.Cells(방문총계, frm출력.pos(dYG, True))
                                        .Value += dBM
                                    End With
                                End If
                            Else
                                With frm출력.fpS.Cells(row + 반품, frm출력.pos(dYG, True))
                                    .Value += dGM * -1
                                End With
                                With frm출력.fpS.Cells(반품총계, frm출력.pos(dYG, True))
                                    .Value += dGM * -1
                                End With
                            End If
                        End If
                    End If
                End If
            End If

            If COL > -1 Then
                If bOK = True Then
                    With frm출력.fpS.Cells(COL + 미수금, frm출력.pos(dYG, True))
                        ' The COL side uses DAECHAF2 and its own code lists, but the same row
                        ' offsets and total rows.
                        .Value += DAECHAF2(DNO, dGM, dRMa)
                    End With

                    If rd매출.Checked Then
                        Select Case DNO
                            Case 12, 28
                                With frm출력.fpS.Cells(COL + 입금, frm출력.pos(dYG, True))
                                    .Value += dGM
                                End With
                                With frm출력.fpS.Cells(입금총계, frm출력.pos(dYG, True))
                                    .Value += dGM
                                End With

                            Case 22
                                With frm출력.fpS.Cells(COL + 실판매, frm출력.pos(dYG, True))
                                    .Value += PANVAT(dGM, dRMa)
                                End With
                                With frm출력.fpS.Cells(실판매총계, frm출력.pos(dYG, True))
                                    .Value += PANVAT(dGM, dRMa)
                                End With

                                If dBM >= 0 Then
                                    If nGR = 1 Then
                                        With frm출력.fpS.Cells(COL + 방문, frm출력.pos(dYG, True))
                                            .Value += dBM
                                        End With
                                        With frm출력.fpS.Cells(방문총계, frm출력.pos(dYG, True))
                                            .Value += dBM
                                        End With
                                    End If
                                Else
                                    With frm출력.fpS.Cells(COL + 반품, frm출력.pos(dYG, True))
                                        .Value += PANVAT(dGM, dRMa) * -1
                                    End With
                                    With frm출력.fpS.Cells(반품총계, frm출력.pos(dYG, True))
                                        .Value += PANVAT(dGM, dRMa) * -1
                                    End With
                                End If
                        End Select
                    Else
                        Select Case DNO
                            Case 12, 31
                                With frm출력.fpS.Cells(COL + 입금, frm출력.pos(dYG, True))
                                    .Value += dGM
                                End With
                                With frm출력.fpS.Cells(입금총계, frm출력.pos(dYG, True))
                                    .Value += dGM
                                End With

                            Case 23
                                With frm출력.fpS.Cells(COL + 실판매, frm출력.pos(dYG, True))
                                    .Value += PANVAT(dGM, dRMa)
                                End With
                                With frm출력.fpS.Cells(실판매총계, frm출력.pos(dYG, True))
                                    .Value += PANVAT(dGM, dRMa)
                                End With

                                If dBM >= 0 Then
                                    If nGR = 1 Then
                                        With frm출력.fpS.Cells(COL + 방문, frm출력.pos(dYG, True))
                                            .Value += dBM
                                        End With
                                        With frm출력.fpS.Cells(방문총계, frm출력.pos(dYG, True))
                                            .Value += dBM
                                        End With
                                    End If
                                Else
                                    With frm출력.fpS.Cells(COL + 반품, frm출력.pos(dYG, True))
                                        .Value += PANVAT(dGM, dRMa) * -1
                                    End With
                                    With frm출력.fpS.Cells(반품총계, frm출력.pos(dYG, True))
                                        .Value += PANVAT(dGM, dRMa) * -1
                                    End With
                                End If
                        End Select
                    End If
                End If
            End If

            dr0 = Nothing
        Next

        Me.Cursor = Cursors.Arrow

        '=== 2-1. 미수금 입금액 출력 ========================================================
        If ck미수미지급금.Checked = True Then
            ' Converts monthly amounts into a running balance that starts from the carry-in d금액.
            ' Example: a carry-in of 100 and monthly nets of 20 and -30 make the cells 120 and 90,
            ' and the total row gains 120 and 90.
            For J As Integer = 0 To 거래처.GetUpperBound(0)

                TOCNT = TOCNT + 1
                row = FnumSCAN(frm출력.fp, 거래처(J), frm출력.pos("INDEX", True))

                Dim YYYYMM_TOT As Decimal = d금액(J)

                If row > -1 Then
                    For K As Integer = 0 To m_DATES.GetUpperBound(0)
                        YYYYMM_TOT += frm출력.fpS.Cells(row + 미수금, frm출력.pos(m_DATES(K), True)).Value
                        frm출력.fpS.Cells(row + 미수금, frm출력.pos(m_DATES(K), True)).Value = YYYYMM_TOT
                        With frm출력.fpS.Cells(미수금총계, frm출력.pos(m_DATES(K), True))
                            .Value += YYYYMM_TOT
                        End With
                    Next
                End If
            Next
        End If

        ' Unchecked total rows are removed from offset 4 down to 0, so the indexes still to be
        ' used keep pointing at the same rows.
        If ck방문횟수.Checked = False Then
            frm출력.fpS.Rows(방문총계).Remove()
        Else
            nCNT항목 = nCNT항목 + 1
        End If

        If ck미수미지급금.Checked = False Then
            frm출력.fpS.Rows(미수금총계).Remove()
        Else
            nCNT항목 = nCNT항목 + 1
        End If

        If ck입금.Checked = False Then
            frm출력.fpS.Rows(입금총계).Remove()
        Else
            nCNT항목 = nCNT항목 + 1
        End If

        If ck반품.Checked = False Then
            frm출력.fpS.Rows(반품총계).Remove()
        Else
            nCNT항목 = nCNT항목 + 1
        End If

        If ck실판매.Checked = False Then
            frm출력.fpS.Rows(실판매총계).Remove()
        Else
            nCNT항목 = nCNT항목 + 1
        End If

        ' Even if 실판매총계 itself was removed, the next total row moves up into that index, so the
        ' border lands on the first remaining total row.
        frm출력.fpS.Cells(실판매총계, 0, 실판매총계, frm출력.fpS.ColumnCount - 1).Border = New ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)

        ' Only the first remaining total row keeps the "합계 *" label; nCNT항목 counts the rows left.
        For J As Integer = 1 To nCNT항목 - 1
            frm출력.fpS.Cells(실판매총계 + J, frm출력.pos("가로폭", True)).Text = ""
        Next

        '(2) 거래처 수검량 출력==================================================================
        For nI As Integer = 거래처.GetUpperBound(0) To 0 Step -1
            TOCNT = TOCNT + 1
            Dim bCHK As Boolean = False, bCHK2 As Boolean = False

            row = FnumSCAN(frm출력.fp, 거래처(nI), frm출력.pos("INDEX", True))

            ' Within a block, rows are also removed from offset 4 down to 0 so the lower offsets
            ' stay valid. bCHK becomes True when any kept row has activity.
            If ck방문횟수.Checked = False Then
                frm출력.fpS.Rows(row + 방문).Remove()
            Else
                For J As Integer = 0 To m_DATES.GetUpperBound(0)
                    If frm출력.fpS.Cells(row + 방문, frm출력.pos(m_DATES(J), True)).Value <> 0 Then
                        bCHK = True
                        Exit For
                    End If
                Next
            End If

            If ck미수미지급금.Checked = False Then
                frm출력.fpS.Rows(row + 미수금).Remove()
            Else
                For J As Integer = 0 To m_DATES.GetUpperBound(0)
                    ' For the balance row only the sign counts: above zero in sales mode, below
                    ' zero in purchase mode.
                    If rd매출.Checked = True Then
                        If frm출력.fpS.Cells(row + 미수금, frm출력.pos(m_DATES(J), True)).Value > 0 Then
                            bCHK = True
                            Exit For
                        End If
                    Else
                        If frm출력.fpS.Cells(row + 미수금, frm출력.pos(m_DATES(J), True)).Value < 0 Then
                            bCHK = True
                            Exit For
                        End If
                    End If
                Next
            End If

            If ck입금.Checked = False Then
                frm출력.fpS.Rows(row + 입금).Remove()
            Else
                For J As Integer = 0 To m_DATES.GetUpperBound(0)
                    If frm출력.fpS.Cells(row + 입금, frm출력.pos(m_DATES(J), True)).Value <> 0 Then
                        bCHK = True
                        Exit For
                    End If
                Next
            End If

            If ck반품.Checked = False Then
                frm출력.fpS.Rows(row + 반품).Remove()
            Else
                For J As Integer = 0 To m_DATES.GetUpperBound(0)
                    If frm출력.fpS.Cells(row + 반품, frm출력.pos(m_DATES(J), True)).Value <> 0 Then
                        bCHK = True
                        Exit For
                    End If
                Next
            End If

            If ck실판매.Checked = False Then
                frm출력.fpS.Rows(row + 실판매).Remove()
            Else
                For J As Integer = 0 To m_DATES.GetUpperBound(0)
                    If frm출력.fpS.Cells(row + 실판매, frm출력.pos(m_DATES(J), True)).Value <> 0 Then
                        bCHK = True
                        Exit For
                    End If
                Next
            End If

            ' Blocks that are kept with two or more rows get a top border, and the customer kind
            ' replaces the item label on their second row.
            If nCNT항목 >= 2 And (ck거래없는곳인쇄.Checked Or bCHK Or bCHK2) Then
                frm출력.fpS.Cells(row, 0, row, frm출력.fpS.ColumnCount - 1).Border = New LineBorder(Color.Black, 1, False, True, False, False)
                frm출력.fpS.Cells(row + 1, frm출력.pos("수검_내_용", True)).Text = 거래처구분(nI)
                For J As Integer = 2 To nCNT항목 - 1
                    frm출력.fpS.Cells(row + J, frm출력.pos("수검_내_용", True)).Text = ""
                Next
                nCNT방문횟수 += 1
            End If

            ' A block with no activity is dropped when printing of inactive customers is off; each
            ' Remove at the same index takes the next row of the block as the rows shift up.
            If ck거래없는곳인쇄.Checked = False AndAlso bCHK = False Then
                If ck미수미지급금.Checked = True Then
                    frm출력.fpS.Rows(row).Remove()
                End If
                If ck방문횟수.Checked = True Then
                    frm출력.fpS.Rows(row).Remove()
                End If
                If ck입금.Checked = True Then
                    frm출력.fpS.Rows(row).Remove()
                End If
                If ck반품.Checked = True Then
                    frm출력.fpS.Rows(row).Remove()
                End If
                If ck실판매.Checked = True Then
                    frm출력.fpS.Rows(row).Remove()
                End If
            End If
        Next

        ' Each month cell's numeric value is added into TOTRMa before it is replaced by its
        ' formatted text.
        For nI As Integer = 0 To frm출력.fpS.RowCount - 1
            Dim TOTRMa As Decimal = 0
            For nJ As Integer = 0 To m_DATES.GetUpperBound(0)
                TOTRMa += frm출력.fpS.Cells(nI, frm출력.pos(m_DATES(nJ), True)).Value

                frm출력.fpS.Cells(nI, frm출력.pos(m_DATES(nJ), True)).Text = TRG(CDec(frm출력.fpS.Cells(nI, frm출력.pos(m_DATES(nJ), True)).Value), xxPICGUM, "0")
            Next

            ' Rows whose INDEX is empty take the last month's text in 합계 instead of the sum of the
            ' months.
            If frm출력.fpS.Cells(nI, frm출력.pos("INDEX", True)).Text = "" Or frm출력.fpS.Cells(nI, frm출력.pos("INDEX", True)).Text = "" Then
                frm출력.fpS.Cells(nI, frm출력.pos("합계", True)).Text = frm출력.fpS.Cells(nI, frm출력.pos(m_DATES(m_DATES.GetUpperBound(0)), True)).Text
            Else
                frm출력.fpS.Cells(nI, frm출력.pos("합계", True)).Text = TRG(TOTRMa, xxPICGUM, "0")
            End If
        Next nI

        If ck미수미지급금.Checked = True Then
            ' One slot per month column plus the 합계 column; the loops assume months start at sheet
            ' column 2, so with 3 months K runs 2-5 and SCOL 0-3.
            Dim SCOL(m_DATES.Length) As Decimal ' ±금액
            Dim bMerge As Boolean = False

            For J As Integer = 0 To frm출력.fpS.RowCount - 1
                If frm출력.fpS.Cells(J, frm출력.pos("가로폭", True)).Text = "합계 *" Then
                    bMerge = True
                End If

                ' Rows with an empty INDEX are summed into SCOL until the first "합계 *" row is
                ' passed; the first such row after it receives the sums, and the scan then stops.
                If frm출력.fpS.Cells(J, frm출력.pos("INDEX", True)).Text = "" Or frm출력.fpS.Cells(J, frm출력.pos("INDEX", True)).Text = "" Then
                    If bMerge = True Then

                        For K As Integer = 2 To 2 + m_DATES.Length
                            frm출력.fpS.Cells(J, K).Text = TRG(SCOL(K - 2), xxPICGUM, "0")
                        Next

                        Exit For
                    Else

                        For K As Integer = 2 To 2 + m_DATES.Length
                            SCOL(K - 2) = SCOL(K - 2) + drVAL(frm출력.fpS.Cells(J, K).Value, True)
                        Next

                    End If
                End If

            Next

        End If

        ' 방문수 방문인원
        For CoMsg = frm출력.fpS.RowCount - 1 To 0 Step -1
            If frm출력.fpS.Cells(CoMsg, frm출력.pos("가로폭", True)).Text = "합계 *" Then
                ' Works as (RowCount / nCNT항목) - 1, assuming every kept block and the totals have
                ' nCNT항목 rows each: 4 customers with 3 items give 15 rows, so 15/3 - 1 = 4. nCNT항목
                ' is never 0, because bt인쇄_Click requires one checked item.
                frm출력.fpS.Cells(CoMsg, frm출력.pos("자료입력", True)).Text = "방문인원 : " & frm출력.fpS.RowCount / nCNT항목 - 1 & "  명"
                Exit For
            End If
        Next

        Finally
            connSQL.Close()
        End Try
        Me.Cursor = Cursors.Arrow
        ' Only reached after a complete run; Timer1_Tick then restores the form and shows the
        ' result.
        dSTOP = True

    End Sub

#Region " 출력 날자 정리 "

    Private Sub tb거래처시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
        ' The label shows that an empty customer range means all customers are printed.
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If
    End Sub

    Private Sub tb사원시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원끝범위.KeyUp, tb사원시작범위.KeyUp
        ' The same for the employee range; both boxes empty also removes the employee filter in
        ' SUB_FIND.
        If tb사원시작범위.Text.Trim = "" And tb사원끝범위.Text.Trim = "" Then
            lb사원전체출력.Visible = True
        Else
            lb사원전체출력.Visible = False
        End If
    End Sub

    '=============================================================
    '창 종료
    '=============================================================
    Private Sub ADJUST_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' th stays Nothing until the first print, hence the check.
        If Not th Is Nothing Then th.Abort()
    End Sub

    '=============================================================
    'ESC 로 창종료
    '=============================================================
    Private Sub ADJUST_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

#End Region

    Private Sub rd매출_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd매출.CheckedChanged, rd매입.CheckedChanged
        If rd매출.Checked = True Then

        End If
    End Sub

End Class
