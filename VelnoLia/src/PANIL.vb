' Builds a daily sales or purchase summary (chosen by WORK) into a print form's spreadsheet and
' shows that form when the summary is done. bt인쇄_Click checks the period, locks the option
' controls through ckBtn(True), creates a frmPRINT and runs 인쇄령 on a background thread. Timer1
' polls the shared 프로세서번호 counter to drive the progress bar. Once 인쇄령 sets 인쇄中, the timer restores
' the controls and shows the form. 인쇄령 defines columns from a stored layout string, reads
' SUMIL/SUMGE over OleDb, adds amounts into rows found by code, drops empty rows, fills balances,
' formats the cells, then sorts and totals. Five option checkboxes are saved as a "1"/"0" string
' on close and restored on load.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.OleDb

Public Class PANIL

	''' <summary>
	''' Compared only against "판매일보"; every other value, including the empty default, takes the
	''' purchase branches.
	''' </summary>
	Public WORK As String = ""  '"판매일보" "구매일보"
	''' <summary>
	''' Set True only as the last step of PANIL_Load, so 이익간편설정 and ck오늘 ignore the changes Load
	''' itself makes. Without it, setting cb간이이익법.SelectedIndex would show the warning and write the
	''' setting on every open.
	''' </summary>
	Dim q초기ロード As Boolean = False
	''' <summary>
	''' CHDATE through 단위코드 work as per-row scratch values: the second pass of 인쇄령 overwrites them
	''' for each dvFILTER row before reading them.
	''' </summary>
	Dim CHDATE As String
	Dim 전표 As String
	Dim 거래처 As String
	Dim 적요 As String
	Dim 대분류 As String
	Dim 품목 As String
	Dim 품목코드 As Integer
	Dim BONNO As Integer
	Dim 누적 As Integer
	Dim SIPCH As Integer
	Dim 적요번호 As Integer
	Dim 대분류번호 As Integer
	Dim progressno As Integer
	Dim 매수량 As Decimal
	Dim 원가금액 As Decimal
	Dim 외화금액 As Decimal
	Dim 매출금액 As Decimal
	Dim Vat금액 As Decimal
	Dim SP대분류 As Integer
	Dim isday As Integer
	Dim SP적요 As Integer
	Dim SP품목 As Integer
	Dim 단위코드 As Integer

	''' <summary>
	''' Worker thread that runs 인쇄령; bt종료 aborts it during a run, and PANIL_Closing aborts it
	''' whenever one has been created.
	''' </summary>
	Dim m프로세서 As Threading.Thread
	''' <summary>
	''' Progress counter shared across threads: the worker increments it and Timer1 reads it through
	''' PBar1Update; ckBtn resets it to 0.
	''' </summary>
	Dim 프로세서번호 As Integer
	''' <summary>
	''' Set True as the last step of 인쇄령; Timer1 reacts by calling ckBtn(False), which clears it
	''' again, so the print form is shown from a single tick.
	''' </summary>
	Dim 인쇄中 As Boolean
	''' <summary>
	''' Start time from ToSECOND, taken in ckBtn(True); Timer1 subtracts it from the current
	''' ToSECOND to show elapsed time.
	''' </summary>
	Dim 컨트롤BEGINTICK As Integer

	''' <summary>
	''' A new instance is made for each print click; the worker fills its spFIELD, spEXTEND and fpS
	''' sheet before the timer shows it.
	''' </summary>
	Dim frm인쇄폼 As frmPRINT
	''' <summary>
	''' Two-dimensional layout table from F010_판매일보 or F011_구매일보; element (0,0) is the default
	''' layout string, and columns 1, 2, 4 and 5 of a row feed spFIELD.
	''' </summary>
	Dim arrFORM출력정보 As Array
	Dim key초기 As String
	Dim KEY_arg2 As String
	''' <summary>
	''' Config key and default used for the five option flags that PANIL_Load reads and
	''' PANIL_Closing writes.
	''' </summary>
	Dim 환경키초기 As String = ""
	Dim 환경초기값 As String = ""
	''' <summary>
	''' Flag string loaded in PANIL_Load; PANIL_Closing compares against it and writes only when the
	''' checkboxes changed.
	''' </summary>
	Dim 환경경로 As String
	''' <summary>
	''' Text snapshots of dt1/dt2 taken on the UI thread at click time; every query and date
	''' comparison in 인쇄령 uses these, not the pickers.
	''' </summary>
	Dim dt1Protect As String
	Dim dt2Protect As String
	''' <summary>
	''' Passed to DemoCheck with the dates, then to UNION_ALL_전표 each time a query is combined.
	''' </summary>
	Dim sect난수 As Integer
	Dim sect코드 As Integer
	Dim 보고서ID As String
	''' <summary>
	''' Parts of the NTXSEL result: 코드조건 is appended to the SQL as the GCODE Like operand, 코드조건2
	''' falls back to ":::", and corr feeds the range subtitle.
	''' </summary>
	Dim 코드조건 As String
	Dim 코드조건2 As String
	Dim corr As String

	Dim a출력정열 As String()
	Dim P판매합 As Decimal()
	''' <summary>
	''' dvFILTER drives the accumulation pass; dvLDP (same table, sorted by ANO) and dvADJ (daily
	''' 금일대차 sums) are handed to CUSTJAN_DATE_DV for balances.
	''' </summary>
	Dim dvFILTER As System.Data.DataView
	Dim dvLDP As System.Data.DataView
	Dim dvADJ As System.Data.DataView

    ''' <summary>
    ''' Leaves WORK empty, so the form runs with purchase-mode sort choices, layout and columns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '此為 Windows 窿體設計工具所需的呼叫
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定

    End Sub

	''' <summary>
	''' WORK chooses the mode; it is stored after InitializeComponent, and PANIL_Load reads it to
	''' build the sort list and caption.
	''' </summary>
	Public Sub New(ByVal WORK As String)
		MyBase.New()

		'此為 Windows 窿體設計工具所需的
		InitializeComponent()

		'在 InitializeComponent() 呼叫之後加入任何初始設定
		Me.WORK = WORK
	End Sub

	''' <summary>
	''' Packs the five checkboxes into a "1"/"0" string in the same order that PANIL_Load reads
	''' positions 1 to 5. Keep both sides in step when adding a flag.
	''' </summary>
	Private Sub PANIL_Closing(ByVal 보내는側 As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		Dim BUF As String = ""
		BUF &= (StrIF(ck판매없는거래처.Checked, "1", "0"))
		BUF &= (StrIF(ck품목별매입처집계.Checked, "1", "0"))
		BUF &= (StrIF(ck소계.Checked, "1", "0"))
		BUF &= (StrIF(ck소계만출력.Checked, "1", "0"))
		BUF &= (StrIF(ck한건소계표시.Checked, "1", "0"))
		If 환경경로 <> BUF Then Call cfg(환경키초기, BUF)
		' m프로세서 stays assigned after a run ends, so this Abort runs on close whenever any print
		' was started.
		If m프로세서 IsNot Nothing Then m프로세서.Abort()
	End Sub

    Private Sub PANIL_Load(ByVal 보내는側 As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        ' A zero cfgFCOLOR keeps the system colour; otherwise the menu colour is applied and the
        ' buttons are recoloured to match.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            Call F버튼색상처리(Me.BackColor, bt양식변경, bt인쇄, bt종료, bt출력대분류)
        End If
        bt양식변경.Enabled = VelnoLia.config.ChkPass("15093800", 70, "")
        '================================================================
        '//ComboBox거래처정렬에 데이타 붙이기
        cb거래처정렬.DataSource = NTXSEL("", -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20

        ' The earliest selectable date is 1 January of svSTARTYEAR. The default range is the month
        ' of x가상시계: the first eight characters of its DTOC text plus "01" give the first day, and
        ' ENDDAY gives the last.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
        dt2.MinDate = dt1.MinDate : dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy年MM月dd日"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy年MM月dd日"
        ' SelectedIndex + 1 picks the sort column in 인쇄령, where 8, 9 and 10 map to 이익금, 배송순위 and
        ' 납기순위. Those positions exist only in the sales list, so reordering here changes which
        ' column is sorted.
        If WORK = "판매일보" Then
            cb출력정렬.DataSource = New String() {"전표번호순", "판매일자순", "거래처순", "대분류순", "대분류내품목순", "품목순", "적요순", "이익순", "배송순", "납기순"}
        Else
            cb출력정렬.DataSource = New String() {"전표번호순", "구매일자순", "거래처순", "대분류순", "대분류내품목순", "품목순", "적요순"}
        End If
        cb출력정렬.MaxDropDownItems = 20
        ck판매없는거래처.Checked = False

        Me.Text = WORK & " 일자별 집계_인쇄"
        cb간이이익법.DataSource = a간이이익법
        ' svFWONGA2 is 1-based and SelectedIndex is 0-based. This assignment fires 이익간편설정, but
        ' q초기ロード is still False, so nothing is shown or saved.
        cb간이이익법.SelectedIndex = svFWONGA2 - 1

        kind시작.Maximum = x계정최대인덱스
        kind끝.Maximum = x계정최대인덱스

        ' If either check fails, both range boxes are locked. The fixed value is 2 when the second
        ' check fails and 1 when only the first fails.
        If Not ChkPass("11110000", 44, "") Or Not ChkPass("11110000", 45, "") Then
            kind시작.Enabled = False
            kind끝.Enabled = False
            If Not ChkPass("11110000", 45, "") Then
                kind시작.Value = 2
                kind끝.Value = 2
            Else
                kind시작.Value = 1
                kind끝.Value = 1
            End If
        End If

        If MAINWORK = "입력" Then cb간이이익법.Enabled = False
        환경경로 = cfgRead(환경키초기, 환경초기값, "")
        If 환경경로 = "" Then 환경경로 = 환경초기값
        ck판매없는거래처.Checked = BooIF(SUBS(환경경로, 1, 1) = "1", True, False)
        ck품목별매입처집계.Checked = BooIF(SUBS(환경경로, 2, 1) = "1", True, False)
        ck소계.Checked = BooIF(SUBS(환경경로, 3, 1) = "1", True, False)
        ck소계만출력.Checked = BooIF(SUBS(환경경로, 4, 1) = "1", True, False)
        ck한건소계표시.Checked = BooIF(SUBS(환경경로, 5, 1) = "1", True, False)

        ' In the 자금관리 database the item/supplier aggregation is forced off, which also makes 인쇄령
        ' use the ungrouped SUMIL query.
        If XDB = "자금관리" Then ck품목별매입처집계.Enabled = False : ck품목별매입처집계.Checked = False

        q초기ロード = True
    End Sub

	''' <summary>
	''' Runs on the UI thread every tick during a run: it refreshes the progress bar and elapsed
	''' time. When the worker sets 인쇄中, it restores the controls and shows the print form, as an MDI
	''' child of n메인폼 when cfg숫자 returns 0.
	''' </summary>
	Private Sub 시간출력(ByVal 보내는側 As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		Call PBar1Update()
		Dim 경과時間 As Integer = ToSECOND(Now) - 컨트롤BEGINTICK
		' Nothing is written while the difference is zero or negative, so the label keeps its last
		' text.
		If 경과時間 > 0 Then lbTIME.Text = ToTIME(경과時間, False)
        If 인쇄中 Then
            Call ckBtn(False)
            If cfg숫자("", "0", "") = 0 Then frm인쇄폼.MdiParent = n메인폼
            frm인쇄폼.Show()
        End If

	End Sub

	''' <summary>
	''' Skips while Maximum is still 0 (the worker sets it after its queries) or the counter has
	''' passed it, because ProgressBar.Value outside its range throws. For example, counter 150 of
	''' 600 shows 25%.
	''' </summary>
	Private Sub PBar1Update()

		If PBar1.Maximum <= 0 Or 프로세서번호 > PBar1.Maximum Then Exit Sub
		PBar1.Value = 프로세서번호
		lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"

	End Sub

	''' <summary>
	''' True enters the running state: it starts the timer, disables the option groups and print
	''' button, records the start time, and relabels bt종료 as in progress. False reverses all of this
	''' and labels it as cancel/close. Both clear 인쇄中 and zero the progress.
	''' </summary>
	Private Sub ckBtn(ByVal TorF As Boolean)
		인쇄中 = False
		Timer1.Enabled = TorF
		gb출력범위.Enabled = Not TorF
		gb선택사항.Enabled = Not TorF
		gb출력기간.Enabled = Not TorF
		gb정렬.Enabled = Not TorF
		bt인쇄.Enabled = Not TorF
		gb거래처구분범위.Enabled = Not TorF
		If TorF Then
			컨트롤BEGINTICK = ToSECOND(Now)
			bt종료.Text = "진 행 중(&S)"
		Else
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			bt종료.Text = "인쇄 취소(&X)"
		End If
		프로세서번호 = 0
		Call PBar1Update()
	End Sub

	Private Sub bt종료_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
		' The button caption is the state flag: the idle caption closes the form, and any other
		' caption means a run is active, so the worker is aborted and the controls are restored.
		If bt종료.Text.Trim = "인쇄 취소(&X)" Then
			Close()
		Else
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			m프로세서.Abort()
			Call ckBtn(False)
		End If
	End Sub

	''' <summary>
	''' DemoCheck and MISUCHECK can each stop the print before any UI change. Only after both pass
	''' does it lock the controls, create and register the print form, and start the worker.
	''' </summary>
	Private Sub bt인쇄_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
		dt1Protect = DTOC(dt1.Value, False, 0)
		dt2Protect = DTOC(dt2.Value, False, 0)

		If Not DemoCheck(dt1Protect, dt2Protect, sect난수, sect코드, True) Then Exit Sub

		' The month key comes from the end date through MONTHCH2.
		If Not MISUCHECK("209NO", MONTHCH2(dt2Protect, False), Nothing) Then Exit Sub

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Call ckBtn(True)
		'----
		frm인쇄폼 = New frmPRINT()
		' Registered as a (form, "") pair in al독립폼.
		al독립폼.Add(New Object() {frm인쇄폼, ""})
		' 인쇄령 reads this form's controls (sort combo, range boxes, checkboxes) from the worker
		' thread; ckBtn(True) has already disabled those groups so they cannot change mid-run.
		m프로세서 = New Threading.Thread(AddressOf Me.인쇄령)
		m프로세서.Start()
	End Sub

	''' <summary>
	''' Worker body. It defines the columns from the layout string, loads the data, makes one sheet
	''' row per SUMIL row, and adds SUMGE amounts into those rows. It then compacts empty rows,
	''' fills balances and formatted columns, sorts and totals the sheet, and finally sets 인쇄中.
	''' Every early exit calls ckBtn(False) itself, because the timer only restores controls through
	''' 인쇄中.
	''' </summary>
	Private Sub 인쇄령()
		Dim 원가계산 As CDatePrice = Nothing

		If WORK = "판매일보" Then
			arrFORM출력정보 = F010_판매일보()
			key초기 = "판매일보_출력범위"
			KEY_arg2 = "판매일보_출력범위1"
		Else
			arrFORM출력정보 = F011_구매일보()
			key초기 = "구매일보_출력범위"
			KEY_arg2 = "구매일보_출력범위1"
		End If
		' Layout string: the first two characters are the column count, and column j's two-digit
		' table index sits at position 4j-1. With a count of 3, indexes are read at positions 3, 7
		' and 11. If the stored count parses to 0, the table default is used instead.
		Dim 초기 As String = cfgRead(key초기, arrFORM출력정보(0, 0), "")
		If Val(SUBS(초기, 1, 2)) = 0 Then 초기 = arrFORM출력정보(0, 0)
		frm인쇄폼.c환경폭디폴트 = "275,10,-5,-20,-5"
		frm인쇄폼.c환경폰트디폴트 = "화면,화면,화면,화면,화면"
		If cfgRead(KEY_arg2, "", "") <> "" Then
			frm인쇄폼.Text = TRIM(cfgRead(KEY_arg2, "", ""))
		Else
			' Without a stored title, the caption is derived from this form's Text through STRT.
			frm인쇄폼.Text = STRT(Text, " - ", "")
		End If
		frm인쇄폼.Title = frm인쇄폼.Text
		Dim cnt As Integer = Val(SUBS(초기, 1, 2))
		' CHK_FORM checks the count against the table's upper bound. On failure the UI is restored
		' here, before any connection is opened.
		If Not CHK_FORM(cnt, arrFORM출력정보.GetUpperBound(0), 초기, "") Then
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			Call ckBtn(False)
			Exit Sub
		End If

		Dim j, JJ As Integer
		With frm인쇄폼
			' spFIELD columns: 0 is the sheet column name, 1 the format used in the final pass, 2
			' is copied from table column 5, 3 the source key, and 4 the table index minus one.
			ReDim .spFIELD(cnt - 1, 4)
			For j = 1 To cnt
				JJ = Val(SUBS(초기, (4 * j) - 1, 2))
				.spFIELD(j - 1, 0) = arrFORM출력정보(JJ, 1)
				' The first column always gets an empty format, so the final pass copies its text
				' unchanged.
				If j = 1 Then
					.spFIELD(j - 1, 1) = ""
				Else
					.spFIELD(j - 1, 1) = arrFORM출력정보(JJ, 4)
				End If
				.spFIELD(j - 1, 2) = arrFORM출력정보(JJ, 5)
				.spFIELD(j - 1, 3) = arrFORM출력정보(JJ, 2)
				.spFIELD(j - 1, 4) = JJ - 1
			Next j
		End With

		frm인쇄폼.F항목변경값불러오기(key초기, 0)
		'---------------------------------
		frm인쇄폼.spEXTEND = New String(28, 1) {}
		frm인쇄폼.spEXTEND(0, 0) = "매출" : frm인쇄폼.spEXTEND(0, 1) = ""
		frm인쇄폼.spEXTEND(1, 0) = "매출원가" : frm인쇄폼.spEXTEND(1, 1) = ""
		frm인쇄폼.spEXTEND(2, 0) = "매출총이익" : frm인쇄폼.spEXTEND(2, 1) = ""
		frm인쇄폼.spEXTEND(3, 0) = "판매관리비" : frm인쇄폼.spEXTEND(3, 1) = ""
		frm인쇄폼.spEXTEND(4, 0) = "영업이익" : frm인쇄폼.spEXTEND(4, 1) = ""
		frm인쇄폼.spEXTEND(5, 0) = "영업외수익" : frm인쇄폼.spEXTEND(5, 1) = ""
		frm인쇄폼.spEXTEND(6, 0) = "영업외비용" : frm인쇄폼.spEXTEND(6, 1) = ""
		frm인쇄폼.spEXTEND(7, 0) = "특별이익" : frm인쇄폼.spEXTEND(7, 1) = "도로"
		frm인쇄폼.spEXTEND(8, 0) = "특별손실" : frm인쇄폼.spEXTEND(8, 1) = ""
		frm인쇄폼.spEXTEND(9, 0) = "층전이윤" : frm인쇄폼.spEXTEND(9, 1) = ""
		frm인쇄폼.spEXTEND(10, 0) = "法人稅비용차감전순이익" : frm인쇄폼.spEXTEND(10, 1) = ""
		frm인쇄폼.spEXTEND(11, 0) = "流動資產" : frm인쇄폼.spEXTEND(11, 1) = ""
		frm인쇄폼.spEXTEND(12, 0) = "固定資產" : frm인쇄폼.spEXTEND(12, 1) = ""
		frm인쇄폼.spEXTEND(13, 0) = "資產總額" : frm인쇄폼.spEXTEND(13, 1) = ""
		frm인쇄폼.spEXTEND(14, 0) = "流動負債" : frm인쇄폼.spEXTEND(14, 1) = ""
		frm인쇄폼.spEXTEND(15, 0) = "固定負債" : frm인쇄폼.spEXTEND(15, 1) = ""
		frm인쇄폼.spEXTEND(16, 0) = "負債總計" : frm인쇄폼.spEXTEND(16, 1) = ""
		frm인쇄폼.spEXTEND(17, 0) = "資本금" : frm인쇄폼.spEXTEND(17, 1) = ""
		frm인쇄폼.spEXTEND(18, 0) = "利益剩餘金" : frm인쇄폼.spEXTEND(18, 1) = ""
		frm인쇄폼.spEXTEND(19, 0) = "資本總計" : frm인쇄폼.spEXTEND(19, 1) = ""
		frm인쇄폼.spEXTEND(20, 0) = "外上魯" : frm인쇄폼.spEXTEND(20, 1) = ""
		frm인쇄폼.spEXTEND(21, 0) = "剩餘債權" : frm인쇄폼.spEXTEND(21, 1) = ""
		frm인쇄폼.spEXTEND(22, 0) = "外上媒入" : frm인쇄폼.spEXTEND(22, 1) = ""
		frm인쇄폼.spEXTEND(23, 0) = "剩餘債務" : frm인쇄폼.spEXTEND(23, 1) = ""
		frm인쇄폼.spEXTEND(24, 0) = "暫定債權" : frm인쇄폼.spEXTEND(24, 1) = ""
		frm인쇄폼.spEXTEND(25, 0) = "暫定債務" : frm인쇄폼.spEXTEND(25, 1) = ""
		frm인쇄폼.spEXTEND(26, 0) = "환율차益" : frm인쇄폼.spEXTEND(26, 1) = ""
		frm인쇄폼.spEXTEND(27, 0) = "환율차損" : frm인쇄폼.spEXTEND(27, 1) = ""
		frm인쇄폼.spEXTEND(28, 0) = "法人稅" : frm인쇄폼.spEXTEND(28, 1) = ""
		'---------------------------------
		frm인쇄폼.fp정의(True, True)
        ' The connection is closed in the Finally block, which also runs for every Exit Sub inside
        ' the Try.
        Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        conn.Open()
        Try
        Dim 자료prov As OleDbDataAdapter
        Dim 자료seto As System.Data.DataTable
        Dim 자료sum As System.Data.DataTable
        Dim selto As String

        ' The DefaultView sort on BONNO is what allows the later DefaultView.Find(품목코드), which
        ' searches that column.
        selto = "SELECT BONNO,PANGUM,KIND1,KIND2,KIND3,PNAME,DAECHA FROM SUMGE ORDER BY BONNO DESC"
        자료prov = New OleDbDataAdapter(selto, conn)
        자료seto = New System.Data.DataTable
        자료prov.Fill(자료seto)
        자료seto.DefaultView.Sort = "BONNO"

        If 자료seto.Rows.Count = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ckBtn(False)
            SIGN("", 2, "전표가 없습니다.", True, False, True)
            Exit Sub
        End If
		'------------------------------------------------------------------------------------------------------
		frm인쇄폼.fpS.RowCount = 0
		' The selected customer sort is passed 1-based together with the range text; elements 0 to
		' 2 of the result are used.
		a출력정열 = NTXSEL("", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
		코드조건 = a출력정열(0)
		코드조건2 = a출력정열(1)
		If 코드조건2 = "" Then 코드조건2 = ":::"
		corr = a출력정열(2)
		'----------------------------------------------------------------------------------------------------------
		Dim 출력정열 As String = ""
		Dim KO As Integer
		Dim COD, RCOD, OT, DAECHA, MISU, OX As Integer
		Dim SP, FINDED, ATX칼럼명, bx As String
		Dim SHhnmap1 As Decimal
		Dim otCOL As System.Data.DataRow
		Dim otROW As System.Data.DataRowView

		With frm인쇄폼
            ' Three subtitle lines: the period, the sort name, and the customer range description
            ' from P정렬범위.
            .SubTitle = New String() {YEAR4(dt1Protect) & " - " & YEAR4(dt2Protect), SUBS(cb출력정렬.Text, 4, 10000000), P정렬범위(corr, tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)} '거래처범위
            ' With aggregation, SUMIL rows are grouped and summed, then combined through
            ' UNION_ALL_전표; otherwise raw rows are read. Dates and 코드조건 are concatenated straight
            ' into the SQL, so any quoting comes from those values.
            If ck품목별매입처집계.Checked Then
                selto = "SELECT BNO, IsDay, ANO,DCODE,GCODE,PCODE, Sum(매수량)as 매수량, Sum(외화금액)as 외화금액, Sum(매출금액)as 매출금액, Sum(Vat금액)as Vat금액, 단위코드, SJCODE, JIP FROM SUMIL  WHERE ANO Like " & drLEFT(dt1Protect, 5) & " And ANO<= " & dt2Protect & " And GCODE Like " & 코드조건
                selto &= " GROUP BY BNO, IsDay, ANO, DCODE, GCODE, PCODE, 단위코드, SJCODE, JIP"
                selto = UNION_ALL_전표(sect난수, sect코드, selto, 1)
            Else
                selto = "SELECT BNO, IsDay, ANO,DCODE,GCODE,PCODE, 매수량, 외화금액, 매출금액, Vat금액, 단위코드, SJCODE, JIP FROM SUMIL  WHERE ANO Like " & drLEFT(dt1Protect, 5) & " And ANO<= " & dt2Protect & " And GCODE Like " & 코드조건
            End If

            자료prov = New OleDbDataAdapter(selto, conn)
            자료sum = New System.Data.DataTable
            자료prov.Fill(자료sum)

            Dim seto000 As New System.Data.DataTable
            ' Sums 금일대차 per voucher and day of month for ANO matching the end date's first two
            ' characters; the BONNO,ISDAY sort serves CUSTJAN_DATE_DV.
            selto = "SELECT BONNO, Day(ANO) As IsDay, Sum(금일대차) AS 금일대차 FROM SUMGE  WHERE ANO Like " & drLEFT(dt2Protect, 2) & " GROUP BY BONNO, Day(ANO)"
            자료prov = New OleDbDataAdapter(selto, conn)
            자료prov.Fill(seto000)
            dvADJ = New DataView(seto000)
            dvADJ.RowStateFilter = DataViewRowState.CurrentRows
            dvADJ.Sort = "BONNO,ISDAY"

            Dim dtFILTER As New System.Data.DataTable
            selto = "SELECT BONNO, IsDay, ANO, DAECHA, PANGUM, GCODE, PNAME, KIND1, KIND3 FROM SUMGE  WHERE ANO Like " & drLEFT(dt1Protect, 5) & " And ANO<= " & dt2Protect & " And KIND1= 1"
            selto = UNION_ALL_전표(sect난수, sect코드, selto, 1)
            자료prov = New OleDbDataAdapter(selto, conn)
            ' This union query has its own handler: a failure shows the message, restores the
            ' controls, and ends the run.
            Try
                자료prov.Fill(dtFILTER)
            Catch e As Exception
                Call ckBtn(False)
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                MsgBox(e.Message)
                Exit Sub
            End Try
            dvFILTER = New DataView(dtFILTER)
            dvFILTER.RowStateFilter = DataViewRowState.CurrentRows
            ' Applies the same period condition as the query to the view, so dvFILTER and the
            ' SUMIL rows cover the same dates.
            dvFILTER.RowFilter = "ANO Like " & drLEFT(dt1Protect, 5) & " And ANO<= " & dt2Protect & ""
            dvLDP = New DataView(dtFILTER)
            dvLDP.RowStateFilter = DataViewRowState.CurrentRows
            dvLDP.Sort = "ANO"

            ' Three steps per summary row plus one per filtered row. For 200 rows and 50 filtered
            ' rows, Max is 650: passes one and two reach 250, and compaction reaches 450. If 120
            ' rows are kept, the counter is reset to 530 and the final pass ends at exactly 650.
            PBar1.Maximum = (자료sum.Rows.Count * 3) + dvFILTER.Count
            프로세서번호 = 0
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ' One sheet row per SUMIL row; KO walks them here and is later reused as the target
            ' row of the third stage.
            .fpS.RowCount = 자료sum.Rows.Count
            KO = -1

            For j = 0 To 자료sum.Rows.Count - 1
                otCOL = 자료sum.Rows(j)
                프로세서번호 += 1

                KO += 1
                .fpS.Cells(KO, .pos("전표번호", True)).Text = otCOL.Item("BONNO")
                .fpS.Cells(KO, .pos("전표구분", True)).Text = otCOL.Item("KIND3")
                .fpS.Cells(KO, .pos("거래처명", True)).Text = F순상호(otCOL.Item("PANGUM"))
                .fpS.Cells(KO, .pos("세금계산서번호", True)).Text = NullToStr(otCOL.Item("TAXBONQ"))
                .fpS.Cells(KO, .pos("적요", True)).Text = NullToStr(otCOL.Item("JUKYO"))
                ' Only 전표번호, 판매일자 and 거래처 sorts produce a text key. Any other sort blanks 선착순 and
                ' leaves 출력정렬자료 empty.
                Select Case SUBS(cb출력정렬.Text, 4, 10000000).Trim
                    Case "전표번호순" : 출력정열 = .fpS.Cells(KO, .pos("전표번호", True)).Text
                    Case "판매일자순" : 출력정열 = .fpS.Cells(KO, .pos("선착순", True)).Text
                    Case "거래처순" : 출력정열 = .fpS.Cells(KO, .pos("거래처명", True)).Text
                    Case Else
                        출력정열 = ""
                        .fpS.Cells(KO, .pos("선착순", True)).Text = ""
                End Select
                ' A positive tb소계 truncates the key to that many characters: "3" turns "ABCDE"
                ' into "ABC". The key drives subtotal grouping, the 거래처순 sort and the balance
                ' lookup list.
                If 출력정열 <> "" Then .fpS.Cells(KO, .pos("출력정렬자료", True)).Text = StrIF(drVAL(tb소계.Text, True) <= 0, 출력정열, drLEFT(출력정열, CInt(drVAL(tb소계.Text, True))))

                ' Columns whose source names 대분류 take the field named after removing ":"; a 거래처코드
                ' source gets GURSTR of GCODE.
                For JJ = 0 To .spFIELD.GetUpperBound(0)
                    SP = .spFIELD(JJ, 3)
                    If drAT("대분류", SP, False) > 0 Then
                        SP = STRT(.spFIELD(JJ, 3), ":", "")
                        .fpS.Cells(KO, .pos(.spFIELD(JJ, 0), True)).Text = NullToStr(otCOL.Item(SP))
                    End If
                    If SP = "거래처코드" Then
                        .fpS.Cells(KO, .pos(.spFIELD(JJ, 0), True)).Text = GURSTR(otCOL.Item("GCODE"))
                    End If
                Next
                otCOL = Nothing
            Next

            If .fpS.RowCount = 0 Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                Call ckBtn(False)
                SIGN("", 2, "내용이 없습니다.", True, False, True)
                Exit Sub
            End If

            ' 원가계산 stays Nothing unless profit is requested; every Q원가 call below sits inside a
            ' ck이익산출 check.
            If ck이익산출.Checked Then 원가계산 = New CDatePrice(conn, dt1Protect, dt2Protect)

            ' Second pass: each filtered SUMGE row is added into the sheet rows that FnumSCAN
            ' finds by code, where -1 means no match.
            For j = 0 To dvFILTER.Count - 1
                otROW = dvFILTER.Item(j)
                프로세서번호 += 1

                isday = otROW("IsDay")
                CHDATE = otROW("ANO")
                BONNO = otROW("BonNo")
                SIPCH = otROW("PANGUM")
                품목코드 = otROW("GCODE")
                대분류번호 = otROW("KIND3")
                적요번호 = otROW("KIND1")
                매수량 = otROW("매수량")
                외화금액 = otROW("외화금액")
                매출금액 = otROW("매출금액")
                Vat금액 = otROW("Vat금액")
                단위코드 = CInt(NullToNum(otROW("단위코드")))
                DAECHA = CInt(NullToNum(otROW("DAECHA")))
                '-- 거래처대분류금액표시---------------

                COD = -1
                RCOD = -1
                ' Aggregation mode matches DAECHA against 매입처코드. Otherwise 적요번호 and 대분류번호 are
                ' looked up only when positive.
                If ck품목별매입처집계.Checked Then
                    COD = FnumSCAN(.fp, DAECHA, .pos("매입처코드", True))
                Else
                    If 적요번호 > 0 Then COD = FnumSCAN(.fp, 적요번호, .pos("품목코드", True))
                    If 대분류번호 > 0 Then RCOD = FnumSCAN(.fp, 대분류번호, .pos("대분류코드", True))
                End If

                If COD > -1 Then
                    ' 전표인원 counts only rows whose first five date characters equal those of the
                    ' end date.
                    If drLEFT(dt2Protect, 5) = drLEFT(CHDATE, 5) Then
                        With .fpS.Cells(COD, .pos("전표인원", True))
                            .Value += DAECHAF(SIPCH, 대분류번호, 매출금액, Vat금액)
                        End With
                    End If
                    '================================================================================
                    If WORK = "판매일보" Then
                        ' ASCAN returns an index or -1; the SIPCH code sets differ per mode and
                        ' decide which columns get the amount.
                        If ASCAN(New Integer() {1, 5, 8, 11}, SIPCH) > -1 Then  '매출
                            With .fpS.Cells(COD, .pos("외화금액", True))
                                .Value += 매출금액 + Vat금액
                            End With
                        End If
                        If ASCAN(New Integer() {1, 3}, SIPCH) > -1 Then  '입금
                            With .fpS.Cells(COD, .pos("입금", True))
                                .Value += PANMAEF(SIPCH, 매출금액, Vat금액)
                            End With
                            ' A negative quantity adds the same amount to 반품 as well as to the
                            ' payment column.
                            If 매수량 < 0 Then
                                With .fpS.Cells(COD, .pos("반품", True))
                                    .Value += PANMAEF(SIPCH, 매출금액, Vat금액)
                                End With
                            End If
                        End If
                    Else
                        If ASCAN(New Integer() {2, 6, 12}, SIPCH) > -1 Then
                            With .fpS.Cells(COD, .pos("외화금액", True))
                                .Value += 매출금액 + Vat금액
                            End With
                        End If
                        If ASCAN(New Integer() {2, 4, 16, 20}, SIPCH) > -1 Then  '출금
                            With .fpS.Cells(COD, .pos("출금", True))
                                .Value += GUMAEF(SIPCH, 매출금액, Vat금액)
                            End With
                            If 매수량 < 0 Then
                                With .fpS.Cells(COD, .pos("반품", True))
                                    .Value += GUMAEF(SIPCH, 매출금액, Vat금액)
                                End With
                            End If
                        End If
                    End If
                End If

                '-- 거래처대분류금액표시---------------
                If ASCAN(New Integer() {11, 12, 22, 23, 28, 31}, SIPCH) > -1 Then
                    If RCOD > -1 Then
                        If drLEFT(dt2Protect, 5) = drLEFT(CHDATE, 5) Then
                            With .fpS.Cells(RCOD, .pos("전표인원", True))
                                .Value += DAECHAF2(SIPCH, 매출금액, Vat금액)
                            End With
                        End If
                        '================================================================================
                        If WORK = "판매일보" Then
                            If ASCAN(New Integer() {12, 28}, SIPCH) > -1 Then  '매출
                                With .fpS.Cells(RCOD, .pos("외화금액", True))
                                    .Value += 매출금액 + Vat금액
                                End With
                            End If
                            If ASCAN(New Integer() {22}, SIPCH) > -1 Then  '입금
                                With .fpS.Cells(RCOD, .pos("입금", True))
                                    .Value += PANMAEF(SIPCH, 매출금액, Vat금액)
                                End With
                            End If
                        Else
                            If ASCAN(New Integer() {11, 31}, SIPCH) > -1 Then
                                With .fpS.Cells(RCOD, .pos("외화금액", True))
                                    .Value += 매출금액 + Vat금액
                                End With
                            End If
                            If ASCAN(New Integer() {23}, SIPCH) > -1 Then  '출금
                                With .fpS.Cells(RCOD, .pos("출금", True))
                                    .Value += PANMAEF(SIPCH, 매출금액, Vat금액)
                                End With
                            End If
                        End If
                    End If
                End If
                '========================================================================
                If CHDATE >= dt1Protect Then
                    ' Codes 22 and 23 post their detail to the category row; all others post to
                    ' the customer row.
                    If SIPCH = 22 Or SIPCH = 23 Then
                        KO = RCOD
                    Else
                        KO = COD
                    End If

                    ' Find on the BONNO-sorted view keyed by item code; -1, or no target row,
                    ' skips the detail columns.
                    OT = 자료seto.DefaultView.Find(품목코드)
                    If OT > -1 And KO > -1 Then
                        SP대분류 = 자료seto.DefaultView.Item(OT)("PNAME")
                        '---------------------------------------------------------------------------------------
                        If WORK = "판매일보" Then
                            If ASCAN(New Integer() {1, 3, 19, 22}, SIPCH) > -1 Then
                                ' PART_FOUND splits the amount between the 지대방 and 수출 columns;
                                ' 매출총액 and Vat receive it either way.
                                If PART_FOUND(품목코드, SP대분류) Then
                                    With .fpS.Cells(KO, .pos("지대방매출", True))
                                        .Value += PANVAT(매출금액, Vat금액)
                                    End With
                                Else
                                    With .fpS.Cells(KO, .pos("수출매출", True))
                                        .Value += PANVAT(매출금액, Vat금액)
                                    End With
                                End If
                                With .fpS.Cells(KO, .pos("매출총액", True))
                                    .Value += 매출금액 + Vat금액
                                End With
                                With .fpS.Cells(KO, .pos("Vat", True))
                                    .Value += Vat금액
                                End With

                                ' Unit codes 0, 1 and 3 route the amount to box, kg or number; any
                                ' other unit adds to none of them.
                                Select Case 단위코드
                                    Case 0
                                        With .fpS.Cells(KO, .pos("box", True))
                                            .Value += 매출금액
                                        End With
                                    Case 1
                                        With .fpS.Cells(KO, .pos("kg", True))
                                            .Value += 매출금액
                                        End With
                                    Case 3
                                        With .fpS.Cells(KO, .pos("number", True))
                                            .Value += 매출금액
                                        End With
                                End Select
                                '-원화에서만적용-
                                If svFPANVAT = 2 Then
                                    Select Case 단위코드
                                        Case 0
                                            With .fpS.Cells(KO, .pos("박스합산", True))
                                                .Value += Vat금액
                                            End With
                                        Case 1
                                            With .fpS.Cells(KO, .pos("킬로합산", True))
                                                .Value += Vat금액
                                            End With
                                        Case 3
                                            With .fpS.Cells(KO, .pos("", True))
                                                .Value += Vat금액
                                            End With
                                        Case Else
                                    End Select
                                End If
                                '외화등합-----------------------------------------------------------------------------------
                                If Array.IndexOf(x특수목적_매출할인품목코드, 품목코드) > -1 Then
                                    With .fpS.Cells(KO, .pos("외화금합", True))
                                        .Value += 매출금액 + Vat금액
                                    End With
                                End If
                                ' Non-negative quantity is treated as a sale; negative quantity
                                ' takes the return path, which uses ABS amounts.
                                If 매수량 >= 0 Then
                                    If SIPCH = 19 Then
                                        With .fpS.Cells(KO, .pos("판매개수", True))
                                            .Value += Vat금액
                                        End With
                                        With .fpS.Cells(KO, .pos("킬로판매", True))
                                            .Value += Vat금액
                                        End With
                                    End If
                                    '----------------------------
                                    If ck이익산출.Checked Then
                                        OX = -1
                                        bx = ""
                                        ' OX and bx are reset before each Q원가 call. The returned
                                        ' cost feeds ITEMMARG, whose margin is added for sales and
                                        ' subtracted for returns when svBANIB_SUN is 0.
                                        SHhnmap1 = Q원가(원가계산, CHDATE, BONNO, SIPCH, 품목코드, 매수량, 외화금액, isday, OX, bx)
                                        With .fpS.Cells(KO, .pos("이익금", True))
                                            .Value += ITEMMARG(품목코드, 외화금액, SHhnmap1, 매수량)
                                        End With
                                    End If
                                Else
                                    If SIPCH = 19 Then
                                        If PART_FOUND(품목코드, SP대분류) Then
                                            With .fpS.Cells(KO, .pos("지대방반품", True))
                                                .Value += PANVAT(ABS(매출금액), ABS(Vat금액))
                                            End With
                                        End If
                                        With .fpS.Cells(KO, .pos("반품", True))
                                            .Value += ABS(Vat금액)
                                        End With
                                        With .fpS.Cells(KO, .pos("판매개수", True))
                                            .Value += Vat금액
                                        End With
                                    Else
                                        With .fpS.Cells(KO, .pos("수출반품", True))
                                            .Value += PANVAT(ABS(매출금액), ABS(Vat금액))
                                        End With
                                    End If
                                    If svBANIB_SUN = 0 AndAlso ck이익산출.Checked Then
                                        OX = -1
                                        bx = ""
                                        SHhnmap1 = Q원가(원가계산, CHDATE, BONNO, SIPCH, 품목코드, 매수량, 외화금액, isday, OX, bx)
                                        With .fpS.Cells(KO, .pos("이익금", True))
                                            .Value -= ITEMMARG(품목코드, 외화금액, SHhnmap1, 매수량)
                                        End With
                                    End If
                                End If
                                '-환율 Vat---------------------------------------------------------------------------------
                                If SIPCH = 1 Then
                                    With .fpS.Cells(KO, .pos("환율Vat", True))
                                        .Value += PANVAT(매출금액, Vat금액)
                                    End With
                                ElseIf SIPCH = 3 Then
                                    With .fpS.Cells(KO, .pos("환율Vat", True))
                                        .Value += PANVAT(매출금액, Vat금액)
                                    End With
                                End If

                                ' Every row that reaches this point adds its quantity to 적용환율,
                                ' whatever its sign.
                                With .fpS.Cells(KO, .pos("적용환율", True))
                                    .Value += 매수량
                                End With
                            End If
                        Else
                            ' Purchase mode splits amounts between 지대방매입 and 수입매입, and records
                            ' negative quantities as 수입반품.
                            If ASCAN(New Integer() {2, 4, 16, 23}, SIPCH) > -1 Then
                                If PART_FOUND(품목코드, SP대분류) Then
                                    With .fpS.Cells(KO, .pos("지대방매입", True))
                                        .Value += PANVAT(매출금액, Vat금액)
                                    End With
                                Else
                                    With .fpS.Cells(KO, .pos("수입매입", True))
                                        .Value += PANVAT(매출금액, Vat금액)
                                    End With
                                End If
                                '외화등합-----------------------------------------------------------------------------------
                                If Array.IndexOf(x특수목적_매입할인품목코드, 품목코드) > -1 Then
                                    With .fpS.Cells(KO, .pos("외화금합", True))
                                        .Value += 매출금액 + Vat금액
                                    End With
                                End If
                                If 매수량 >= 0 Then
                                Else
                                    With .fpS.Cells(KO, .pos("수입반품", True))
                                        .Value += PANVAT(ABS(매출금액), ABS(Vat금액))
                                    End With
                                End If

                                With .fpS.Cells(KO, .pos("적용환율", True))
                                    .Value += 매수량
                                End With
                            End If
                        End If
                    End If

                    If COD > -1 Then
                        If WORK = "판매일보" Then
                            If ASCAN(New Integer() {1, 5, 8, 11}, SIPCH) > -1 Then  '매출
                                With .fpS.Cells(COD, .pos("외화금액", True))
                                    .Value += 매출금액 + Vat금액
                                End With
                            End If
                        Else
                            If ASCAN(New Integer() {2, 6, 12}, SIPCH) > -1 Then
                                With .fpS.Cells(COD, .pos("외화금액", True))
                                    .Value += 매출금액 + Vat금액
                                End With
                            End If
                        End If
                    End If

                    If RCOD > -1 Then
                        If WORK = "판매일보" Then
                            If ASCAN(New Integer() {12, 28}, SIPCH) > -1 Then
                                With .fpS.Cells(RCOD, .pos("외화금액", True))
                                    .Value += 매출금액 + Vat금액
                                End With
                            End If
                        Else
                            If ASCAN(New Integer() {11, 31}, SIPCH) > -1 Then
                                With .fpS.Cells(RCOD, .pos("외화금액", True))
                                    .Value += 매출금액 + Vat금액
                                End With
                            End If
                        End If
                    End If
                End If
                otROW = Nothing
            Next

			' MISU is the write index. Rows whose 외화금액, 입금, 출금 and 이익금 are all zero are skipped
			' unless ck판매없는거래처 is set, and kept rows are copied down cell by cell. If rows 0 and 2
			' are kept and row 1 is empty, row 2 moves to 1 and two rows remain.
			MISU = -1
            For j = 0 To .fpS.RowCount - 1
                프로세서번호 += 1
                If Not ck판매없는거래처.Checked Then
                    If .fpS.Cells(j, .pos("외화금액", True)).Value = 0 AndAlso _
                        .fpS.Cells(j, .pos("입금", True)).Value = 0 AndAlso _
                        .fpS.Cells(j, .pos("출금", True)).Value = 0 AndAlso _
                        .fpS.Cells(j, .pos("이익금", True)).Value = 0 Then Continue For
                End If
				MISU += 1
				If MISU <> j Then
                    For JJ = 0 To .fpS.ColumnCount - 1
                        .fpS.Cells(MISU, JJ).Value = .fpS.Cells(j, JJ).Value
                    Next
                End If
            Next j

			.fpS.RowCount = MISU + 1

			If .fpS.RowCount = 0 Then
				Me.Cursor = System.Windows.Forms.Cursors.Arrow
				Call ckBtn(False)
                SIGN("", 2, "내용이 없습니다.", True, False, True)
                Exit Sub
            End If

			프로세서번호 = PBar1.Maximum - .fpS.RowCount

			' SDOD holds the sort keys in row order. CUSTJAN_DATE_DV's result is read back by the
			' same index, so rows must not move between the two loops.
			Dim SDOD, okidtrg As System.Collections.ArrayList
			SDOD = New System.Collections.ArrayList
			okidtrg = New System.Collections.ArrayList

			For j = 0 To .fpS.RowCount - 1
				SDOD.Add(.fpS.Cells(j, .pos("출력정렬자료", True)).Value)
			Next j
			okidtrg = CUSTJAN_DATE_DV(dvLDP, dvADJ, dt2Protect, SDOD, -1, Nothing, Nothing, False)

			For j = 0 To .fpS.RowCount - 1
				프로세서번호 += 1
				' With 월전누계 1000, 입금 200 and 외화금액 300, 월잔액 is 1200 and 월말잔액 is 1500.
				.fpS.Cells(j, .pos("월전누계", True)).Value = okidtrg(j)
				.fpS.Cells(j, .pos("월잔액", True)).Value = .fpS.Cells(j, .pos("월전누계", True)).Value + .fpS.Cells(j, .pos("입금", True)).Value
				.fpS.Cells(j, .pos("월말잔액", True)).Value = .fpS.Cells(j, .pos("월전누계", True)).Value + .fpS.Cells(j, .pos("입금", True)).Value + .fpS.Cells(j, .pos("외화금액", True)).Value
				' A zero 외화금액 gives 환율 0 instead of dividing. Otherwise 원화금액 1300 over a 외화금액 of
				' -10 gives 13000, because the divisor is taken as absolute.
				If CDbl(.fpS.Cells(j, .pos("외화금액", True)).Text) = 0 Then
					.fpS.Cells(j, .pos("환율", True)).Value = 0
				Else
					.fpS.Cells(j, .pos("환율", True)).Value = (.fpS.Cells(j, .pos("원화금액", True)).Value / ABS(CDec(.fpS.Cells(j, .pos("외화금액", True)).Value))) * 100
				End If

				Dim KEE As Integer
                ' Final pass: each non-대분류 column is filled from its source column SP. A blank
                ' format copies the text, xxPICGUM formats through TRG, and any other format
                ' through TRA. The unit price columns are blanked when profit is off.
                For KEE = 0 To .spFIELD.GetUpperBound(0)
                    FINDED = .spFIELD(KEE, 0)
                    ATX칼럼명 = .spFIELD(KEE, 1)
                    SP = .spFIELD(KEE, 3)
                    If drAT("대분류", SP, False) = 0 And SP <> "대분류:금액" Then
                        Select Case ATX칼럼명
                            Case ""
                                .fpS.Cells(j, .pos(FINDED, True)).Text = .fpS.Cells(j, .pos(SP, True)).Text
                            Case xxPICGUM
                                .fpS.Cells(j, .pos(FINDED, True)).Text = TRG(CDec(.fpS.Cells(j, .pos(SP, True)).Value), ATX칼럼명, "")
                            Case Else
                                .fpS.Cells(j, .pos(FINDED, True)).Text = TRA(CDec(.fpS.Cells(j, .pos(SP, True)).Value), ATX칼럼명, "", -1, -1)
                        End Select
                        If ck이익산출.Checked = False Then
                            If FINDED = "지대방단가" Or FINDED = "수출단가" Then
                                .fpS.Cells(j, .pos(FINDED, True)).Text = ""
                            End If
                        End If
                    End If
                Next
            Next j
        End With
        Finally
        conn.Close()
        End Try
        '============
        Dim 정열(0) As SortInfo
        Dim FILD As String
        Select Case cb출력정렬.SelectedIndex + 1
            Case 1 : FILD = "전표번호"
            Case 2 : FILD = "선착순"
            Case 3 : FILD = "출력정렬자료"
            Case 4 : FILD = "대분류순위"
            Case 5 : FILD = "대분류내품목순위"
            Case 6 : FILD = "품목순위"
            Case 7
                If WORK = "판매일보" Then
                    FILD = "대분류순위"
                Else
                    FILD = "적요순위"
                End If
            Case 8 : FILD = "이익금"
            Case 9 : FILD = "배송순위"
            Case 10 : FILD = "납기순위"
        End Select

        ' The three key-based sorts sort ascending; all others sort descending.
        Select Case SUBS(cb출력정렬.Text, 4, 10000000).Trim
			Case "전표번호순", "판매일자순", "거래처순"
				정열(0) = New SortInfo(frm인쇄폼.pos(FILD, True), True, Comparer.Default)
			Case Else
				정열(0) = New SortInfo(frm인쇄폼.pos(FILD, True), False, Comparer.Default)
		End Select
		frm인쇄폼.converter정렬(정열)

		' Subtotals and their options apply only to the three key-based sorts; every other sort is
		' totalled with the subtotal options off.
		Select Case SUBS(cb출력정렬.Text, 4, 10000000).Trim
			Case "전표번호순", "판매일자순", "거래처순"
				Call frm인쇄폼.P합계표시(ck소계.Checked, False, "", 0, ck한건소계표시.Checked, 1, ck소계만출력.Checked)
			Case Else
                Call frm인쇄폼.P합계표시(False, False, "", 0, False, 1, False)
        End Select

        ' Runs only when all three columns are in the layout, and works on the last sheet row. The
        ' ratio is 이익금 / |매출총액| × 100, so 250 over 1000 shows 25%; a zero on either side shows 0%.
        If HSCAN(frm인쇄폼.spFIELD, "판매금액") > -1 AndAlso _
            HSCAN(frm인쇄폼.spFIELD, "Vat금액") > -1 AndAlso _
            HSCAN(frm인쇄폼.spFIELD, "매출총액") > -1 Then
            With frm인쇄폼
                Dim ROW As Integer = .fpS.RowCount - 1
                Dim 순매출, 매출원가 As Decimal
                순매출 = drVAL(.fpS.Cells(ROW, .pos("매출총액", True)).Text, True)
                매출원가 = drVAL(.fpS.Cells(ROW, .pos("이익금", True)).Text, True)
                If ck이익산출.Checked Then
                    If drVAL(.fpS.Cells(ROW, .pos("이익금", True)).Text, True) = 0 OrElse 순매출 = 0 Then
                        .fpS.Cells(ROW, .pos("이익율", True)).Text = TRA(0, "", "%", -1, -1)
                    Else
                        .fpS.Cells(ROW, .pos("이익율", True)).Text = TRA(매출원가 / ABS(순매출) * 100, "+-", "%", -1, -1)
                    End If
                Else
                    .fpS.Cells(ROW, .pos("이익율", True)).Text = ""
                End If
            End With
        End If

        인쇄中 = True
    End Sub

    ''' <summary>
    ''' Shows the "all" label only while both range boxes are blank.
    ''' </summary>
    Private Sub tb거래처범위입력(ByVal 보내는側 As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If
    End Sub

    Private Sub bt출력대분류_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        Call PARTSEL(False)
    End Sub

	Private Sub bt양식변경_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        ' The layout editor is opened with 10 in sales mode and 11 otherwise, then disposed after
        ' it closes.
        Dim C As New frm양식변경(IntIF(WORK = "판매일보", 10, 11))
        C.ShowDialog()
        C.Dispose()
    End Sub

	''' <summary>
	''' KeyPreview, set in Load, lets Escape close the form from any focused control.
	''' </summary>
	Private Sub PANIL_KeyUp(ByVal 보내는側 As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
		Select Case e.KeyCode
		Case Keys.Escape
			e.Handled = True
			Close()
		End Select
	End Sub

    ''' <summary>
    ''' After load, each change shows the warning and stores the 1-based choice through svWrite.
    ''' </summary>
    Private Sub 이익간편설정(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles cb간이이익법.SelectedIndexChanged
        If Not q초기ロード Then Exit Sub

        MsgBox("위 내용은 사용자의 설정에 따라 계산되므로 정확하지않습니다. 부정확한 내용데이타가 있어도 당사에서는 일체 책임지지 않음을 알려드립니다.", MsgBoxStyle.Information, "주의")
        svFWONGA2 = cb간이이익법.SelectedIndex + 1
        svWrite("", PSTR(svFWONGA2), True, "")
    End Sub

    Private Sub 정렬(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles cb출력정렬.SelectedIndexChanged
        ' Choosing position 8 (profit order) forces profit calculation on; any other choice turns
        ' it off, overriding a manual tick.
        If cb출력정렬.SelectedIndex + 1 = 8 Then
            ck이익산출.Checked = True
        Else
            ck이익산출.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Checked sets both dates to today; unchecked restores the current month of x가상시계. The guard
    ''' skips changes made during load.
    ''' </summary>
    Private Sub ck오늘___CheckedChanged(ByVal 보내는側 As Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If Not q초기ロード Then Exit Sub

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy年MM月dd日"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy年MM月dd日"

        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate
        If ck오늘.Checked Then
            dt1.Value = Today()
            dt2.Value = Today()
        Else
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub

    Private Sub bt오늘_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today()
        dt2.Value = Today()
    End Sub

    Private Sub bt전주_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        ' DayOfWeek counts Sunday as 0, so subtracting it plus 7 lands on the previous week's
        ' Sunday, and the range ends six days later. From a Wednesday (3) dt1 moves back 10 days.
        ' Exceptions are swallowed and leave whatever was already set.
        Dim YOIL As Integer = CInt(dt1.Value.DayOfWeek)
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-YOIL - 7), False, 0))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub bt전일_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Moves one day back from dt1 and makes the range that single day.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub bt금월_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            ' Resets to the whole current month of x가상시계, as in Load.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub bt전월_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            ' Moves to the month before dt1; dt2 is read after dt1 is updated, so the order of
            ' these two lines matters.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub bt금주_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        ' Sunday to Saturday of the week of x가상시계: on a Thursday (4) it goes back 4 days and
        ' forward 2.
        Dim YOIL As Integer = CInt(x가상시계.DayOfWeek)
        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-YOIL), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - YOIL), False, 0))
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub bt금년_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' AddYears(0) keeps the year of x가상시계; only its first four characters are used.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub bt전년_Click(ByVal 보내는側 As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' Moves to the year before dt1; dt2 takes its year from the updated dt1.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")
        Catch ex As System.Exception

        End Try
    End Sub

End Class
