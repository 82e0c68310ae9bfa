' Builds a per-partner transaction report from OleDb query results and fills the grid of a
' separate frmPRINT form with it, in one of two modes chosen by WORK. The print button checks the
' date range, creates the print form, switches the controls into a running state through P실행중, and
' starts P전표확정 on a worker thread. P전표확정 loads item, partner, voucher and balance tables. For each
' partner it builds item lines, a payment line and an other-amount line with a running balance,
' and sets lwh완료 at the end. Timer1 polls n전체수 and d시작 to show progress and elapsed time; once
' lwh완료 is set, it restores the controls and shows the print form. The 장미 checkbox limits the run
' to the start period and adds a per-code in/out quantity summary below the report.
Imports System.Threading

Public Class PANIL2
    ''' <summary>
    ''' Mode value compared throughout P전표확정; once Load checks a radio button, the radio handler
    ''' overwrites it with that handler's own string.
    ''' </summary>
    Public WORK As String = GetString(2909986)
    Private flg실행중 As Boolean = False
    ''' <summary>
    ''' Start time in seconds from ToSECOND, set when a run starts and subtracted in Timer1_Tick to
    ''' get elapsed seconds.
    ''' </summary>
    Private d시작 As Integer
    ''' <summary>
    ''' Count of voucher rows processed so far by the worker; Timer1_Tick reads it to move PBar1,
    ''' and P실행중 resets it to zero.
    ''' </summary>
    Private n전체수 As Integer
    ''' <summary>
    ''' Worker thread running P전표확정; the stop button and form closing abort it.
    ''' </summary>
    Private P스레드 As Thread
    ''' <summary>
    ''' Completion flag that the worker sets as its last step; Timer1_Tick watches it, and P실행중
    ''' clears it.
    ''' </summary>
    Private lwh완료 As Boolean

    ''' <summary>
    ''' Start and end of the period as DTOC text of dt1 and dt2; in 장미 mode the worker overwrites
    ''' the end with the start.
    ''' </summary>
    Private n년월시작 As String
    Private n년월시작4 As String
    Private n년월끝 As String
    ''' <summary>
    ''' Month loop bounds for the voucher queries; DemoCheck in bt인쇄_Click is the only call in this
    ''' class that receives them.
    ''' </summary>
    Private n월시작 As Integer
    Private n월끝 As Integer
    ''' <summary>
    ''' Sort key and range bounds taken from the first three elements returned by NTXSEL; P시작 and P끝
    ''' are concatenated into the partner query text.
    ''' </summary>
    Private P정렬 As String
    Private P시작 As String
    Private P끝 As String

    ''' <summary>
    ''' Raw result of NTXSEL, read only for its first three elements.
    ''' </summary>
    Private arrCODE() As String
    Private arrINCNT() As Decimal
    ''' <summary>
    ''' Unfiltered view over the voucher table, passed to CUSTJAN_DATE_DV together with sv월세금; dv1
    ''' over the same table carries the row filters instead.
    ''' </summary>
    Private sv전표 As DataView
    Private sv월세금 As DataView

    ''' <summary>
    ''' Print form created anew for each run; the worker fills its grid and Timer1_Tick shows it
    ''' when the run completes.
    ''' </summary>
    Private HANDLE_PRINT As frmPRINT
    ''' <summary>
    ''' Keeps the field initializer's WORK value, which decides in Load which radio button starts
    ''' checked.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Takes the mode from the caller; Load compares it with one string to check rd매출일보, and any
    ''' other value checks rd매입일보.
    ''' </summary>
    Public Sub New(ByVal WORK As String)
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        Me.WORK = WORK
    End Sub

    Private Sub PANIL2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When CanProcess(15212) returns False, setup stops here, leaving the dates, combo and
        ' radio buttons unset.
        If CanProcess(15212) = False Then Exit Sub
        Me.KeyPreview = True
        ' A zero colour setting keeps the system colour; otherwise the menu colour is applied and
        ' the two buttons are recoloured to match.
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, Me.bt인쇄, Me.bt종료)
        End If

        '콤보설정
        cb거래처정렬.DataSource = MainUt.NTXSEL(GetString(2910814), -1, "", "")
        ' The combo's selected index plus one is later passed to NTXSEL as the sort choice.
        cb거래처정렬.MaxDropDownItems = 20


        ' dt1 cannot go before a date built from the first four characters of svSTARTYEAR; it
        ' defaults to a date built from the first six characters of x가상시계's DTOC text, and dt2
        ' defaults to ENDDAY of that text.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + GetString(2910824))
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) + GetString(2910840))
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = GetString(2910848)
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = GetString(2910882)

        ' Checking a radio button fires rd매출일보_CheckedChanged, which replaces WORK with that
        ' handler's string and sets the form caption.
        If Me.WORK = GetString(2910916) Then
            rd매출일보.Checked = True
        Else
            rd매입일보.Checked = True
        End If

        ' If either permission check fails, both radio buttons are disabled, so the mode stays at
        ' what the incoming WORK selected.
        If ChkPass(GetString(2910928), 3, "") = False Or ChkPass(GetString(2910936), 4, "") = False Then
            rd매출일보.Enabled = False
            rd매입일보.Enabled = False
        End If
        ' Checking the box here fires its CheckedChanged handler, which disables dt2 and resets
        ' dt1 to x가상시계, replacing the default set above.
        If MainUt.F특수업종(22) Then
            ck품목집계_장미.Checked = True
        End If
        Me.flg실행중 = True
    End Sub

    ''' <summary>
    ''' Shared by both radio buttons, so it runs for the one being cleared and for the one being
    ''' checked; both calls end with WORK matching rd매출일보's state.
    ''' </summary>
    Private Sub rd매출일보_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd매입일보.CheckedChanged, rd매출일보.CheckedChanged
        If Me.rd매출일보.Checked = True Then
            Me.WORK = GetString(2910944)
        Else
            Me.WORK = GetString(2910956)
        End If
        Me.Text = Me.WORK + GetString(2910968)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim n As Integer

        Call P진행상태표시()

        ' Elapsed whole seconds since P실행중(True) stored d시작; zero or negative values leave lbTIME
        ' unchanged.
        n = CInt(ToSECOND(Now) - Me.d시작)
        If n > 0 Then
            lbTIME.Text = ToTIME(n, False)
        End If

        ' P실행중(False) disables the timer and clears lwh완료 before Show, so the print form is shown
        ' once per run.
        If lwh완료 = True Then
            Call P실행중(False)
            ' A zero setting makes the print form an MDI child of n메인폼; any other value shows it
            ' as a standalone window.
            If cfg숫자(GetString(2910982), GetString(2910998), "") = 0 Then Me.HANDLE_PRINT.MdiParent = n메인폼
            Me.HANDLE_PRINT.Show()

        End If
    End Sub

    Private Sub P진행상태표시()
        ' Skips until the worker sets PBar1.Maximum, and whenever the counter is beyond it, so the
        ' assignment stays in range. Example: Maximum 200 and n전체수 50 give 25 rounded to one
        ' decimal, plus the suffix.
        If PBar1.Maximum <= 0 Or Me.n전체수 > PBar1.Maximum Then Exit Sub

        PBar1.Value = Me.n전체수
        lbPer.Text = CStr(ROUND(CDec(PBar1.Value / PBar1.Maximum * 100), 1)) + GetString(2911004)
    End Sub

    Private Sub P실행중(ByVal flg As Boolean)
        If CanProcess(15216) = False Then Exit Sub
        ' Clears the completion flag on both start and stop, so a True left from an earlier run
        ' cannot trigger Timer1_Tick.
        lwh완료 = False
        ' flg True starts the timer and locks the print button and option groups; False reverses
        ' both.
        Me.Timer1.Enabled = flg
        bt인쇄.Enabled = Not flg
        gb출력범위.Enabled = Not flg
        gb출력조건.Enabled = Not flg
        gb출력기간.Enabled = Not flg
        ' The bt종료 caption set here is the state that bt종료_Click tests to choose between closing
        ' and cancelling.
        If flg Then
            d시작 = CInt(ToSECOND(Now))
            bt종료.Text = GetString(2911010)
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = GetString(2911032)
        End If
        ' Resets the counter and redraws progress, so a new run starts from an empty bar.
        n전체수 = 0
        Call P진행상태표시()
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' A caption matching this string closes the form; any other caption aborts the worker and
        ' returns the controls to idle.
        If bt종료.Text.Trim = GetString(2911054) Then
            Me.Close()
        Else
            Me.Cursor = Cursors.Arrow
            Me.P스레드.Abort()
            Call P실행중(False)
        End If
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        If CanProcess(15220) = False Then Exit Sub
        Me.n년월시작 = DTOC(dt1.Value, False, 0)
        Me.n년월끝 = DTOC(dt2.Value, False, 0)

        ' DemoCheck receives the period text and the month bound fields; a False result cancels
        ' the run before any state changes.
        If Not DemoCheck(Me.n년월시작, Me.n년월끝, Me.n월시작, Me.n월끝, True) Then Exit Sub

        ' MISUCHECK gets a month value derived from the start text through MONTHCH2; a False
        ' result also cancels.
        If MainUt.MISUCHECK(GetString(2911070), MONTHCH2(Me.n년월시작, GetString(2911084)), Nothing) = False Then Exit Sub

        ' Cursor, print form and running state are set up before the thread starts, because P전표확정
        ' writes into HANDLE_PRINT from its first lines.
        Me.Cursor = Cursors.WaitCursor
        '새로운 인스턴스 생성
        Me.HANDLE_PRINT = New frmPRINT
        ' Registers the new print form in al독립폼 together with a tag string.
        al독립폼.Add(New Object() {Me.HANDLE_PRINT, GetString(2910908)})
        Call P실행중(True)

        Me.P스레드 = New Thread(AddressOf P전표확정)
        P스레드.Start()
    End Sub

    ''' <summary>
    ''' Worker body: defines the print grid, runs the queries, builds rows per partner, appends the
    ''' totals or the 장미 summary, and finally sets lwh완료. Each early exit calls P실행중(False) itself.
    ''' </summary>
    Private Sub P전표확정()
        If CanProcess(15224) = False Then Exit Sub
        Dim arrSDA() As String
        Dim arrDDA() As Decimal
        Dim arrDGA() As Decimal
        Dim arrDVA() As Decimal
        Dim arrDINDEX() As Integer
        Dim DA As System.Data.OleDb.OleDbDataAdapter
        Dim arrIPR() As Decimal
        Dim arrCurOUTCNT() As Decimal
        Dim arrCurINCNT() As Decimal
        Dim arrCurCODE() As Integer
        Dim 비고 As String
        Dim CONN As System.Data.OleDb.OleDbConnection
        Dim 거래처순번 As Integer
        Dim s입금비고 As String
        Dim s기타비고 As String
        Dim 상대순번 As Integer
        Dim 전표번호 As String
        Dim n장미 As Integer
        Dim dv전체 As DataView
        Dim dv1 As DataView
        Dim dv년월 As DataView
        Dim 수량 As Decimal
        Dim 금액 As Decimal
        Dim n추가 As Integer
        Dim ok거래0제외 As Boolean
        Dim ev기타금액 As Boolean
        Dim ev매출금액 As Boolean
        Dim ev입금 As Boolean
        Dim ev가입비금액 As Boolean
        Dim lwh기타금액 As Boolean
        Dim lwh매출송금 As Boolean
        Dim lwh월매출송금 As Boolean
        Dim 코드번호 As Integer
        Dim v추가 As Integer
        Dim 전표구분 As Integer
        Dim n행 As Integer
        Dim n순서 As Integer
        Dim n첫행 As Integer
        Dim 월매출송금 As Decimal
        Dim 일전표금액 As Decimal
        Dim 생성금액 As Decimal
        Dim 최종행 As Integer
        Dim found추가 As Integer
        Dim found전표 As Integer
        Dim found매출 As Integer
        Dim 누계 As Decimal
        Dim 월계 As Decimal
        Dim 매출금액합계 As Decimal
        Dim 단가누계 As Decimal
        Dim 일기타금액 As Decimal
        Dim 총월매출금액 As Decimal
        Dim 총월매출금액_전세금 As Decimal
        Dim 총전표금액 As Decimal
        Dim 총월세금금액 As Decimal
        Dim 총월기타금액 As Decimal
        Dim n순번 As Integer
        Dim 월기타금액 As Decimal
        Dim n전산매출금액 As Decimal
        Dim n전산입금 As Decimal
        Dim 단가 As Decimal
        Dim s As String
        Dim 세금금액 As Decimal
        Dim B_Style As FarPoint.Win.Spread.SheetView
        Dim 업체명 As String
        Dim HEADER() As String
        Dim dR As DataRowView

        Me.Cursor = Cursors.WaitCursor

        ' Default width and font strings and a title derived from this form's caption through STRT
        ' are given to the print form.
        Me.HANDLE_PRINT.c환경폭디폴트 = GetString(2911090)
        Me.HANDLE_PRINT.c환경폰트디폴트 = GetString(2911166)
        Me.HANDLE_PRINT.Text = STRT(Me.Text, GetString(2911216), GetString(2911224))

        Me.HANDLE_PRINT.Title = Me.HANDLE_PRINT.Text

        Me.HANDLE_PRINT.spFIELD = New String(,) {{GetString(2911228), GetString(2911234), GetString(2911236)}, _
                                                    {GetString(2911238), GetString(2911240), GetString(2911244)}, _
                                                    {GetString(2911246), GetString(2911250), GetString(2911252)}, _
                                                    {GetString(2911254), GetString(2911256), GetString(2911260)}, _
                                                    {GetString(2911262), GetString(2911264), GetString(2911268)}, _
                                                    {GetString(2911270), xxPICEA, GetString(2911278)}, _
                                                    {GetString(2911288), xxPICPR, GetString(2911294)}, _
                                                    {GetString(2911296), xxPICGUM, GetString(2911308)}, _
                                                    {GetString(2911318), xxPICGUM, GetString(2911330)}, _
                                                    {GetString(2911340), xxPICGUM, GetString(2911350)}, _
                                                    {GetString(2911360), xxPICGUM, GetString(2911370)}, _
                                                    {GetString(2911372), GetString(2911376), GetString(2909345)}, _
                                                    {GetString(2911380), xxPICGUM, GetString(2911392)}}

        '-------------------------------------------------------

        Me.HANDLE_PRINT.spEXTEND = New String(,) {{GetString(2911402), GetString(2911404)}}

        ' Called after spFIELD (13 entries of three strings) and spEXTEND are assigned; later code
        ' finds grid columns through pos with name strings.
        Me.HANDLE_PRINT.fp정의(True, True)

        ' Hidden by default; the other-amount branch below makes a column visible when any partner
        ' has such rows.
        Me.HANDLE_PRINT.fpS.Columns(Me.HANDLE_PRINT.pos(GetString(2911410), True)).Visible = False


        ' NTXSEL receives the sort choice and the two range texts; elements 0, 1 and 2 of its
        ' result become P시작, P끝 and P정렬.
        Me.arrCODE = MainUt.NTXSEL(GetString(2911422), Me.cb거래처정렬.SelectedIndex + 1, Me.tb거래처시작범위.Text, Me.tb거래처끝범위.Text)
        Me.P시작 = arrCODE(0)
        Me.P끝 = arrCODE(1)
        Me.P정렬 = arrCODE(2)

        ' In 장미 mode the subtitle shows only the start and the end is forced to the start;
        ' otherwise the subtitle spans start to end.
        If Me.ck품목집계_장미.Checked = True Then
            HANDLE_PRINT.SubTitle = New String() {YEAR4(Me.n년월시작), MainUt.P정렬범위(Me.P정렬, Me.tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)}
            Me.n년월끝 = Me.n년월시작
        Else
            HANDLE_PRINT.SubTitle = New String() {YEAR4(Me.n년월시작) + GetString(2911432) + YEAR4(Me.n년월끝), MainUt.P정렬범위(Me.P정렬, Me.tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)}
        End If

        ' The Finally block closes this connection on every exit from the Try, including the early
        ' Exit Sub paths.
        CONN = New System.Data.OleDb.OleDbConnection(ConnStr)
        Try
        CONN.Open()
        s = GetString(2911442)

        DA = New System.Data.OleDb.OleDbDataAdapter(s, CONN)
        Dim DT순번원장 As New DataTable
        ' Item table; dv년월 is sorted so Find can locate an item row by code.
        DA.Fill(DT순번원장)
        dv년월 = New DataView(DT순번원장)

        dv년월.RowStateFilter = DataViewRowState.CurrentRows
        dv년월.Sort = GetString(2911530)

        '-----------------------------------------------------------------
        s = GetString(2911542) + Me.P시작 + GetString(2911626) + Me.P끝
        ' The partner query text ends with P시작 and P끝 appended. Its rows drive the outer loop, and
        ' dv전체 is sorted so Find can test whether a voucher side belongs to a listed partner.
        DA = New System.Data.OleDb.OleDbDataAdapter(s, CONN)
        Dim DT순번이름 As New DataTable
        DA.Fill(DT순번이름)
        dv전체 = New DataView(DT순번이름)

        dv전체.RowStateFilter = DataViewRowState.CurrentRows
        dv전체.Sort = GetString(2911674)

        ' With no partners in range, the run is reset, the user is notified, and the worker exits.
        If DT순번이름.Rows.Count = 0 Then
            Call P실행중(False)
            Me.Cursor = Cursors.Arrow
            util.SIGN(GetString(2911686), 2, GetString(2911720), True, False, True)
            Exit Sub
        End If
        ' Each month from n월시작 to n월끝 runs its own query, built from cYY of the month and the
        ' period text, and all results are appended to the single DT전표 table. Example: bounds 3
        ' and 5 run three fills into the same table.
        Dim DT전표 As New DataTable
        For n추가 = Me.n월시작 To Me.n월끝
            HEADER = {GetString(2911732), cYY(n추가), GetString(2911872), drLEFT(n년월시작, 5), GetString(2911944), n년월끝, GetString(2911976)}
            s = String.Concat(HEADER)
            DA = New System.Data.OleDb.OleDbDataAdapter(s, CONN)
            ' A failing month query resets the controls, shows the exception message and stops the
            ' whole run.
            Try
                DA.Fill(DT전표)
            Catch exp As Exception
                Call P실행중(False)
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message)
                Exit Sub
            End Try
        Next n추가

        Dim DT전세금 As New DataTable

        '-----------------------------------------------------------------
        s = GetString(2912034) + drLEFT(n년월시작, 2)
        ' The last query uses the first two characters of the start text; the connection is closed
        ' after it because no later step reads the database.
        DA = New System.Data.OleDb.OleDbDataAdapter(s, CONN)
        DA.Fill(DT전세금)
        CONN.Close()
        Me.sv월세금 = New DataView(DT전세금)
        sv월세금.RowStateFilter = DataViewRowState.CurrentRows
        sv월세금.Sort = GetString(2912188)

        ' dv1 and sv전표 are separate views of DT전표, so the row filters set on dv1 below leave sv전표
        ' showing every current row.
        dv1 = New DataView(DT전표)
        dv1.RowStateFilter = DataViewRowState.CurrentRows

        Me.sv전표 = New DataView(DT전표)
        sv전표.RowStateFilter = DataViewRowState.CurrentRows

        ' Codes seen in 장미 mode; index-aligned with arrCurINCNT and arrCurOUTCNT.
        arrCurCODE = New Integer() {}

        If ck품목집계_장미.Checked = True Then
            If Me.WORK = GetString(2912200) Then
                dv1.RowFilter = GetString(2912212) + n년월시작 + GetString(2912336)
            Else
                dv1.RowFilter = GetString(2912342) + n년월시작 + GetString(2912440)
            End If
            ' 장미창구 독립매출은 행수가 매우 많아 느려져서 배열로 해결
            For n장미 = 0 To dv1.Count - 1
                코드번호 = dv1(n장미)(GetString(2912446))
                거래처순번 = dv1(n장미)(GetString(2912466))
                상대순번 = dv1(n장미)(GetString(2912478))
                수량 = dv1(n장미)(GetString(2912494))
                금액 = dv1(n장미)(GetString(2912502))

                ' Each row is tested against dv전체 on both its 거래처순번 and its 상대순번; a match on
                ' either side counts the row.
                found추가 = ASCAN(arrCurCODE, 코드번호)
                found전표 = dv전체.Find(거래처순번)
                found매출 = dv전체.Find(상대순번)

                ' A positive code not yet seen, on a counted row, gets a new slot with zero in and
                ' out counts, keeping the three arrays the same length.
                If 코드번호 > 0 And found추가 = -1 And (found전표 > -1 Or found매출 > -1) Then
                    AADD(arrCurCODE, 코드번호)
                    arrDecADD(arrCurINCNT, 0)
                    arrDecADD(arrCurOUTCNT, 0)
                    found추가 = arrCurCODE.Length - 1
                End If

                ' Amounts of counted rows go into n전산입금 even when the code is zero or negative and
                ' has no slot; only the quantity needs a slot.
                If found전표 > -1 Or found매출 > -1 Then
                    n전산입금 = n전산입금 + 금액
                    If found추가 > -1 Then arrCurINCNT(found추가) = arrCurINCNT(found추가) + 수량
                End If
            Next

            If Me.WORK = GetString(2912512) Then
                dv1.RowFilter = GetString(2912524)
            Else
                dv1.RowFilter = GetString(2912624)
            End If

            For n장미 = 0 To dv1.Count - 1
                코드번호 = dv1(n장미)(GetString(2912698))
                거래처순번 = dv1(n장미)(GetString(2912718))
                상대순번 = dv1(n장미)(GetString(2912730))
                수량 = dv1(n장미)(GetString(2912746))
                금액 = dv1(n장미)(GetString(2912754))

                found추가 = ASCAN(arrCurCODE, 코드번호)
                found전표 = dv전체.Find(거래처순번)
                found매출 = dv전체.Find(상대순번)

                ' The second pass adds quantity only to codes registered in the first pass; a code
                ' seen only here still adds its amount to n전산매출금액 but gets no slot.
                If found추가 > -1 And (found전표 > -1 Or found매출 > -1) Then
                    arrCurOUTCNT(found추가) = arrCurOUTCNT(found추가) + 수량
                End If
                If found전표 > -1 Or found매출 > -1 Then
                    n전산매출금액 = n전산매출금액 + 금액
                End If
            Next
            ' This last filter, built from the start text only, is the one the per-partner loop
            ' below reads.
            If Me.WORK = GetString(2912764) Then
                dv1.RowFilter = GetString(2912776) + n년월시작 + GetString(2912950)
            Else
                dv1.RowFilter = GetString(2912956) + n년월시작 + GetString(2913104)
            End If
        Else
            ' Outside 장미 mode the per-partner loop reads rows filtered by both the start and the
            ' end text.
            dv1.RowFilter = GetString(2913110) + n년월시작 + GetString(2913130) + n년월끝 + GetString(2913162)
        End If


        s입금비고 = ""
        s기타비고 = ""

        ' Scratch sheet with nine text columns: each partner's item lines are written here,
        ' sorted, then copied into the print grid.
        Dim A_Style As New FarPoint.Win.Spread.SheetView
        A_Style.ColumnCount = 9
        Dim text_Cell As New FarPoint.Win.Spread.CellType.TextCellType
        A_Style.Columns.Get(0, 8).CellType = text_Cell
        Dim A_SORT(1) As FarPoint.Win.Spread.SortInfo


        Me.HANDLE_PRINT.fpS.RowCount = 0
        Dim arr월 As ArrayList, 전세금 As ArrayList
        arr월 = New ArrayList
        전세금 = New ArrayList
        ' arr월 holds one column value per partner row in DT순번이름 order; CUSTJAN_DATE_DV returns a
        ' list that 전세금(n추가) indexes the same way below.
        For n추가 = 0 To DT순번이름.Rows.Count - 1
            arr월.Add(DT순번이름.Rows(n추가)(GetString(2913168)))
        Next
        전세금 = MainUt.CUSTJAN_DATE_DV(Me.sv전표, Me.sv월세금, Me.n년월시작, arr월, -1, Nothing, Nothing, True)

        ' Every partner visits dv1's rows once, and dv1's filtered count is at most DT전표's row
        ' count, so n전체수 stays within this maximum.
        PBar1.Maximum = DT전표.Rows.Count * DT순번이름.Rows.Count

        Me.n전체수 = 0
        Me.Cursor = Cursors.Arrow
        ' For each partner, the parallel arrays arrDINDEX (code), arrDDA (summed 수량), arrIPR (last
        ' 단가), arrDGA (summed PANVAT amount), arrDVA (PANVAT of 전표구분 1 or 2 only) and arrSDA (last
        ' note) are rebuilt empty and share one index per item line.
        For n추가 = 0 To DT순번이름.Rows.Count - 1
            n순번 = DT순번이름.Rows(n추가)(GetString(2913180))
            arrDINDEX = New Integer() {}
            arrDDA = New Decimal() {}
            arrIPR = New Decimal() {}
            arrDGA = New Decimal() {}
            arrDVA = New Decimal() {}
            arrSDA = New String() {}

            누계 = 0
            단가누계 = 0
            월계 = 0
            월매출송금 = 0
            매출금액합계 = 0
            월기타금액 = 0
            일기타금액 = 0
            일전표금액 = 0
            ' Notes and line flags are reset, so nothing carries over from the previous partner.
            s입금비고 = ""
            s기타비고 = ""
            lwh매출송금 = False
            lwh월매출송금 = False
            lwh기타금액 = False

            생성금액 = 전세금(n추가)
            일전표금액 = 생성금액
            ' The running balance 일전표금액 starts from this partner's 생성금액 before any line is added.
            For v추가 = 0 To dv1.Count - 1
                Me.n전체수 += 1

                dR = dv1(v추가)

                전표번호 = dR(GetString(2913192))
                전표구분 = dR(GetString(2913206))
                거래처순번 = dR(GetString(2913218))
                상대순번 = dR(GetString(2913230))
                코드번호 = dR(GetString(2913246))
                수량 = dR(GetString(2913266))
                단가 = dR(GetString(2913274))
                금액 = dR(GetString(2913288))
                세금금액 = dR(GetString(2913298))
                비고 = dR(GetString(2913308))
                ' The row reference is dropped once all ten fields have been copied into locals.
                dR = Nothing

                ev매출금액 = False
                ev입금 = False
                ev가입비금액 = False
                ev기타금액 = False

                ' Rows where both sides are this partner match no branch, so all flags stay False
                ' and the row adds nothing. Otherwise the matching side and WORK decide which 전표구분
                ' codes count; codes 28 and 31 set both ev입금 and ev가입비금액.
                If 거래처순번 = n순번 And 상대순번 = n순번 Then

                ElseIf 거래처순번 = n순번 Then

                    If Me.WORK = GetString(2913320) Then
                        ev매출금액 = (전표구분 = 1 Or 전표구분 = 3 Or 전표구분 = 19)
                        ev입금 = (전표구분 = 5 Or 전표구분 = 11)
                        ' Type 9 counts as an other amount only when negative in this mode, and
                        ' only when positive in the other mode.
                        ev기타금액 = (전표구분 = 9 And 금액 < 0)
                    Else
                        ev매출금액 = (전표구분 = 2 Or 전표구분 = 4)
                        ev입금 = (전표구분 = 6 Or 전표구분 = 12)
                        ev기타금액 = (전표구분 = 9 And 금액 > 0)
                    End If

                ElseIf 상대순번 = n순번 Then
                    If Me.WORK = GetString(2913332) Then
                        ev매출금액 = (전표구분 = 22)
                        ev입금 = (전표구분 = 12 Or 전표구분 = 28)
                        ev가입비금액 = (전표구분 = 28)
                    Else
                        ev매출금액 = (전표구분 = 23)
                        ev입금 = (전표구분 = 11 Or 전표구분 = 31)
                        ev가입비금액 = (전표구분 = 31)
                    End If

                End If


                ' Flags are tested in order, so a row counted as a sale is never also counted as a
                ' payment or other amount.
                If ev매출금액 = True Then
                    n순서 = -1

                    ' Outside 장미 mode a row merges into an existing line with the same code and
                    ' unit price; in 장미 mode every row gets its own line. Example: two rows with
                    ' code 7, price 1000 and quantities 2 and 3 give one line of quantity 5, or
                    ' two lines in 장미 mode.
                    If ck품목집계_장미.Checked = False Then
                        For n행 = 0 To arrDINDEX.GetUpperBound(0)
                            If arrDINDEX(n행) = 코드번호 And arrIPR(n행) = 단가 Then
                                n순서 = n행
                                Exit For
                            End If
                        Next
                    End If
                    ' A new slot is appended to all six arrays so that index n순서 is valid in each
                    ' of them.
                    If n순서 = -1 Then
                        AADD(arrDINDEX, 코드번호)
                        arrDecADD(arrDDA, 0)
                        arrDecADD(arrIPR, 0)
                        arrDecADD(arrDGA, 0)
                        arrDecADD(arrDVA, 0)
                        arrStrADD(arrSDA, "")
                        n순서 = arrDINDEX.GetUpperBound(0)
                    End If
                    If 전표구분 = 1 Or 전표구분 = 2 Then '선수금 제외 일반매출 (세금계산서만) 발행
                        arrDVA(n순서) = arrDVA(n순서) + MainUt.PANVAT(금액, 세금금액)
                        매출금액합계 = 매출금액합계 + MainUt.PANVAT(금액, 세금금액)
                        총전표금액 = 총전표금액 + MainUt.PANVAT(금액, 세금금액)
                    End If
                    ' The last non-empty note wins for the line.
                    If Not EMPTY(비고) Then arrSDA(n순서) = 비고
                    arrDDA(n순서) = arrDDA(n순서) + 수량
                    arrIPR(n순서) = 단가
                    arrDGA(n순서) = arrDGA(n순서) + MainUt.PANVAT(금액, 세금금액) '2010-03-30 부가세추가

                    누계 = 누계 + 수량
                    단가누계 = 단가누계 + 단가
                    월계 = 월계 + MainUt.PANVAT(금액, 세금금액) '2010-03-30 부가세추가
                    총월매출금액 = 총월매출금액 + 수량
                    총월세금금액 = 총월세금금액 + 단가
                    총월매출금액_전세금 = 총월매출금액_전세금 + MainUt.PANVAT(금액, 세금금액) '2010-03-30 부가세추가
                ElseIf ev입금 = True Then
                    ' lwh월매출송금 is overwritten by each payment row, so the label chosen for the
                    ' payment line follows the last such row.
                    lwh매출송금 = True
                    lwh월매출송금 = ev가입비금액
                    월매출송금 = 월매출송금 + 금액
                    매출금액합계 = 매출금액합계 + 금액
                    총전표금액 = 총전표금액 + 금액
                    ' For 전표구분 11 the tax amount is added on top of the amount in all three sums.
                    If 전표구분 = 11 Then
                        월매출송금 = 월매출송금 + 세금금액
                        매출금액합계 = 매출금액합계 + 세금금액
                        총전표금액 = 총전표금액 + 세금금액
                    End If
                    If Not EMPTY(비고) Then s입금비고 = 비고
                ElseIf ev기타금액 = True Then
                    ' Other amounts gather into one line per partner; 전표구분 11 again adds its tax
                    ' amount as well.
                    lwh기타금액 = True
                    월기타금액 = 월기타금액 + 금액
                    일기타금액 = 일기타금액 + 금액
                    총월기타금액 = 총월기타금액 + 금액
                    If 전표구분 = 11 Then
                        월기타금액 = 월기타금액 + 세금금액
                        일기타금액 = 일기타금액 + 세금금액
                        총월기타금액 = 총월기타금액 + 세금금액
                    End If

                    If Not EMPTY(비고) Then s기타비고 = 비고

                End If

            Next
            If arrDINDEX.Length > 0 Then
                ' Setting the row count to zero first clears the previous partner's cells before
                ' resizing.
                A_Style.RowCount = 0
                A_Style.RowCount = arrDINDEX.Length
                For v추가 = 0 To arrDINDEX.Length - 1
                    ' Item details come from dv년월 by code; a code missing there leaves columns 0,
                    ' 1, 7 and 8 empty for that line.
                    found추가 = dv년월.Find(arrDINDEX(v추가))
                    If found추가 > -1 Then
                        A_Style.Cells(v추가, 0).Text = dv년월(found추가)(GetString(2913344))
                        A_Style.Cells(v추가, 1).Text = dv년월(found추가)(GetString(2913356))
                        A_Style.Cells(v추가, 7).Text = dv년월(found추가)(GetString(2913366))
                        A_Style.Cells(v추가, 8).Text = dv년월(found추가)(GetString(2913380))
                    End If

                    A_Style.Cells(v추가, 2).Text = TRA(arrDDA(v추가), xxPICEA, GetString(2913394), -1, -1)
                    A_Style.Cells(v추가, 3).Text = TRA(arrIPR(v추가), xxPICPR, GetString(2913400), -1, -1)
                    A_Style.Cells(v추가, 4).Text = TRG(arrDGA(v추가), xxPICGUM, GetString(2913406))
                    A_Style.Cells(v추가, 5).Text = TRG(arrDVA(v추가), xxPICGUM, GetString(2913412))
                    A_Style.Cells(v추가, 6).Text = arrSDA(v추가)

                Next
                ' Lines are sorted ascending by column 0, then by column 1.
                A_SORT(0) = New FarPoint.Win.Spread.SortInfo(0,
                True, _
                System.Collections.Comparer.Default)

                A_SORT(1) = New FarPoint.Win.Spread.SortInfo(1,
                                            True, _
                                            System.Collections.Comparer.Default)
                A_Style.SortRows(0, A_Style.RowCount, A_SORT)


                ' Grid row count before this partner, used to spot the partner's first printed
                ' line.
                n첫행 = Me.HANDLE_PRINT.fpS.RowCount
                For v추가 = 0 To A_Style.RowCount - 1
                    ' With ck거래0제외 checked, a line is dropped only when both its formatted
                    ' quantity (column 2) and amount (column 4) parse to zero.
                    If ck거래0제외.Checked Then
                        ok거래0제외 = Not drVAL(A_Style.Cells(v추가, 2).Text, True) = 0 Or Not drVAL(A_Style.Cells(v추가, 4).Text, True) = 0
                    Else
                        ok거래0제외 = True
                    End If
                    If ok거래0제외 Then
                        Me.HANDLE_PRINT.fpS.RowCount += 1
                        n행 = Me.HANDLE_PRINT.fpS.RowCount - 1
                        ' The running balance moves by the line amount minus column 5 in one mode,
                        ' and by the reverse in the other. Example: 생성금액 10000, amount 3000 and
                        ' column 5 zero give 13000 or 7000.
                        If Me.WORK = GetString(2913418) Then
                            일전표금액 += drVAL(A_Style.Cells(v추가, 4).Text, True) - drVAL(A_Style.Cells(v추가, 5).Text, True)
                        Else
                            일전표금액 += (drVAL(A_Style.Cells(v추가, 4).Text, True) * -1) + drVAL(A_Style.Cells(v추가, 5).Text, True)
                        End If
                        ' The first printed line of the partner carries its label and opening
                        ' amount; if earlier lines were excluded, the first line that survives
                        ' takes them.
                        If n행 = n첫행 Then
                            If ck품목집계_장미.Checked = True Then
                                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913430), True)).Text = DT순번이름.Rows(n추가)(GetString(2913440)) + GetString(2913452) + DT순번이름.Rows(n추가)(GetString(2913458)) + GetString(2913472)
                            Else
                                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913478), True)).Text = DT순번이름.Rows(n추가)(GetString(2913488))
                            End If

                            Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913500), True)).Text = TRG(생성금액, xxPICGUM, GetString(2913512))
                        Else
                            Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913518), True)).Text = ""
                            Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913528), True)).Text = ""
                        End If

                        ' Each line also shows a label joined from two partner columns with a
                        ' separator string.
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913540), True)).Text = DT순번이름.Rows(n추가)(GetString(2913548)) & GetString(2913560) & DT순번이름.Rows(n추가)(GetString(2913570))
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913582), True)).Text = A_Style.Cells(v추가, 7).Text
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913590), True)).Text = A_Style.Cells(v추가, 0).Text
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913598), True)).Text = A_Style.Cells(v추가, 1).Text
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913606), True)).Text = A_Style.Cells(v추가, 8).Text
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913614), True)).Text = A_Style.Cells(v추가, 2).Text
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913622), True)).Text = A_Style.Cells(v추가, 3).Text
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913630), True)).Text = A_Style.Cells(v추가, 4).Text
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913642), True)).Text = A_Style.Cells(v추가, 5).Text
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913652), True)).Text = TRG(일전표금액, xxPICGUM, GetString(2913664))
                        Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913670), True)).Text = A_Style.Cells(v추가, 6).Text
                    End If
                Next

            End If
            ' One summary payment line per partner; WORK decides whether the payment total lowers
            ' or raises the running balance.
            If lwh매출송금 = True Then
                If Me.WORK = GetString(2913678) Then
                    일전표금액 -= 월매출송금
                Else
                    일전표금액 += 월매출송금
                End If
                Me.HANDLE_PRINT.fpS.RowCount += 1
                n행 = Me.HANDLE_PRINT.fpS.RowCount - 1
                ' The partner label and opening amount go here only when there is no item line and
                ' no other-amount line; the case with payment and other lines but no items is
                ' labelled further down.
                If arrDINDEX.Length = 0 AndAlso lwh기타금액 = False Then
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913690), True)).Text = DT순번이름.Rows(n추가)(GetString(2913700))
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913712), True)).Text = TRG(생성금액, xxPICGUM, GetString(2913724))
                Else
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913730), True)).Text = ""
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913740), True)).Text = ""
                End If
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913752), True)).Text = DT순번이름.Rows(n추가)(GetString(2913760)) & GetString(2913772) & DT순번이름.Rows(n추가)(GetString(2913782))
                ' The type caption depends on lwh월매출송금 and on WORK, four strings in all.
                If lwh월매출송금 = True Then
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913794), True)).Text = StrIF(Me.WORK = GetString(2913802), GetString(2913814), GetString(2913830))
                Else
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913846), True)).Text = StrIF(Me.WORK = GetString(2913854), GetString(2913866), GetString(2913878))
                End If
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913890), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913898), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913906), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913914), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913926), True)).Text = TRG(월매출송금, xxPICGUM, GetString(2913936))
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913942), True)).Text = TRG(일전표금액, xxPICGUM, GetString(2913954))
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913960), True)).Text = s입금비고
            End If

            ' The other-amount total is added to the balance in both modes, unlike the payment
            ' total.
            If lwh기타금액 = True Then
                일전표금액 += 월기타금액

                Me.HANDLE_PRINT.fpS.RowCount += 1
                n행 = Me.HANDLE_PRINT.fpS.RowCount - 1
                ' Labelled here only when there are no item lines and no payment line.
                If arrDINDEX.Length = 0 AndAlso lwh매출송금 = False Then

                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913968), True)).Text = DT순번이름.Rows(n추가)(GetString(2913978))
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2913990), True)).Text = TRG(생성금액, xxPICGUM, GetString(2914002))
                Else
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914008), True)).Text = ""
                    Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914018), True)).Text = ""
                End If
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914030), True)).Text = DT순번이름.Rows(n추가)(GetString(2914038)) & GetString(2914050) & DT순번이름.Rows(n추가)(GetString(2914060))
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914072), True)).Text = GetString(2914080)
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914096), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914104), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914112), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914120), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914132), True)).Text = ""
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914142), True)).Text = TRG(월기타금액, xxPICGUM, GetString(2914154))
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914160), True)).Text = TRG(일전표금액, xxPICGUM, GetString(2914172))
                Me.HANDLE_PRINT.fpS.Cells(n행, Me.HANDLE_PRINT.pos(GetString(2914178), True)).Text = s기타비고
                '-----------------------------------------------------
                Me.HANDLE_PRINT.fpS.Columns(Me.HANDLE_PRINT.pos(GetString(2914186), True)).Visible = True
            End If


            ' With no item lines but both summary lines, neither one wrote the label. n행 is the
            ' other-amount line, so n행 - 1 is the payment line, which receives the label and
            ' opening amount.
            If arrDINDEX.Length = 0 AndAlso lwh매출송금 And lwh기타금액 Then

                Me.HANDLE_PRINT.fpS.Cells(n행 - 1, Me.HANDLE_PRINT.pos(GetString(2914198), True)).Text = DT순번이름.Rows(n추가)(GetString(2914208))
                Me.HANDLE_PRINT.fpS.Cells(n행 - 1, Me.HANDLE_PRINT.pos(GetString(2914220), True)).Text = TRG(생성금액, xxPICGUM, GetString(2914232))

            End If

        Next

        ' A run that produced no grid rows resets the controls and notifies the user; lwh완료 stays
        ' False, so the print form is not shown.
        If Me.HANDLE_PRINT.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            Call P실행중(False)
            util.SIGN(GetString(2914238), 2, GetString(2914264), True, False, True)
            Exit Sub
        End If


        ' In one mode two header captions are replaced.
        If Me.WORK = GetString(2914276) Then
            Me.HANDLE_PRINT.fpS.ColumnHeader.Cells(0, Me.HANDLE_PRINT.pos(GetString(2914288), True)).Text = GetString(2914300)
            Me.HANDLE_PRINT.fpS.ColumnHeader.Cells(0, Me.HANDLE_PRINT.pos(GetString(2914312), True)).Text = GetString(2914322)
        End If

        If Me.ck품목집계_장미.Checked = True Then


            With Me.HANDLE_PRINT.fpS
                .RowCount += 1
                최종행 = .RowCount - 1
                ' The first summary row spans all columns and shows n전산입금 and n전산매출금액.
                .Cells(최종행, 0).ColumnSpan = .ColumnCount
                .Cells(최종행, 0).Text = GetString(2914332) + TRA(n전산입금, xxPICGUM, GetString(2914346), -1, -1) + GetString(2914352) + TRA(n전산매출금액, xxPICGUM, GetString(2914370), -1, -1)

                ' A blank spanning row separates the summary from the code table.
                .RowCount += 1
                최종행 = .RowCount - 1
                .Cells(최종행, 0).ColumnSpan = .ColumnCount

                ' Gray heading row for the code table; columns from 5 onward are merged into one
                ' cell.
                .RowCount += 1
                최종행 = .RowCount - 1
                .Cells(최종행, 5).ColumnSpan = 5
                .Rows(최종행).BackColor = Color.LightGray
                .Cells(최종행, 1).Text = GetString(2914376)
                .Cells(최종행, 2).Text = GetString(2914384)
                .Cells(최종행, 3).Text = GetString(2914392)
                .Cells(최종행, 4).Text = GetString(2914406)
            End With


            ' Scratch sheet with one row per code in arrCurCODE, filled from dv년월 and the in/out
            ' counts at the same index.
            B_Style = New FarPoint.Win.Spread.SheetView
            B_Style.DefaultStyle.CellType = util_Farpoint.TxtCell
            B_Style.RowCount = arrCurCODE.Length
            B_Style.ColumnCount = 5
            For n추가 = 0 To arrCurCODE.Length - 1
                found추가 = dv년월.Find(arrCurCODE(n추가))
                If found추가 > -1 Then
                    B_Style.Cells(n추가, 1).Text = dv년월(found추가)(GetString(2914420))
                    B_Style.Cells(n추가, 2).Text = dv년월(found추가)(GetString(2914432))
                End If
                B_Style.Cells(n추가, 3).Text = TRA(arrCurINCNT(n추가), xxPICEA, GetString(2914442), -1, -1)
                B_Style.Cells(n추가, 4).Text = TRA(arrCurOUTCNT(n추가), xxPICEA, GetString(2914448), -1, -1)
            Next

            ' Sorted ascending by column 1, then by column 2.
            A_SORT(0) = New FarPoint.Win.Spread.SortInfo(1, True, _
                                                    System.Collections.Comparer.Default)
            A_SORT(1) = New FarPoint.Win.Spread.SortInfo(2, True, _
                                                    System.Collections.Comparer.Default)

            B_Style.SortRows(0, B_Style.RowCount, A_SORT)
            B_Style.SetColumnMerge(1, FarPoint.Win.Spread.Model.MergePolicy.Always)
            업체명 = GetString(2914454)
            ' 업체명 holds the last printed column-1 value, so after sorting each value appears only
            ' on the first of its consecutive rows.
            For n추가 = 0 To B_Style.RowCount - 1
                With Me.HANDLE_PRINT.fpS
                    .RowCount += 1
                    최종행 = .RowCount - 1
                    .Cells(최종행, 5).ColumnSpan = 5
                    If 업체명 <> B_Style.Cells(n추가, 1).Text Then
                        .Cells(최종행, 1).Text = B_Style.Cells(n추가, 1).Text
                        업체명 = B_Style.Cells(n추가, 1).Text
                    End If
                    .Cells(최종행, 2).Text = B_Style.Cells(n추가, 2).Text
                    .Cells(최종행, 3).Text = B_Style.Cells(n추가, 3).Text
                    .Cells(최종행, 4).Text = B_Style.Cells(n추가, 4).Text
                End With
            Next
        Else
            ' Outside 장미 mode the print form adds its totals, with per-item subtotals controlled
            ' by ck한건소계표시.
            HANDLE_PRINT.P합계표시(True, False, GetString(2914476), 0, ck한건소계표시.Checked, 1, False)
        End If


        ' Set last, so Timer1_Tick shows the print form only after every row has been written.
        Me.lwh완료 = True
        Finally
            ' OleDbConnection.Close may be called again after the earlier Close; this call covers
            ' the paths that leave before it.
            CONN.Close()
        End Try
    End Sub

    Private Sub tb거래처시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
        ' The label is shown only while both range boxes are blank after trimming.
        If Me.tb거래처시작범위.Text.Trim = "" And Me.tb거래처끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If
    End Sub


    Private Sub PANIL2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Aborts a worker that may still be writing into the print form before this form closes.
        If Not P스레드 Is Nothing Then P스레드.Abort()
    End Sub

    ''' <summary>
    ''' Because Load sets KeyPreview, Escape closes the form even when a child control has focus.
    ''' </summary>
    Private Sub PANIL2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub ck품목집계_장미_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck품목집계_장미.CheckedChanged
        ' dt2 is disabled in 장미 mode because the worker replaces the end with the start; every
        ' toggle also resets dt1 to x가상시계.
        If Me.ck품목집계_장미.Checked = True Then
            dt2.Enabled = False
        Else
            dt2.Enabled = True
        End If
        dt1.Value = x가상시계
    End Sub

End Class
