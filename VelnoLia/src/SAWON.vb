Imports FarPoint.Win.Spread

''' <summary>
''' Report form for one employee. Load restores the print options and the date range. The 사원 search
''' or a preset code fills mSa, and only then is 인쇄 enabled. bt인쇄 creates a new frmPRINT and defines
''' its columns for the chosen layout. It then calls one of three fill routines. Each fill routine
''' opens its own connection, writes one sheet row per record read, adds subtotal rows through
''' P일계월계, and shows the print form. If nothing matched, it disposes the form instead. FormClosing
''' writes the option checkboxes back to the settings store.
''' </summary>
Public Class SAWON
    ''' <summary>
    ''' Code of the selected employee. A caller may set it before Load, a fixed setting may force
    ''' it, or bt사원 may fill it from the search. The fill routines put it into their query text, and
    ''' SaRead uses it for the name, phone and fax lookups.
    ''' </summary>
    Public mSa As Int32
    ''' <summary>
    ''' Layout selector kept by rd사원_CheckedChanged: 1 is the ledger, 2 the transaction ledger and 3
    ''' sales by employee. Load reads it only to choose between the first two radios. bt인쇄 tests
    ''' rd사원별매출장 before WORK, so the sales layout wins whatever WORK holds.
    ''' </summary>
    Public WORK As Integer = 1
    Dim sa이름 As String

    ''' <summary>
    ''' Stays False until the end of Load. Load restores ck오늘 from saved settings, and while XCHK is
    ''' False the CheckedChanged event that this raises does not reset the date pickers.
    ''' </summary>
    Dim XCHK As Boolean = False
    ''' <summary>
    ''' Current-record buffers shared by the three fill routines. Each reader row overwrites them
    ''' before the row's cells are written, so they hold nothing useful between print runs.
    ''' </summary>
    Dim v전표일자 As String, v규격 As String, v단위 As String
    Dim v일자1 As String, v일자2 As String
    Dim v적요 As String
    Dim vBIGO As String
    Dim v품목코드 As Integer
    Dim v전표번호 As Integer
    Dim v품목구분 As Integer
    Dim v전표구분 As Integer
    Dim v거래처코드 As Integer
    Dim v상대코드 As Integer
    Dim v테이블번호 As Integer
    Dim v개수 As Decimal
    Dim v입금액 As Decimal
    Dim v단가 As Decimal
    Dim v금액 As Decimal
    Dim v부가세 As Decimal
    Dim v수수료 As Decimal
    Dim dag As Decimal
    Dim v사원코드 As Integer
    Dim v거래처PIC코드 As Integer
    Dim v건출력 As Integer, v월계출력 As Integer

    ''' <summary>
    ''' True makes bt사원 open the search with an empty name. Enter in tb사원 clears it for one call so
    ''' that the typed text is searched. bt사원 sets it back to True every time.
    ''' </summary>
    Dim b검색초기화 As Boolean = True
    ''' <summary>
    ''' Date texts taken from the pickers through DTOC when 인쇄 is pressed. The fill routines read
    ''' these fields, not the pickers. Equal texts mean a single day, and equal first five
    ''' characters pick the daily-only subtotal level.
    ''' </summary>
    Dim s일자1 As String, s일자2 As String
    ''' <summary>
    ''' Passed to DemoCheck together with the dates. They then bound the per-year loops and the
    ''' arrays in spPRINT_그리기상세, and are the year range given to UNION_ALL_전표.
    ''' </summary>
    Dim v회계년도1 As Integer, v회계년도2 As Integer

    Dim mskTAG As String = ""

    ''' <summary>
    ''' Settings location for the saved option string. cfgRead reads it together with the key below,
    ''' and FormClosing writes to it.
    ''' </summary>
    Dim ssCfg경로 As String = msETC.msPATH & "\DrPAN"
    ''' <summary>
    ''' Key passed to cfgRead. It is also the value Load falls back to when nothing is stored; its
    ''' characters are not Y, so the options read from those positions start unchecked.
    ''' </summary>
    Dim ssCfg항목 As String = "QR2"
    ''' <summary>
    ''' Option string exactly as last read. FormClosing compares its new string with this and writes
    ''' only when they differ.
    ''' </summary>
    Dim ss기존 As String

    ''' <summary>
    ''' Decoder for the remark text of a slip row. The fill routines call Decoding on each row and
    ''' then read 사원수수료 from it. One instance is reused, so the value always comes from the row
    ''' decoded last.
    ''' </summary>
    Dim bigo As IL91_BIGO2
#Region " Windows Form 디자이너에서 생성한 코드 "

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        bigo = New IL91_BIGO2
    End Sub

#End Region
    ''' <summary>
    ''' One connection, command and reader shared by the fill routines. Each routine creates a new
    ''' connection, opens it, and closes it after its last reader.
    ''' </summary>
    Dim msCon As OleDb.OleDbConnection
    Dim myComm As OleDb.OleDbCommand
    Dim myReader As OleDb.OleDbDataReader

    ''' <summary>
    ''' Print form of the current run. bt인쇄 creates a new one on every click and adds it to
    ''' config.al독립폼. A fill routine disposes it when no rows match.
    ''' </summary>
    Dim myfrmPRT As frmPRINT

#Region " jinxit 관련 "
    'jinxit dataset
    Private jSet As DataSet
    'jinxit dataadapter
    Private jAdapter As OleDb.OleDbDataAdapter
    ' jinxit dataview
    Private SetView As DataView
    Private v항목 As String
    Private v상대명 As String
