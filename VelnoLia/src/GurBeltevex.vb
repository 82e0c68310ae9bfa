' Builds a ranked customer sales sheet in a separate frmPRINT window from a date range, a customer
' range, a kind range and one of ten ranking modes. Clicking bt인쇄 checks the dates, locks the
' inputs through ControlEnable(True), which also starts Timer1, creates newFORM and runs
' RUN_SPREAD on a background thread. RUN_SPREAD loads customers from GURAN and sums one [..DAY]
' table per year into DT_SKIP. It adds those sums into sheet columns chosen by the mode, then
' drops empty rows, sorts, numbers and trims the sheet, and sets loadFIN last. Timer1_Tick drives
' the progress bar from cpuCNT and, once loadFIN is set, unlocks the inputs and shows newFORM. The
' two checkbox states are saved as a two-character Y/N string on closing and restored on load.
Imports System.Data.OleDb
Imports System.Threading

Public Class GurBeltevex
    ''' <summary>
    ''' Receives the __code text of each spreadsheet row matched during accumulation in RUN_SPREAD.
    ''' </summary>
    Private rowCODE As Integer
    ''' <summary>
    ''' Stays False until Load has restored the checkboxes, so the CheckedChanged raised by that
    ''' restore does not reset the date pickers early.
    ''' </summary>
    Private isGurLoading As Boolean
    ''' <summary>
    ''' Worker running RUN_SPREAD; the cancel button, FormClosing and Closing all abort it.
    ''' </summary>
    Private loadTHREAD As Thread
    ''' <summary>
    ''' Progress counter the worker raises once per processed row; showPBAR reads it on each timer
    ''' tick and ControlEnable resets it to 0.
    ''' </summary>
    Private cpuCNT As Integer
    ''' <summary>
    ''' Set True only at the end of a successful RUN_SPREAD; Timer1_Tick consumes it once and clears
    ''' it.
    ''' </summary>
    Private loadFIN As Boolean
    ''' <summary>
    ''' Start time in ToSECOND units, taken when the inputs are locked, used for the elapsed time
    ''' label.
    ''' </summary>
    Private loadTM1 As Integer

    Private sheetVW As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' dt1 and dt2 as DTOC text; used in the per-year BETWEEN filters and in the subtitle.
    ''' </summary>
    Private lfrDATE As String
    Private ltoDATE As String
    ''' <summary>
    ''' Year bounds for the per-year DAY table loop; they are passed to DemoCheck and not assigned
    ''' anywhere else in this class.
    ''' </summary>
    Private libYYYY1 As Integer
    Private libYYYY2 As Integer
    Private lfr순위 As Integer
    Private lto순위 As Integer
    ''' <summary>
    ''' Combo source for the ranking mode; the selected entry's text from its fourth character on is
    ''' the default window title.
    ''' </summary>
    Private STR순위항목() As String
    Private mst관리자 As String
    Private mst공통 As String
    Private mst공통명 As String
    ''' <summary>
    ''' Two-dimensional item table from F044_거래처매출순위표: element (0, 0) is the default layout string,
    ''' and other rows are picked by the two-digit indexes in that layout.
    ''' </summary>
    Private ARR순위항목 As Array
    ''' <summary>
    ''' Output window created fresh for each print run, filled by the worker and shown by the timer.
    ''' </summary>
    Private newFORM As frmPRINT
    ''' <summary>
    ''' Accumulates the grouped DAY rows of every year in the range, since each Fill appends to the
    ''' same table.
    ''' </summary>
    Private DT_SKIP As DataTable

    Private Sub GurBeltevex_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The option string is two characters, ck판매없는거래처 first and ck오늘 second; for example "YN"
        ' means the first is checked and the second is not.
        Dim mst옵션 As String
        '출력옵션저장
        mst옵션 = ""
        mst옵션 += StrIF(ck판매없는거래처.Checked, "Y", "N")
        mst옵션 += StrIF(ck오늘.Checked, "Y", "N")
        ' Saves only when the string differs from what Load read into mst공통명, so unchanged options
        ' are not rewritten.
        If Me.mst공통명 <> mst옵션 Then Call cfg(mst관리자, mst옵션)

        '스레드종료
        If Me.loadTHREAD IsNot Nothing Then loadTHREAD.Abort()
    End Sub

    Private Sub GurBeltevex_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' A cfgFCOLOR of 0 keeps the system control colour; otherwise the configured menu colour
        ' is applied to the form and to the four buttons.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            Call F버튼색상처리(Me.BackColor, bt양식변경, bt인쇄, bt종료, bt출력대분류)
        End If
        Me.Text = "거래처매출순위표"

        ' ChkPass decides whether the layout button is usable.
        bt양식변경.Enabled = ChkPass(PG_SET_GRID_GURAN, 70, "")
        '거래처순위 콤보박스 선택
        cb거래처순위.DataSource = STR순위항목
        cb거래처순위.MaxDropDownItems = 20
        ' The same NTXSEL call is made again in RUN_SPREAD with the sort index + 1 to obtain the
        ' range clause for that sort.
        cb거래처정렬.DataSource = NTXSEL("GUR", -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20
        rd지점순위.Checked = True
        ' Index 7 selects mode 8 in the 1-based numbering RUN_SPREAD uses (SelectedIndex + 1).
        cb거래처순위.SelectedIndex = 7
        ' kind시작_ValueChanged additionally clamps both values into 1 to x계정최대인덱스.
        kind시작.Maximum = x계정최대인덱스
        kind끝.Maximum = x계정최대인덱스

        '최종옵션 읽어오기 판매없는거래처 출력여부(Y:출력)
        mst공통명 = cfgRead(mst관리자, mst공통, "")
        ' An empty stored value falls back to the default string in mst공통.
        If mst공통명 = "" Then mst공통명 = mst공통
        ' Only the first character being "Y" checks the box; for example "NY" leaves ck판매없는거래처
        ' unchecked and checks ck오늘.
        Me.ck판매없는거래처.Checked = BooIF(SUBS(mst공통명, 1, 1) = "Y", True, False)
        Me.ck오늘.Checked = BooIF(SUBS(mst공통명, 2, 1) = "Y", True, False)

        ' The flag is set before the direct handler call so the date pickers are initialised once
        ' even when restoring Checked raised no change event.
        Me.isGurLoading = True
        Me.ck오늘_CheckedChanged(sender, e)
    End Sub

    Private Sub ck오늘_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        ' Ignores events raised before Load finishes; after Load, every toggle resets both
        ' pickers.
        If Me.isGurLoading = False Then Exit Sub
        Me.dt1.Format = DateTimePickerFormat.Custom
        Me.dt1.CustomFormat = "yyyy.MM.dd"
        Me.dt2.Format = DateTimePickerFormat.Custom
        Me.dt2.CustomFormat = "yyyy.MM.dd"
        ' The earliest allowed date is the last day of the year built from svSTARTYEAR, and dt2
        ' shares it.
        Me.dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + "-12-31")
        Me.dt2.MinDate = Me.dt1.MinDate
        If ck오늘.Checked Then
            Me.dt1.Value = Today
            Me.dt2.Value = Today
        Else
            ' Keeps the year-month prefix of the DTOC text of x가상시계 and appends 01 for the first
            ' day; ENDDAY supplies the month's last day.
            Me.dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) + "01")
            Me.dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub

    ''' <summary>
    ''' Uses the real clock Today, whereas bt금월, bt금주 and bt금년 use x가상시계.
    ''' </summary>
    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        Me.dt1.Value = Today
        Me.dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click
        ' A date below MinDate makes the DateTimePicker throw; the empty Catch then leaves
        ' whatever was already assigned.
        Try
            Me.dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) + "01")
            Me.dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            ' Works from dt1 rather than the clock, so repeated clicks step back one month each
            ' time; dt2 is derived from the new dt1.
            Me.dt1.Value = CTOD(drLEFT(DTOC(Me.dt1.Value.AddMonths(-1), False, 0), 8) + "01")
            Me.dt2.Value = CTOD(ENDDAY(DTOC(Me.dt1.Value, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim NN As Integer
        ' DayOfWeek counts Sunday as 0; for a Wednesday NN is 3, so dt1 moves back 3 + 7 = 10 days
        ' to the previous week's Sunday and dt2 becomes that week's Saturday.
        NN = Me.dt1.Value.DayOfWeek
        Try
            Me.dt1.Value = CTOD(DTOC(Me.dt1.Value.AddDays(-1 * NN - 7), False, 0))
            Me.dt2.Value = Me.dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Produces a one-day range one day before dt1, so repeated clicks walk backwards.
            Me.dt1.Value = CTOD(DTOC(Me.dt1.Value.AddDays(-1), False, 0))
            Me.dt2.Value = Me.dt1.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim NN As Integer
        ' For a Thursday in x가상시계, NN is 4, giving Sunday (-4 days) to Saturday (+2 days) of that
        ' week.
        NN = x가상시계.DayOfWeek
        Try
            Me.dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * NN), False, 0))
            Me.dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - NN), False, 0))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' AddYears(0) leaves the date unchanged; the first four characters give the year for
            ' January 1 to December 31.
            Me.dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) + "-01-01")
            Me.dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) + "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' Steps back from dt1's year, not the clock, so repeated clicks move one year back
            ' each time.
            Me.dt1.Value = CTOD(drLEFT(DTOC(Me.dt1.Value.AddYears(-1), False, 0), 4) + "-01-01")
            Me.dt2.Value = CTOD(drLEFT(DTOC(Me.dt1.Value, False, 0), 4) + "-12-31")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread only while ControlEnable(True) has Timer1 enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call showPBAR()
        ' Shows elapsed time only once at least one second has passed since loadTM1.
        Dim nowTM As Integer = ToSECOND(Now) - loadTM1
        If nowTM > 0 Then lbTIME.Text = ToTIME(nowTM, False)

        ' ControlEnable(False) stops Timer1, so the window is shown once per run.
        If Me.loadFIN Then
            Call ControlEnable(False)
            Me.loadFIN = False

            ' A PR_MDI setting of 0 opens the report as an MDI child of n메인폼; any other value
            ' opens it standalone.
            If cfg숫자("PR_MDI", "0", "") = 0 Then Me.newFORM.MdiParent = n메인폼
            Me.newFORM.Show()
        End If 'fin
    End Sub

    Private Sub showPBAR()
        ' Skips any update while the maximum is not positive, which also keeps the percentage from
        ' dividing by zero.
        If PBar1.Maximum <= 0 Then Exit Sub
        PBar1.Value = Me.cpuCNT

        If PBar1.Maximum > 0 Then
            ' For example 110 of 220 gives "50 %", rounded to one decimal place.
            lbPer.Text = ROUND((PBar1.Value / PBar1.Maximum) * 100, 1) & " %"
        End If
        If PBar1.Value = PBar1.Maximum Then
        End If
    End Sub

    ''' <summary>
    ''' True means a run is active: the timer is on, the inputs are off and bt종료 becomes the cancel
    ''' button; False restores the idle state. Both reset the counter and redraw the bar.
    ''' </summary>
    Private Sub ControlEnable(ByVal bool As Boolean)
        Me.Timer1.Enabled = bool

        Me.bt인쇄.Enabled = Not bool
        Me.gb출력기간.Enabled = Not bool
        Me.cb거래처순위.Enabled = Not bool
        Me.gb출력범위.Enabled = Not bool
        Me.gb구분범위.Enabled = Not bool
        Me.gb지점옵션.Enabled = Not bool
        Me.bt출력대분류.Enabled = Not bool
        Me.bt양식변경.Enabled = Not bool
        Me.gb순위범위.Enabled = Not bool
        Me.ck판매없는거래처.Enabled = Not bool

        If bool Then
            Me.loadTM1 = ToSECOND(Now)
            Me.loadFIN = False
            ' bt종료_Click compares the trimmed caption with "종  료" to choose between close and
            ' cancel, so the captions, including their inner spaces, are part of the control flow.
            bt종료.Text = "취  소"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종  료"
        End If
        Me.cpuCNT = 0
        Call showPBAR()
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' 날짜 범위 출력범위
        lfrDATE = DTOC(dt1.Value, False, 0)
        ltoDATE = DTOC(dt2.Value, False, 0)
        ' A failed DemoCheck leaves before anything is locked or created.
        If DemoCheck(lfrDATE, ltoDATE, libYYYY1, libYYYY2, True) = False Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Locks the inputs and the print button before the thread starts, so a second click cannot
        ' start another run.
        Call ControlEnable(True)

        'newFORM 폼 만들기
        newFORM = New frmPRINT
        ' Registers the new window in al독립폼 as the pair {form, ""}.
        al독립폼.Add(New Object() {newFORM, ""})

        '스레드 시작
        loadTHREAD = New System.Threading.Thread(AddressOf RUN_SPREAD)
        ' Stays on the UI thread only long enough to start the worker; everything else happens in
        ' RUN_SPREAD and Timer1_Tick.
        Me.loadTHREAD.Start()

    End Sub

    ''' <summary>
    ''' Runs on loadTHREAD. Defines the columns, fills one row per customer in code order,
    ''' accumulates DAY sums (or calls GET_SKIP for mode 7), compacts, sorts and ranks. It sets
    ''' loadFIN only if every step succeeds; each early exit calls ControlEnable(False) instead.
    ''' </summary>
    Private Sub RUN_SPREAD()
        Dim cmd As OleDbDataAdapter
        Dim cn As OleDbConnection
        Dim DR_SKIP As DataRow
        Dim startCNT As Integer
        Dim loadCNT As Integer
        Dim pangubFR As Integer
        Dim kindFR As String
        Dim ildate As Integer
        Dim ilgub As Integer
        Dim gcodeFR As Integer
        Dim cod As Integer
        Dim gcod1 As Integer
        Dim amtFR As Decimal
        Dim qtyFR As Decimal
        Dim amt1p As Decimal
        Dim amt1v As Decimal
        Dim istar As Integer
        Dim is지점 As Boolean
        Dim wonAMT As Decimal

        ' 엑셀출력여부, 해당 필드들 지정 => 스프레드 화면 변경
        ARR순위항목 = F044_거래처매출순위표()
        Dim mm As String
        ' The saved layout is looked up under PR_GUR_BELTEVEX using the default string as key;
        ' when its first two characters read as 0, the default layout is used.
        mm = cfgRead(PR_GUR_BELTEVEX, ARR순위항목(0, 0), "")
        If Val(SUBS(mm, 1, 2)) = 0 Then mm = ARR순위항목(0, 0)
        newFORM.c환경폭디폴트 = PR_GUR_BELTEVEX
        newFORM.c환경폰트디폴트 = PR_GUR_BELTEVEX
        '타이틀 지정
        If cfgRead("PR_TITLE_GURAN", "", "") <> "" Then
            newFORM.Text = TRIM(cfgRead("PR_TITLE_GURAN", "", ""))
        Else
            newFORM.Text = SUBS(STR순위항목(cb거래처순위.SelectedIndex), 4, 10000000)
        End If
        newFORM.Title = newFORM.Text

        ' 출력할 field 체크
        'iFCNT : 첫번째 출력할 필드수 
        Dim iFCNT As Integer
        ' The first two layout characters give the field count; CHK_FORM checking it against the
        ' table's upper bound is a precondition for the loop below.
        iFCNT = Val(SUBS(mm, 1, 2))
        If CHK_FORM(iFCNT, ARR순위항목.GetUpperBound(0), mm, "") = False Then
            Me.Cursor = Cursors.Arrow
            Call ControlEnable(False)
            Exit Sub
        End If

        ' 항목 칼럼수 만큼 배열생성
        ReDim newFORM.spFIELD(iFCNT - 1, 4)
        For i As Integer = 1 To iFCNT

            ' Field i's index is read as the two characters at position i*4-1 (3, 7, 11, ...), so
            ' each field occupies four characters, of which only the first two are read here; an
            ' index of 05 stores 4 in slot 4.
            istar = Val(SUBS(mm, (i * 4) - 1, 2))
            newFORM.spFIELD(i - 1, 0) = ARR순위항목(istar, 1)      ' 항목코드
            newFORM.spFIELD(i - 1, 1) = ARR순위항목(istar, 2)      ' 이름

            newFORM.spFIELD(i - 1, 2) = ARR순위항목(istar, 4)        ' 검색필드  
            newFORM.spFIELD(i - 1, 3) = ARR순위항목(istar, 2)

            ' spFIELD(0, 4 번째에 어레이 위치번호 기록)
            newFORM.spFIELD(i - 1, 4) = istar - 1
        Next i

        newFORM.F항목변경값불러오기(PG_GUR_BELTEVEX, 0)
        newFORM.Title = newFORM.Text
        ' The subtitle holds the four-digit-year period and PART_TITLE.
        newFORM.SubTitle = {YEAR4(lfrDATE) + " ~ " + YEAR4(ltoDATE), PART_TITLE()}

        ' 27 auxiliary columns (indices 0 to 26) are addressed by name through pos(name, True);
        ' only __pan1, __pan2, __sum1 and __ord1 get header text.
        ReDim newFORM.spEXTEND(26, 1)
        newFORM.spEXTEND(0, 0) = "__code" : newFORM.spEXTEND(0, 1) = "" '코드 
        newFORM.spEXTEND(1, 0) = "__pan1" : newFORM.spEXTEND(1, 1) = "판매외 매출"
        newFORM.spEXTEND(2, 0) = "__pan2" : newFORM.spEXTEND(2, 1) = "매출에누리"
        newFORM.spEXTEND(3, 0) = "__sum1" : newFORM.spEXTEND(3, 1) = "매출총액"
        newFORM.spEXTEND(4, 0) = "__ord1" : newFORM.spEXTEND(4, 1) = "순위"
        newFORM.spEXTEND(5, 0) = "__pan3" : newFORM.spEXTEND(5, 1) = ""
        newFORM.spEXTEND(6, 0) = "__RC" : newFORM.spEXTEND(6, 1) = ""
        newFORM.spEXTEND(7, 0) = "__OK" : newFORM.spEXTEND(7, 1) = ""
        newFORM.spEXTEND(8, 0) = "__PDATE" : newFORM.spEXTEND(8, 1) = ""
        newFORM.spEXTEND(9, 0) = "__PTIME" : newFORM.spEXTEND(9, 1) = ""
        newFORM.spEXTEND(10, 0) = "__name" : newFORM.spEXTEND(10, 1) = ""
        newFORM.spEXTEND(11, 0) = "__gub" : newFORM.spEXTEND(11, 1) = ""
        newFORM.spEXTEND(12, 0) = "__jaego" : newFORM.spEXTEND(12, 1) = ""
        newFORM.spEXTEND(13, 0) = "__mai" : newFORM.spEXTEND(13, 1) = ""
        newFORM.spEXTEND(14, 0) = "__mae" : newFORM.spEXTEND(14, 1) = ""
        newFORM.spEXTEND(15, 0) = "__jun" : newFORM.spEXTEND(15, 1) = ""
        newFORM.spEXTEND(16, 0) = "__gitvat" : newFORM.spEXTEND(16, 1) = ""
        newFORM.spEXTEND(17, 0) = "__gitvap" : newFORM.spEXTEND(17, 1) = ""
        newFORM.spEXTEND(18, 0) = "__gasa" : newFORM.spEXTEND(18, 1) = ""
        newFORM.spEXTEND(19, 0) = "__weight" : newFORM.spEXTEND(19, 1) = ""
        newFORM.spEXTEND(20, 0) = "__kind" : newFORM.spEXTEND(20, 1) = ""
        newFORM.spEXTEND(21, 0) = "__gom" : newFORM.spEXTEND(21, 1) = ""
        newFORM.spEXTEND(22, 0) = "__date" : newFORM.spEXTEND(22, 1) = ""
        newFORM.spEXTEND(23, 0) = "__qty" : newFORM.spEXTEND(23, 1) = ""
        newFORM.spEXTEND(24, 0) = "__order" : newFORM.spEXTEND(24, 1) = ""
        newFORM.spEXTEND(25, 0) = "__sum2" : newFORM.spEXTEND(25, 1) = ""
        newFORM.spEXTEND(26, 0) = "__bigo" : newFORM.spEXTEND(26, 1) = ""

        ' Called only after spFIELD and spEXTEND are both filled, and before any column lookup
        ' below.
        Call newFORM.fp정의(True, True)

        ' 순위항목에 따라 필요없는 칼럼 hide 
        Select Case (cb거래처순위.SelectedIndex + 1)
            ' Case numbers are SelectedIndex + 1, so mode 6 is combo index 5.
            Case 6 : '지점매출액
                newFORM.fpS.Columns(newFORM.pos("__sum2", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__bigo", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__date", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__qty", True)).Visible = False
            Case 7 '조제매출액
                newFORM.fpS.Columns(newFORM.pos("__order", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__kind", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__gom", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__name", True)).Visible = False
            Case Else
                newFORM.fpS.Columns(newFORM.pos("__bigo", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__qty", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__order", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__kind", True)).Visible = False
                newFORM.fpS.Columns(newFORM.pos("__gom", True)).Visible = False
        End Select

        ' 숨긴칼럼 리스트에  추가 
        For i As Integer = 0 To newFORM.fpS.ColumnCount - 1
            ' The indexes of hidden columns are collected in ColVisualFalse.
            If newFORM.fpS.Columns(i).Visible = False Then
                newFORM.ColVisualFalse.Add(i)
            End If
        Next

        ' Every mode except 7 gets the same GROUP BY clause for the DAY query, and all but modes 6
        ' and 7 set Hord to "A"; mode 7 assigns neither because it uses its own query.
        Dim Hname As String
        Dim Hord As String = ""
        Select Case (cb거래처순위.SelectedIndex + 1)
            Case 1
                Hname = " GROUP BY  A.gurcode2, A.juk, A.ID, A.gurcode, A.ilgub, A.ILDATE, A.pangub"
                Hord = "A"
            Case 2
                Hname = " GROUP BY  A.gurcode2, A.juk, A.ID, A.gurcode, A.ilgub, A.ILDATE, A.pangub"
                Hord = "A"
            Case 3, 5
                Hname = " GROUP BY  A.gurcode2, A.juk, A.ID, A.gurcode, A.ilgub, A.ILDATE, A.pangub"
                If cb거래처순위.SelectedIndex + 1 = 5 Then
                    Hord = "A"
                Else
                    Hord = "A"
                End If
            Case 4
                Hname = " GROUP BY  A.gurcode2, A.juk, A.ID, A.gurcode, A.ilgub, A.ILDATE, A.pangub"
                Hord = "A"
            Case 7
            Case 6
                Hname = " GROUP BY  A.gurcode2, A.juk, A.ID, A.gurcode, A.ilgub, A.ILDATE, A.pangub"
            Case 8, 10
                Hname = " GROUP BY  A.gurcode2, A.juk, A.ID, A.gurcode, A.ilgub, A.ILDATE, A.pangub"
                If cb거래처순위.SelectedIndex + 1 = 10 Then
                    Hord = "A"
                Else
                    Hord = "A"
                End If
            Case 9
                Hname = " GROUP BY  A.gurcode2, A.juk, A.ID, A.gurcode, A.ilgub, A.ILDATE, A.pangub"
                Hord = "A"
        End Select

        ' 순위 선택시 순위 헤더에 해당 항목명 적어주기
        If Hord <> "" Then
            newFORM.fpS.ColumnHeader.Cells(0, newFORM.pos("__ord1", True)).Text = Hord
        End If

        ' 거래처 리스트 추출
        Dim gurSTR() As String
        Dim ls정렬 As String
        Dim le정렬 As String
        Dim lnum정렬 As String
        ' NTXSEL returns the WHERE fragment for GURAN in element 0, the end value in element 1
        ' ("[Max]" becomes "ZZZZZZZZZZ") and element 2.
        gurSTR = NTXSEL("GUR", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
        ls정렬 = gurSTR(0)
        le정렬 = gurSTR(1)
        If le정렬 = "[Max]" Then le정렬 = "ZZZZZZZZZZ"
        lnum정렬 = gurSTR(2)

        ' Fill Table
        cn = New OleDb.OleDbConnection(ConnStr)

        Dim DT_GURAN As DataTable = New DataTable
        ' The connection opens before the Try, so the Finally closes it on every exit path inside.
        cn.Open()
        Try
        ' Customers are filtered by the sort range fragment and the kind spinner range.
        cmd = New OleDbDataAdapter( _
             "SELECT A.code, A.name, A.chief, A.gub, A.saup, A.jumin, juso, A.pnum, A.fnum, A.gjum, " _
             + "  A.danga, A.weight, A.jaego, A.mai, A.mae, A.jun, A.gitvat, A.gitvap, A.gasa, A.gom, A.kind, A.numkey, A.email, A.id, A.bigo," _
             + "  A.jns, A.jn1, A.jn2, A.jn2, A.jn2, A.jn2, A.jn2, A.jn2, A.jnn, " _
             + "  A.gjs, A.gj1, A.gj2, A.gj2, A.gj2, A.gj2, A.gj2, A.gj2, A.gjs " _
             + " FROM GURAN A  WHERE " + ls정렬 + " AND A.kind BETWEEN " & kind시작.Value & " AND " & kind끝.Value, cn)
        cmd.Fill(DT_GURAN)

        ' Sorting on code is required for DV_GURAN.Find below; rows are written in view order, so
        ' view index i equals sheet row i, and a Find result is directly a sheet row.
        Dim DV_GURAN As DataView = New DataView(DT_GURAN)
        DV_GURAN.RowStateFilter = DataViewRowState.CurrentRows
        DV_GURAN.Sort = "code"

        ' PBAR 카운트 확보
        startCNT = DV_GURAN.Count
        ' Each customer is counted twice (row fill, then compaction or GET_SKIP), and non-7 modes
        ' add one per DAY row; 50 customers and 120 DAY rows give 220, which cpuCNT reaches
        ' exactly.
        loadCNT = DV_GURAN.Count * 2

        ' A new table each run; every yearly Fill appends rows, so one group can appear once per
        ' year.
        DT_SKIP = New DataTable
        '조제, 지제 
        If cb거래처순위.SelectedIndex + 1 = 7 Then
            ' One query per year from libYYYY1 to libYYYY2, with cYY(i) supplying the table-name
            ' prefix.
            For i As Integer = libYYYY1 To libYYYY2
                ' Mode 7's query has no amt1_p or amt1_v columns, which is why it goes through
                ' GET_SKIP instead of the accumulation loop.
                cmd = New OleDbDataAdapter( _
                       "SELECT A.gurcode AS code, A.ID, A.juk AS kindFR, A.gurcode2 AS gcodeFR, A.ILDATE, A.pangub, A.ilgub AS ilgubFR, SUM(A.am41-A.am42-A.am51) AS amt, SUM(A.qty41-A.qty42-A.qty51) AS qtyFR " _
                                              + " FROM [" & cYY(i) & "DAY] A WHERE AM_code = 7 AND A.ILDATE BETWEEN '" & lfrDATE & "' AND '" & ltoDATE & "' GROUP BY  A.gurcode2, A.juk, A.ID, A.gurcode, A.ilgub, A.ILDATE, A.pangub",
                                            cn)
                ' A failed year resets the UI, shows the error and leaves without setting loadFIN,
                ' so no window is shown.
                Try
                    cmd.Fill(DT_SKIP)
                Catch ex As Exception
                    '포커스 꺼주기 + wait off
                    Me.Cursor = Cursors.Arrow
                    Call ControlEnable(False)
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Next
        Else
            For i As Integer = libYYYY1 To libYYYY2
                ' amt and qtyFR are net sums of the 41 columns minus the 42 and 51 columns;
                ' aliases rename juk, gurcode2 and ilgub for the reads below.
                cmd = New OleDbDataAdapter( _
                        "SELECT A.gurcode AS code, A.ID, A.juk AS kindFR, A.gurcode2 AS gcodeFR, A.ILDATE, A.pangub, A.ilgub AS ilgubFR, SUM(A.am41-A.am42-A.am51) AS amt, SUM(A.qty41-A.qty42-A.qty51) AS qtyFR, SUM(A.amt1_p) AS amt1_p, SUM(A.amt1_v) AS amt1_v " _
                        + " FROM [" & cYY(i) & "DAY] A WHERE AM_code = 7 AND A.ILDATE BETWEEN '" & lfrDATE & "' AND '" & ltoDATE & "' " _
                        & Hname,
                                    cn)
                Try
                    cmd.Fill(DT_SKIP)
                Catch ex As Exception
                    '포커스 꺼주기 + wait off
                    Me.Cursor = Cursors.Arrow
                    Call ControlEnable(False)
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Next
            ' Only non-7 modes add the DAY row count, matching the accumulation loop that runs
            ' only for them.
            loadCNT = loadCNT + DT_SKIP.Rows.Count
        End If

        ' PBAR 활성화
        PBar1.Maximum = loadCNT
        cpuCNT = 0
        Me.Cursor = Cursors.Arrow
        '레코드수 확보 
        newFORM.fpS.RowCount = DV_GURAN.Count

        ' Row Loop (CODE 의 Sort로 인해 )
        Dim row As Integer = -1
        ' Each pass writes customer data into the sheet row with the same index as the view row.
        For i As Integer = 0 To DV_GURAN.Count - 1
            cpuCNT = cpuCNT + 1

            row = row + 1
            newFORM.fpS.Cells(row, newFORM.pos("__code", True)).Text = DV_GURAN.Item(i).Item("code")
            newFORM.fpS.Cells(row, newFORM.pos("__name", True)).Text = NullToStr(DV_GURAN.Item(i).Item("name"))
            newFORM.fpS.Cells(row, newFORM.pos("__chief", True)).Text = NullToStr(DV_GURAN.Item(i).Item("chief"))
            newFORM.fpS.Cells(row, newFORM.pos("__saup", True)).Text = NullToStr(DV_GURAN.Item(i).Item("saup"))
            newFORM.fpS.Cells(row, newFORM.pos("__fnum", True)).Text = NullToStr(DV_GURAN.Item(i).Item("fnum"))
            ' __juso is filled from GURSTR of the gub column, from character 6 on, not from the
            ' juso column.
            newFORM.fpS.Cells(row, newFORM.pos("__juso", True)).Text = SUBS(GURSTR(DV_GURAN.Item(i).Item("gub")), 6, 10000000)
            newFORM.fpS.Cells(row, newFORM.pos("__pnum", True)).Text = NullToStr(DV_GURAN.Item(i).Item("pnum"))
            newFORM.fpS.Cells(row, newFORM.pos("__gjum", True)).Text = NullToStr(DV_GURAN.Item(i).Item("gjum"))
            newFORM.fpS.Cells(row, newFORM.pos("__gitvat", True)).Text = NullToStr(DV_GURAN.Item(i).Item("gitvat"))
            newFORM.fpS.Cells(row, newFORM.pos("__gitvap", True)).Text = NullToStr(DV_GURAN.Item(i).Item("gitvap"))
            newFORM.fpS.Cells(row, newFORM.pos("__gasa", True)).Text = NullToStr(DV_GURAN.Item(i).Item("gasa"))
            newFORM.fpS.Cells(row, newFORM.pos("__weight", True)).Text = NullToStr(DV_GURAN.Item(i).Item("weight"))
            newFORM.fpS.Cells(row, newFORM.pos("__kind", True)).Text = NullToStr(DV_GURAN.Item(i).Item("kind"))
            newFORM.fpS.Cells(row, newFORM.pos("__jaego", True)).Text = TRA(NullToNum(DV_GURAN.Item(i).Item("jaego")), "jaego", "단위, 단가", -1, -1)
            newFORM.fpS.Cells(row, newFORM.pos("__mai", True)).Text = NullToStr(DV_GURAN.Item(i).Item("mai"))

            ' Accumulation cells start as "0" because later lines add with += on Text, which VB
            ' treats as numeric addition; an empty string would fail to convert.
            newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text = 0
            newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text = 0
            newFORM.fpS.Cells(row, newFORM.pos("__sum1", True)).Text = 0
            newFORM.fpS.Cells(row, newFORM.pos("__pan3", True)).Text = 0
            ' __sum2 is zeroed only in mode 7.
            If cb거래처순위.SelectedIndex + 1 = 7 Then newFORM.fpS.Cells(row, newFORM.pos("__sum2", True)).Text = 0

        Next 'fp RowLoop

        ' No customers matched, so a message is shown and the run ends without the window.
        If newFORM.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            Call ControlEnable(False)
            SIGN("",
                 2,
                 "선택한 출력 대상  Data가  없습니다.",
                 True,
                 False,
                 True)
            Exit Sub
        End If

        Dim pan3 As Decimal
        Dim KEY As Integer

        Dim gdataTBL As CDatePrice = Nothing

        ' Only modes 5 and 10 call Q원가, so only they build the CDatePrice table for the period.
        If cb거래처순위.SelectedIndex + 1 = 5 Or cb거래처순위.SelectedIndex + 1 = 10 Then
            gdataTBL = New CDatePrice(cn, lfrDATE, ltoDATE)
        End If

        '조제매출액 순위리스트에 있을때만
        If cb거래처순위.SelectedIndex + 1 = 7 Then
            ' Mode 7 only copies kind, gom and weight per row through GET_SKIP; no amounts are
            ' summed.
            Call GET_SKIP(cn)
        Else
            For i As Integer = 0 To DT_SKIP.Rows.Count - 1
                DR_SKIP = DT_SKIP.Rows(i)

                cpuCNT = cpuCNT + 1

                ' Note the crossing: local gcodeFR receives the gurcode column (aliased code),
                ' while gcod1 receives gurcode2 (aliased gcodeFR).
                pangubFR = DR_SKIP("pangub")
                kindFR = DR_SKIP("kindFR")
                ildate = DR_SKIP("ILDATE")
                ilgub = DR_SKIP("ilgubFR")
                gcodeFR = DR_SKIP("code")
                cod = DR_SKIP("ID")
                gcod1 = DR_SKIP("gcodeFR")
                amtFR = DR_SKIP("amt")
                qtyFR = DR_SKIP("qtyFR")
                amt1p = DR_SKIP("amt1_p")
                amt1v = DR_SKIP("amt1_v")

                '항목별로 스프레드 존재여부 확인후 행번호 row
                If (ilgub = 19 Or ilgub = 22 Or ilgub = 23) And rd지점판매처순위.Checked Then
                    ' Find returns -1 when no customer has that code, which skips the row.
                    row = DV_GURAN.Find(cod)
                    is지점 = True
                Else
                    row = DV_GURAN.Find(gcodeFR)
                    is지점 = False
                End If

                '계정 범위 넘어서면 제외
                If gcod1 > 0 Then
                    If Not PART_FOUND(gcod1, -1) Then row = -1
                End If

                'find된 경우
                If row > -1 Then
                    ' After the mode-specific additions, __pan3 is recomputed as __pan1 + __pan2;
                    ' that sum is the ranking key in every mode but 7.
                    rowCODE = newFORM.fpS.Cells(row, newFORM.pos("__code", True)).Text

                    '항목별 매출금액 변경
                    Select Case (cb거래처순위.SelectedIndex + 1)
                        Case 1
                            ' Mode 1: ilgub 1 adds amt1_p + amt1_v to __pan1 and amt to __sum1;
                            ' any other ilgub adds only amt1_p to __pan2.
                            If ilgub = 1 Then
                                newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text += (amt1p + amt1v)
                                newFORM.fpS.Cells(row, newFORM.pos("__sum1", True)).Text += (amtFR)
                            Else
                                newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text += (amt1p)
                            End If
                        Case 2
                            ' Mode 2 adds absolute values, so negative rows raise the totals as
                            ' well; modes 3 and 4 keep the signs.
                            newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text += (ABS(PANVAT(amt1p, amt1v)))
                            newFORM.fpS.Cells(row, newFORM.pos("__sum1", True)).Text += (ABS(amtFR))
                        Case 3, 4
                            newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text += (PANVAT(amt1p, amt1v))
                            newFORM.fpS.Cells(row, newFORM.pos("__sum1", True)).Text += (amtFR)
                        Case 5
                            ' Mode 5: __pan1 gets the net amount; ITEMMARG on the Q원가 cost is
                            ' added for non-negative amounts and subtracted for negative ones only
                            ' when svBANIB_SUN is 0, otherwise ignored.
                            newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text += (amtFR)
                            wonAMT = Q원가(gdataTBL, kindFR, ildate, ilgub, gcod1, amtFR, qtyFR, pangubFR, -1, "")
                            If amtFR >= 0 Then
                                newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text += (ITEMMARG(gcod1, qtyFR, wonAMT, amtFR))
                            ElseIf svBANIB_SUN = 0 Then    ' 총매출액시 환입 합산
                                newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text -= (ITEMMARG(gcod1, qtyFR, wonAMT, amtFR))
                            End If
                        Case 6
                            ' Mode 6: ilgub 1, 3, 19 or 22 adds to __pan1, ilgub 8 adds amt1_p to
                            ' __sum2, and any other ilgub adds nothing.
                            If ASCAN({1, 3, 19, 22}, ilgub) > -1 Then
                                newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text += (PANVAT(amt1p, amt1v))
                                ' sum2 : 매출액 sum 
                            ElseIf ilgub = 8 Then '도매
                                newFORM.fpS.Cells(row, newFORM.pos("__sum2", True)).Text += (amt1p)
                            End If
                        Case 8
                            newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text += (amtFR)
                            ' Mode 8 uses amt1_p - amt1_v for ilgub 19 and PANVAT for all others.
                            If ilgub = 19 Then
                                newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text += (amt1p - amt1v)
                            Else
                                newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text += (PANVAT(amt1p, amt1v))
                            End If

                        Case 9
                            newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text += (amtFR)
                            newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text += (PANVAT(amt1p, amt1v))

                        Case 10
                            ' Mode 10 repeats mode 5's margin rule.
                            newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text += (amtFR)
                            wonAMT = Q원가(gdataTBL, kindFR, ildate, ilgub, gcod1, amtFR, qtyFR, pangubFR, -1, "")
                            If amtFR >= 0 Then
                                newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text += (ITEMMARG(gcod1, qtyFR, wonAMT, amtFR))
                            ElseIf svBANIB_SUN = 0 Then    ' 총매출액시 환입 합산
                                newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text -= (ITEMMARG(gcod1, qtyFR, wonAMT, amtFR))
                            End If
                    End Select

                    '구분금액 변경
                    newFORM.fpS.Cells(row, newFORM.pos("__pan3", True)).Text = CDbl(newFORM.fpS.Cells(row, newFORM.pos("__pan1", True)).Text) + CDbl(newFORM.fpS.Cells(row, newFORM.pos("__pan2", True)).Text)

                End If
                DR_SKIP = Nothing
            Next i
        End If 'i 조제매출액아닐시
        ' Closed before the pure-sheet passes; the Finally's second Close runs too.
        cn.Close()

        If newFORM.fpS.RowCount = 0 Then
            newFORM.Dispose()
            Me.Cursor = Cursors.Arrow
            Call ControlEnable(False)
            SIGN("", 2, "선택한 출력 대상  Data가  없습니다.", True, False, True)
            Exit Sub
        End If

        '정제효과 loop 2
        KEY = -1
        ' Compaction pass: kept rows are moved up over skipped ones, and the count is cut
        ' afterwards.
        If cb거래처순위.SelectedIndex + 1 <> 7 Then
            For i As Integer = 0 To newFORM.fpS.RowCount - 1
                cpuCNT = cpuCNT + 1

                Dim buyAMT As Decimal
                Dim pan1val As Decimal
                Dim pan2val As Decimal
                ' When ck판매없는거래처 is unchecked, a row whose jaego + mai + sum1 + pan3 equals 0 is
                ' skipped and not copied, so KEY falls behind i.
                buyAMT = newFORM.fpS.Cells(i, newFORM.pos("__jaego", True)).Text
                pan1val = newFORM.fpS.Cells(i, newFORM.pos("__mai", True)).Text
                pan2val = newFORM.fpS.Cells(i, newFORM.pos("__sum1", True)).Text
                pan3 = newFORM.fpS.Cells(i, newFORM.pos("__pan3", True)).Text

                '판매액없는 거래처 제외
                If Not ck판매없는거래처.Checked And (buyAMT + pan1val + pan2val + pan3 = 0) Then Continue For

                ' Mode 6 formats mai, sum1 and pan3 with xxPICGUM; the loop already excludes mode
                ' 7, so every other mode takes the ElseIf and formats jaego (xxPICEA) and mai.
                If cb거래처순위.SelectedIndex + 1 = 6 Then
                    newFORM.fpS.Cells(i, newFORM.pos("__mai", True)).Text = newFORM.f숫자소트변환(pan1val, xxPICGUM)
                    newFORM.fpS.Cells(i, newFORM.pos("__sum1", True)).Text = newFORM.f숫자소트변환(pan2val, xxPICGUM)
                    newFORM.fpS.Cells(i, newFORM.pos("__pan3", True)).Text = newFORM.f숫자소트변환(pan3, xxPICGUM)
                ElseIf cb거래처순위.SelectedIndex + 1 <> 7 Then
                    newFORM.fpS.Cells(i, newFORM.pos("__jaego", True)).Text = newFORM.f숫자소트변환(buyAMT, xxPICEA)
                    newFORM.fpS.Cells(i, newFORM.pos("__mai", True)).Text = newFORM.f숫자소트변환(pan1val, xxPICGUM)
                End If
                ' With row 1 of rows 0 to 2 empty, row 0 stays, row 1 is skipped and row 2 (KEY 1)
                ' is copied into row 1, leaving RowCount 2.
                KEY = KEY + 1
                If KEY <> i Then '지워야할 행
                    For j As Integer = 0 To newFORM.fpS.ColumnCount - 1
                        newFORM.fpS.Cells(KEY, j).Value = newFORM.fpS.Cells(i, j).Value
                    Next
                End If
            Next 'i
            newFORM.fpS.RowCount = KEY + 1
        End If

        '----------------
        '정렬
        '----------------
        Dim sortBY(1) As FarPoint.Win.Spread.SortInfo

        ' Primary key is descending __order in mode 7 and descending __pan3 otherwise; ties go by
        ' ascending __code.
        If cb거래처순위.SelectedIndex + 1 = 7 Then
            sortBY(0) = New FarPoint.Win.Spread.SortInfo(newFORM.pos("__order", True), False, Collections.Comparer.Default)
        Else
            sortBY(0) = New FarPoint.Win.Spread.SortInfo(newFORM.pos("__pan3", True), False, Collections.Comparer.Default)
        End If
        sortBY(1) = New FarPoint.Win.Spread.SortInfo(newFORM.pos("__code", True), True, Collections.Comparer.Default)
        newFORM.converter정렬(sortBY)

        '----------------
        '순위추가
        '----------------
        For i As Integer = 0 To newFORM.fpS.RowCount - 1
            ' Rank text comes from drSTR(i + 1, 6); the loop stops once rank sunwi끝 is written.
            newFORM.fpS.Cells(i, newFORM.pos("__ord1", True)).Text = drSTR(i + 1, 6)
            If i + 1 >= sunwi끝.Value Then Exit For
        Next

        '최대순위범위 sunwi까지 행 있으면 필요없는행 날려주기
        If sunwi끝.Value < newFORM.fpS.RowCount Then
            ' Keeps the first sunwi끝 rows; with 30 and 45 rows, 15 rows are removed starting at
            ' row 30.
            newFORM.fpS.RemoveRows(sunwi끝.Value, newFORM.fpS.RowCount - sunwi끝.Value)
        End If

        newFORM.P합계출력(newFORM.fpS, 0)
        ' Set only after the totals are written, so the timer never shows an unfinished sheet.
        Me.loadFIN = True
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' For each sheet row, filters DT_SKIP to rows whose code and code2 both equal that row's code,
    ''' and copies kind, gom (via KSTR2) and weight (via TRG) from the first match; rows without a
    ''' match keep their values.
    ''' </summary>
    Private Sub GET_SKIP(ByVal cn As OleDbConnection)
        Dim gurcod As Integer

        ' The sort is set once, and only the RowFilter changes per row.
        DT_SKIP.DefaultView.Sort = "code,code2"

        '스프레드 각 행에 데이터 추가 loop1
        For j As Integer = 0 To newFORM.fpS.RowCount - 1
            cpuCNT = cpuCNT + 1

            gurcod = newFORM.fpS.Cells(j, newFORM.pos("__code", True)).Text
            DT_SKIP.DefaultView.RowFilter = "code = " & gurcod & " AND code2 = " & gurcod
            If DT_SKIP.DefaultView.Count > 0 Then
                Dim DRM As DataRowView = DT_SKIP.DefaultView(0)
                newFORM.fpS.Cells(j, newFORM.pos("__kind", True)).Text = DRM("kind")
                newFORM.fpS.Cells(j, newFORM.pos("__gom", True)).Text = KSTR2(DRM("gom"), 0)
                newFORM.fpS.Cells(j, newFORM.pos("__weight", True)).Text = TRG(DRM("weight"), xxPICGUM, "Weight")
                DRM = Nothing
            End If
        Next j
    End Sub

    ''' <summary>
    ''' Shared by ValueChanged and Leave of both spinners: an out-of-range value becomes 1 and an
    ''' end below the start is raised to it, so start 5 and end 3 give end 5.
    ''' </summary>
    Private Sub kind시작_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kind시작.ValueChanged, kind시작.Leave, kind끝.ValueChanged, kind끝.Leave
        If kind시작.Value < 1 Or kind시작.Value > x계정최대인덱스 Then kind시작.Value = 1
        If kind끝.Value < 1 Or kind끝.Value > x계정최대인덱스 Then kind끝.Value = 1
        If kind끝.Value < kind시작.Value Then kind끝.Value = kind시작.Value
    End Sub

    Private Sub jungGONG거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
        ' The "print all" label shows only while both range boxes are blank after trimming.
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb거래처전체출력.Visible = True
        Else
            lb거래처전체출력.Visible = False
        End If
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' The caption set by ControlEnable decides the action: close while idle, or abort the
        ' worker and unlock while running.
        If bt종료.Text.Trim = "종  료" Then
            Me.Close()
        Else
            loadTHREAD.Abort()
            Call ControlEnable(False)
        End If
    End Sub

    Private Sub GurBeltevex_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If loadTHREAD IsNot Nothing Then loadTHREAD.Abort()
    End Sub

    Private Sub GurBeltevex_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Load sets KeyPreview, so Escape reaches the form even when a child control has
            ' focus.
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        Call PARTSEL(False)
    End Sub

    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        Dim newfrm As frm양식변경
        ' Opened modally and disposed as soon as it closes.
        newfrm = New frm양식변경(44)
        newfrm.ShowDialog()
        newfrm.Dispose()
    End Sub

End Class
