' Builds a per-row sales or collection report for a chosen date range and shows it in a new
' frmPRINT window. bt인쇄 checks the period and starts a worker thread on Cal산출, which reads OleDb
' tables into DataTables and writes one spread row per TB1 record. It then adds each TB3 and TB4
' record onto the row whose 거래선코드 matches, and keeps report-wide totals in the ir* fields.
' KyesanGongsik (WORK = 1) or MisuSujinGongsik (WORK = 2) then turns the raw cell values into
' formatted text, removes empty rows, and adds subtotal and optional final-total rows. The worker
' and the UI thread share IpBarX and PrintGO: Timer1, enabled by ProgMAKE(True), copies IpBarX
' into the progress bar and shows frmPRT once PrintGO is set.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.Data.OleDb

Public Class SASIL
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Picks which report is built. 1 selects the 경비 column layout and KyesanGongsik. 2 selects the
    ''' 수금 layout, the extra 장미수금 query, the 수금기준 roll-up and MisuSujinGongsik. The constructor sets
    ''' it, and so does rd경비_CheckedChanged whenever the radio buttons change.
    ''' </summary>
    Public WORK As Integer = 1

    ''' <summary>
    ''' ISAYUN and the fields down to IPANKD hold values from the record currently being processed
    ''' in Cal산출's TB3 and TB4 loops. They are overwritten for every record and only carry data into
    ''' the MainUt.DAECHAF, Q원가 and ITEMMARG calls.
    ''' </summary>
    Dim ISAYUN As String

    Dim KISUNUM, KISUFIELD As Integer
    Dim ISAGUN, SAYUN3, SAYUN22 As Integer
    Dim DanGA As Decimal
    Dim DanWEE, NNAPGUM, SNUMBER As Decimal
    Dim IPANKD As Integer
    ''' <summary>
    ''' Runs Cal산출 off the UI thread. bt종료_Click and SASIL_Closing abort it, and it stays Nothing
    ''' until the first bt인쇄 click.
    ''' </summary>
    Dim thdSASIL As System.Threading.Thread

    ''' <summary>
    ''' Count of processed records. The worker and both formatting passes add 1 per record or row,
    ''' and ReadyBARprn copies it into PBar1 on each timer tick.
    ''' </summary>
    Dim IpBarX As Integer
    ''' <summary>
    ''' Set to True only as the very last step of a Cal산출 run that left rows in the spread.
    ''' Timer1_Tick reacts by showing frmPRT, and ProgMAKE resets the flag so the window is shown
    ''' once.
    ''' </summary>
    Dim PrintGO As Boolean
    ''' <summary>
    ''' Start time in seconds from util.ToSECOND, recorded by ProgMAKE(True). Timer1_Tick subtracts
    ''' it from the current time to show the elapsed time.
    ''' </summary>
    Dim Timer_Sec As Integer
    ''' <summary>
    ''' Picker values as util.DTOC strings. The first two characters of ISDATE choose the 장수금 and
    ''' 장미수금 table suffix, and both strings bound the 거래일자 filter on the 수금 tables.
    ''' </summary>
    Dim ISDATE, IEDATE As String
    ''' <summary>
    ''' Passed to config.DemoCheck in bt인쇄_Click and then used as the bounds of the 수금 table loop in
    ''' Cal산출. Nothing else in this form assigns them.
    ''' </summary>
    Dim ISD, IED As Integer
    ''' <summary>
    ''' Elements 0 to 2 of the MainUt.NTXSEL result. ISJUMBUN1 becomes the last AND term of the 장수금
    ''' WHERE clause, ISJUMBUN2 the ORDER BY list, and ISJUMBUN3 is passed to MainUt.P정렬범위 to build
    ''' the subtitle.
    ''' </summary>
    Dim ISJUMBUN1, ISJUMBUN2, ISJUMBUN3 As String
    Dim ISADATA() As String
    '
    Dim irG경비 As Decimal
    ''' <summary>
    ''' irG경비 and irG미반환 are sums of TB1's 경비기준 and 미반환액, each multiplied by 10000. They are written
    ''' only into the 최종합계 row.
    ''' </summary>
    Dim irG미반환 As Decimal
    ''' <summary>
    ''' The irR* totals add up TB4 records whose 거래선코드 matched a spread row. The formatting passes
    ''' use irR회수MinusDC and irR회수Sum as the denominators of the per-row share ratios.
    ''' </summary>
    Dim irR회수MinusDC As Decimal
    Dim irR회수Sum As Decimal
    Dim irR할인 As Decimal
    Dim irR미매출Sum As Decimal
    ''' <summary>
    ''' The irM* totals add up TB4 records for which util.FnumSCAN found no row. They appear only in
    ''' the optional 미산출금액 row and are folded into 최종합계.
    ''' </summary>
    Dim irM회수MinusDC As Decimal
    Dim irM회수Sum As Decimal
    Dim irM할인 As Decimal
    Dim irM미매출Sum As Decimal
    '
    Dim frmPRT As frmPRINT

    Sub New()
        MyBase.New()

        '   Windows 폼 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' CInt raises an exception if WORK is not numeric. Any value other than 1 makes SASIL_Load
    ''' check rd수금, which in turn sets the field to 2.
    ''' </summary>
    Sub New(ByVal WORK As String)
        MyBase.New()

        '   Windows 폼 디자이너에 필요합니다.
        InitializeComponent()
        Me.WORK = CInt(WORK)
    End Sub

    ''' <summary>
    ''' Prepares the form before it is shown: colors, labels, the sort list and the default period,
    ''' which is the current month of config.x가상시계. KeyPreview lets SASIL_KeyUp catch Escape
    ''' whatever control has focus.
    ''' </summary>
    Private Sub SASIL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-> 폼 환경설정 읽기
        Me.KeyPreview = True
        ' A cfgFCOLOR of 0 keeps the system control color. Any other value paints the form with
        ' the configured menu color and restyles the two buttons to match.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, New Button() {bt인쇄, bt종료})
        End If

        ck실적없는사원.Text = "실적이 없는 " & config.SaName & " 출력"
        ' Called here with -1 to fill the sort list. Cal산출 later calls NTXSEL again with
        ' SelectedIndex + 1, so the list order decides which sort definition is used.
        cb사원정렬.DataSource = MainUt.NTXSEL("LORMELIA", -1, "", "")

        cb사원정렬.MaxDropDownItems = 20

        gb사원출력범위.Text = config.SaName & "출력범위"

        ' The earliest selectable date is January 1 of the year taken as four characters from
        ' config.svSTARTYEAR.
        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & "-01-01")
        ' If DTOC produces yyyy-MM-dd, the first 8 characters keep yyyy-MM-, and appending 01
        ' gives the first day of that month.
        dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
        dt2.MinDate = dt1.MinDate
        ' util.ENDDAY gives the last day of the month of the virtual clock, so dt1 to dt2 covers
        ' the whole month.
        dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년 MM월 dd일"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년 MM월 dd일"

        ' Setting Checked raises rd경비_CheckedChanged, which sets WORK again and picks the window
        ' title.
        If Me.WORK = 1 Then
            rd경비.Checked = True
        Else
            rd수금.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the real system date. Every other period button works from config.x가상시계 or from dt1.
    ''' </summary>
    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click
        '---------------------------------------------------------------
        '  금월 클릭
        '---------------------------------------------------------------
        Dim EX As Exception
        ' Conversion or range errors are swallowed. The pickers then keep whatever had been
        ' assigned before the failure.
        Try
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        Catch EX
        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click
        '---------------------------------------------------------------
        '  전월 클릭
        '---------------------------------------------------------------
        Dim EX As Exception
        Try
            ' Steps back from dt1's current month rather than from the clock, so each click moves
            ' one more month back. dt2 is then set to the month end of the new dt1.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value, False, 0)))
        Catch EX
        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
        '---------------------------------------------------------------
        '  전주 클릭
        '---------------------------------------------------------------
        Dim DNO As Integer
        Dim EX As Exception
        ' DayOfWeek is 0 for Sunday. If dt1 falls on a Wednesday (DNO = 3), going back 3 + 7 = 10
        ' days reaches the Sunday of the previous week, and dt2 becomes the Saturday six days
        ' after it.
        DNO = dt1.Value.DayOfWeek
        Try
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1 * DNO - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch EX
        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
        '---------------------------------------------------------------
        '  전일 클릭
        '---------------------------------------------------------------
        Dim EX As Exception
        Try
            ' Moves one day back from dt1 and makes the range a single day.
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch EX
        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click
        '---------------------------------------------------------------
        '  금주 클릭
        '---------------------------------------------------------------
        Dim DNO As Integer
        ' Gives the Sunday-to-Saturday week of the virtual clock. With DNO = 3 the range is
        ' AddDays(-3) to AddDays(3).
        DNO = config.x가상시계.DayOfWeek
        Try
            dt1.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(-1 * DNO), False, 0))
            dt2.Value = util.CTOD(util.DTOC(config.x가상시계.AddDays(6 - DNO), False, 0))
        Catch EX As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금년.Click
        '---------------------------------------------------------------
        '  금년 클릭
        '---------------------------------------------------------------
        Dim EX As Exception
        Try
            ' AddYears(0) leaves the date unchanged. Only the first four characters, the year, are
            ' kept, and the year's first and last days are appended.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch EX
        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전년.Click
        '---------------------------------------------------------------
        '  전년 클릭
        '---------------------------------------------------------------
        Dim EX As Exception
        Try
            ' Works from dt1's current year, so repeated clicks walk back one year at a time. dt2
            ' is set to December 31 of the new dt1 year.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value, False, 0), 4) & "-12-31")
        Catch EX
        End Try
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler and it runs once for each button that changes. The
    ''' result depends only on rd경비.Checked, so both calls agree. Me.Text is copied into the frmPRT
    ''' title later.
    ''' </summary>
    Private Sub rd경비_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd경비.CheckedChanged, rd수금.CheckedChanged
        If rd경비.Checked Then
            WORK = 1
            Me.Text = "사원별 발생 영업실적"
        Else
            WORK = 2
            Me.Text = "사원별 수금 영업실적"
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and is the only place frmPRT is shown. ProgMAKE(False) stops the timer
    ''' and clears PrintGO before Show, so the window opens once. A 독립창 setting of 0 makes it an MDI
    ''' child of config.n메인폼.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ReadyBARprn()
        Dim LEVC As Integer = util.ToSECOND(Now) - Timer_Sec
        If LEVC > 0 Then lbTIME.Text = util.ToTIME(LEVC, False)
        If PrintGO = True Then
            ProgMAKE(False)
            If util.cfg숫자("독립창", "0", "") = 0 Then frmPRT.MdiParent = config.n메인폼
            frmPRT.Show()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing until Cal산출 has set a positive Maximum, and also when the counter has passed
    ''' it. Example: 37 of 120 displays 30.8%.
    ''' </summary>
    Private Sub ReadyBARprn()
        If PBar1.Maximum <= 0 Or IpBarX > PBar1.Maximum Then Exit Sub
        PBar1.Value = IpBarX
        lbPer.Text = util.ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"
    End Sub

    ''' <summary>
    ''' True locks every input group, starts Timer1, records the start time and relabels bt종료 as a
    ''' stop button. False reverses this. Both cases clear PrintGO and the progress counter.
    ''' </summary>
    Private Sub ProgMAKE(ByVal bool As Boolean)
        PrintGO = False

        Timer1.Enabled = bool
        bt인쇄.Enabled = Not bool
        gb사원출력범위.Enabled = Not bool
        gb출력기간.Enabled = Not bool
        gb양식.Enabled = Not bool
        gb선택사항.Enabled = Not bool

        If bool Then
            Timer_Sec = util.ToSECOND(Now)
            bt종료.Text = "계산 중지"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종     료"
        End If
        IpBarX = 0
        ReadyBARprn()
    End Sub

    ''' <summary>
    ''' The caption set by ProgMAKE decides the action. Trim removes only outer spaces, so the inner
    ''' spacing must match the "종     료" text exactly for the form to close rather than abort the
    ''' worker.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        '-----------------------------------------------------------
        ' PRINT 폼 종료
        '-----------------------------------------------------------
        If bt종료.Text.Trim() = "종     료" Then
            Me.Close()
        Else
            thdSASIL.Abort()
            ProgMAKE(False)
        End If
    End Sub

    ''' <summary>
    ''' Validates the period, applies the WORK = 2 restrictions, then starts the worker.
    ''' ProgMAKE(True) runs before the thread starts so the timer is already polling when work
    ''' begins.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        '-----------------------------------------------------------
        '  미리보기 클릭
        '-----------------------------------------------------------
        ISDATE = util.DTOC(dt1.Value, False, 0)
        IEDATE = util.DTOC(dt2.Value, False, 0)
        If config.DemoCheck(ISDATE, IEDATE, ISD, IED, True) = False Then Exit Sub

        '-> 제한
        If WORK = 2 And config.svFACC2 <> 2 Then
            MsgBox("'수금기준 손익계산'은 'A/S급요금제'의 상용버전에서 사용하실 수 있읍니다.")
            Exit Sub
        End If
        If WORK = 2 Then
            ' The month of ISDATE, derived through util.MONTHCH2, must pass MainUt.MISUCHECK
            ' before a collection-based report runs.
            If MainUt.MISUCHECK("미수관리", util.MONTHCH2(ISDATE, "월"), Nothing) = False Then
                Exit Sub
            End If

        End If

        Me.Cursor = Cursors.WaitCursor
        ProgMAKE(True)

        ' A new frmPRINT is created for each run and registered in config.al독립폼 with an empty
        ' string beside it.
        frmPRT = New frmPRINT
        config.al독립폼.Add(New Object() {frmPRT, ""})

        ' Cal산출 runs on this thread, so its changes to this form's controls go through Me.Invoke.
        thdSASIL = New System.Threading.Thread(AddressOf Cal산출)
        thdSASIL.Start()

    End Sub

    ''' <summary>
    ''' Fills frmPRT in four stages: column definitions, data loads, row building with per-record
    ''' accumulation, and a WORK-specific formatting pass. Each early exit resets the controls
    ''' through Me.Invoke. PrintGO is set only when the spread still has rows at the end.
    ''' </summary>
    Private Sub Cal산출()
        '-----------------------------------------------------------
        '  사원별 실적 산출
        '-----------------------------------------------------------
        Dim frmMargin As CDatePrice
        frmPRT.Text = util.STRT(Me.Text, "양식", "")
        frmPRT.Title = frmPRT.Text
        ' A generic width default that is replaced below by the WORK-specific string.
        frmPRT.c환경폭디폴트 = "폭디폴트,유수금," & util.REPL("20,", 20)
        frmPRT.c환경폰트디폴트 = util.ASPACE("폰트,", 20) & "돋움체,10,,,,,,,,,,,,"
        '-> FIELD 정의
        ISADATA = MainUt.NTXSEL("LORMELIA", cb사원정렬.SelectedIndex + 1, tb사원시작범위.Text, tb사원끝범위.Text)

        ' ISADATA must hold at least three elements, since indexes 0 to 2 are read directly.
        ISJUMBUN1 = ISADATA(0)
        ISJUMBUN2 = ISADATA(1)
        ISJUMBUN3 = ISADATA(2)

        Dim DA1 As OleDbDataAdapter
        Dim CNN As OleDbConnection
        Dim FOR_CNT As Integer
        Dim TB1, TB4, TB3 As DataTable
        Dim IDNO As Integer
        Dim ikPRICE As Decimal
        Dim IPOS As Integer
        Dim ISORTFLD As String = ISJUMBUN2
        ' If "DecodeList" occurs in ISJUMBUN2, only the text before it is kept as the field read
        ' into 비고현장. For example, if it starts at position 6, characters 1 to 5 are kept.
        IPOS = util.drAT("DecodeList", ISJUMBUN2, False)
        If IPOS > 0 Then
            ISORTFLD = util.SUBS(ISORTFLD, 1, IPOS - 1)
        End If

        ' When sorting by 거래선코드, subtotals are switched off (ck소계 unchecked, tb소계 set to 0), the
        ' ORDER BY becomes 가나다순, and ISJUMBUN1 is passed through util.STRT with "." and "거래선.".
        If ISORTFLD = "거래선코드" Then
            Me.Invoke(New MethodInvoker(Sub()
                                            ck소계.Checked = False
                                            tb소계.Text = 0
                                        End Sub))
            ISORTFLD = "거래선코드"
            ISJUMBUN2 = "가나다순"
            ISJUMBUN1 = util.STRT(ISJUMBUN1, ".", "거래선.")
        ElseIf ISORTFLD = "SELECT 본현장코드" Then
            Me.Invoke(New MethodInvoker(Sub() tb소계.Text = 0))
        End If

        '=> SET_FREE 모드에선 사원 선택 못하도록....
        If config.x사원고정 <> 0 And util.cfg숫자("사원고정", "0", "") = 0 Then
            Me.Invoke(New MethodInvoker(Sub()
                                            gb사원출력범위.Visible = False
                                            ck미산출자료출력.Checked = False
                                            ck미산출자료출력.Enabled = False
                                        End Sub))
            If ISJUMBUN1 = "" Then
                ISJUMBUN1 = "사원>0 AND 사원<=" & config.x사원고정
            Else
                ISJUMBUN1 = ISJUMBUN1 & " AND 사원>0 AND 사원<=" & config.x사원고정
            End If
        End If
        '
        '----------------------------------------------
        ' FPS 주요 SETTING
        '----------------------------------------------
        Dim DNUMBER As Decimal
        Dim GUGAN, ipRow As Integer
        Dim SQL1 As String
        Dim ISCNT As Integer
        Dim innKISU As Decimal
        ' The two subtitle entries are a year-range text and the range description built by
        ' MainUt.P정렬범위 from ISJUMBUN3 and the range boxes.
        frmPRT.SubTitle = New String() {util.YEAR4(ISDATE) & "년 " & util.YEAR4(IEDATE), MainUt.P정렬범위(ISJUMBUN3, tb사원시작범위.Text, tb사원끝범위.Text, False, False)}

        ' WORK = 1 defines 12 column entries and WORK = 2 defines 14. The matching width default
        ' names the report-specific columns that the later pos lookups refer to.
        If WORK = 1 Then
            frmPRT.spFIELD = New String(,) {{"코드", "", ""}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"코드", "", ""}, _
                                            {"폭", "#######0.00배", "율"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", "#######0.00%", ""}, _
                                            {"코드", "", ""}, _
                                            {"폭", config.xxPICEA, "합"}, _
                                            {"폭", config.xxPICEA, "합"}}
            frmPRT.c환경폭디폴트 = "폭디폴트,수금기준,경비기준,비고현장,이익금,이익율,"
        Else
            frmPRT.spFIELD = New String(,) {{"코드", "", ""}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", "", ""}, _
                                            {"폭", "", ""}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", "", ""}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}, _
                                            {"폭", config.xxPICGUM, "합"}}
            frmPRT.c환경폭디폴트 = "폭디폴트,발생기준,회수기준,반환기준,차액,마이너스,할인기준,이익기준,미매출,비고현장,"
        End If

        ' Every extension option except 환경 is switched on with "1".
        frmPRT.spEXTEND = New String(,) {{"환경", ""}, _
                                        {"제목", "1"}, _
                                        {"인쇄", "1"}, _
                                        {"필드정의", "1"}, _
                                        {"테두리", "1"}, _
                                        {"셀폭조절", "1"}, _
                                        {"데이터표시", "1"}, _
                                        {"칼럼테두리", "1"}, _
                                        {"합계", "1"}, _
                                        {"소계", "1"}, _
                                        {"정렬", "1"}, _
                                        {"페이지", "1"}, _
                                        {"여백", "1"}}

        frmPRT.fpS.ColumnHeader.Cells(0, 0).Text = config.SaName

        frmPRT.Text = Me.Text
        frmPRT.Title = frmPRT.Text
        ' Called after spFIELD, spEXTEND and the titles are set, and before any cell is written
        ' through pos.
        frmPRT.fp정의(False, True)

        '-> 수금테이블 불러오기
        CNN = New OleDbConnection(config.ConnStr)

        ' All three tables start out empty, so the TB3 row count used for the progress maximum is
        ' 0 when WORK = 1 and 장미수금 is never read.
        TB1 = New DataTable
        TB3 = New DataTable
        TB4 = New DataTable

        SQL1 = ""

        ' The connection is opened before the Try. Its Finally closes it on every path, including
        ' the Exit Sub calls inside.
        CNN.Open()
        ' The 장수금 table is chosen by the first two characters of ISDATE. The IIF turns 거래량 into 0
        ' for 미출 rows, so only non-미출 rows with 거래량 = 1 are excluded, along with 본사판매구분 6 and 9.
        ' ISJUMBUN1 is appended as the final AND term, so it must be a valid condition.
        Try
        '
        '----------------------------------------------------------------------
        ' ★ 1. DataTable 자료 가져오기
        '----------------------------------------------------------------------
        SQL1 = "SELECT *, 본사판매구분 as 현장판매구분 FROM " & "장수금" & util.drLEFT(ISDATE, 2) _
            & " WHERE IIF(발생구분='미출',0,거래량) <> 1 AND " _
            & "본사판매구분 <> '6' AND 본사판매구분 <> '9' AND " _
            & ISJUMBUN1 & _
            " ORDER BY " & ISJUMBUN2
        '
        DA1 = New OleDbDataAdapter(SQL1, CNN)
        Try
            ' On failure the UI is reset through Invoke and the message is shown. The worker then
            ' returns without setting PrintGO.
            DA1.Fill(TB1)
        Catch EX As Exception
            Me.Invoke(New MethodInvoker(Sub()
                                            Me.Cursor = Cursors.Arrow
                                            ProgMAKE(False)
                                        End Sub))
            MsgBox(EX.Message)
            Exit Sub
        End Try
        '
        If WORK = 2 Then
            ' Loads 분류 '0' rows from 장미수금 dated from the first day of ISDATE's month onward. These
            ' are added to 발생기준 in section 3.1.1.
            SQL1 = "SELECT 거래선,판매구분,본사판매구분, 본사판매금,본사판매횟수, 현장판매구분, 현장판매금,현장판매횟수 FROM " & "장미수금" & util.drLEFT(ISDATE, 2) _
                & " WHERE (일자 >= '" & util.drLEFT(ISDATE, 8) _
                & "01') AND 분류 = '0'"
            '
            DA1 = New OleDbDataAdapter(SQL1, CNN)
            Try
                DA1.Fill(TB3)            ' 미매출
            Catch EX As Exception
                Me.Invoke(New MethodInvoker(Sub()
                                                ProgMAKE(False)
                                                Me.Cursor = Cursors.Arrow
                                            End Sub))
                MsgBox(EX.Message)
                Exit Sub
            End Try

        End If
        '
        '----------------------------------------------------------------------
        '-> 1.2 월별수금
        '----------------------------------------------------------------------
        For IDNO = ISD To IED
            ' Queries one 수금 table per value from ISD to IED, each filtered to the selected 거래일자
            ' range. Fill adds rows to an existing DataTable, so TB4 collects the records of every
            ' table in turn.
            SQL1 = "SELECT * FROM " & "수금" & util.cYY(IDNO) _
                & " WHERE 거래일자 >= '" & ISDATE & "' AND 거래일자 <= '" & IEDATE & "' ORDER BY 수금일,수금연번"
            '
            DA1 = New OleDbDataAdapter(SQL1, CNN)
            Try
                DA1.Fill(TB4)
            Catch EX As Exception
                Me.Invoke(New MethodInvoker(Sub()
                                                ProgMAKE(False)
                                                Me.Cursor = Cursors.Arrow
                                            End Sub))
                MsgBox(EX.Message)
                Exit Sub
            End Try
        Next
        '
        '----------------------------------------------------------------------
        '-> 2. PROGRESS BAR 세팅
        '----------------------------------------------------------------------
        ISCNT = TB1.Rows.Count * 2 + TB3.Rows.Count + TB4.Rows.Count
        ' GUGAN is a month number derived from ISDATE. The WORK = 2 roll-up adds 매출기준01 up to
        ' 매출기준(GUGAN-1), so for GUGAN = 4 it adds columns 01 to 03, and for GUGAN = 1 it adds
        ' none.
        GUGAN = util.MONTH(util.CTOD(util.YEAR4(ISDATE)))
        ' TB1 is counted twice because each of its rows is visited once while building and once in
        ' the formatting pass. For example, 50 TB1, 0 TB3 and 300 TB4 rows give a maximum of 400.
        Me.Invoke(New MethodInvoker(Sub() PBar1.Maximum = ISCNT))
        IpBarX = 0
        Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.Arrow))
        '
        irG미반환 = 0
        ' These totals are fields that survive between runs, so they are reset here before
        ' accumulating again.
        irG경비 = 0
        '
        frmPRT.fpS.RowCount = TB1.Rows.Count
        ' Exactly one spread row is created per TB1 record, in TB1 order. The spread rows are
        ' later found by 거래선코드.
        ipRow = -1
        For FOR_CNT = 0 To TB1.Rows.Count - 1
            IpBarX = IpBarX + 1
            ipRow = ipRow + 1
            ' This cell is the key util.FnumSCAN searches when TB3 and TB4 records are matched to
            ' rows.
            frmPRT.fpS.Cells(ipRow, frmPRT.pos("거래선코드", True)).Text = TB1.Rows(FOR_CNT).Item("거래선코드")
            frmPRT.fpS.Cells(ipRow, frmPRT.pos("거래선명", True)).Text = TB1.Rows(FOR_CNT).Item("거래선명")

            ' With tb소계 at 0 or below, 비고현장 holds the whole sort field. Otherwise it holds only
            ' the first tb소계 characters, so with 3, rows whose values share three leading
            ' characters get the same 비고현장 text.
            If tb소계.Text <= 0 Then
                frmPRT.fpS.Cells(ipRow, frmPRT.pos("비고현장", True)).Text = util.NullToStr(TB1.Rows(FOR_CNT).Item(ISORTFLD))
            Else
                frmPRT.fpS.Cells(ipRow, frmPRT.pos("비고현장", True)).Text = util.drLEFT(util.NullToStr(TB1.Rows(FOR_CNT).Item(ISORTFLD)), tb소계.Text)
            End If
            '
            '-> 수금기준일 경우 월별 매출기준을 더해준다
            If WORK = 2 Then
                ' In a collection report, 수금기준 is the record's 수금기준 plus its 매출기준 columns for the
                ' months before GUGAN.
                ikPRICE = util.NullToNum(TB1.Rows(FOR_CNT).Item("수금기준"))
                For IDNO = 1 To GUGAN - 1
                    ikPRICE = ikPRICE + util.NullToNum(TB1.Rows(FOR_CNT).Item("매출기준" & util.STRZERO(IDNO, 2)))
                Next
                frmPRT.fpS.Cells(ipRow, frmPRT.pos("수금기준", True)).Value = ikPRICE
            End If
            ' The 경비기준 and 미반환액 cells keep their raw values, which the formatting passes multiply
            ' by 10000. The totals below apply the same factor straight away.
            frmPRT.fpS.Cells(ipRow, frmPRT.pos("경비기준", True)).Value = util.NullToNum(TB1.Rows(FOR_CNT).Item("경비기준"))
            frmPRT.fpS.Cells(ipRow, frmPRT.pos("미반환액", True)).Value = util.NullToNum(TB1.Rows(FOR_CNT).Item("미반환액"))
            irG경비 = irG경비 + (util.NullToNum(TB1.Rows(FOR_CNT).Item("경비기준")) * 10000)
            irG미반환 = irG미반환 + (util.NullToNum(TB1.Rows(FOR_CNT).Item("미반환액")) * 10000)
        Next

        ' Only happens when 장수금 returned no rows. The message is shown and PrintGO stays False.
        If frmPRT.fpS.RowCount = 0 Then
            Me.Invoke(New MethodInvoker(Sub() ProgMAKE(False)))
            util.SIGN("현 내  역  없  음!!", 2)
            Exit Sub
        End If

        '----------------------------------------------------------------------
        '-> 3.1.1 미수관리(월별) 자료로직
        '----------------------------------------------------------------------
        If WORK = 2 Then
            ' Records with no matching spread row (FnumSCAN returns -1) and records with 판매구분 8
            ' add nothing. Each other record adds the MainUt.DAECHAF result to 발생기준.
            For FOR_CNT = 0 To TB3.Rows.Count - 1
                IpBarX = IpBarX + 1
                ISAGUN = CInt(TB3.Rows(FOR_CNT).Item("판매구분"))
                SAYUN22 = CInt(TB3.Rows(FOR_CNT).Item("본사판매횟수"))
                NNAPGUM = CDec(TB3.Rows(FOR_CNT).Item("본사판매금"))
                SNUMBER = CDec(TB3.Rows(FOR_CNT).Item("현장판매금"))
                ipRow = util.FnumSCAN(frmPRT.fp, CInt(TB3.Rows(FOR_CNT).Item("거래선")), frmPRT.pos("거래선코드", True))
                If ipRow > -1 Then
                    If ISAGUN <> 8 Then
                        frmPRT.fpS.Cells(ipRow, frmPRT.pos("발생기준", True)).Value += MainUt.DAECHAF(ISAGUN, SAYUN22, NNAPGUM, SNUMBER)
                    End If
                End If
            Next
        End If
        '----------------------------------------------------------------------
        '-> 3.1.2 월별수금
        '----------------------------------------------------------------------
        irR회수MinusDC = 0
        ' The category totals are reset for each run, just like irG* above.
        irR회수Sum = 0
        irR할인 = 0
        irR미매출Sum = 0
        irM회수MinusDC = 0
        irM회수Sum = 0
        irM할인 = 0
        irM미매출Sum = 0
        '
        If ck이익산출.Checked Then
            ' frmMargin is created only when profit is requested. MainUt.Q원가 is called only inside
            ' the same ck이익산출 check, so a Nothing frmMargin is never passed.
            frmMargin = New CDatePrice(CNN, ISDATE, IEDATE)
        End If

        ' Each record is placed by 경비구분. 7 and 8 go to 할인기준. 11 and 12 with a nonzero 수량 add 수량 to
        ' #DC-. 9 goes to 반환기준. Any other record with 단수 above 0 counts as a sale. Separately, 1,
        ' 5, 11 and 28 also add to 미매출.
        For FOR_CNT = 0 To TB4.Rows.Count - 1
            IpBarX = IpBarX + 1
            IPANKD = CInt(TB4.Rows(FOR_CNT).Item("수금연번"))
            ISAYUN = CStr(TB4.Rows(FOR_CNT).Item("거래선명"))
            KISUFIELD = CInt(TB4.Rows(FOR_CNT).Item("판매구분분류"))
            ISAGUN = CInt(TB4.Rows(FOR_CNT).Item("경비구분"))
            SAYUN3 = CInt(TB4.Rows(FOR_CNT).Item("품목"))
            SAYUN22 = CInt(TB4.Rows(FOR_CNT).Item("단가적용구분"))
            ' Only 단수 goes through util.NullToNum, so a null 단수 counts as 0 and the record skips
            ' the sale branch.
            KISUNUM = CInt(util.NullToNum(TB4.Rows(FOR_CNT).Item("단수")))
            DanGA = CDec(TB4.Rows(FOR_CNT).Item("단가"))
            DanWEE = CDec(TB4.Rows(FOR_CNT).Item("회수재단가"))
            NNAPGUM = CDec(TB4.Rows(FOR_CNT).Item("수금금액"))
            SNUMBER = CDec(TB4.Rows(FOR_CNT).Item("수량"))

            ipRow = util.FnumSCAN(frmPRT.fp, CInt(TB4.Rows(FOR_CNT).Item("거래선코드")), frmPRT.pos("거래선코드", True))
            '
            If ipRow > -1 Then
                ' Applies the same 발생기준 rule as the 장미수금 loop: every matched record except 경비구분 8
                ' adds its DAECHAF result.
                If ISAGUN <> 8 Then
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("발생기준", True)).Value += MainUt.DAECHAF(ISAGUN, SAYUN22, NNAPGUM, SNUMBER)
                End If
            End If
            '
            If ISAGUN = 7 Or ISAGUN = 8 Then
                ' The 수금금액 goes to the matched row's 할인기준 and to irR할인; unmatched records go to
                ' irM할인.
                If ipRow > -1 Then
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("할인기준", True)).Value += NNAPGUM
                    irR할인 = irR할인 + NNAPGUM
                Else
                    irM할인 = irM할인 + NNAPGUM
                End If
            ElseIf (ISAGUN = 11 Or ISAGUN = 12) And SNUMBER <> 0 Then
                If ipRow > -1 Then
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("#DC-", True)).Value += SNUMBER
                    irR할인 = irR할인 + SNUMBER
                Else
                    irM할인 = irM할인 + SNUMBER
                End If
            ElseIf ISAGUN = 9 Then
                ' Returns are added only to matched rows and to no total. This is why the 최종합계
                ' rows show no 반환기준 sum.
                If ipRow > -1 Then
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("반환기준", True)).Value += NNAPGUM
                End If
            ElseIf KISUNUM > 0 Then
                If ck이익산출.Checked Then
                    ' Margin is computed only for 경비구분 1, 3, 19 and 22. util.ASCAN returns -1 when
                    ' the value is not in the list, and every other case leaves DNUMBER at 0.
                    If util.ASCAN(New Integer() {1, 3, 19, 22}, ISAGUN) > -1 Then
                        ' For a non-negative unit price, cost comes from MainUt.Q원가 and margin
                        ' from MainUt.ITEMMARG.
                        If DanGA >= 0 Then
                            innKISU = MainUt.Q원가(frmMargin, ISAYUN, KISUFIELD, ISAGUN, KISUNUM, DanGA, DanWEE, IPANKD, -1, "")
                            DNUMBER = MainUt.ITEMMARG(KISUNUM, DanWEE, innKISU, DanGA)
                        Else '-> 판매금에 마이너스인 경우 마진(VAT,CHA)이 더 느는 이유로....
                            ' With svBANIB_SUN at 0 the margin is computed as usual and then
                            ' negated. Any other setting drops it to 0.
                            If config.svBANIB_SUN = 0 Then
                                innKISU = MainUt.Q원가(frmMargin, ISAYUN, KISUFIELD, ISAGUN, KISUNUM, DanGA, DanWEE, IPANKD, -1, "")
                                DNUMBER = MainUt.ITEMMARG(KISUNUM, DanWEE, innKISU, DanGA)
                                DNUMBER = -DNUMBER
                            Else
                                DNUMBER = 0
                            End If
                        End If
                    Else
                        DNUMBER = 0
                    End If
                Else
                    DNUMBER = 0
                End If
                ' Each sale adds the PANVAT value to 차액, the margin to 이익금, the unit price to 판매금액
                ' and 1 to 차감건수. The same 차액 and margin also go into irR or irM depending on the
                ' match.
                If ipRow > -1 Then
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("차액", True)).Value += MainUt.PANVAT(NNAPGUM, SNUMBER)
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("이익금", True)).Value += DNUMBER
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("판매금액", True)).Value += DanGA
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("차감건수", True)).Value += 1
                    irR회수MinusDC = irR회수MinusDC + MainUt.PANVAT(NNAPGUM, SNUMBER)
                    irR회수Sum = irR회수Sum + DNUMBER
                Else
                    irM회수MinusDC = irM회수MinusDC + MainUt.PANVAT(NNAPGUM, SNUMBER)
                    irM회수Sum = irM회수Sum + DNUMBER
                End If
            End If
            '-> 미매출
            If ISAGUN = 1 Or ISAGUN = 5 Or ISAGUN = 11 Or ISAGUN = 28 Then
                ' This test sits outside the if-chain above, so a 경비구분 11 record can add to both
                ' #DC- and 미매출.
                If ipRow > -1 Then
                    frmPRT.fpS.Cells(ipRow, frmPRT.pos("미매출", True)).Value += NNAPGUM
                    irR미매출Sum = irR미매출Sum + NNAPGUM
                Else
                    irM미매출Sum = irM미매출Sum + NNAPGUM
                End If
            End If
        Next

        Finally
            ' Runs even when a failed Fill has already exited the method.
            CNN.Close()
        End Try

        ' Both passes turn the raw .Value numbers into formatted .Text, and they may delete rows.
        If WORK = 1 Then
            KyesanGongsik(frmPRT)
        Else
            MisuSujinGongsik(frmPRT)
        End If
        ' Catches the case where the formatting pass removed every row.
        If frmPRT.fpS.RowCount = 0 Then
            Me.Invoke(New MethodInvoker(Sub() ProgMAKE(False)))
            util.SIGN("현 내  역  없  음!!", 2)
            Exit Sub
        End If
        frmPRT.fpS.ColumnHeader.Cells(0, 0).Text = config.SaName
        ' Set last so Timer1_Tick never shows a partly filled frmPRT.
        PrintGO = True
    End Sub

    ''' <summary>
    ''' Walks the rows from bottom to top because RemoveRows shifts the rows below the one removed.
    ''' Each kept row gets formatted amounts and ratios. The pass then adds subtotals and the
    ''' optional 미산출금액 and 최종합계 rows, and finally recomputes ratios on the summary rows.
    ''' </summary>
    Private Sub KyesanGongsik(ByVal sender As frmPRINT)    '' 경 비 사 용 분 
        Dim IJJ As Integer
        Dim ICHGCNT As Decimal
        Dim FOR_CNT As Integer
        Dim RSGAP, IIKGUM, WFIL2, RIKYUL, RIKBI, IHALIN, ICHAAK, RRSANG, IDCCNT As Decimal
        '------------------------------------------------------------------
        '-> 1 계 산 하
        '------------------------------------------------------------------
        For FOR_CNT = sender.fpS.RowCount - 1 To 0 Step -1
            IpBarX = IpBarX + 1
            ICHAAK = sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Value
            IHALIN = sender.fpS.Cells(FOR_CNT, sender.pos("할인기준", True)).Value
            IIKGUM = sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Value
            WFIL2 = sender.fpS.Cells(FOR_CNT, sender.pos("경비기준", True)).Value
            IDCCNT = sender.fpS.Cells(FOR_CNT, sender.pos("#DC-", True)).Value
            ICHGCNT = sender.fpS.Cells(FOR_CNT, sender.pos("차감건수", True)).Value
            ' RSGAP divides 차액 by the scaled 경비기준, and RRSANG is the row's share of irR회수MinusDC.
            ' Example: 차액 2,000,000 with 경비기준 50 gives 2,000,000 / 500,000 = 4, shown as 400.00배.
            If ICHAAK = 0 Then
                RSGAP = 0
                RRSANG = 0
            Else
                If WFIL2 = 0 Then
                    RSGAP = 0
                Else
                    RSGAP = ICHAAK / (WFIL2 * 10000)
                End If
                If irR회수MinusDC = 0 Then
                    RRSANG = 0
                Else
                    RRSANG = ICHAAK / irR회수MinusDC
                End If
            End If

            ' RIKBI is the row's 이익금 over the absolute margin total, and RIKYUL is 이익금 over the
            ' absolute 차액. Example: 이익금 300,000 and 차액 -1,500,000 give RIKYUL 0.2, shown as
            ' 20.00%.
            If ICHAAK = 0 Then
                RIKBI = 0
                RIKYUL = 0
            Else
                If irR회수Sum = 0 Then
                    RIKBI = 0
                Else
                    RIKBI = IIKGUM / util.ABS(irR회수Sum)
                End If
                If ICHAAK = 0 Then
                    RIKYUL = 0
                Else
                    RIKYUL = IIKGUM / util.ABS(ICHAAK)
                End If
            End If
            ' A row with zero 차액 is kept only when ck실적없는사원 is checked. Otherwise it is removed
            ' here.
            If ck실적없는사원.Checked Or ICHAAK <> 0 Then
                sender.fpS.Cells(FOR_CNT, sender.pos("경비기준", True)).Text = util.TRG(WFIL2 * 10000, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Text = util.TRG(ICHAAK, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익율", True)).Text = util.TRA(RSGAP * 100, "#######0.00배", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("회수비율", True)).Text = util.TRA(RRSANG * 100, "#######0.00%", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Text = util.TRG(IIKGUM, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("할인기준", True)).Text = util.TRG(IHALIN, config.xxPICGUM)
                ' 이익기준 is 이익금 minus the 할인기준 amount.
                sender.fpS.Cells(FOR_CNT, sender.pos("이익기준", True)).Text = util.TRG(IIKGUM - IHALIN, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익비율", True)).Text = util.TRA(RIKBI * 100, "#######0.00%", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익율2", True)).Text = util.TRA(RIKYUL * 100, "#######0.00%", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("#DC-", True)).Text = util.TRG(IDCCNT, config.xxPICEA)
                sender.fpS.Cells(FOR_CNT, sender.pos("차감건수", True)).Text = util.TRG(ICHGCNT, config.xxPICEA)
            Else
                sender.fpS.RemoveRows(FOR_CNT, 1)
            End If
        Next
        '----------------------------------------------------
        ' 소 계 뿌 려 주 기
        '----------------------------------------------------
        If sender.fpS.RowCount = 0 Then
            Exit Sub
        End If

        ' The first argument uses the same tb소계 test that decided whether 비고현장 holds only a
        ' prefix.
        If tb소계.Text <= 0 Then
            sender.P합계표시(False, False, "소 계", 0, False, 1, False)
        Else
            sender.P합계표시(True, False, "소 계", 0, False, 1, False)
        End If
        '----------------------------------------------------
        ' 합 계 만들어 주기
        '----------------------------------------------------
        Dim ILAST As Integer
        ' Adds rows only if 미산출 output is checked and some unmatched sale amount exists. A 미산출금액
        ' row with the irM totals comes first. Then a 최종합계 row is built by copying the former last
        ' row and replacing its sums with irR plus irM, and 이익기준 with (irR회수Sum − irR할인) +
        ' (irM회수Sum − irM할인).
        If ck미산출자료출력.Checked And irM회수MinusDC <> 0 Then
            ' Records the last row before anything is added, so the copy below uses the row that
            ' was last after P합계표시 ran, not the new 미산출금액 row.
            ILAST = sender.fpS.RowCount - 1
            sender.fpS.RowCount += 1
            FOR_CNT = sender.fpS.RowCount - 1
            sender.fpS.Cells(FOR_CNT, sender.pos("거래선코드", True)).Text = "미산출금액"
            sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Text = util.TRG(irM회수MinusDC, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Text = util.TRG(irM회수Sum, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("할인기준", True)).Text = util.TRG(irM할인, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("이익기준", True)).Text = util.TRG(irM회수Sum - irM할인, config.xxPICGUM)
            sender.fpS.RowCount += 1
            FOR_CNT = sender.fpS.RowCount - 1
            For IJJ = 0 To sender.fpS.ColumnCount - 1
                sender.fpS.Cells(FOR_CNT, IJJ).Text = sender.fpS.Cells(ILAST, IJJ).Text
            Next
            ' Gives the 최종합계 row a top border across all columns to set it apart.
            sender.fpS.Cells(FOR_CNT, 0, FOR_CNT, sender.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
            sender.fpS.Cells(FOR_CNT, sender.pos("거래선코드", True)).Text = "최종합계"
            sender.fpS.Cells(FOR_CNT, sender.pos("경비기준", True)).Text = util.TRG(irG경비, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Text = util.TRG(irR회수MinusDC + irM회수MinusDC, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Text = util.TRG(irR회수Sum + irM회수Sum, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("할인기준", True)).Text = util.TRG(irR할인 + irM할인, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("이익기준", True)).Text = util.TRG(irR회수Sum - irR할인 + irM회수Sum - irM할인, config.xxPICGUM)
        End If
        '---------------------------------------------------------------
        '****    소 계 뿌 려 주 기 *******
        '-----------------------------------------------------------
        For FOR_CNT = 0 To sender.fpS.RowCount - 1
            ' Summary rows are found by the text in column 0: "소 계", "총 계 :", or text starting
            ' with "계:". Their sums are parsed back from formatted text with util.drVAL, and the
            ' ratios are recomputed because ratio cells cannot be added. The 경비기준 text here is
            ' already scaled, so there is no multiplication by 10000, and the share columns are
            ' fixed at 100%.
            If sender.fpS.Cells(FOR_CNT, 0).Text = "소 계" Or sender.fpS.Cells(FOR_CNT, 0).Text = "총 계 :" Or util.drLEFT(sender.fpS.Cells(FOR_CNT, 0).Text, 2) = "계:" Then
                ICHAAK = util.drVAL(sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Text, True)
                IIKGUM = util.drVAL(sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Text, True)
                WFIL2 = util.drVAL(sender.fpS.Cells(FOR_CNT, sender.pos("경비기준", True)).Text, True)

                If ICHAAK = 0 Then
                    RSGAP = 0
                ElseIf WFIL2 = 0 Then
                    RSGAP = 0
                Else
                    RSGAP = ICHAAK / WFIL2
                End If

                If IIKGUM = 0 Or ICHAAK = 0 Then
                    RIKYUL = 0
                Else
                    RIKYUL = IIKGUM / util.ABS(ICHAAK)
                End If

                sender.fpS.Cells(FOR_CNT, sender.pos("이익율", True)).Text = util.TRA(RSGAP * 100, "#######0.00배", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익율2", True)).Text = util.TRA(RIKYUL * 100, "#######0.00%", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("회수비율", True)).Text = util.TRA(100, "#######0.00%", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익비율", True)).Text = util.TRA(100, "#######0.00%", "", -1, -1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Follows the same bottom-up pattern as KyesanGongsik but for the collection report. A row is
    ''' kept when 차액 or 반환기준 is nonzero, or when ck실적없는사원 is checked. The extra columns are 마이너스
    ''' (scaled 미반환액 − 차액), 이익기준 (scaled 경비기준 − 반환기준) and 미반환율.
    ''' </summary>
    Private Sub MisuSujinGongsik(ByVal sender As frmPRINT)  '' 미 수 수 금 분 
        Dim IJJ As Integer
        Dim WFIL1, IHALIN As Decimal
        Dim FOR_CNT As Integer
        Dim IMIMAE, IIKGUM, RBANYUL, IBANHWAN, WFIL2, IMIBAN, RSGAP, ICHAAK, RRSANG As Decimal
        '----------------------------------------------------
        ' 계 산 하
        '----------------------------------------------------
        For FOR_CNT = sender.fpS.RowCount - 1 To 0 Step -1
            IpBarX = IpBarX + 1
            WFIL1 = sender.fpS.Cells(FOR_CNT, sender.pos("수금기준", True)).Value
            IHALIN = sender.fpS.Cells(FOR_CNT, sender.pos("할인기준", True)).Value
            ICHAAK = sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Value
            IIKGUM = sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Value
            IMIBAN = sender.fpS.Cells(FOR_CNT, sender.pos("미반환액", True)).Value
            WFIL2 = sender.fpS.Cells(FOR_CNT, sender.pos("경비기준", True)).Value
            IBANHWAN = sender.fpS.Cells(FOR_CNT, sender.pos("반환기준", True)).Value
            IMIMAE = sender.fpS.Cells(FOR_CNT, sender.pos("미매출", True)).Value
            If ck실적없는사원.Checked Or ICHAAK <> 0 Or IBANHWAN <> 0 Then

                ' RSGAP divides 차액 by the scaled 미반환액, for example 1,000,000 / (20 × 10000) = 5,
                ' shown as 500.00배. RRSANG is the row's share of irR회수MinusDC, and both are 0 when
                ' 차액 is 0.
                If ICHAAK = 0 Then
                    RSGAP = 0
                    RRSANG = 0
                Else
                    If IMIBAN = 0 Then
                        RSGAP = 0
                    Else
                        RSGAP = ICHAAK / (IMIBAN * 10000)
                    End If
                    If irR회수MinusDC = 0 Then
                        RRSANG = 0
                    Else
                        RRSANG = ICHAAK / irR회수MinusDC
                    End If
                End If
                ' RBANYUL is 반환기준 over the scaled 경비기준, and it is 0 when either value is 0.
                If IBANHWAN = 0 Or WFIL2 = 0 Then
                    RBANYUL = 0
                Else
                    RBANYUL = IBANHWAN / (WFIL2 * 10000)
                End If
                sender.fpS.Cells(FOR_CNT, sender.pos("수금기준", True)).Text = util.TRG(WFIL1, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("미반환액", True)).Text = util.TRG(IMIBAN * 10000, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Text = util.TRG(ICHAAK, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익율", True)).Text = util.TRA(RSGAP * 100, "#######0.00배", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("회수비율", True)).Text = util.TRA(RRSANG * 100, "#######0.00%", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("마이너스", True)).Text = util.TRG(IMIBAN * 10000 - ICHAAK, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("경비기준", True)).Text = util.TRG(WFIL2 * 10000, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("반환기준", True)).Text = util.TRG(IBANHWAN, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("미반환율", True)).Text = util.TRA(RBANYUL * 100, "#######0.00%", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익기준", True)).Text = util.TRG(WFIL2 * 10000 - IBANHWAN, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("미매출", True)).Text = util.TRG(IMIMAE, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("발생기준", True)).Text = util.TRG(WFIL1 + IHALIN, config.xxPICGUM)
                sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Text = util.TRG(IIKGUM, config.xxPICGUM)
            Else
                sender.fpS.RemoveRows(FOR_CNT, 1)
            End If
        Next
        '----------------------------------------------
        ' 소 계 뿌 려 주 기
        '----------------------------------------------
        If sender.fpS.RowCount = 0 Then
            Exit Sub
        End If

        ' The first argument follows the same tb소계 rule as in KyesanGongsik.
        If tb소계.Text <= 0 Then
            sender.P합계표시(False, False, "소 계", 0, False, 1, False)
        Else
            sender.P합계표시(True, False, "소 계", 0, False, 1, False)
        End If
        '----------------------------------------------
        ' 합 계 만들어 주기
        '----------------------------------------------
        Dim ILAST As Integer
        ' Unlike the 경비 report, unmatched 미매출 alone is enough to trigger the extra rows. The 최종합계
        ' row also shows irG미반환 and the combined 미매출.
        If ck미산출자료출력.Checked And (irM회수MinusDC <> 0 Or irM미매출Sum <> 0) Then
            ILAST = sender.fpS.RowCount - 1
            sender.fpS.RowCount += 1
            FOR_CNT = sender.fpS.RowCount - 1
            sender.fpS.Cells(FOR_CNT, sender.pos("거래선코드", True)).Text = "미산출금액"
            sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Text = util.TRG(irM회수MinusDC, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("미매출", True)).Text = util.TRG(irM미매출Sum, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Text = util.TRG(irM회수Sum, config.xxPICGUM)
            sender.fpS.RowCount += 1
            FOR_CNT = sender.fpS.RowCount - 1
            For IJJ = 0 To sender.fpS.ColumnCount - 1
                sender.fpS.Cells(FOR_CNT, IJJ).Text = sender.fpS.Cells(ILAST, IJJ).Text
            Next
            sender.fpS.Cells(FOR_CNT, 0, FOR_CNT, sender.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
            sender.fpS.Cells(FOR_CNT, sender.pos("거래선코드", True)).Text = "최종합계"
            sender.fpS.Cells(FOR_CNT, sender.pos("경비기준", True)).Text = util.TRG(irG경비, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Text = util.TRG(irR회수MinusDC + irM회수MinusDC, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("미반환액", True)).Text = util.TRG(irG미반환, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("미매출", True)).Text = util.TRG(irR미매출Sum + irM미매출Sum, config.xxPICGUM)
            sender.fpS.Cells(FOR_CNT, sender.pos("이익금", True)).Text = util.TRG(irR회수Sum + irM회수Sum, config.xxPICGUM)
        End If
        '----------------------------------------------
        ' 소 계 뿌 려 주 기
        '----------------------------------------------
        For FOR_CNT = 0 To sender.fpS.RowCount - 1
            ' Here the text must equal "계:" exactly, whereas KyesanGongsik accepts any text
            ' starting with it. The ratios use the already scaled 미반환액 and 경비기준 text, so there is
            ' no factor of 10000.
            If sender.fpS.Cells(FOR_CNT, 0).Text = "소 계" Or sender.fpS.Cells(FOR_CNT, 0).Text = "총 계 :" Or sender.fpS.Cells(FOR_CNT, 0).Text = "계:" Then
                ICHAAK = util.drVAL(sender.fpS.Cells(FOR_CNT, sender.pos("차액", True)).Text, True)
                IBANHWAN = util.drVAL(sender.fpS.Cells(FOR_CNT, sender.pos("반환기준", True)).Text, True)
                IMIBAN = util.drVAL(sender.fpS.Cells(FOR_CNT, sender.pos("미반환액", True)).Text, True)
                WFIL2 = util.drVAL(sender.fpS.Cells(FOR_CNT, sender.pos("경비기준", True)).Text, True)

                If ICHAAK = 0 Then
                    RSGAP = 0
                ElseIf IMIBAN = 0 Then
                    RSGAP = 0
                Else
                    RSGAP = ICHAAK / IMIBAN
                End If

                If IBANHWAN = 0 Or WFIL2 = 0 Then
                    RBANYUL = 0
                Else
                    RBANYUL = IBANHWAN / WFIL2
                End If
                sender.fpS.Cells(FOR_CNT, sender.pos("이익율", True)).Text = util.TRA(RSGAP * 100, "#######0.00배", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("미반환율", True)).Text = util.TRA(RBANYUL * 100, "#######0.00%", "", -1, -1)
                sender.fpS.Cells(FOR_CNT, sender.pos("회수비율", True)).Text = util.TRA(100, "#######0.00%", "", -1, -1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The whole-range label is shown only while both range boxes are blank after trimming.
    ''' </summary>
    Private Sub tb사원범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원시작범위.KeyUp, tb사원끝범위.KeyUp
        If tb사원시작범위.Text.Trim() = "" And tb사원끝범위.Text.Trim() = "" Then
            lb사원전체출력.Visible = True
        Else
            lb사원전체출력.Visible = False
        End If
    End Sub

    Private Sub SASIL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Only a thread that has actually been started is aborted. Before the first print,
        ' thdSASIL is Nothing and closing simply proceeds.
        If thdSASIL IsNot Nothing Then thdSASIL.Abort()
    End Sub

    Private Sub SASIL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        '-----------------------------------------------------------
        '  각종 키 처리하기
        '-----------------------------------------------------------
        Select Case e.KeyCode
            ' Because KeyPreview is set in SASIL_Load, Escape closes the form from any focused
            ' control. Closing also aborts a running worker through SASIL_Closing.
            Case Windows.Forms.Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

End Class