#End Region

    ''' <summary>
    ''' Builds one Y/N character per option in the same order Load reads them: position 1 is ck단위
    ''' and position 10 is ck오늘. For example, with only ck단위 and ck오늘 checked the string is
    ''' YNNNNNNNNY. It is written only when it differs from ss기존.
    ''' </summary>
    Private Sub 입력내역저장(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim value As String = ""
        value += StrIF(ck단위.Checked, "Y", "N")
        value += StrIF(ck일계출력.Checked, "Y", "N")
        value += StrIF(ck월계출력.Checked, "Y", "N")
        value += StrIF(ck한건소계표시.Checked, "Y", "N")
        value += StrIF(ck견적내역.Checked, "Y", "N")
        value += StrIF(ck발수주내역인쇄.Checked, "Y", "N")
        value += StrIF(ck매출만소계총계.Checked, "Y", "N")
        value += StrIF(ck사원수수료.Checked, "Y", "N")
        value += StrIF(rd사원별매출장.Checked, "Y", "N")
        value += StrIF(ck오늘.Checked, "Y", "N")
        If ss기존 <> value Then
            cfg(ssCfg경로, value)
        End If
    End Sub
    ''' <summary>
    ''' Step order matters. MinDate is set before the pickers get values. Checking a layout radio
    ''' raises rd사원_CheckedChanged, which sets WORK and the title. The options are restored next,
    ''' then a fixed or preset employee is applied. Only then does XCHK enable the ck오늘 handler.
    ''' </summary>
    Private Sub SAWON_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True


        ' With cfgFCOLOR 0 the form keeps the system control colour. Otherwise it takes the
        ' configured menu colour, and F버튼색상처리 recolours the three main buttons to match.
        If config.cfgFCOLOR = 0 Then
            '초기화면 Part Color
            Me.BackColor = System.Drawing.SystemColors.Control ' 컨트롤 색상
        Else
            Me.BackColor = config.cfg메뉴바탕색
            Call F버튼색상처리(Me.BackColor, Me.bt사원, Me.bt인쇄, Me.bt종료)
        End If


        ' The earliest selectable date is 1 January of svSTARTYEAR. Both pickers share this limit,
        ' and DateTimePicker throws when Value is set below MinDate.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "-01-01")

        ' The default range is the month of x가상시계, the program clock, not the system date. The
        ' start comes from CTOD of the leading part of its DTOC text plus 01, and the end from
        ' ENDDAY.
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계), 8) + "01")
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(x가상시계)))

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy年M月d日"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy年M月d日"

        ' Setting Checked raises rd사원_CheckedChanged, which may change WORK. The sales layout is
        ' never chosen here; only the saved option below can select it.
        If WORK = 1 Then
            rd사원원장.Checked = True
        Else
            rd사원거래원장.Checked = True
        End If

        ' Stays disabled until an employee is known, so the fill routines never run with no mSa
        ' chosen on this screen.
        Me.bt인쇄.Enabled = False

        ' Captions are built from SaName, so the group box, the button and all three layout names
        ' follow that configured term.
        gb사원.Text = SaName & "별"
        bt사원.Text = SaName
        rd사원원장.Text = SaName & "원장"
        rd사원거래원장.Text = SaName & "거래원장"
        rd사원별매출장.Text = SaName & "별" & "매출장"

        Me.ss기존 = cfgRead(ssCfg경로, ssCfg항목, "")
        If Me.ss기존 = "" Then
            ss기존 = ssCfg항목
        End If
        ' Each option is position n of the saved string, and only the letter Y turns it on.
        Me.ck단위.Checked = BooIF(SUBS(ss기존, 1, 1) = "Y", True, False)
        Me.ck일계출력.Checked = BooIF(SUBS(ss기존, 2, 1) = "Y", True, False)
        Me.ck월계출력.Checked = BooIF(SUBS(ss기존, 3, 1) = "Y", True, False)
        Me.ck한건소계표시.Checked = BooIF(SUBS(ss기존, 4, 1) = "Y", True, False)
        Me.ck견적내역.Checked = BooIF(SUBS(ss기존, 5, 1) = "Y", True, False)
        Me.ck발수주내역인쇄.Checked = BooIF(SUBS(ss기존, 6, 1) = "Y", True, False)
        Me.ck매출만소계총계.Checked = BooIF(SUBS(ss기존, 7, 1) = "Y", True, False)
        Me.ck사원수수료.Checked = BooIF(SUBS(ss기존, 8, 1) = "Y", True, False)
        ' When VIPnew유료(False) is false, the sales-by-employee layout is disabled and its saved
        ' state is not restored.
        If VIPnew유료(False) Then
            Me.rd사원별매출장.Checked = BooIF(SUBS(ss기존, 9, 1) = "Y", True, False)
        Else
            Me.rd사원별매출장.Enabled = False
        End If
        Me.ck오늘.Checked = BooIF(SUBS(ss기존, 10, 1) = "Y", True, False)

        ' A fixed employee applies only when x사원고정 is nonzero and cfg숫자 for it returns 0. It
        ' replaces mSa, loads the name, and locks the search controls, leaving 인쇄 as the only way
        ' forward.
        If x사원고정 <> 0 And cfg숫자(x사원고정, "", "") = 0 Then '정기거래처있으면
            mSa = x사원고정
            sa이름 = CStr(SaRead("거래처명", mSa))
            tb사원.Text = sa이름
            Me.bt인쇄.Enabled = True
            Me.bt인쇄.Focus()
            Me.bt사원.Enabled = False
            Me.tb사원.Enabled = False
        End If

        ' The same lock applies when the caller set mSa to a positive code before showing the
        ' form.
        If mSa > 0 Then
            sa이름 = CStr(SaRead("거래처명", mSa))
            tb사원.Text = sa이름
            Me.bt인쇄.Enabled = True
            Me.bt인쇄.Focus()
            Me.bt사원.Enabled = False
            Me.tb사원.Enabled = False
        End If

        ' Without F특수업종(5), the commission option is forced off and disabled, whatever the saved
        ' string held.
        If Not F특수업종(5) Then
            Me.ck사원수수료.Checked = False
            Me.ck사원수수료.Enabled = False
        End If
        ' The designer sheet myfps is never shown. spPRINT_그리기 uses it only as the layout that
        ' fp속성복사 copies into the print form.
        Me.myfp.Visible = False
        Me.예인쇄()

        XCHK = True
    End Sub
    ''' <summary>
    ''' Switches the range between the system date alone and the month of x가상시계. MinDate and the
    ''' custom format are applied again before the new values.
    ''' </summary>
    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If Not XCHK Then Exit Sub

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy年M月d日"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy年M月d日"

        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "-01-01")
        dt2.MinDate = dt1.MinDate

        If ck오늘.Checked Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계), 8) + "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계)))
        End If
    End Sub

    ''' <summary>
    ''' Uses the system date, whereas 금월, 금주 and 금년 use x가상시계.
    ''' </summary>
    Private Sub bt오늘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        dt1.Value = Today.Date
        dt2.Value = Today.Date
    End Sub
    ''' <summary>
    ''' The empty Catch discards any failure, such as a date before MinDate, and leaves the pickers
    ''' as they stood.
    ''' </summary>
    Private Sub bt금월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계), 8) + "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계)))
        Catch ee As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Steps back from dt1, not from the clock, so repeated clicks walk back one month at a time.
    ''' For example, dt1 on 15 March gives 1 February to the end of February. dt2 is computed from
    ''' the updated dt1.
    ''' </summary>
    Private Sub bt전월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Dim ee As Exception
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1)), 8) + "01")
            dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value)))
        Catch ee
        End Try
    End Sub
    ''' <summary>
    ''' Weeks run Sunday to Saturday, since DayOfWeek counts Sunday as 0. The weekday is read before
    ''' dt1 changes. For example, a Wednesday (3) moves dt1 back 3+7 days to the Sunday of the
    ''' previous week, and dt2 becomes the Saturday 6 days later.
    ''' </summary>
    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim n요일 As Integer = dt1.Value.DayOfWeek
        Dim ee As Exception
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * n요일 - 7)))
            dt2.Value = dt1.Value.AddDays(6)
        Catch ee
        End Try
    End Sub
    ''' <summary>
    ''' Sets a one-day range on the day before dt1. Repeated clicks keep stepping back.
    ''' </summary>
    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Dim ex As Exception
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1)))
            dt2.Value = dt1.Value
        Catch ex
        End Try
    End Sub
    ''' <summary>
    ''' Sunday-to-Saturday week of x가상시계. For example, a Thursday (4) gives the clock date −4 days
    ''' for the start and +2 days for the end.
    ''' </summary>
    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim n요일 As Integer = x가상시계.DayOfWeek
        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * n요일)))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - n요일)))
        Catch ee As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds 1 January and 31 December of x가상시계's year. The year is taken from the first four
    ''' characters of its DTOC text.
    ''' </summary>
    Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0)), 4) + "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0)), 4) + "-12-31")
        Catch ee As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves dt1 back one year first, then derives dt2 from the new dt1. Both ends fall in that
    ''' earlier year, and repeated clicks keep going back.
    ''' </summary>
    Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전년.Click

        Dim ee As Exception
        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1)), 4) + "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value), 4) + "-12-31")
        Catch ee
        End Try
    End Sub

    Private Sub 예인쇄()
    End Sub
    ''' <summary>
    ''' Closing raises FormClosing, which saves the options.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' DemoCheck may refuse the range, and then nothing is created. Otherwise one print form is
    ''' built and its columns defined for the layout. Titles are set before the fill routine,
    ''' because the fill routine shows the form at its end.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        s일자1 = DTOC(dt1.Value)
        s일자2 = DTOC(dt2.Value)
        If Not DemoCheck(s일자1, s일자2, v회계년도1, v회계년도2, True) Then Exit Sub

        myfrmPRT = New frmPRINT
        config.al독립폼.Add(New Object() {myfrmPRT, ""})

        If rd사원별매출장.Checked Then
            ' One row per print column, indexed 0 to 13 like the 14 columns of myfps. The second
            ' value is the display picture from config for count, price or amount. The third is a
            ' flag passed to the print form.
            myfrmPRT.spFIELD = {{"0", "", ""}, _
                                {"1", "", ""}, _
                                {"2", "", ""}, _
                                {"3", "", ""}, _
                                {"4", "", ""}, _
                                {"5", config.xxPICEA, "A"}, _
                                {"6", config.xxPICPR, ""}, _
                                {"7", config.xxPICGUM, "A"}, _
                                {"8", config.xxPICPR, ""}, _
                                {"9", config.xxPICGUM, "A"}, _
                                {"10", config.xxPICGUM, "A"}, _
                                {"11", config.xxPICGUM, "A"}, _
                                {"12", config.xxPICGUM, "A"}, _
                                {"13", config.xxPICGUM, "A"}}
            myfrmPRT.spEXTEND = {{"SUBS_TITLE1", ""}, _
                                 {"SUBS_TITLE2", ""}, _
                                 {"SUBS_TITLE3", ""}}
            myfrmPRT.c환경폭디폴트 = "1,1,6,20,4,4,4,10,4,4,10,4,4,10,4"
            ' Copies the designer sheet's layout, including its two-row header, into the print
            ' sheet. The captions and fp정의 below are then applied to the copied sheet.
            fpUTIL.fp속성복사(myfrmPRT.fpS, myfps, False)

            ' Captions for the 14 columns. pos(name, True) later finds columns by these names, so
            ' renaming one here breaks every lookup of that name.
            myfrmPRT.spFIELD항목변경 = {"일자", _
                                "순번", _
                                "항목", _
                                "Pic", _
                                "명세", _
                                "규격", _
                                "단위", _
                                "개수", _
                                "단가", _
                                "금액", _
                                "수수료", _
                                "입금액", _
                                "부가세", _
                                "잔액"}
            myfrmPRT.fp정의(False, True)

            ' Columns 0 to 단위 are centred and columns 개수 to the last are right-aligned. All
            ' columns become text cells, so the strings formatted by TRA and TRG are shown exactly
            ' as built.
            myfrmPRT.fpS.Columns(0, myfrmPRT.pos("단위", True)).HorizontalAlignment = CellHorizontalAlignment.Center
            myfrmPRT.fpS.Columns(myfrmPRT.pos("개수", True), myfrmPRT.fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
            myfrmPRT.fpS.Columns(0, myfrmPRT.fpS.ColumnCount - 1).CellType = New CellType.TextCellType
        ElseIf WORK = 1 Then

            myfrmPRT.spFIELD = {{"0", "", ""}, _
                                {"1", "", ""}, _
                                {"2", "", ""}, _
                                {"3", "", ""}, _
                                {"4", "", ""}, _
                                {"5", "", ""}, _
                                {"6", config.xxPICEA, "A"}, _
                                {"7", config.xxPICPR, ""}, _
                                {"8", config.xxPICGUM, "A"}}
            myfrmPRT.spEXTEND = {{"SUBS_TITLE1", ""}, _
                                 {"SUBS_TITLE2", ""}, _
                                 {"SUBS_TITLE3", ""}, _
                                 {"GRID전체선", ""}}
            myfrmPRT.c환경폭디폴트 = "1,1.5,15,6,4,4,4,10,4,10"
            myfrmPRT.fp정의(False, True)
        Else

            ' Twenty columns for the transaction ledger. The amount columns take their pictures
            ' from GUMPIC with different letters. The print form's column names must include
            ' 사원수수료, 거래금액 and 전잔금액, which are hidden later.
            myfrmPRT.spFIELD = {{"0", "", ""}, _
                                {"1", "", ""}, _
                                {"2", "", ""}, _
                                {"3", "", ""}, _
                                {"4", "", ""}, _
                                {"5", "", ""}, _
                                {"6", config.xxPICEA, "A"}, _
                                {"7", config.xxPICPR, ""}, _
                                {"8", GUMPIC("A"), "A"}, _
                                {"9", GUMPIC("B"), "A"}, _
                                {"10", GUMPIC("C"), "A"}, _
                                {"11", GUMPIC("D"), "A"}, _
                                {"12", GUMPIC("E"), "A"}, _
                                {"13", GUMPIC(""), "A"}, _
                                {"14", GUMPIC(""), "A"}, _
                                {"15", GUMPIC(""), "A"}, _
                                {"16", "입금액", ""}, _
                                {"17", config.xxPICPR, ""}, _
                                {"18", GUMPIC("E"), "A"}, _
                                {"19", GUMPIC(""), "A"}}

            myfrmPRT.spEXTEND = {{"SUBS_TITLE1", ""}, _
                                 {"SUBS_TITLE2", ""}, _
                                 {"SUBS_TITLE3", ""}, _
                                 {"GRID전체선", ""}}

            myfrmPRT.c환경폭디폴트 = "1,1,4,6,20,4,1,4,8,6,6,6,6,6,6,6,6,6"
            myfrmPRT.c환경폰트디폴트 = "1파라미터"
            myfrmPRT.fp정의(False, True)

        End If

        ' The print title repeats the form caption that rd사원_CheckedChanged set for the chosen
        ' layout.
        myfrmPRT.Text = Me.Text
        myfrmPRT.Title = myfrmPRT.Text
        ' Gets the employee code negated; for example, code 25 is passed as −25.
        myfrmPRT.p이메일거래처 = mSa * -1
        myfrmPRT.c팩스번호 = CStr(SaRead("전화번호2", mSa))

        ' Every subtitle has the name and the date range with four-digit years. The two detailed
        ' layouts add a line with the company name, phone and fax, all read from SaRead.
        If rd사원별매출장.Checked Then
            myfrmPRT.SubTitle = {Me.sa이름, YEAR4(s일자1) & " ~ " & YEAR4(s일자2),
                                     SaRead("업체명", mSa) & " TEL:" & SaRead("전화번호1", mSa) & " ㆍ FAX:" & SaRead("전화번호2", mSa)}
            Call spPRINT_그리기()
        ElseIf WORK = 1 Then
            myfrmPRT.SubTitle = {Me.sa이름, YEAR4(s일자1) & " ~ " & YEAR4(s일자2)}
            Call spPRINT_그리기일계월계()
        Else
            myfrmPRT.SubTitle = {Me.sa이름, YEAR4(s일자1) & " ~ " & YEAR4(s일자2),
                                 SaRead("업체명", mSa) & " TEL:" & SaRead("전화번호1", mSa) & " ㆍ FAX:" & SaRead("전화번호2", mSa)}
            Call spPRINT_그리기상세()
            ' These columns are hidden after the fill, so their cells are still filled and only
            ' the output changes when the commission option is off.
            If ck사원수수료.Checked = False Then
                myfrmPRT.fpS.Columns(myfrmPRT.pos("사원수수료", True)).Visible = False
                myfrmPRT.fpS.Columns(myfrmPRT.pos("거래금액", True)).Visible = False
                myfrmPRT.fpS.Columns(myfrmPRT.pos("전잔금액", True)).Visible = False
            End If
        End If

    End Sub
#Region "발주서"
    ''' <summary>
    ''' Starts Excel and opens the workbook at a fixed path. It writes to cell A1 of the 발주서 sheet,
    ''' draws a medium border around A1:B2, merges A3:B5 and makes Excel visible, leaving the
    ''' workbook open for the user.
    ''' </summary>
    Private Sub Excel2()
        '발주서
        If chk로딩중(Me) Then Exit Sub

        Dim xlApp As Excel.Application
        Dim xlBook As Excel.Workbook
        Dim xlSheet As Excel.Worksheet
        Dim oRange As Excel.Range
        Dim refParam As Object

        xlApp = New Excel.Application()

        '엑셀 생성여부 체크
        If xlApp Is Nothing Then
            MessageBox.Show("Excel를 실행할 수 없습니다!")
            Return
        End If

        ' Missing.Value stands in for each optional argument of Workbooks.Open that is not given.
        refParam = System.Reflection.Missing.Value
        xlBook = xlApp.Workbooks.Open("C:\발주서.xls", _
            refParam, refParam, refParam, refParam, refParam, refParam, _
            refParam, refParam, refParam, refParam, refParam, refParam)

        xlSheet = CType(xlBook.Worksheets("발주서"), Excel.Worksheet)

        xlSheet.Cells(1, 1) = "Hello"

        oRange = xlSheet.Range("A1", "B2")

        oRange.BorderAround(LineStyle:=Excel.XlLineStyle.xlContinuous, _
            Weight:=Excel.XlBorderWeight.xlMedium, _
            ColorIndex:=-4105, Color:=-4105)

        oRange = xlSheet.Range("A3", "B5")

        oRange.Merge()

        xlApp.Visible = True
    End Sub
    ''' <summary>
    ''' Decrements the COM reference count of obj. The Finally block forces a garbage collection
    ''' whether or not the release threw.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing

        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Fills the sales-by-employee layout. One query runs across the fiscal years and writes one
    ''' row per slip line. P일계월계 then adds subtotals, the marker rows are relabelled, and same-date
    ''' and same-slip cells are merged before the form is shown.
    ''' </summary>
    Private Sub spPRINT_그리기()
        Dim r As Integer
        Dim s비고 As String
        Dim a As Integer
        Dim msg As String, sARG2 As String
        Dim n품목구분 As Integer
        Dim n수수료액 As Decimal
        Me.Cursor = Cursors.WaitCursor

        msg = ""
        ' Sorting by date, slip number and record time keeps the lines of one date and one slip
        ' next to each other. The merge loops below depend on that, because they only span
        ' adjacent rows.
        sARG2 = "ORDER BY 전표일자,전표번호,rectime"
        msCon = New OleDb.OleDbConnection(config.ConnStr)
        msCon.Open()

        'Create the Command Object
        myComm = msCon.CreateCommand()

        '출력
        myfrmPRT.fpS.RowCount = 0

        msg = ""
        msg = "" & msg
        With myComm
            .CommandText = msg & "" & s일자1 & "" & s일자2 & "" & mSa & sARG2
        End With
        ' UNION_ALL_전표 expands the single-year query text across v회계년도1 to v회계년도2, in mode 1.
        myComm.CommandText = UNION_ALL_전표(v회계년도1, v회계년도2, myComm.CommandText, 1) & ""

        ' When the query fails, the connection is closed, the cursor restored and the error shown.
        ' The routine returns without showing the print form.
        Try
            myReader = myComm.ExecuteReader()
        Catch ex As Exception
            msCon.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Do While myReader.Read()
            myfrmPRT.fpS.RowCount += 1
            a = myfrmPRT.fpS.RowCount - 1

            ' CStr, CInt and CDec throw on a database null, so those columns must always hold
            ' values. The NullToStr and NullToNum columns may be null.
            v전표일자 = CStr(myReader(""))
            v전표번호 = CInt(myReader(""))
            v전표구분 = CInt(myReader(""))
            v거래처코드 = CInt(myReader(""))
            v상대코드 = CInt(myReader(""))
            v항목 = NullToStr(myReader(""))
            v상대명 = NullToStr(myReader(""))
            v품목코드 = CInt(NullToNum(myReader("")))
            n품목구분 = CInt(NullToNum(myReader("")))
            v규격 = NullToStr(myReader(""))
            v단위 = NullToStr(myReader(""))
            v개수 = CDec(myReader(""))
            v단가 = CDec(myReader(""))
            v금액 = CDec(myReader(""))
            v부가세 = CDec(myReader(""))
            v적요 = CStr(myReader(""))
            vBIGO = CStr(myReader(""))

            ' For kinds 7 and 8 the note is BISTR of the count. Otherwise it is the counterpart
            ' name when a counterpart code is set, or empty. The note is shown only on lines
            ' without an item code.
            If v전표구분 = 7 Or v전표구분 = 8 Then
                s비고 = BISTR(CInt(v개수), 5, 0, "")
            ElseIf v상대코드 > 0 Then
                s비고 = "" & v상대명
            Else
                s비고 = ""
            End If

            ' Drops the first three characters of the date. The huge length simply takes the rest
            ' of the string.
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = SUBS(v전표일자, 4, 10000000)
            ' Three keys built from the 6-digit code, the four-digit year form of the date and the
            ' slip number, each shorter than the one before.
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = drSTR(v거래처코드, 6) & YEAR4(v전표일자) & "" & PSTR(v전표번호)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = drSTR(v거래처코드, 6) & YEAR4(v전표일자)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = drSTR(v거래처코드, 6)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v항목
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = StrIF(v품목코드 > 0, v규격, s비고)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v단위
            ' Item kinds outside the bounds of a품목구분 leave the cell blank instead of raising an
            ' index error.
            If n품목구분 >= 0 And n품목구분 <= a품목구분.Length - 1 Then
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = a품목구분(n품목구분)
            End If
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRA(v개수, config.xxPICEA, "", -1, -1)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRA(v단가, config.xxPICPR, "", -1, -1)
            ' Commission is the decoded per-unit rate times the count. A rate of 150 with a count
            ' of 4 gives 600, and a count of −2 gives −300.
            bigo.Decoding(vBIGO)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(CDec(bigo.사원수수료), config.xxPICPR, "")
            n수수료액 = CDec(bigo.사원수수료) * v개수
            If v개수 >= 0 Then
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 + v부가세, config.xxPICGUM, "").Trim()
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(n수수료액, config.xxPICGUM, "").Trim()
            Else
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 + v부가세, config.xxPICGUM, "").Trim()
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(n수수료액, config.xxPICGUM, "").Trim()
            End If
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 + v부가세, config.xxPICGUM, "").Trim()
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(n수수료액, config.xxPICGUM, "").Trim()
        Loop

        myReader.Close()
        msCon.Close()

        ' No matching lines: the print form is disposed and nothing is shown.
        If myfrmPRT.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("해당되는 내역이 없습니다.")
            myfrmPRT.Dispose()
            Exit Sub
        End If

        ' In the slots that the other layouts fill from ck건계출력, ck일계출력, ck월계출력 and ck한건소계표시, this
        ' call passes the fixed values False, True, True and True. Those checkboxes therefore do
        ' not affect this layout.
        myfrmPRT.P일계월계(myfrmPRT.fpS, False, True, True, 0, True, False)

        '구부키
        Dim q As Integer = 0, endq As Integer = 0
        With myfrmPRT.fpS
            For r = 0 To .RowCount - 1
                ' Subtotal rows are recognised only by the start of the text in their first cell.
                ' These rows get new labels and wider spans, and the merge loops below treat them
                ' as breaks because their span is no longer 1.
                If drLEFT(.Cells(r, 0).Text, 3) = "구부키" Then

                    .Cells(r, 0).Text = ""
                    .Cells(r, 1).Text = "구부키합계:"
                    .Cells(r, 0).ColumnSpan = 1
                    .Cells(r, 1).ColumnSpan = 3

                ElseIf drLEFT(.Cells(r, 0).Text, 3) = "무매출" Then

                    .Cells(r, 0).Text = "무매출은현금입니다."
                    .Cells(r, 0).ColumnSpan = 4

                ElseIf .Cells(r, 0).Text = "==>반복발생" Then
                    .Cells(r, 0).ColumnSpan = 4
                End If
            Next r

            '동일일자 묶기
            For r = 0 To .RowCount - 1

                ' Counts a run of detail rows whose first cell spans one column. When a spanned
                ' row ends the run, the first cell of the run gets RowSpan equal to the count. For
                ' example, detail rows 0–2 followed by a total at row 3 give Cells(0,0).RowSpan 3
                ' and q = 4. A run that reaches the last row has no spanned row after it and stays
                ' unmerged.
                If .Cells(r, 0).ColumnSpan = 1 Then
                    endq = endq + 1
                Else
                    If endq > 0 Then
                        .Cells(q, 0).RowSpan = endq
                        endq = 0
                    End If
                    q = r + 1
                End If
            Next

            q = 0 : endq = 0

            '동일일자/순번 묶기
            For r = 0 To .RowCount - 1

                ' Same run logic for column 1, but a row counts only when both of its first two
                ' cells span one column.
                If .Cells(r, 0).ColumnSpan = 1 And .Cells(r, 1).ColumnSpan = 1 Then
                    endq = endq + 1
                Else
                    If endq > 0 Then
                        .Cells(q, 1).RowSpan = endq
                        endq = 0
                    End If
                    q = r + 1
                End If
            Next

            ' Borders use left, top, right and bottom flags. The header is fully boxed up to 입금일.
            ' Body cells get left and top lines, the last row and the 비고 column get full boxes,
            ' and the grid is closed this way. Both names must exist as print columns.
            .ColumnHeader.Cells(0, 0, .ColumnHeader.RowCount - 1, myfrmPRT.pos("입금일", True)).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)
            .Cells(0, 0, .RowCount - 1, myfrmPRT.pos("비고", True)).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, False, False)
            .Cells(.RowCount - 1, 0, .RowCount - 1, myfrmPRT.pos("비고", True)).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)
            .Cells(0, myfrmPRT.pos("비고", True), .RowCount - 1, myfrmPRT.pos("비고", True)).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)

        End With

        Me.Cursor = Cursors.Arrow
        ' With svBASICWORK 0 the report opens as an MDI child of the main form. Otherwise it is a
        ' separate top-level window.
        If cfg숫자(svBASICWORK, "", "") = 0 Then
            myfrmPRT.MdiParent = config.n메인폼
        End If
        myfrmPRT.Show()
    End Sub
    ''' <summary>
    ''' Fills the transaction ledger. It reads a stored opening balance for each fiscal year and
    ''' adds the first year's movements before the start date to year 1. For each year it writes an
    ''' opening row and then the slips of the range with a running balance kept by slip kind.
    ''' </summary>
    Private Sub spPRINT_그리기상세()
        Dim n이월() As Decimal
        Dim s년도() As String
        Dim n년도번호 As Integer = 0, n순번 As Integer
        Dim b첫줄 As Boolean
        Dim v구분1 As String, s비고 As String
        Dim a As Integer
        Dim old_일자 As String, s시작일 As String, old항목 As String
        Dim n이월합계 As Decimal = 0
        Dim msg As String, sWhere As String
        Dim n잔고 As Decimal = 0, n차변 As Decimal = 0, n대변 As Decimal = 0, n부가세합계 As Decimal = 0
        Dim n년 As Integer
        Dim n수수료액 As Decimal

        Me.Cursor = Cursors.WaitCursor

        msg = ""
        sWhere = ""
        v구분1 = "고객"
        n순번 = 1
        old항목 = "$"
        old_일자 = "19990101"
        s시작일 = "19990101"
        b첫줄 = True

        ' The upper bound is the number of years, so index 0 is unused and years occupy indices 1
        ' to n. For example, 2022–2024 gives bound 3 and uses indices 1..3.
        n이월 = New Decimal(v회계년도2 - v회계년도1 + 1) {}
        s년도 = New String(v회계년도2 - v회계년도1 + 1) {}

        msCon = New OleDb.OleDbConnection(config.ConnStr)
        msCon.Open()
        myComm = msCon.CreateCommand()

        '연도별 이월금액
        For n년 = v회계년도1 To v회계년도2
            n년도번호 += 1
            s년도(n년도번호) = cYY4(n년)
            myComm.CommandText = "" & cYY(n년) & "" & mSa
            Try
                ' NullToNum turns an empty result into 0. A failure closes the connection and
                ' returns without showing the form.
                n이월(n년도번호) = NullToNum(myComm.ExecuteScalar())
            Catch ex As Exception
                msCon.Close()
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Next

        ' Reads the first year's slips dated before s일자1. The reader is not inside a Try, so a
        ' query error here propagates to the caller.
        With myComm
            .CommandText = "" & drLEFT(s일자1, 2) & "" & mSa & "" & s일자1 & ""
        End With
        myReader = myComm.ExecuteReader()
        Do While myReader.Read()
            v전표구분 = CInt(myReader(""))
            v상대코드 = CInt(myReader(""))
            v금액 = CDec(myReader(""))
            v부가세 = CDec(myReader(""))
            ' Kind 8 is skipped. Every other kind adds DAECHAF's amount, and the Select adds more
            ' on top: 22 adds 금액+부가세, 23 subtracts it, 28 subtracts 금액 and 31 adds 금액.
            If v전표구분 <> 8 Then
                n이월합계 += DAECHAF(v전표구분, v상대코드, v금액, v부가세)
                Select Case v전표구분
                    Case 22
                        n이월합계 += v금액 + v부가세
                    Case 23
                        n이월합계 += -(v금액 + v부가세)
                    Case 28
                        n이월합계 += -v금액
                    Case 31
                        n이월합계 += v금액
                End Select
            End If
        Loop
        myReader.Close()

        ' Only the first year's opening balance receives the movements before the start date.
        n이월(1) += n이월합계

        myfrmPRT.fpS.RowCount = 0
        ' n순번 is reused as the year index into n이월 and s년도, counting from 1 again.
        n순번 = 0
        For n년 = v회계년도1 To v회계년도2
            n순번 += 1
            myfrmPRT.fpS.RowCount += 1
            a = myfrmPRT.fpS.RowCount - 1
            myfrmPRT.fpS.Cells(a, 0, a, myfrmPRT.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).ColumnSpan = 3
            ' n잔고 still holds the previous year's closing running balance here, so the test
            ' compares it with the stored opening balance of this year.
            If n순번 = 1 Or n이월(n순번) = n잔고 Then
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = ""
            Else
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = ""
            End If
            ' The running balance restarts from each year's stored opening amount instead of
            ' carrying the computed total forward.
            n잔고 = n이월(n순번)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(n잔고, config.xxPICGUM, "")
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = cYY(n년) & ""

            If Not ck견적내역.Checked Then
                sWhere = ""
            End If
            If Not ck발수주내역인쇄.Checked Then
                sWhere &= ""
            End If

            msg = "" & cYY(n년) & ""
            msg = "" & msg
            With myComm
                .CommandText = msg & "" & s일자1 & "" & s일자2 & "" & mSa & sWhere & ""
            End With
            myReader = myComm.ExecuteReader()
            Do While myReader.Read()
                myfrmPRT.fpS.RowCount += 1
                a = myfrmPRT.fpS.RowCount - 1

                v전표일자 = CStr(myReader(""))
                v전표번호 = CInt(myReader(""))
                v전표구분 = CInt(myReader(""))
                v거래처코드 = CInt(myReader(""))
                v상대코드 = CInt(myReader(""))
                v항목 = NullToStr(myReader(""))
                v상대명 = NullToStr(myReader(""))
                v품목코드 = CInt(NullToNum(myReader("")))
                v규격 = NullToStr(myReader(""))
                v단위 = NullToStr(myReader(""))
                v개수 = CDec(myReader(""))
                v단가 = CDec(myReader(""))
                v금액 = CDec(myReader(""))
                v부가세 = CDec(myReader(""))
                v적요 = CStr(myReader(""))
                vBIGO = CStr(myReader(""))

                If v전표구분 = 7 Or v전표구분 = 8 Then
                    s비고 = BISTR(CInt(v개수), 5, 0, "")
                ElseIf v상대코드 > 0 Then
                    s비고 = "" & v상대명
                Else
                    s비고 = ""
                End If

                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v전표일자
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = KSTR2(v전표구분, 0)
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v항목
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = StrIF(v품목코드 > 0, v규격, s비고)
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v단위
                If v상대명 <> "" Then
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = "" & v상대명 & "" & v적요
                Else
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v적요
                End If
                If v품목코드 > 0 Then
                    ' With ck단위 checked, a further reader column is appended after the formatted
                    ' count.
                    If ck단위.Checked Then
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRA(v개수, config.xxPICEA, "", -1, -1) & "" & myReader("")
                    Else
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRA(v개수, config.xxPICEA, "", -1, -1)
                    End If
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRA(v단가, config.xxPICPR, "", -1, -1)
                Else
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = ""
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = ""
                End If
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v부가세, config.xxPICGUM, "")
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = CStr(v전표번호)
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = drLEFT(v전표일자, 5)
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = YEAR4(v전표일자) & "" & PSTR(v전표번호)
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = YEAR4(v전표일자)
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = drLEFT(YEAR4(v전표일자), 7)

                If ck사원수수료.Checked Then
                    ' Commission applies only to kinds 1, 3, 19 and 22. For example, 금액 10000 with
                    ' a rate of 200 and a count of 5 gives a commission of 1000 and a net of 9000.
                    If ASCAN(New Integer() {1, 3, 19, 22}, v전표구분) > -1 Then
                        bigo.Decoding(vBIGO)
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(CDec(bigo.사원수수료), config.xxPICPR, "")
                        n수수료액 = CDec(bigo.사원수수료) * v개수
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(n수수료액, config.xxPICGUM, "")
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 - n수수료액, config.xxPICGUM, "")
                    End If
                End If

                ' Kind 17 is shown as a debit and kinds 18 and 26 as credits, each for 금액−부가세.
                ' They move the balance and the debit or credit sums only when svFJIJAN is 2.
                If ASCAN(New Integer() {17, 18, 26}, v전표구분) > -1 Then
                    If v전표구분 = 17 Or v전표구분 = 31 Then
                        If config.svFJIJAN = 2 Then
                            n잔고 += v금액 - v부가세
                            n차변 += v금액 - v부가세
                        End If
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 - v부가세, config.xxPICGUM, "")
                    Else
                        If config.svFJIJAN = 2 Then
                            n잔고 += -(v금액 - v부가세)
                            n대변 += v금액 - v부가세
                        End If
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 - v부가세, config.xxPICGUM, "")
                    End If
                ElseIf v전표구분 = 1 Or v전표구분 = 2 Or v전표구분 = 7 Or v전표구분 = 8 Then
                    n차변 += PANVAT(v금액, v부가세)
                    n대변 += PANVAT(v금액, v부가세)
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(PANVAT(v금액, v부가세), config.xxPICGUM, "")
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(PANVAT(v금액, v부가세), config.xxPICGUM, "")
                ElseIf v전표구분 = 12 Or v전표구분 = 28 Then
                    n잔고 += v금액
                    n차변 += v금액
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                ElseIf ASCAN(New Integer() {3, 6, 9, 19, 22, 29, 27}, v전표구분) > -1 Or v전표구분 = 24 And F특수업종(31) Then
                    If v전표구분 = 9 Then
                        n잔고 += v금액 + v부가세
                        n부가세합계 += v부가세
                        If v금액 + v부가세 > 0 Then
                            n차변 += v금액 + v부가세
                            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 + v부가세, config.xxPICGUM, "")
                        Else
                            n대변 += (v금액 + v부가세) * -1
                            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG((v금액 + v부가세) * -1, config.xxPICGUM, "")
                        End If
                    ElseIf v전표구분 = 19 Then
                        ' Kind 19 is always shown, but it counts toward balance and debit only
                        ' when svFJIJAN is 0 or 1.
                        If config.svFJIJAN <= 1 Then
                            n잔고 += v금액 - v부가세
                            n차변 += v금액 - v부가세
                        End If
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 - v부가세, config.xxPICGUM, "")
                    Else
                        n잔고 += v금액 + v부가세
                        n차변 += PANVAT(v금액, v부가세)
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(PANVAT(v금액, v부가세), config.xxPICGUM, "")
                    End If
                ElseIf ASCAN(New Integer() {4, 5, 10, 11, 7, 23, 30}, v전표구분) > -1 Or (v전표구분 = 16 Or v전표구분 = 20) And config.svHAJO_JAN = 1 Then
                    If v전표구분 = 20 Then
                        If config.svFJIJAN <= 1 Then
                            n잔고 += -(v금액 - v부가세)
                            n대변 += v금액 - v부가세
                        End If
                    Else
                        n잔고 += -(v금액 + v부가세)
                        n대변 += PANVAT(v금액, v부가세)
                    End If
                    If v전표구분 = 11 Then
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 + v부가세, config.xxPICGUM, "")
                    Else
                        n부가세합계 += -v부가세
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(PANVAT(v금액, v부가세), config.xxPICGUM, "")
                    End If
                End If

                Select Case v전표구분
                    Case 1
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                    Case 2
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                    Case 3
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                    Case 4
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                    Case 5
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 + v부가세, config.xxPICGUM, "")
                    Case 6
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                    Case 11
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 + v부가세, config.xxPICGUM, "")
                    Case 12
                        myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액, config.xxPICGUM, "")
                End Select
                ' Shows the running balance after each slip line, so the last line of a year shows
                ' that year's closing figure.
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(n잔고, config.xxPICGUM, "")
            Loop
            myReader.Close()
        Next
        msCon.Close()

        If myfrmPRT.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("해당되는 내역이 없습니다.")
            myfrmPRT.Dispose()
            Exit Sub
        End If

        ' The subtotal level follows the range. A single day passes only the per-slip options. A
        ' range whose first five date characters match adds daily totals. Any wider range adds
        ' monthly totals too.
        If s일자1 = s일자2 Then
            myfrmPRT.P일계월계(myfrmPRT.fpS, ck건계출력.Checked, False, False, 1, ck한건소계표시.Checked, True)
        ElseIf drLEFT(s일자1, 5) = drLEFT(s일자2, 5) Then
            myfrmPRT.P일계월계(myfrmPRT.fpS, ck건계출력.Checked, ck일계출력.Checked, False, 1, ck한건소계표시.Checked, True)
        Else
            myfrmPRT.P일계월계(myfrmPRT.fpS, ck건계출력.Checked, ck일계출력.Checked, ck월계출력.Checked, 1, ck한건소계표시.Checked, True)
        End If

        Me.Cursor = Cursors.Arrow
        If cfg숫자(svBASICWORK, "", "") = 0 Then
            myfrmPRT.MdiParent = config.n메인폼
        End If
        myfrmPRT.Show()
    End Sub
    ''' <summary>
    ''' Fills the ledger. A single query spans the fiscal years, and each slip line is written while
    ''' its amount is added to per-kind totals. After P일계월계, four summary rows are appended with the
    ''' totals and the differences between them.
    ''' </summary>
    Private Sub spPRINT_그리기일계월계()
        Dim s비고 As String
        Dim a As Integer
        Dim n선수금 As Decimal = 0
        Dim msg As String, sWhere As String
        Dim n할인 As Decimal = 0, n차액 As Decimal = 0, n입금 As Decimal = 0, n출고계 As Decimal = 0
        Dim n입금계 As Decimal = 0, n매출 As Decimal = 0, n수익 As Decimal = 0

        Me.Cursor = Cursors.WaitCursor

        msg = ""
        sWhere = ""
        If Not ck견적내역.Checked Then
            sWhere = ""
        End If
        If Not ck발수주내역인쇄.Checked Then
            sWhere &= ""
        End If

        msCon = New OleDb.OleDbConnection(config.ConnStr)
        msCon.Open()

        'Create the Command Object
        myComm = msCon.CreateCommand()

        '출력
        myfrmPRT.fpS.RowCount = 0

        msg = ""
        msg = "" & msg
        With myComm
            .CommandText = msg & "" & s일자1 & "" & s일자2 & "" & mSa & sWhere
        End With
        myComm.CommandText = UNION_ALL_전표(v회계년도1, v회계년도2, myComm.CommandText, 1) & ""

        Try
            myReader = myComm.ExecuteReader()
        Catch ex As Exception
            msCon.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Do While myReader.Read()
            myfrmPRT.fpS.RowCount += 1
            a = myfrmPRT.fpS.RowCount - 1

            v전표일자 = CStr(myReader(""))
            v전표번호 = CInt(myReader(""))
            v전표구분 = CInt(myReader(""))
            v거래처코드 = CInt(myReader(""))
            v상대코드 = CInt(myReader(""))
            v항목 = NullToStr(myReader(""))
            v상대명 = NullToStr(myReader(""))
            v품목코드 = CInt(NullToNum(myReader("")))
            v규격 = NullToStr(myReader(""))
            v단위 = NullToStr(myReader(""))
            v개수 = CDec(myReader(""))
            v단가 = CDec(myReader(""))
            v금액 = CDec(myReader(""))
            v부가세 = CDec(myReader(""))
            v적요 = CStr(myReader(""))

            If v전표구분 = 7 Or v전표구분 = 8 Then
                s비고 = BISTR(CInt(v개수), 5, 0, "")
            ElseIf v상대코드 > 0 Then
                s비고 = "" & v상대명
            Else
                s비고 = ""
            End If

            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v전표일자
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = YEAR4(v전표일자) & "" & PSTR(v전표번호)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = YEAR4(v전표일자)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = drLEFT(YEAR4(v전표일자), 7)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = KSTR2(v전표구분, 0)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v항목
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = StrIF(v품목코드 > 0, v규격, s비고)
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v단위
            If v상대명 <> "" Then
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = "" & v상대명 & "" & v적요
            Else
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = v적요
            End If
            If v품목코드 > 0 Then
                If ck단위.Checked Then
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRA(v개수, config.xxPICEA, "", -1, -1) & "" & myReader("")
                Else
                    myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRA(v개수, config.xxPICEA, "", -1, -1)
                End If
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRA(v단가, config.xxPICPR, "", -1, -1)
            Else
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = ""
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = ""
            End If
            myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = TRG(v금액 + v부가세, config.xxPICGUM, "")
            ' With ck매출만소계총계 checked, the cell written just above is blanked again on every line.
            If ck매출만소계총계.Checked Then
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = ""
            End If

            ' Two independent groupings of kinds. For example, a kind 1 line of 10000+1000 and a
            ' kind 2 line of 5000 give 11000 in n매출 and n출고계, 5000 in n입금 and n입금계, and an n차액 of
            ' 6000.
            If v전표구분 = 1 Or v전표구분 = 3 Or v전표구분 = 22 Then
                myfrmPRT.fpS.Cells(a, myfrmPRT.pos("", True)).Text = ""
                n매출 += v금액 + v부가세
            ElseIf v전표구분 = 19 Then
                n매출 += v금액 - v부가세
            ElseIf v전표구분 = 2 Or v전표구분 = 4 Or v전표구분 = 23 Then
                n입금 += v금액 + v부가세
            ElseIf v전표구분 = 7 Or v전표구분 = 8 Then
                n할인 += v금액 + v부가세
            ElseIf v전표구분 = 9 Or v전표구분 = 10 Then
                n수익 += v금액 + v부가세
            ElseIf v전표구분 = 21 Then
                n선수금 += v금액 + v부가세
            End If

            If v전표구분 = 6 Or v전표구분 = 2 Or v전표구분 = 7 Or v전표구분 = 8 Or v전표구분 = 12 Then
                n입금계 += v금액 + v부가세
            ElseIf v전표구분 = 1 Or v전표구분 = 5 Or v전표구분 = 11 Then
                n출고계 += v금액 + v부가세
            End If

            If v전표구분 = 6 Or v전표구분 = 2 Or v전표구분 = 7 Then
                n차액 -= v금액 + v부가세
            ElseIf v전표구분 = 1 Or v전표구분 = 5 Then
                n차액 += v금액 + v부가세
            End If
        Loop
        myReader.Close()
        msCon.Close()

        If myfrmPRT.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("해당되는 내역이 없습니다.")
            myfrmPRT.Dispose()
            Exit Sub
        End If

        '일계월계 출력
        If s일자1 = s일자2 Then
            myfrmPRT.P일계월계(myfrmPRT.fpS, ck건계출력.Checked, False, False, 0, ck한건소계표시.Checked, True)
        ElseIf drLEFT(s일자1, 5) = drLEFT(s일자2, 5) Then
            myfrmPRT.P일계월계(myfrmPRT.fpS, ck건계출력.Checked, ck일계출력.Checked, False, 0, ck한건소계표시.Checked, True)
        Else
            myfrmPRT.P일계월계(myfrmPRT.fpS, ck건계출력.Checked, ck일계출력.Checked, ck월계출력.Checked, 0, ck한건소계표시.Checked, True)
        End If

        ' These rows are appended after P일계월계 has run, so they sit below its subtotal rows. Each
        ' one spans the first nine columns.
        myfrmPRT.fpS.RowCount += 1
        a = myfrmPRT.fpS.RowCount - 1
        myfrmPRT.fpS.Cells(a, 0, a, myfrmPRT.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        myfrmPRT.fpS.Cells(a, 0).ColumnSpan = 9
        myfrmPRT.fpS.Cells(a, 0).Text = "" & TRG(n매출, config.xxPICGUM, "") & util.SPACE(15) & _
                                        "" & TRG(n입금, config.xxPICGUM, "") & util.SPACE(12) & _
                                        "" & TRG(n할인, config.xxPICGUM, "")

        myfrmPRT.fpS.RowCount += 1
        a = myfrmPRT.fpS.RowCount - 1
        myfrmPRT.fpS.Cells(a, 0).ColumnSpan = 9
        myfrmPRT.fpS.Cells(a, 0).Text = "" & TRG(n출고계, config.xxPICGUM, "") & util.SPACE(15) & _
                                        "" & TRG(n입금계, config.xxPICGUM, "") & util.SPACE(12) & _
                                        "" & TRG(n수익, config.xxPICGUM, "")

        myfrmPRT.fpS.RowCount += 1
        a = myfrmPRT.fpS.RowCount - 1
        myfrmPRT.fpS.Cells(a, 0).ColumnSpan = 9
        ' The third row shows the gaps between the two groupings. In the example above it shows 0,
        ' 0 and 6000.
        myfrmPRT.fpS.Cells(a, 0).Text = "" & TRG(n매출 - n출고계, config.xxPICGUM, "") & util.SPACE(15) & _
                                        "" & TRG(n입금 - n입금계 + n할인, config.xxPICGUM, "") & util.SPACE(12) & _
                                        "" & TRG(n차액, config.xxPICGUM, "")

        myfrmPRT.fpS.RowCount += 1
        a = myfrmPRT.fpS.RowCount - 1
        myfrmPRT.fpS.Cells(a, 0).ColumnSpan = 9
        ' The outstanding amount is 매출 − 입금 + 수익 − 할인, which is 6000 in the example. The
        ' prepayment total and prepayment minus shipments are added only when there is a
        ' prepayment.
        If n선수금 <> 0 Then
            myfrmPRT.fpS.Cells(a, 0).Text = "" & TRG(n매출 - n입금 + n수익 - n할인, config.xxPICGUM, "") & util.SPACE(15) & _
                                            "" & TRG(n선수금, config.xxPICGUM, "") & util.SPACE(12) & _
                                            "" & TRG(n선수금 - n출고계, config.xxPICGUM, "")
        Else
            myfrmPRT.fpS.Cells(a, 0).Text = "" & TRG(n매출 - n입금 + n수익 - n할인, config.xxPICGUM, "")
        End If

        Me.Cursor = Cursors.Arrow
        If cfg숫자(svBASICWORK, "", "") = 0 Then
            myfrmPRT.MdiParent = config.n메인폼
        End If
        myfrmPRT.Show()
    End Sub
    Private Sub tb사원_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원.KeyUp
        ' Enter (key value 13) runs the search with the typed text instead of an empty name.
        If e.KeyValue = Keys.Enter Then
            b검색초기화 = False
            bt사원_Click(sender, e)
        End If
    End Sub
    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click
        Me.Cursor = Cursors.WaitCursor
        gb양식.Focus()
        If b검색초기화 Then
            sa이름 = ""
        Else
            sa이름 = tb사원.Text
        End If
        b검색초기화 = True

        ' S_EDIT returns the code in element 0 and the name in element 1. Only a positive code
        ' replaces mSa, updates the name and enables 인쇄; otherwise the earlier employee is kept.
        Dim rtn As String() = CType(S_EDIT(0, sa이름, False, False), String())
        If CInt(rtn(0)) > 0 Then
            mSa = CInt(rtn(0))
            tb사원.Text = rtn(1)
            sa이름 = rtn(1)
            bt인쇄.Enabled = True
            bt인쇄.Focus()
        ElseIf mSa > 0 Then
            sa이름 = CStr(SaRead("거래처명", mSa))
            tb사원.Text = sa이름
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Handles all three radios, so one switch raises it for the radio being cleared and again for
    ''' the one being checked. The result depends only on which radio is checked at the time.
    ''' </summary>
    Private Sub rd사원_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rd사원거래원장.CheckedChanged, rd사원원장.CheckedChanged, rd사원별매출장.CheckedChanged
        If rd사원별매출장.Checked Then
            WORK = 3
            Me.Text = SaName & "별" & "매출내역(단,수금액제외)"
        ElseIf rd사원원장.Checked Then
            WORK = 1
            Me.Text = SaName & "원장"
        Else
            WORK = 2
            Me.Text = SaName & "거래원장"
        End If
    End Sub
    ''' <summary>
    ''' Handles the form's KeyUp. Load turned on KeyPreview so that the form sees Escape before the
    ''' focused control, and Escape closes the form through bt종료.
    ''' </summary>
    Private Sub KEYDOWN(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt종료_Click(sender, e)
        End Select
    End Sub
End Class
