' Drives the order-and-receipt report, or the store-shipment report when WORK is not 1. The user
' sets date ranges, a customer range, an item range, an order-number range, completion filters and
' a sort order. On load, the sort choice and six checkbox states come back from a settings file,
' and they are written back on close only if they changed. The print handler resolves customer and
' item codes through the shared connection CH2 and builds WHERE fragments from the controls. It
' fills a DataTable, keeps only rows whose codes were resolved, writes them into the configured
' columns of a new frmPRINT spreadsheet, sorts it and shows it.
Imports System.Data.OleDb
Public Class BALJU
    ''' <summary>
    ''' Selects the mode for titles, the layout number (6 or 15) and the settings names. 1 means
    ''' order/receipt; any other value means store shipment.
    ''' </summary>
    Public WORK As Integer = 1 '발주-입고현황 조회:1 , 매장출고현황
    ''' <summary>
    ''' TITLE1 and TITLE2 are the words built into every caption, sort-choice text and subtitle, so
    ''' they change with WORK.
    ''' </summary>
    Dim TITLE, TITLE1, TITLE2 As String
    ''' <summary>
    ''' One connection is shared by every query in the print handler. That handler closes and
    ''' reopens it at the start of each run, and DR2 must be closed before the command is reused.
    ''' </summary>
    Dim CH2 As OleDbConnection = New OleDbConnection(ConnStr)
    Dim CM2 As OleDbCommand
    Dim DR2 As OleDbDataReader
    Dim DateS1, DateS2 As String
    Dim NalS1, NalS2 As String
    Dim IpgoS1, IpgoS2 As String
    ''' <summary>
    ''' These receive the three date pairs when each pair is passed to config.DemoCheck at the start
    ''' of a print run.
    ''' </summary>
    Dim GL1, GR1, GL2, GR2, GL3, GR3 As Integer
    ''' <summary>
    ''' Settings file that holds the eight-character layout string: a two-digit sort index followed
    ''' by six 1/0 checkbox flags.
    ''' </summary>
    Dim BallJu발주_환경 As String = "C:\WINCAR\ConfigData\BallJu발주0.txt"
    ''' <summary>
    ''' Passed as the key when reading the settings file, and also used as the fallback layout
    ''' string when nothing is read.
    ''' </summary>
    Dim cfg발주입고매장출고현황환경변수 As String = "BallJu발주1"
    ''' <summary>
    ''' Layout string as last read, compared on closing so the settings file is rewritten only when
    ''' the user changed something.
    ''' </summary>
    Dim cfgFORMAT As String
    ''' <summary>
    ''' Customer codes matched by the current print run. When empty, the row loop applies no
    ''' customer filtering.
    ''' </summary>
    Dim F거래처() As Integer
    Dim WHERE거래처 As String
    Dim s상호 As String
    ''' <summary>
    ''' Item-group values (대분류 * 100 + 중분류) matched by the current print run. When empty, the row
    ''' loop applies no item filtering.
    ''' </summary>
    Dim Fitem() As Integer
    Dim WHERE품목 As String
    Dim s품목명 As String
    Dim nWHERE발주번호 As String
    Dim WHERE조건 As String
    Dim nWHERE발주일자 As String
    Dim WHEREB As String
    Dim nWHERE입고일자 As String
    Dim WHEREBB As String
    Dim nWHERE납품예정 As String
    Dim WHERE수량 As String
    Dim WHERE발주번호 As String
    Dim WHERE발주일자 As String
    Dim WHERE입고일자 As String
    Dim WHERE납품예정 As String
    Dim WHERE입출고완료 As String
    Dim TXTPART1 As String
    Dim TXTPART2 As String
    Dim TXTPART3 As String
    Dim TITLE범위 As String
    Dim garr() As String
    Dim G금액BB() As Decimal
    ''' <summary>
    ''' Code picked through the customer lookup. Zero means no single customer has been chosen, so
    ''' the individual-customer query is skipped.
    ''' </summary>
    Dim FCODE거래처 As Integer
    Dim FCODE품목 As Integer
    ''' <summary>
    ''' Passed to the lookup routines. It is set to False only when Enter is pressed in the start
    ''' box, and it is reset to True after every lookup.
    ''' </summary>
    Dim b거래처First As Boolean = True
    Dim bITEMFirst As Boolean = True

    Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
    End Sub

    ''' <summary>
    ''' The string argument is converted to Integer on assignment to WORK, so it must be numeric
    ''' text such as "1".
    ''' </summary>
    Sub New(ByVal WORK As String)
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me.WORK = WORK
    End Sub

    ''' <summary>
    ''' Packs the screen settings into the same positions that BALJU발주_환경변수읽기 reads back. For
    ''' example, sort index 3 with only the first and third date boxes checked gives "03" followed
    ''' by "101000", so "03101000".
    ''' </summary>
    Private Sub BALJU_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim s As String = ""
        s += STRZERO(cb정렬.SelectedIndex, 2)
        s += StrIF(ck발주일자.Checked, "1", "0")
        s += StrIF(ck납품예정.Checked, "1", "0")
        s += StrIF(ck입고일자.Checked, "1", "0")
        s += StrIF(ck입출고완료.Checked, "1", "0")
        s += StrIF(ck입출고완료만.Checked, "1", "0")
        s += StrIF(ck마이너스포함.Checked, "1", "0")
        If cfgFORMAT <> s Then cfg(BallJu발주_환경, s)
    End Sub

    ''' <summary>
    ''' Load fills cb정렬 before reading the saved settings. This order matters because the range
    ''' check on the stored sort index uses cb정렬.Items.Count.
    ''' </summary>
    Private Sub BALJU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' A cfgFCOLOR of zero keeps the system colour. Any other value applies the configured menu
        ' colour to the form and the listed buttons.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt거래처, bt양식변경, bt인쇄, bt출력대분류, bt취소, bt품명)
        End If
        If WORK = 1 Then
            TITLE = "발주-입고현황"
            TITLE1 = "발주"
            TITLE2 = "입고"
        Else
            TITLE = "매장출고현황"
            TITLE1 = "출고"
            TITLE2 = "입고"
        End If
        Me.Text = TITLE1 & " 조회 및 인쇄"
        ' Every pair of date pickers gets the same range. The earliest date is 1 January of
        ' svSTARTYEAR, the start defaults to the first day of the month of x가상시계, and the end is
        ' taken from ENDDAY of that same date.
        dt발주1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & ".01.01")
        dt발주1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) & ".01")
        dt발주2.MinDate = dt발주1.MinDate
        dt발주2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        dt납품예정1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & ".01.01")
        dt납품예정1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) & ".01")
        dt납품예정2.MinDate = dt납품예정1.MinDate
        dt납품예정2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))

        dt입고1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & ".01.01")
        dt입고1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) & ".01")
        dt입고2.MinDate = dt입고1.MinDate
        dt입고2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        ' Ten sort choices are offered. The selected index drives the sort-key column written in
        ' the print loop and the four SortInfo keys chosen after it, so these entries must stay in
        ' the same order as those cases 0 to 9.
        cb정렬.DataSource = New String() {TITLE1 & "일자순,거래처순,대분류순,상품설명순", _
                    "거래처순,일자순,대분류순,상품설명순", _
                    "대분류순,일자순,상품설명순,거래처순", _
                    "상품설명순,일자순,대분류순,거래처순", _
                    TITLE1 & "번호순,일자순,대분류순,거래처순", _
                    TITLE2 & "상품코드순,일자순,대분류순,거래처순", _
                    "번호순,일자순,대분류순,거래처순", _
                    TITLE1 & "대분류순+" & TITLE1 & "일자순+상품설명순+거래처순", _
                    "대분류순+상품설명순+" & TITLE1 & "일자순+거래처순", _
                    "" & TITLE1 & "일자순+대분류순+상품설명순+거래처순"}
        ' Called with -1 here to fill the ordering lists. The print handler calls the same
        ' routines with SelectedIndex + 1 to obtain WHERE fragments for the chosen ordering.
        cb거래처정렬.DataSource = MainUt.NTXSEL("", -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20
        cb품목정렬.DataSource = MainUt.NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20
        ck발주일자.Text = TITLE1 & "일자:"
        ck입고일자.Text = TITLE2 & "일자:"
        gb발주번호.Text = TITLE1 & "번호 범위"
        ' The layout-change button is enabled only if config.ChkPass grants permission 70.
        bt양식변경.Enabled = config.ChkPass("", 70, "")
        BALJU발주_환경변수읽기()
    End Sub
    ''' <summary>
    ''' Reads back the layout string written on closing. Characters 1-2 give the sort index, and
    ''' characters 3 to 8 give the six checkbox flags in closing order.
    ''' </summary>
    Private Sub BALJU발주_환경변수읽기()
        cfgFORMAT = cfgRead(BallJu발주_환경, cfg발주입고매장출고현황환경변수, "")
        ' When nothing is read, the key text itself becomes the layout string. The range check
        ' below then decides the sort index, and no flag position reads as "1" unless that
        ' character is 1.
        If cfgFORMAT = "" Then cfgFORMAT = cfg발주입고매장출고현황환경변수
        Dim x As Integer = CInt(drVAL(SUBS(cfgFORMAT, 1, 2), True))
        ' Any parsed index outside 0 to Count-1 falls back to the first sort choice, so a damaged
        ' settings file cannot throw here.
        If x < 0 Or x > cb정렬.Items.Count - 1 Then
            cb정렬.SelectedIndex = 0
        Else
            cb정렬.SelectedIndex = x
        End If
        ck발주일자.Checked = BooIF(SUBS(cfgFORMAT, 3, 1) = "1", True, False)
        ck납품예정.Checked = BooIF(SUBS(cfgFORMAT, 4, 1) = "1", True, False)
        ck입고일자.Checked = BooIF(SUBS(cfgFORMAT, 5, 1) = "1", True, False)
        ck입출고완료.Checked = BooIF(SUBS(cfgFORMAT, 6, 1) = "1", True, False)
        ck입출고완료만.Checked = BooIF(SUBS(cfgFORMAT, 7, 1) = "1", True, False)
        ck마이너스포함.Checked = BooIF(SUBS(cfgFORMAT, 8, 1) = "1", True, False)
    End Sub
    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        ' Opens the layout editor for layout 6 or 15, the same number the print handler passes to
        ' FreeFormUtil.F006_발주현황.
        Dim frm양식변경 As New frm양식변경(IIf(WORK = 1, 6, 15))
        frm양식변경.ShowDialog()
        frm양식변경.Dispose()
    End Sub
    ''' <summary>
    ''' Keeps start ≤ end by moving the other picker. That change raises the other handler, but its
    ''' condition is then false, so the two handlers do not loop.
    ''' </summary>
    Private Sub dt발주1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt발주1.ValueChanged
        If dt발주1.Value > dt발주2.Value Then dt발주2.Value = dt발주1.Value
    End Sub
    Private Sub dt발주2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt발주2.ValueChanged
        If dt발주2.Value < dt발주1.Value Then dt발주1.Value = dt발주2.Value
    End Sub
    Private Sub dt입고1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt입고1.ValueChanged
        If dt입고1.Value > dt입고2.Value Then dt입고2.Value = dt입고1.Value
    End Sub
    Private Sub dt입고2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt입고2.ValueChanged
        If dt입고2.Value < dt입고1.Value Then dt입고1.Value = dt입고2.Value
    End Sub
    ''' <summary>
    ''' Runs the customer lookup on the start-box text. sEDIT(0) is the code and sEDIT(1) the
    ''' display text.
    ''' </summary>
    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Me.Cursor = Cursors.WaitCursor
        FCODE거래처 = 0
        Dim sEDIT() As String = MAINUT3.G_EDIT(0, tb거래처시작범위.Text, False, b거래처First, False, False)
        b거래처First = True
        ' A positive code puts the same text into both range boxes, so the range covers that one
        ' customer, and it stores the code for the individual-customer query.
        If CDbl(sEDIT(0)) > 0 Then
            tb거래처시작범위.Text = sEDIT(1)
            tb거래처끝범위.Text = sEDIT(1)
            FCODE거래처 = CInt(sEDIT(0))
            bt인쇄.Focus()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Enter runs the lookup with the first-time flag off and suppresses the key, so it is not
    ''' passed on.
    ''' </summary>
    Private Sub tb거래처시작범위_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처시작범위.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            b거래처First = False
            bt거래처_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' The label's visibility doubles as the flag read by the print handler. Visible means both
    ''' boxes are blank and no customer filter is applied.
    ''' </summary>
    Private Sub tb거래처끝범위_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb거래처끝범위.TextChanged, tb거래처시작범위.TextChanged
        If tb거래처시작범위.Text.Trim() = "" And tb거래처끝범위.Text.Trim = "" Then
            lb거래처전체출력.Visible = True
        Else
            lb거래처전체출력.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as the customer lookup, using the item start box. A positive code fills both
    ''' item range boxes.
    ''' </summary>
    Private Sub bt품명_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품명.Click
        FCODE품목 = 0
        Dim sEDIT() As String = MAINUT3.ITEMEDIT(0, tb품목시작범위.Text, "", False, bITEMFirst, False, False, 0, "")
        bITEMFirst = True
        If CDbl(sEDIT(0)) > 0 Then
            FCODE품목 = CInt(sEDIT(0))
            tb품목시작범위.Text = sEDIT(1)
            tb품목끝범위.Text = sEDIT(1)
        End If
    End Sub
    ''' <summary>
    ''' Wired to the item start box's KeyDown despite its name. Enter triggers the item lookup with
    ''' bITEMFirst set to False.
    ''' </summary>
    Private Sub tb품목끝범위_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품목시작범위.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            bITEMFirst = False
            bt품명_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Visibility of lb품목전체출력 tells the print handler whether any item range was entered.
    ''' </summary>
    Private Sub tb품목끝범위_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb품목끝범위.TextChanged, tb품목시작범위.TextChanged
        If tb품목시작범위.Text.Trim = "" And tb품목끝범위.Text.Trim = "" Then
            lb품목전체출력.Visible = True
        Else
            lb품목전체출력.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Visibility of lb전체발주번호 tells the print handler whether an order-number clause is needed.
    ''' </summary>
    Private Sub tb발주번호2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb발주번호1.TextChanged, tb발주번호2.TextChanged
        If tb발주번호1.Text.Trim() = "" And tb발주번호2.Text.Trim = "" Then
            lb전체발주번호.Visible = True
        Else
            lb전체발주번호.Visible = False
        End If
    End Sub
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the whole report on a new frmPRINT. The steps are date checks, customer and item code
    ''' resolution, column layout, WHERE fragments, query, stock calculation, row filling, sorting,
    ''' totals and display. CH2 stays open until the row loop ends because lookups run inside it.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim DA As OleDbDataAdapter
        Dim Fields As String
        Dim GCODE As Integer
        Dim cptitle, CTFILE As String
        Dim i As Integer
        Dim dt, dt재고 As DataTable
        Dim QTY1, QTY2 As Decimal
        Dim pANT As Boolean
        Dim n, GITEM As Integer
        Dim s재고조건 As String
        Dim QTY3 As Decimal
        Dim index As Integer
        Dim p, pp As String
        Dim GL, GR, GORDER As Integer
        Dim frmPRINT As frmPRINT
        Dim MY본사재고조회 As C본사재고
        Dim f As System.Array
        Dim nCount As Integer
        Dim cfg양식 As String
        Dim 단가 As Decimal
        Dim sorts() As FarPoint.Win.Spread.SortInfo
        Dim SQL, sql구분 As String
        Dim n구분 As Integer
        Dim ca, cb As String

        Me.Cursor = Cursors.WaitCursor
        ' DateS1/DateS2 and the other two pairs are kept in fields so the subtitle text below can
        ' reuse them. Each pair must pass config.DemoCheck or the run stops.
        DateS1 = DTOC(dt발주1.Value, False, 0)
        DateS2 = DTOC(dt발주2.Value, False, 0)
        If config.DemoCheck(DateS1, DateS2, GL1, GR1, True) = False Then Exit Sub
        NalS1 = DTOC(dt납품예정1.Value, False, 0)
        NalS2 = DTOC(dt납품예정2.Value, False, 0)
        If config.DemoCheck(NalS1, NalS2, GL2, GR2, True) = False Then Exit Sub
        IpgoS1 = DTOC(dt입고1.Value, False, 0)
        IpgoS2 = DTOC(dt입고2.Value, False, 0)
        If config.DemoCheck(IpgoS1, IpgoS2, GL3, GR3, True) = False Then Exit Sub
        ' A reader left open by an earlier run would block the reused connection, so it is closed
        ' before CH2 is reopened.
        If DR2 IsNot Nothing AndAlso Not DR2.IsClosed Then DR2.Close()
        CH2.Close()
        CH2.Open()
        CM2 = CH2.CreateCommand
        ' The code lists and fragments are reset on every run, so codes from an earlier print
        ' cannot leak into this one.
        F거래처 = New Integer() {}
        WHERE거래처 = ""
        If lb거래처전체출력.Visible = False Then
            ' The individual-customer query is used only when the checkbox is on and a lookup has
            ' set a code. Otherwise NTXSEL turns the chosen ordering and range text into a WHERE
            ' fragment.
            If ck개별거래처.Checked = True And FCODE거래처 > 0 Then
                CM2.CommandText = " SELECT DISTINCT(거래처코드), 상호 FROM nHead WHERE 거래처코드 = " & FCODE거래처
            Else
                ' garr(0) is the WHERE text and garr(2) the range title later passed to P정렬범위.
                garr = MainUt.NTXSEL("", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
                TXTPART2 = garr(0)
                TITLE범위 = garr(2)
                CM2.CommandText = " SELECT DISTINCT(거래처코드), 상호 FROM nHEAD WHERE " & TXTPART2
            End If
            DR2 = CM2.ExecuteReader
            ' Collects every matching code. s상호 ends up holding the last name read, which is used
            ' only when exactly one customer matched.
            Do While DR2.Read
                AADD(F거래처, CInt(DR2("거래처코드")))
                s상호 = CStr(DR2("상호"))
            Loop
            DR2.Close()
            ' An empty match stops the run with a message instead of printing an unfiltered
            ' report.
            If F거래처.Length = 0 Then
                Me.Cursor = Cursors.Arrow
                SIGN("거래처를 찾을 수 없습니다. 다시 입력하세요!", 2, "", True, False, True)
                CH2.Close()
                Exit Sub
            End If
            ' WHERE거래처 goes only into the third subtitle line, not into the SQL. The rows are
            ' actually narrowed by the F거래처 check in the row loop.
            If F거래처.Length = 1 Then
                WHERE거래처 = " AND (H.거래처코드 = " & F거래처(0) & ") " & s상호
            Else
                WHERE거래처 = MainUt.P정렬범위(TITLE범위, tb거래처시작범위.Text, tb거래처끝범위.Text, False, False)
            End If
        End If
        Fitem = New Integer() {}
        WHERE품목 = ""
        ' And binds tighter than Or. This block therefore runs when an item range was typed, or
        ' when cfgFPART is neither blank nor "지정 안함".
        If lb품목전체출력.Visible = False Or Not config.cfgFPART = "" And Not config.cfgFPART = "지정 안함" Then
            ' NTXITEM returns three WHERE parts and a range title, in that order.
            garr = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
            TXTPART1 = garr(0)
            TXTPART2 = garr(1)
            TXTPART3 = garr(2)
            TITLE범위 = garr(3)
            If ck개별품목.Checked = True And FCODE품목 > 0 Then
                CM2.CommandText = " SELECT Dummy, 대분류 * 100 + 중분류 as 대중분류, 상품코드, 상품명 FROM NITEM WHERE 상품코드 = " & TXTPART1 & " AND Dummy <> 'D' AND 대중분류 = " & FCODE품목
            Else
                CM2.CommandText = " SELECT Dummy, 대분류 * 100 + 중분류 as 대중분류, 상품코드, 상품명 FROM NITEM WHERE 상품코드 = " & TXTPART1 & " AND Dummy <> 'D' AND (" & TXTPART2 & ") AND " & TXTPART3
            End If
            DR2 = CM2.ExecuteReader
            Do While DR2.Read
                ' Only rows accepted by MainUt.PART_FOUND are kept. For example, 대분류 3 with 중분류 7
                ' is stored as 307.
                If MainUt.PART_FOUND(CInt(DR2("Dummy")), CInt(DR2("대중분류"))) = True Then
                    AADD(Fitem, CInt(DR2("대중분류")))
                    s품목명 = CStr(DR2("상품코드") & " " & DR2("상품명"))
                End If
            Loop
            DR2.Close()
            ' As with customers, no matching item ends the run with a message.
            If Fitem.Length = 0 Then
                Me.Cursor = Cursors.Arrow
                SIGN("품목을 찾을 수 없습니다. 다시 입력하세요!", 2, "", True, False, True)
                CH2.Close()
                Exit Sub
            End If
            ' One match shows its group and name in the subtitle; several show the range text from
            ' P정렬범위.
            If Fitem.Length = 1 Then
                WHERE품목 = " (C.대중분류 = " & Fitem(0) & ") " & s품목명
            Else
                WHERE품목 = MainUt.P정렬범위(TITLE범위, tb품목시작범위.Text, tb품목끝범위.Text, False, True)
            End If
        End If
        ' 포맷을 세팅한다
        f = FreeFormUtil.F006_발주현황(IntIF(WORK = 1, 6, 15))
        CTFILE = StrIF(WORK = 1, "BallJu발주", "WarInCheCulPrint")
        cptitle = StrIF(WORK = 1, "BallJu발주", "WarInCheCulPrint")
        ' Saved column layout: characters 1-2 hold the column count, and entry n keeps its
        ' two-digit field index at positions 4n-1 and 4n. For example, the first entry is at 3-4
        ' and the second at 7-8. A zero count resets the layout.
        cfg양식 = cfgRead(CTFILE, "", "")
        If Val(SUBS(cfg양식, 1, 2)) = 0 Then
            cfg양식 = ""
            cfg(CTFILE, cfg양식)
        End If
        frmPRINT = New frmPRINT
        ' The print form is registered with config.al독립폼 as soon as it is created, before any data
        ' is known.
        config.al독립폼.Add(New Object() {frmPRINT, ""})
        If cfgRead(cptitle, "", "") <> "" Then
            frmPRINT.Text = util.TRIM(cfgRead(cptitle, "", ""))
        Else
            frmPRINT.Text = TITLE1 & " 조회 및 출력"
        End If
        frmPRINT.Title = frmPRINT.Text
        nCount = CInt(Val(SUBS(cfg양식, 1, 2)))
        ' FreeFormUtil.CHK_FORM checks the saved count against the last index of f. A failure
        ' closes the connection and stops.
        If FreeFormUtil.CHK_FORM(nCount, f.GetUpperBound(0), cfg양식, "") = False Then
            Me.Cursor = Cursors.Arrow
            CH2.Close()
            Exit Sub
        End If
        ' One row per chosen column. Slot 3 holds the field name matched by the Select Case in the
        ' row loop, and slot 4 holds index - 1. The first column's slot 1 is always left blank.
        ReDim frmPRINT.spFIELD(nCount - 1, 4)
        For n = 1 To nCount
            index = CInt(Val(SUBS(cfg양식, 4 * n - 1, 2)))
            frmPRINT.spFIELD(n - 1, 0) = f(index, 1)
            If n = 1 Then
                frmPRINT.spFIELD(n - 1, 1) = ""
            Else
                frmPRINT.spFIELD(n - 1, 1) = f(index, 4)
            End If
            frmPRINT.spFIELD(n - 1, 2) = f(index, 5)
            frmPRINT.spFIELD(n - 1, 3) = f(index, 2)
            frmPRINT.spFIELD(n - 1, 4) = CStr(index - 1)
        Next
        frmPRINT.F항목변경값불러오기(CTFILE, 0)
        frmPRINT.spEXTEND = {{"합계포함여부", ""}, _
                             {"색깔구분(원화)", ""}, _
                             {"색깔구분(달라)", ""}, _
                             {"색깔번호", ""}, _
                             {"세로금액합", ""}, _
                             {"달라금액합", ""}, _
                             {"사입금액필드", ""}, _
                             {"공란처리", ""}, _
                             {"구분자", ""}}
        frmPRINT.c환경폭디폴트 = "0330911152303137591200800000800200000000030201000008"
        frmPRINT.c환경폰트디폴트 = "000000000900000000000400000000060400000000000000003,분,BALJU;000000009000000003000400000000060400000000000000003,출,BALJU;"
        frmPRINT.fp정의(True, True)
        ' Completion filter on ordered versus received quantity. For example, with 10 ordered and
        ' 4 received, the row passes > and >= but fails =. With minus-inclusion on, only the
        ' completed-only choice adds a condition.
        If ck마이너스포함.Checked = False Then
            If ck입출고완료만.Checked = True Then
                WHERE입출고완료 = " AND (H.발주QTY=H.입고QTY)"
            ElseIf ck입출고완료.Checked = True Then
                WHERE입출고완료 = " AND (H.발주QTY>=H.입고QTY)"
            Else
                WHERE입출고완료 = " AND (H.발주QTY>H.입고QTY)"
            End If
        Else
            If ck입출고완료만.Checked = True Then
                WHERE입출고완료 = " AND (H.발주QTY>=H.입고QTY)"
            ElseIf ck입출고완료.Checked = True Then
                WHERE입출고완료 = " "
            Else
                WHERE입출고완료 = " "
            End If
        End If
        ' Compares the leading characters of 주문No against both bounds, using the start text's
        ' length for each. For example, "A1" to "A3" matches any number whose first two characters
        ' fall in that range. Single quotes are doubled inside the literals.
        If lb전체발주번호.Visible = False Then
            p = tb발주번호1.Text.Trim
            pp = tb발주번호2.Text.Trim
            GL = util.LEN(p)
            GR = util.LEN(pp)
            WHERE발주번호 = " AND (SUBSTRING(주문No,1," & GL & ") >= '" & Replace(p, "'", "''") & "' AND SUBSTRING(주문No,1," & GL & ") <= '" & Replace(pp, "'", "''") & "')"
            nWHERE발주번호 = "" & TITLE1 & "번호:" & tb발주번호1.Text & " - " & tb발주번호2.Text
        Else
            WHERE발주번호 = ""
            nWHERE발주번호 = "전체 " & TITLE1 & ""
        End If
        ' Each date clause is added only when its checkbox is on. An unchecked box removes that
        ' clause entirely, so disabled pickers never filter.
        If ck발주일자.Checked = True Then
            p = DTOC(dt발주1.Value, False, 0)
            pp = DTOC(dt발주2.Value, False, 0)
            WHERE발주일자 = " and (h.주문일자 between '" & p & "' and '" & pp & "')"
            nWHERE발주일자 = "" & TITLE1 & "일자:" & DateS1 & " - " & DateS2
        Else
            WHERE발주일자 = ""
            nWHERE발주일자 = "모든" & TITLE1 & "일자"
        End If
        If ck납품예정.Checked = True Then
            p = DTOC(dt납품예정1.Value, False, 0)
            pp = DTOC(dt납품예정2.Value, False, 0)
            WHERE납품예정 = " and (h.입고예정일 between '" & p & "' and '" & pp & "')"
            nWHERE납품예정 = " & 납품예정:" & NalS1 & " - " & NalS2
        Else
            WHERE납품예정 = ""
            nWHERE납품예정 = ""
        End If
        If ck입고일자.Checked = True Then
            p = DTOC(dt입고1.Value, False, 0)
            pp = DTOC(dt입고2.Value, False, 0)
            WHERE입고일자 = " and (m.일자 between '" & p & "' and '" & pp & "')"
            nWHERE입고일자 = " & " & TITLE2 & "일자:" & IpgoS1 & " - " & IpgoS2
        Else
            WHERE입고일자 = ""
            nWHERE입고일자 = " & 모든 " & TITLE2 & "일자"
        End If
        ' The three subtitle lines are the order-number range; the date ranges; and the customer
        ' text, item text and sort-choice text.
        frmPRINT.SubTitle = New String() {nWHERE발주번호, _
                                          nWHERE발주일자 & "" & nWHERE납품예정 & "" & nWHERE입고일자, _
                                          WHERE거래처 & "" & WHERE품목 & "" & cb정렬.Text}
        n구분 = IntIF(WORK = 1, 13, 21)
        If n구분 = 21 Then
            sql구분 = ""
        Else
            sql구분 = ""
        End If
        ' Each filter fragment starts with AND or is empty, so they chain after the base text in a
        ' fixed order.
        SQL = "" & TITLE & "" & sql구분 & "" & WHERE입출고완료 & WHERE발주번호 & WHERE발주일자 & WHERE납품예정 & WHERE입고일자 & ""
        ' On a query failure, the SQL text and message go to F에러리포트, the message is shown, and the
        ' run ends with the connection closed.
        Try
            DA = New OleDbDataAdapter(SQL, CH2)
            dt = New DataTable
            DA.Fill(dt)
        Catch ex As Exception
            CH2.Close()
            F에러리포트("" & SQL & "" & ex.Message, "", False)
            MsgBox(ex.Message)
            Exit Sub
        End Try
        dt재고 = New DataTable
        s재고조건 = ""
        ' The stock condition is built only when rows exist and C매장재고.is재고조건처리 allows it. The
        ' final character of the joined list is removed by drLEFT.
        If dt.Rows.Count > 0 AndAlso C매장재고.is재고조건처리(frmPRINT.fpS.RowCount) Then
            s재고조건 = ""
            For n = 0 To dt.Rows.Count - 1
                s재고조건 = s재고조건 & NullToNum(dt.Rows(n)("")) & ""
            Next
            s재고조건 = drLEFT(s재고조건, s재고조건.Length - 1) & ""
        End If
        ' Stock is calculated once, before the row loop. The 수량 column then reads the result per
        ' item group through F본사현재고.
        MY본사재고조회 = New C본사재고(dt재고)
        MY본사재고조회.itemcode조건 = s재고조건
        MY본사재고조회.F본사현재고산출(CH2)
        frmPRINT.fpS.RowCount = 0
        ' pANT stays true when the row's group is in Fitem, or Fitem is empty, and its customer is
        ' in F거래처, or F거래처 is empty. For example, with Fitem = {307}, a row with group 512 gives
        ' ASCAN -1 and is skipped.
        For i = 0 To dt.Rows.Count - 1
            GCODE = Convert.ToInt32(NullToNum(dt.Rows(i)("거래처코드")))
            GITEM = Convert.ToInt32(NullToNum(dt.Rows(i)("대중분류")))
            pANT = Not (Fitem.Length <> 0 AndAlso ASCAN(Fitem, GITEM) <= -1)
            pANT = pANT AndAlso Not (F거래처.Length <> 0 AndAlso ASCAN(F거래처, GCODE) <= -1)
            If pANT Then
                ' Rows are appended one at a time, and GORDER is the index of the new row.
                frmPRINT.fpS.RowCount += 1
                GORDER = frmPRINT.fpS.RowCount - 1
                QTY1 = NullToNum(dt.Rows(i)(""))
                QTY2 = NullToNum(dt.Rows(i)(""))
                QTY3 = NullToNum(dt.Rows(i)(""))
                단가 = NullToNum(dt.Rows(i)(""))
                s상호 = NullToStr(dt.Rows(i)("상호"))
                s상호 = STRT(s상호, "", "")
                s상호 = STRT(s상호, "", "")
                s상호 = STRT(s상호, "", "")
                s상호 = STRT(s상호, "", "")
                ' Writes a value into a column chosen by the sort choice. Several of these columns
                ' are written again just below, and the later write is what remains.
                Select Case cb정렬.SelectedIndex
                    Case 0
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("중분류순번", True)).Text = NullToStr(dt.Rows(i)("System序"))
                    Case 1
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("거래처코드", True)).Text = s상호
                    Case 2
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("대분류명", True)).Text = NullToStr(dt.Rows(i)("대분류명"))
                    Case 3
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("상품설명", True)).Text = NullToStr(dt.Rows(i)("상품설명"))
                    Case 4
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("기준번호", True)).Text = NullToStr(dt.Rows(i)("주문No"))
                    Case 5
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("상품코드", True)).Text = NullToStr(dt.Rows(i)("상품코드"))
                    Case 6
                    Case 7
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("일자", True)).Text = NullToStr(dt.Rows(i)("주문일자"))
                    Case 8
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("중분류순번", True)).Text = s상호
                    Case 9
                        frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("기준번호", True)).Text = NullToStr(dt.Rows(i)("주문NO"))
                End Select
                ' A positive number in tb소계 cuts 상품설명 to that many characters; zero or non-numeric
                ' text leaves it whole.
                If Val(tb소계.Text) > 0 Then frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("상품설명", True)).Text = drLEFT(frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("상품설명", True)).Text, CInt(Val(tb소계.Text)))
                frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("거래처코드", True)).Text = NullToStr(dt.Rows(i)("거래처코드"))
                frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("상호", True)).Text = s상호
                frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("대분류명", True)).Text = NullToStr(dt.Rows(i)("대분류명"))
                frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("중분류명", True)).Text = NullToStr(dt.Rows(i)("중분류명"))
                frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("상품코드", True)).Text = NullToStr(dt.Rows(i)("상품코드"))
                frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("규격", True)).Text = NullToStr(dt.Rows(i)("규격"))
                frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("옵션설명", True)).Text = NullToStr(dt.Rows(i)("옵션설명"))
                ' 기준번호 is stored as a numeric Value, which makes the sheet compare it as a number
                ' rather than as text.
                frmPRINT.fpS.Cells(GORDER, frmPRINT.pos("기준번호", True)).Value = NullToNum(dt.Rows(i)("주문No"))
                ' Walks the configured columns. spFIELD row index equals the spreadsheet column
                ' index, and slot 3's field name picks how the cell is filled.
                For index = 0 To frmPRINT.spFIELD.GetUpperBound(0)
                    Fields = frmPRINT.spFIELD(index, 3)
                    Select Case Fields
                        Case "수량"
                            ' This column shows the calculated stock for the row's item group, not
                            ' a quantity from the row itself.
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(MY본사재고조회.F본사현재고(GITEM), config.xxPICEA, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(NullToNum(dt.Rows(i)("")), config.xxPICEA, "", -1, -1)
                        Case "코드"
                            frmPRINT.fpS.Cells(GORDER, index).Text = CStr(NullToNum(dt.Rows(i)("화면코드")))
                        Case "대분류명"
                            ' Name lookups query CH2 once per row, which is why the connection
                            ' must still be open here.
                            frmPRINT.fpS.Cells(GORDER, index).Text = ItemUT.F대대분류명(CH2, CInt(dt.Rows(i)("대대코드")))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = ""
                        Case "잡비이름"
                            frmPRINT.fpS.Cells(GORDER, index).Text = ItemUT.F대분류명(CH2, Convert.ToInt32(NullToNum(dt.Rows(i)("화면코드"))), 0)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = ""
                        Case "발주일자"
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)("주문일자"))
                        Case "입고일자"
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)("입고일자"))
                        Case "납품예정일"
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)("입고예정"))
                        Case "부속"
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)("부속"))
                        Case "거래처구분"
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)("거래처구분"))
                        Case "발주처"
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)("발주처"))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(QTY1, config.xxPICEA, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(단가, config.xxPICPR, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(QTY2, config.xxPICEA, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).ForeColor = System.Drawing.Color.Black
                            ' Status cell, black by default. The branches test both quantities
                            ' zero, then QTY3 ≤ 0, then equality, then QTY1 greater. For example,
                            ' QTY1 = 10 and QTY3 = 10 gives the TITLE2 text in red.
                            If QTY1 = 0 And QTY3 = 0 Then
                                frmPRINT.fpS.Cells(GORDER, index).Text = ""
                            ElseIf QTY3 <= 0 Then
                                frmPRINT.fpS.Cells(GORDER, index).Text = "" & TITLE2 & ""
                            ElseIf QTY1 = QTY3 Then
                                frmPRINT.fpS.Cells(GORDER, index).Text = "" & TITLE2
                                frmPRINT.fpS.Cells(GORDER, index).ForeColor = System.Drawing.Color.Red
                            ElseIf QTY1 > QTY3 Then
                                frmPRINT.fpS.Cells(GORDER, index).Text = "" & TITLE2
                            Else
                                frmPRINT.fpS.Cells(GORDER, index).Text = ""
                            End If
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(QTY3, config.xxPICEA, "", -1, -1)
                        Case ""
                            ' Amount cells multiply a quantity by 단가 and format it with
                            ' config.xxPICGUM.
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRG(QTY1 * 단가, config.xxPICGUM, "")
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRG(QTY2 * 단가, config.xxPICGUM, "")
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRG(QTY3 * 단가, config.xxPICGUM, "")
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = CStr(NullToNum(dt.Rows(i)("")))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(NullToNum(dt.Rows(i)("")), config.xxPICPR, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(NullToNum(dt.Rows(i)("")), config.xxPICPR, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(NullToNum(dt.Rows(i)("")), config.xxPICPR, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(NullToNum(dt.Rows(i)("")), config.xxPICPR, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = ""
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = ""
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = ""
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case "", ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case "", ""
                            ca = NullToStr(dt.Rows(i)(""))
                            cb = NullToStr(dt.Rows(i)(""))
                            If Fields = "" Then
                                frmPRINT.fpS.Cells(GORDER, index).Text = MainUt.F자유규격(ca, cb)(0)
                            Else
                                frmPRINT.fpS.Cells(GORDER, index).Text = MainUt.F자유규격(ca, cb)(1)
                            End If
                        Case ""
                            If MainUt.F특수업종(24) Then
                                frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                            Else
                                frmPRINT.fpS.Cells(GORDER, index).Text = ""
                            End If
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = TRA(NullToNum(dt.Rows(i)("")), config.xxPICPR, "", -1, -1)
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                        Case ""
                            frmPRINT.fpS.Cells(GORDER, index).Text = NullToStr(dt.Rows(i)(""))
                    End Select
                Next
            End If
        Next
        ' The connection is closed only after the loop, because lookups inside the loop still use
        ' it.
        CH2.Close()
        ' If filtering left no rows, a message is shown and the form is not displayed.
        If frmPRINT.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            SIGN("" & TITLE1 & "", 2, "", True, False, True)
            Exit Sub
        End If
        ' Four ascending keys are applied through converter정렬. Which columns they use depends on
        ' the same sort index as above.
        sorts = New FarPoint.Win.Spread.SortInfo(3) {}
        Select Case cb정렬.SelectedIndex
            Case 0
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 1
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 2
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 3
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 4
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 5
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 6
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 7
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 8
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
            Case 9
                sorts(0) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(1) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(2) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
                sorts(3) = New FarPoint.Win.Spread.SortInfo(frmPRINT.pos("", True), True, System.Collections.Comparer.Default)
        End Select
        frmPRINT.converter정렬(sorts)
        frmPRINT.P합계표시(True, False, "", 0, True, 1, False)
        ' When svFS_BALJU is 2, matching columns are merged, but only if pos체크 finds them in the
        ' current layout.
        If config.svFS_BALJU = 2 Then
            If frmPRINT.pos체크("", False) > -1 Then
                frmPRINT.fpS.SetColumnMerge(frmPRINT.pos("", True), FarPoint.Win.Spread.Model.MergePolicy.Always)
            End If
            If frmPRINT.pos체크("", False) > -1 Then
                frmPRINT.fpS.SetColumnMerge(frmPRINT.pos("", True), FarPoint.Win.Spread.Model.MergePolicy.Always)
            End If
        End If
        Me.Cursor = Cursors.Arrow
        ' The report becomes an MDI child of config.n메인폼 only when that setting reads 0; otherwise
        ' it opens as a separate window.
        If cfg숫자("", "", "") = 0 Then
            frmPRINT.MdiParent = config.n메인폼
        End If
        frmPRINT.Show()
    End Sub

    ''' <summary>
    ''' The pickers follow their checkbox. The print handler also tests the checkbox, so a disabled
    ''' pair adds no date clause.
    ''' </summary>
    Private Sub ck발주일자_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck발주일자.CheckedChanged
        Me.dt발주1.Enabled = Me.ck발주일자.Checked
        Me.dt발주2.Enabled = Me.ck발주일자.Checked
    End Sub

    Private Sub ck입고일자_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck입고일자.CheckedChanged
        Me.dt입고1.Enabled = Me.ck입고일자.Checked
        Me.dt입고2.Enabled = Me.ck입고일자.Checked
    End Sub

    Private Sub ck납품예정_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck납품예정.CheckedChanged
        dt납품예정1.Enabled = ck납품예정.Checked
        dt납품예정2.Enabled = ck납품예정.Checked
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        MainUt.PARTSEL(False)
    End Sub

    ''' <summary>
    ''' Escape closes the form. This works from any control because Load sets KeyPreview.
    ''' </summary>
    Private Sub BallJu_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The completed-only choice is tested first in the print handler. While it is checked, the
    ''' other completion checkbox would have no effect, so it is disabled.
    ''' </summary>
    Private Sub ck입출고완료만_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck입출고완료만.CheckedChanged
        ck입출고완료.Enabled = Not (ck입출고완료만.Checked = True)
    End Sub
End Class
