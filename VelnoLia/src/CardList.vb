Imports dNet.BASE.Classes
Imports dNet.BASE.ClassMethod
Imports dNet.BASE.Controls
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.SheetView
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb

''' <summary>
''' Form behind the card list screen. Load seeds the period, the year bounds and the filter lists.
''' The period radios and tbYear1 keep dt1, dt2 and br기간 in step. Each of the three print buttons
''' runs its own OLE DB query and hands the rows or the totals to a new frmPRINT held in frmSUB.
''' </summary>
Public Class CardList
    ''' <summary>
    ''' Load fills these with a three-month year-month window, but bt인쇄 overwrites both from dt1 and
    ''' dt2 before it uses them, so only the picker values reach the query and the subtitle.
    ''' </summary>
    Dim 시작년월, 종료년월 As String
    ''' <summary>
    ''' Only 구분1 and 구분2 are read here, and only as arguments to DemoCheck together with the period
    ''' strings.
    ''' </summary>
    Dim 구분1, 구분2, 구분3, 구분4 As Integer
    ''' <summary>
    ''' Customer number from the last G_EDIT lookup. bt거래처_Click resets it to 0 at the start of
    ''' every lookup, so a lookup that finds nothing leaves 0, and bt인쇄 then filters on
    ''' CUSTOMER.CUSTOM = 0.
    ''' </summary>
    Public mCust As Integer
    ''' <summary>
    ''' Customer name placed in the print subtitle. When it is empty the subtitle shows "전체거래처"
    ''' instead.
    ''' </summary>
    Public mCustName As String
    ''' <summary>
    ''' Passed to G_EDIT. tb거래처_KeyUp sets it to False just before calling bt거래처_Click, and the
    ''' lookup sets it back to True, so only a lookup started by Enter sees False.
    ''' </summary>
    Dim TextFlag As Boolean = True
    ''' <summary>
    ''' SQL fragments that bt인쇄 rebuilds on every press and appends in a fixed order after the date
    ''' condition. An empty string means no filter for that condition.
    ''' </summary>
    Dim br매입매출, br거래처, br건별, br세무종류, br복수공급자, br입력방법 As String
    ''' <summary>
    ''' Field table from FreeFormUtil.F051_카드기입장. A two-digit index taken from the layout string
    ''' picks a row, and columns 1, 2 and 4 of that row feed frmSUB.spFIELD.
    ''' </summary>
    Dim brF As Array
    ''' <summary>
    ''' Every print button replaces this with a new frmPRINT and adds it to config.al독립폼 before any
    ''' data is read.
    ''' </summary>
    Dim frmSUB As frmPRINT
    ''' <summary>
    ''' Period caption written into cell (3,1) of both summary sheets. The period handler sets it,
    ''' and the summary buttons rebuild it from the pickers only when rd임의 is checked.
    ''' </summary>
    Dim br기간 As String
    ''' <summary>
    ''' Stays False until the end of Load, so the Checked = True that Load gives ck전체사업자 does not
    ''' run the handler's enable logic, and Load alone decides cb복수공급자선택.Enabled.
    ''' </summary>
    Dim is시작 As Boolean = False

    Public Sub New()

        '이 호출은 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    Private Sub CardList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When FirstCheck returns False, none of the setup below runs and the form keeps its
        ' designer defaults.
        If FirstCheck(820) = False Then Exit Sub

        ' Lets CardList_keyup receive Escape even when a child control has the focus.
        KeyPreview = True

        Dim rowStr As String
        Dim nYYMM, nMOLD As Integer
        ' A cfgFCOLOR of 0 keeps the system colour. Any other value applies the configured menu
        ' colour to the form and, through F버튼색상처리, to three buttons.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt거래처, bt양식변경, bt인쇄)
        End If

        F기간초기화(dt1, dt2, False)
        ' The value is assigned while the designer range of 1991–2050 still applies, and then the
        ' range is narrowed. NumericUpDown moves Value into a new range when Minimum or Maximum
        ' passes it. Setting Value also raises ValueChanged, which runs the period handler; at
        ' that point no period radio is checked, so the handler only rebuilds br기간 from the
        ' pickers and disables them.
        tbYear1.Value = config.x가상시계.Year
        tbYear1.Minimum = config.svSTARTYEAR
        tbYear1.Maximum = config.x가상시계.Year + 1

        ' The form-layout button is usable only when config.ChkPass(3102, 70) returns True.
        bt양식변경.Enabled = config.ChkPass(3102, 70)

        rowStr = DTOC(config.x가상시계)
        nYYMM = nYY4(rowStr)
        ' nMOLD is the two characters from position 4 of DTOC's text. The chain maps it to a
        ' window: a value of 6 gives "-05" to "-07" of the same year. A value of 1, or any value
        ' outside 2–12, falls to the Else branch and gives "-11" to "-12" of the year before.
        nMOLD = Val(SUBS(rowStr, 4, 2))
        If nMOLD >= 2 And nMOLD <= 4 Then
            시작년월 = cYY4(nYYMM) + "-02"
            종료년월 = cYY4(nYYMM) + "-04"
        ElseIf nMOLD >= 5 And nMOLD <= 7 Then
            시작년월 = cYY4(nYYMM) + "-05"
            종료년월 = cYY4(nYYMM) + "-07"
        ElseIf nMOLD >= 8 And nMOLD <= 10 Then
            시작년월 = cYY4(nYYMM) + "-08"
            종료년월 = cYY4(nYYMM) + "-10"
        ElseIf (nMOLD = 11 Or nMOLD = 12) Then
            시작년월 = cYY4(nYYMM) + "-11"
            종료년월 = cYY4(nYYMM) + "-12"
        Else
            시작년월 = cYY4(nYYMM - 1) + "-11"
            종료년월 = cYY4(nYYMM - 1) + "-12"
        End If

        ' Both pickers get the same lower bound, January 1 of config.svSTARTYEAR, which matches
        ' tbYear1.Minimum. dt1 starts on the first day of the clock's month and dt2 on ENDDAY of
        ' that month.
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) + "-01-01")
        dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계), 6) + "-01")
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계)))

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년  MM월  dd일"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년  MM월  dd일"
        ' F복수공급자컨트롤제어 runs first because its resulting Enabled state of the combo is copied to
        ' ck전체사업자 further down. F복수공급자배열작성 must run before the loop that reads config.xl복수공급자.
        Call F복수공급자컨트롤제어(cb복수공급자선택)
        Call F복수공급자배열작성()
        ' Each entry shows element 1 followed by element 0. Entries whose element 0 is empty are
        ' skipped. Later code takes the first 12 characters of the selected text as the supplier
        ' prefix.
        For i As Integer = 0 To config.xl복수공급자.Count - 1
            If config.xl복수공급자(i)(0) <> "" Then
                cb복수공급자선택.Items.Add(config.xl복수공급자(i)(1) + config.xl복수공급자(i)(0))
            End If
        Next
        cb복수공급자선택.Text = cb복수공급자선택.Items(0)

        ' The default is all suppliers. The checkbox takes the combo's enable state from
        ' F복수공급자컨트롤제어, and then the combo itself is disabled until the box is unchecked.
        ck전체사업자.Checked = True
        ck전체사업자.Enabled = cb복수공급자선택.Enabled
        cb복수공급자선택.Enabled = False


        ' DataSource replaces the designer item lists, and bt인쇄 relies on these positions. cb세무종류
        ' index 1 or 2 chooses the IJONGA filter. cb매입용카드구분 index n > 0 filters on kind = n - 1,
        ' and its Items are also read back as row labels.
        cb세무종류.DataSource = {"전체", "매입(일반과세)", "매입(간이과세)"}
        cb매입용카드구분.DataSource = {"전체", "카드매입(당해년도)", "카드매입(기타년도)", "현금영수증(서면)", "기탁(에누리, 대손금)"}
        cb입력방법.DataSource = {"통합", "분리", "통합/분리"}


        ' Checking rd임의 raises the period handler, which enables the pickers and sets br기간 from
        ' their current values. is시작 is set only after this.
        rd임의.Checked = True
        is시작 = True

    End Sub

    ''' <summary>
    ''' Shared by every period radio and by tbYear1. When a radio changes, it fires for the button
    ''' being cleared as well as the one being checked, but each run reads the whole group, so the
    ''' last run decides. Preset modes lock the pickers and drive them from tbYear1.
    ''' </summary>
    Private Sub rd임의_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd임의.CheckedChanged, rd1_3.CheckedChanged, rd1_6.CheckedChanged, rd10_12.CheckedChanged, rd4_6.CheckedChanged, rd7_12.CheckedChanged, rd7_9.CheckedChanged, rd1_12.CheckedChanged, tbYear1.ValueChanged
        If FirstCheck(824) = False Then Exit Sub

        dt1.Enabled = rd임의.Checked
        dt2.Enabled = rd임의.Checked

        If rd임의.Checked = True Then
            ' In 임의 mode br기간 is a snapshot of the pickers at the moment the mode changes. Later
            ' edits to the pickers are picked up only when a summary button rebuilds br기간.
            br기간 = "전표일자= " + DTOC4(dt1.Value) + " and " + DTOC4(dt2.Value)
        Else
            If rd1_3.Checked Then
                ' Each preset sets dt1 to the first day of the period and dt2 to the first day
                ' after it; the shared step at the end then moves dt2 back one day. With rd10_12
                ' and year Y, dt1 is October 1 of Y and dt2 is January 1 of Y+1, which becomes
                ' December 31 of Y.
                dt1.Value = New Date(Convert.ToInt32(tbYear1.Value), 1, 1)
                dt2.Value = New Date(Convert.ToInt32(tbYear1.Value), 4, 1)
                br기간 = "전표일자= " & dt1.Value.Year & "년 1기 예정분"

            ElseIf rd4_6.Checked Then
                dt1.Value = New Date(Convert.ToInt32(tbYear1.Value), 4, 1)
                dt2.Value = New Date(Convert.ToInt32(tbYear1.Value), 7, 1)
                br기간 = "전표일자= " & dt1.Value.Year & "년 1기 확정분"

            ElseIf rd7_9.Checked Then
                dt1.Value = New Date(Convert.ToInt32(tbYear1.Value), 7, 1)
                dt2.Value = New Date(Convert.ToInt32(tbYear1.Value), 10, 1)
                br기간 = "전표일자= " & dt1.Value.Year & "년 2기 예정분"

            ElseIf rd10_12.Checked Then
                dt1.Value = New Date(Convert.ToInt32(tbYear1.Value), 10, 1)
                ' tbYear1.Value + 1 is added as a Decimal before the conversion. The year box
                ' allows up to the clock year + 1, so dt2 can fall two years past the clock year.
                dt2.Value = New Date(Convert.ToInt32(tbYear1.Value + 1), 1, 1)
                br기간 = "전표일자= " & dt1.Value.Year & "년 2기 확정분"

            ElseIf rd1_6.Checked Then
                dt1.Value = New Date(Convert.ToInt32(tbYear1.Value), 1, 1)
                dt2.Value = New Date(Convert.ToInt32(tbYear1.Value), 7, 1)
                br기간 = "전표일자= " & dt1.Value.Year & "년 1기 예정분 + 1기 확정분"

            ElseIf rd7_12.Checked Then
                dt1.Value = New Date(Convert.ToInt32(tbYear1.Value), 7, 1)
                dt2.Value = New Date(Convert.ToInt32(tbYear1.Value + 1), 1, 1)
                br기간 = "전표일자= " & dt1.Value.Year & "년 2기 예정분 + 2기 확정분"

            ElseIf rd1_12.Checked Then
                dt1.Value = New Date(Convert.ToInt32(tbYear1.Value), 1, 1)
                dt2.Value = New Date(Convert.ToInt32(tbYear1.Value + 1), 1, 1)
                br기간 = "전표일자= " & dt1.Value.Year & "년 1년간"
            Else
                ' Reached when no radio is checked, as during the ValueChanged raised from Load.
                ' It exits before the final step, so the pickers are left unchanged.
                br기간 = "전표일자= " + DTOC4(dt1.Value) + " and " + DTOC4(dt2.Value)
                Exit Sub
            End If
            ' Turns the exclusive end date into the inclusive last day of the period. Only the
            ' presets reach this step.
            dt2.Value = dt2.Value.AddDays(-1)
        End If
    End Sub

    ''' <summary>
    ''' Builds the print layout, queries card rows with every filter on the form, fills frmSUB's
    ''' grid row by row and shows it.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        If FirstCheck(828) = False Then Exit Sub

        '-----기간 확인

        시작년월 = DTOC(dt1.Value)
        종료년월 = DTOC(dt2.Value)
        ' DemoCheck receives the DTOC text of both pickers. When it returns False, nothing is
        ' created or shown.
        If DemoCheck(시작년월, 종료년월, 구분1, 구분2) = False Then Exit Sub

        Cursor = Cursors.WaitCursor

        frmSUB = New frmPRINT()
        Dim sub항목 As Object() = New Object() {frmSUB, ""}
        config.al독립폼.Add(sub항목)
        frmSUB.Text = Me.Text
        frmSUB.Title = frmSUB.Text
        brF = FreeFormUtil.F051_카드기입장(52)
        Dim rowData As String
        ' The saved layout string is read with brF(0,0) as its key. Its first two characters give
        ' the field count. When Val of them is 0, because the setting is empty or not numeric,
        ' brF(0,0) itself is used as the layout.
        rowData = cfgRead("기본양식", CStr(brF(0, 0)), "")
        If Val(SUBS(rowData, 1, 2)) = 0 Then rowData = brF(0, 0)
        ' A configured print title takes priority; otherwise Me.Text is used with "양식" removed.
        ' frmSUB.Text is assigned Me.Text again before the second fp정의 call.
        If cfgRead("프린트제목", "", "") <> "" Then
            frmSUB.Text = TRIM(cfgRead("프린트제목", "", ""))
        Else
            frmSUB.Text = STRT(Me.Text, "양식", "")
        End If
        Dim nFields, nDim As Integer
        nFields = Val(SUBS(rowData, 1, 2))
        ' CHK_FORM checks the layout against brF's upper bound. On False the cursor is restored
        ' and nothing is shown.
        If FreeFormUtil.CHK_FORM(nFields, brF.GetUpperBound(0), rowData) = False Then
            Cursor = Cursors.Arrow
            F인쇄폼해제(sub항목)
            Exit Sub
        End If
        ReDim frmSUB.spFIELD(nFields - 1, 4)

        For i As Integer = 1 To nFields
            ' Each field takes four characters after the two-character count, and its two-digit
            ' brF index sits at position 4i-1. Field 1 is read from characters 3–4 and field 2
            ' from characters 7–8. Column 4 stores that index minus one.
            nDim = Val(SUBS(rowData, (i * 4) - 1, 2))
            frmSUB.spFIELD(i - 1, 0) = brF(nDim, 1)
            frmSUB.spFIELD(i - 1, 1) = brF(nDim, 2)
            frmSUB.spFIELD(i - 1, 2) = brF(nDim, 4)             'align
            frmSUB.spFIELD(i - 1, 3) = brF(nDim, 2)
            frmSUB.spFIELD(i - 1, 4) = nDim - 1
        Next

        ' Called after spFIELD is filled, with the same 52 that selected brF.
        frmSUB.F항목변경값불러오기(52, 0)
        ' 31 fixed slots of label and value. Blank labels keep their positions empty, and only
        ' slots 15–19 carry preset values.
        ReDim frmSUB.spEXTEND(30, 1)
        frmSUB.spEXTEND(0, 0) = "유통번호"
        frmSUB.spEXTEND(0, 1) = ""
        frmSUB.spEXTEND(1, 0) = "계산서종류(1:전자/2:전자이외"
        frmSUB.spEXTEND(1, 1) = ""
        frmSUB.spEXTEND(2, 0) = "내용 FIELD 위치(기준=0)"
        frmSUB.spEXTEND(2, 1) = ""
        frmSUB.spEXTEND(3, 0) = ""
        frmSUB.spEXTEND(3, 1) = ""
        frmSUB.spEXTEND(4, 0) = "오른쪽윗부분최상단여백"
        frmSUB.spEXTEND(4, 1) = ""
        frmSUB.spEXTEND(5, 0) = ""
        frmSUB.spEXTEND(5, 1) = ""
        frmSUB.spEXTEND(6, 0) = ""
        frmSUB.spEXTEND(6, 1) = ""
        frmSUB.spEXTEND(7, 0) = ""
        frmSUB.spEXTEND(7, 1) = ""
        frmSUB.spEXTEND(8, 0) = ""
        frmSUB.spEXTEND(8, 1) = ""
        frmSUB.spEXTEND(9, 0) = ""
        frmSUB.spEXTEND(9, 1) = ""
        frmSUB.spEXTEND(10, 0) = ""
        frmSUB.spEXTEND(10, 1) = ""
        frmSUB.spEXTEND(11, 0) = ""
        frmSUB.spEXTEND(11, 1) = ""
        frmSUB.spEXTEND(12, 0) = ""
        frmSUB.spEXTEND(12, 1) = ""
        frmSUB.spEXTEND(13, 0) = ""
        frmSUB.spEXTEND(13, 1) = ""
        frmSUB.spEXTEND(14, 0) = ""
        frmSUB.spEXTEND(14, 1) = ""
        frmSUB.spEXTEND(15, 0) = "라벨여백 하"
        frmSUB.spEXTEND(15, 1) = "1"
        frmSUB.spEXTEND(16, 0) = "「종합계산서용지」 여백설정(mm)"
        frmSUB.spEXTEND(16, 1) = "2.5"
        frmSUB.spEXTEND(17, 0) = "가로조정"
        frmSUB.spEXTEND(17, 1) = "-8"
        frmSUB.spEXTEND(18, 0) = "세로조정"
        frmSUB.spEXTEND(18, 1) = "0"
        frmSUB.spEXTEND(19, 0) = "라벨간격"
        frmSUB.spEXTEND(19, 1) = "0"
        frmSUB.spEXTEND(20, 0) = "라벨숫자"
        frmSUB.spEXTEND(20, 1) = ""
        frmSUB.spEXTEND(21, 0) = "작업중"
        frmSUB.spEXTEND(21, 1) = ""
        frmSUB.spEXTEND(22, 0) = ""
        frmSUB.spEXTEND(22, 1) = ""
        frmSUB.spEXTEND(23, 0) = "프린트명"
        frmSUB.spEXTEND(23, 1) = ""
        frmSUB.spEXTEND(24, 0) = "기본양식"
        frmSUB.spEXTEND(24, 1) = ""
        frmSUB.spEXTEND(25, 0) = ""
        frmSUB.spEXTEND(25, 1) = ""
        frmSUB.spEXTEND(26, 0) = ""
        frmSUB.spEXTEND(26, 1) = ""
        frmSUB.spEXTEND(27, 0) = ""
        frmSUB.spEXTEND(27, 1) = ""
        frmSUB.spEXTEND(28, 0) = ""
        frmSUB.spEXTEND(28, 1) = ""
        frmSUB.spEXTEND(29, 0) = ""
        frmSUB.spEXTEND(29, 1) = ""
        frmSUB.spEXTEND(30, 0) = ""
        frmSUB.spEXTEND(30, 1) = ""


        ' fp정의 runs again further down, after the subtitle, the title and the blank width and font
        ' defaults have been set.
        frmSUB.fp정의()

        ' rd거래처별 puts mCust straight into the SQL. rd인쇄거래처 uses an OLE DB positional "?" that is
        ' bound at Fill time to "%text%" for a substring match. rd전체 adds no customer condition.
        If rd거래처별.Checked Then
            br거래처 = " AND CUSTOMER.CUSTOM = " & CStr(mCust)
            mCustName = tb거래처.Text
        ElseIf rd인쇄거래처.Checked Then
            br거래처 = " AND CUSTOMER.NAME LIKE ?"
            mCustName = tb인쇄거래처.Text
        Else
            br거래처 = ""
        End If

        If rd동시출력.Checked = True Then
            br매입매출 = ""
        ElseIf rd매출.Checked Then
            br매입매출 = " AND CARD_LIST.MAECHUL = 0"
        ElseIf rd매입.Checked Then
            br매입매출 = " AND CARD_LIST.MAECHUL <> 0"
        End If

        ' Index 0 means all kinds; index n filters on kind = n - 1. For example, the fourth entry,
        ' index 3, filters on kind = 2.
        If cb매입용카드구분.SelectedIndex = 0 Then
            br건별 = ""
        Else
            br건별 = " and CARD_LIST.kind = " & CStr(cb매입용카드구분.SelectedIndex - 1)
        End If

        '세무종류
        Select Case cb세무종류.SelectedIndex
            ' Accepts the three spellings of each taxpayer type that IJONGA may hold.
            Case 1
                br세무종류 = " and (CorpInfo.IJONGA = '일반과세자' or CorpInfo.IJONGA = '일반과세' or CorpInfo.IJONGA = '일반')"
            Case 2
                br세무종류 = " and (CorpInfo.IJONGA = '간이과세자' or CorpInfo.IJONGA = '간이과세' or CorpInfo.IJONGA = '간이')"
            Case Else
                br세무종류 = ""
        End Select

        If ck전체사업자.Checked = True Then
            br복수공급자 = ""
        Else
            ' Matches suppliers whose gong starts with the first 12 characters of the combo text.
            br복수공급자 = " AND CARD_LIST.gong LIKE '" + drLEFT(cb복수공급자선택.Text, 12) + "%'"
        End If

        ' Index 0 adds nothing; index 1 keeps SEMU_CH '1'; index 2 keeps SEMU_CH '1' through '4'.
        Select Case cb입력방법.SelectedIndex

            Case 0  '@입력방법    ="통합"   
                br입력방법 = ""

            Case 1  '@입력방법    ="분리"
                br입력방법 = " AND (CARD_LIST.SEMU_CH ='1')"

            Case 2  '@입력방법    ="통합/분리"
                br입력방법 = " AND (CARD_LIST.SEMU_CH IN('1','2','3','4')) "

        End Select

        Dim pType As String = " ORDER BY GZRA"
        ' The prefix used for 상호순 ordering depends on config.XDB: "CASTEL" gets GRAZ, every other
        ' value gets GZRA. Only 상호순 uses it, as pType + ".GONG,CARD_LIST.CPRN".
        If config.XDB = "CASTEL" Then
            pType = " ORDER BY GRAZ"
        Else
            pType = " ORDER BY GZRA"
        End If

        Dim 정렬 As String
        ' Both 승인일시순 and the remaining option order by CARD_LIST.CPRN.
        If rd승인일시.Checked = True Then
            정렬 = " ORDER BY CARD_LIST.CPRN"
        ElseIf rd상호순.Checked Then
            정렬 = pType + ".GONG,CARD_LIST.CPRN"
        Else
            정렬 = " ORDER BY CARD_LIST.CPRN"
        End If

        Dim vformno As String = ""

        ' The subtitle holds the period and the customer name or "전체거래처". When a single supplier
        ' is chosen, the combo text is added as a third line.
        If ck전체사업자.Checked = False Then
            frmSUB.SubTitle = New String() {YEAR4(시작년월) + " ~ " + YEAR4(종료년월), StrIF(mCustName = "", "전체거래처", mCustName), cb복수공급자선택.Text}
        Else
            frmSUB.SubTitle = New String() {YEAR4(시작년월) + " ~ " + YEAR4(종료년월), StrIF(mCustName = "", "전체거래처", mCustName)}
        End If

        frmSUB.Text = Me.Text
        frmSUB.Title = frmSUB.Text

        frmSUB.c환경폭디폴트 = ""
        frmSUB.c환경폰트디폴트 = ""

        frmSUB.fp정의()

        Dim SqlStr As String

        ' The connection is never opened here. OleDbDataAdapter.Fill opens a closed connection
        ' itself and closes it again when it is done.
        Dim dbCards As New OleDbConnection(config.ConnStr)
        Dim drCards As OleDbDataAdapter
        Dim dtCards As New DataTable

        Dim brS As String
        ' rd기간승인일시 ranges on CPRN, otherwise on YMD. Both bounds are inclusive string comparisons
        ' against YEAR4's text, so their order follows the characters of the stored values.
        If rd기간승인일시.Checked Then
            brS = " AND CARD_LIST.CPRN>=" & Chr(39) & YEAR4(시작년월) & Chr(39) & " AND CARD_LIST.CPRN<=" & Chr(39) & YEAR4(종료년월) & Chr(39)
        Else
            brS = " AND CARD_LIST.YMD>=" & Chr(39) & YEAR4(시작년월) & Chr(39) & " AND CARD_LIST.YMD<=" & Chr(39) & YEAR4(종료년월) & Chr(39)
        End If


        ' The INNER JOIN keeps only rows whose GONG matches a CorpInfo NAME, and SALE_NO > 0 is
        ' always required. The fragments follow in the order date, customer, sales or purchases,
        ' kind, tax type, supplier, input method and ordering.
        SqlStr = "SELECT CARD_LIST.txt14 as 거래처,CARD_LIST.YMD,CARD_LIST.TOT,CARD_LIST.MAECHUL,CARD_LIST.KIND " & _
                    ",CARD_LIST.gong,CARD_LIST.Person,CARD_LIST.SANGHO,CARD_LIST.COMPANY,CARD_LIST.cdaesu " & _
                    ",CARD_LIST.GUNGJE,CARD_LIST.BONSA,CARD_LIST.FIXGUM,CARD_LIST.sev,CARD_LIST.txt1 " & _
                    ",CARD_LIST.bigo,CARD_LIST.SALE_NO,CARD_LIST.encode,CARD_LIST.CODE2,CARD_LIST.cuserid " & _
                    ",CARD_LIST.indate1,CARD_LIST.txt2,CARD_LIST.txt3,CARD_LIST.txt4,CARD_LIST.cmemo " & _
                    ",CARD_LIST.txt5,CARD_LIST.txt7,CARD_LIST.txt8,CARD_LIST.txt9,CARD_LIST.CPRN,CorpInfo.JUSO_GEPUMCODE as 사업자번호" & _
                    " FROM CARD_LIST INNER JOIN CorpInfo ON CARD_LIST.GONG = CorpInfo.NAME " & _
                    " WHERE CARD_LIST.SALE_NO >0" & brS & " " & _
                    br거래처 & br매입매출 & br건별 & br세무종류 & br복수공급자 & br입력방법 & " " & 정렬

        ' Any failure while building or filling shows the exception message, restores the cursor
        ' and exits.
        Try
            drCards = New OleDbDataAdapter(SqlStr, dbCards)
            ' The "?" appears in the SQL only in this mode, so exactly one parameter is bound
            ' whenever a placeholder exists.
            If rd인쇄거래처.Checked Then
                drCards.SelectCommand.Parameters.AddWithValue("?", "%" & tb인쇄거래처.Text & "%")
            End If
            drCards.Fill(dtCards)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            F인쇄폼해제(sub항목)
            MsgBox(ex.Message)
            Exit Sub
        End Try

        If dtCards.Rows.Count = 0 Then
            Cursor = Cursors.Arrow
            F인쇄폼해제(sub항목)
            MsgBox("해당내역이 없습니다.") : Exit Sub
        End If

        ' Setting RowCount to 0 first drops any rows left from an earlier fill before the new
        ' count is applied.
        frmSUB.fpS.RowCount = 0
        frmSUB.fpS.RowCount = dtCards.Rows.Count

        Dim row1 As Integer
        For row1 = 0 To dtCards.Rows.Count - 1
            With dtCards.Rows(row1)
                ' MAECHUL 0, or null through NullToNum, shows "매출". Any other value shows "매입".
                If NullToNum(.Item("maechul")) = 0 Then
                    frmSUB.fpS.Cells(row1, frmSUB.pos("매출매입구분", True)).Text = "매출"
                Else
                    frmSUB.fpS.Cells(row1, frmSUB.pos("매출매입구분", True)).Text = "매입"
                End If
                frmSUB.fpS.Cells(row1, frmSUB.pos("거래처", True)).Text = NullToStr(.Item("거래처"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("월", True)).Text = NullToNum(.Item("cdaesu"))
                ' kind 1 shows 내국인, 2 shows 외국인, and anything else, including null, shows 부가세정산.
                Select Case NullToNum(.Item("kind"))
                    Case 1
                        frmSUB.fpS.Cells(row1, frmSUB.pos("내국인외국인", True)).Text = "내국인"
                    Case 2
                        frmSUB.fpS.Cells(row1, frmSUB.pos("내국인외국인", True)).Text = "외국인"
                    Case Else
                        frmSUB.fpS.Cells(row1, frmSUB.pos("내국인외국인", True)).Text = "부가세정산"
                End Select
                ' The label is cb매입용카드구분's entry at sev + 1, so sev 0 shows "카드매입(당해년도)". A sev
                ' whose index passes the five-entry list would throw.
                frmSUB.fpS.Cells(row1, frmSUB.pos("구   분", True)).Text = cb매입용카드구분.Items(NullToNum(.Item("sev")) + 1)
                frmSUB.fpS.Cells(row1, frmSUB.pos("상   호", True)).Text = NullToStr(.Item("gong"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("명칭등", True)).Text = NullToStr(.Item("SANGHO"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("사업자번호", True)).Text = NullToStr(.Item("사업자번호"))

                ' TRG formats each amount with config.xxPICGUM and a "#" mask whose length differs
                ' per column.
                frmSUB.fpS.Cells(row1, frmSUB.pos("합   계", True)).Text = TRG(NullToNum(.Item("TOT")), config.xxPICGUM, "##############")
                frmSUB.fpS.Cells(row1, frmSUB.pos("공급가액", True)).Text = TRG(NullToNum(.Item("COMPANY")), config.xxPICGUM, "#############")
                frmSUB.fpS.Cells(row1, frmSUB.pos("부가세", True)).Text = TRG(NullToNum(.Item("GUNGJE")), config.xxPICGUM, "############")
                frmSUB.fpS.Cells(row1, frmSUB.pos("봉사료", True)).Text = TRG(NullToNum(.Item("BONSA")), config.xxPICGUM, "##########")
                frmSUB.fpS.Cells(row1, frmSUB.pos("고정금액", True)).Text = TRG(NullToNum(.Item("FIXGUM")), config.xxPICGUM, "##########")
                frmSUB.fpS.Cells(row1, frmSUB.pos("승인번호", True)).Text = NullToStr(.Item("SALE_NO"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("거래일자", True)).Text = NullToStr(.Item("YMD"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("승인일시", True)).Text = NullToStr(.Item("CPRN"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("적요1", True)).Text = NullToStr(.Item("txt2"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("적요2", True)).Text = NullToStr(.Item("txt3"))
                ' txt4 is split at 25 characters: a 30-character value puts characters 1–25 in 적요3
                ' and 26–30 in 이월적요변경.
                frmSUB.fpS.Cells(row1, frmSUB.pos("적요3", True)).Text = SUBS(NullToStr(.Item("txt4")), 1, 25)
                frmSUB.fpS.Cells(row1, frmSUB.pos("이월적요변경", True)).Text = SUBS(NullToStr(.Item("txt4")), 26, 10000000)
                frmSUB.fpS.Cells(row1, frmSUB.pos("품명", True)).Text = NullToStr(.Item("bigo"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("참조", True)).Text = NullToStr(.Item("CMEMO"))

                frmSUB.fpS.Cells(row1, frmSUB.pos("법인코드", True)).Text = .Item("지로번호")
                frmSUB.fpS.Cells(row1, frmSUB.pos("전표번호", True)).Text = NullToNum(.Item("연번"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("페이지", True)).Text = NullToNum(.Item("연번"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("겹전표순서", True)).Text = NullToNum(.Item("연번"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("연번", True)).Text = NullToNum(.Item("연번"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("비고", True)).Text = NullToStr(.Item("적요"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("유통번호", True)).Text = NullToStr(.Item("거래구분"))
                frmSUB.fpS.Cells(row1, frmSUB.pos("종류", True)).Text = NullToStr(.Item("txt1"))

                frmSUB.fpS.Cells(row1, frmSUB.pos("매입매출구분", True)).ForeColor = System.Drawing.Color.White
                If NullToStr(.Item("거래구분")) = "소계" AndAlso frmSUB.fpS.Cells(row1, frmSUB.pos("겹전표순", True)).Text = "0" Then
                End If
            End With
        Next
        ' P합계표시 runs only after every row has been written.
        frmSUB.P합계표시(False)
        Cursor = Cursors.Arrow
        ' When the development setting cfg숫자("개발", "FreeForm테스트") is 0, the print form opens as an
        ' MDI child of config.n메인폼; otherwise it opens as a top-level window.
        If cfg숫자("개발", "FreeForm테스트", "") = 0 Then frmSUB.MdiParent = config.n메인폼
        frmSUB.Show()
    End Sub

    Private Sub F인쇄폼해제(ByVal 항목 As Object)
        config.al독립폼.Remove(항목)
        frmSUB.Dispose()
    End Sub

    Private Sub rd매입_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd매출.CheckedChanged, rd매입.CheckedChanged, rd동시출력.CheckedChanged

    End Sub
    ''' <summary>
    ''' Disables all three customer inputs, then enables only the ones the checked mode uses. rd전체
    ''' leaves them all disabled.
    ''' </summary>
    Private Sub rd거래처별_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd전체.CheckedChanged, rd거래처별.CheckedChanged, rd인쇄거래처.CheckedChanged

        bt거래처.Enabled = False
        tb거래처.Enabled = False
        tb인쇄거래처.Enabled = False

        If rd전체.Checked = True Then
        ElseIf rd거래처별.Checked = True Then
            bt거래처.Enabled = True
            tb거래처.Enabled = True
        Else
            tb인쇄거래처.Enabled = True
        End If

    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp

        If e.KeyValue = Keys.Enter Then
            ' The hidden bt더미 is shown just long enough to take the focus and is then hidden
            ' again, so the focus leaves tb거래처 before the lookup runs.
            bt더미.Visible = True : bt더미.Focus() : bt더미.Visible = False
            e.Handled = True
            TextFlag = False
            bt거래처_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the customer typed in tb거래처 through G_EDIT. On a match it stores the number and
    ''' name, writes the name back to the box, shows the number in lb거래처 and enables printing.
    ''' </summary>
    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        If FirstCheck(832) = False Then Exit Sub

        Cursor = Cursors.WaitCursor
        mCust = 0                                                                       '초기화
        Dim cust() As String
        cust = G_EDIT(0, tb거래처.Text, False, TextFlag, False, False)
        TextFlag = True                                                                 '초기화
        ' cust is a String array, so cust(0) > 0 relies on VB converting the text to a number.
        If cust(0) > 0 Then                                                             '같은 거래처가 있을 경우
            mCust = cust(0)                                                             '관리번호 설정
            mCustName = cust(1)                                                         '거래처명 설정
            tb거래처.Text = cust(1)
            lb거래처.Text = mCust
            bt인쇄.Enabled = True
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub CardList_keyup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            ' KeyPreview, set in Load, lets Escape close the form from any control.
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub ck전체사업자_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체사업자.CheckedChanged
        If is시작 = False Then Exit Sub
        cb복수공급자선택.Enabled = Not ck전체사업자.Checked
    End Sub

    ''' <summary>
    ''' Opens frm양식변경 modally with the same 52 that bt인쇄 uses to load brF and the field settings.
    ''' </summary>
    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        Dim Form = New frm양식변경(52)
        Form.ShowDialog()
        Form.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the card sales summary sheet from totals grouped by MAECHUL, taken over the CPRN
    ''' range of the pickers. None of the other filters on the form apply here.
    ''' </summary>
    Private Sub bt카드매출집계표_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt카드매출집계표.Click

        If FirstCheck(836) = False Then Exit Sub

        Cursor = Cursors.WaitCursor

        '-----기간 확인
        If rd임의.Checked = True Then
            ' In preset modes br기간 keeps its preset caption; in 임의 mode it is rebuilt so that
            ' later picker edits are included.
            br기간 = "전표일자= " + DTOC4(dt1.Value) + " and " + DTOC4(dt2.Value)
        End If
        Dim dbCards As New OleDbConnection(config.ConnStr)
        Dim drCards As OleDbDataAdapter
        Dim dtCards As New DataTable

        Dim SqlStr As String

        SqlStr = "SELECT CARD_LIST.YMD,CARD_LIST.TOT,CARD_LIST.MAECHUL,CARD_LIST.KIND " & _
                    ",CARD_LIST.COMPANY,CARD_LIST.GUNGJE,CARD_LIST.BONSA" & _
                    " FROM CARD_LIST " & _
                    " WHERE CARD_LIST.cprn>= " & Chr(39) & DTOC4(dt1.Value) & Chr(39) & " AND CARD_LIST.cprn<= " & Chr(39) & DTOC4(dt2.Value) & Chr(39)

        Try
            drCards = New OleDbDataAdapter(SqlStr, dbCards)
            drCards.Fill(dtCards)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try


        If dtCards.Rows.Count = 0 Then
            Cursor = Cursors.Arrow
            MsgBox("해당내역이 없습니다.") : Exit Sub
        End If

        ' Rows 1–3 hold the amount including VAT, the supply value and the service charge. Column
        ' 1 takes MAECHUL 0, column 2 takes MAECHUL 1 and column 0 holds their sum. Row 0 holds
        ' the sum of rows 1–3. Rows with any other MAECHUL value are ignored.
        Dim Dcard(4, 3) As Decimal

        Dim i, j, k, nCD As Integer
        For i = 0 To dtCards.DefaultView.Count - 1
            With dtCards.DefaultView(i)
                Select Case NullToNum(.Item("MAECHUL"))
                    Case 0      '매출
                        ' A MAECHUL 0 row with COMPANY 1000, GUNGJE 100 and BONSA 50 adds 1100 to
                        ' (1,1), 1000 to (2,1) and 50 to (3,1).
                        Dcard(1, 1) += NullToNum(.Item("COMPANY")) + NullToNum(.Item("GUNGJE"))
                        Dcard(2, 1) += NullToNum(.Item("COMPANY"))
                        Dcard(3, 1) += NullToNum(.Item("bonsa"))
                    Case 1   '매입
                        Dcard(1, 2) += NullToNum(.Item("COMPANY")) + NullToNum(.Item("GUNGJE"))
                        Dcard(2, 2) += NullToNum(.Item("COMPANY"))
                        Dcard(3, 2) += NullToNum(.Item("bonsa"))
                End Select
            End With
        Next

        ' Column totals are filled first so that row 0, column 0 includes both sides. With only
        ' the example row, Dcard(0,1) = 1100 + 1000 + 50 = 2150.
        For i = 1 To 3
            Dcard(i, 0) += Dcard(i, 1) + Dcard(i, 2)
        Next
        For j = 0 To 2
            Dcard(0, j) += Dcard(1, j) + Dcard(2, j) + Dcard(3, j)
        Next
        Dim brfile As String
        brfile = config.GLOVALUS + "\MyForm\REPORT6.xls"

        ' The template comes from config.GLOVALUS\MyForm. When it is missing, F유틸다운로드 tries to
        ' fetch it; if that fails, a message is shown and nothing opens.
        If System.IO.File.Exists(brfile) = False Then
            If F유틸다운로드(brfile, 0) = False Then
                Cursor = Cursors.Arrow
                MsgBox("가져오기 할 Excel Form이 없습니다.") : Exit Sub
            End If
        End If

        Dim fpE As New FarPoint.Win.Spread.SheetView()
        frmSUB = New frmPRINT()
        config.al독립폼.Add(New Object() {frmSUB, ""})
        Try
            frmSUB.fp.OpenExcel(brfile)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' The template sheet is locked, set to text cells and cut to 17 rows by 9 columns before
        ' it is cloned.
        With frmSUB.fp.Sheets(0)

            .Protect = True
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell

            .RowCount = 17
            .ColumnCount = 9
            .Cells(3, 0, .RowCount - 1, .ColumnCount - 1).CellType = util_Farpoint.TxtCell
        End With


        ' Clones the prepared sheet, removes every sheet from the last index down so the remaining
        ' indexes stay valid, and then adds one clone back as the only sheet.
        fpE = fpUTIL.fpClone(frmSUB.fp.Sheets(0))
        For k = frmSUB.fp.Sheets.Count - 1 To 0 Step -1
            frmSUB.fp.Sheets.RemoveAt(k)
        Next

        nCD = 0
        Dim TXTxtece As New FarPoint.Win.Spread.CellType.TextCellType
        TXTxtece.WordWrap = True
        TXTxtece.Multiline = True
        TXTxtece.MaxLength = 40000

        Dim TCElecSay As New FarPoint.Win.Spread.CellType.TextCellType
        TCElecSay.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown

        frmSUB.fp.Sheets.Add(fpUTIL.fpClone(fpE))

        With frmSUB.fp.Sheets(0)
            .SheetName = "매출처분"

            Dim u010 As String

            ' The first 12 characters of the supplier text are used even when ck전체사업자 is checked.
            u010 = drLEFT(cb복수공급자선택.Text, 12)

            .Cells(3, 1).Text = br기간
            ' The same sv공급자대체(3102) result fills four header cells. Cell (6,2) uses the wrapping
            ' multi-line text type.
            .Cells(5, 2).Text = VatUtil.sv공급자대체(3102, "", u010)
            .Cells(5, 2).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(5, 6).Text = VatUtil.sv공급자대체(3102, "", u010)
            .Cells(5, 6).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(6, 2).Text = VatUtil.sv공급자대체(3102, "", u010)
            .Cells(6, 2).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(6, 2).CellType = TXTxtece
            .Cells(6, 6).Text = VatUtil.sv공급자대체(3102, "", u010)
            .Cells(6, 6).HorizontalAlignment = CellHorizontalAlignment.Center

            ' Dcard rows 0–3 go to sheet rows 10–13. Columns 3, 5 and 7 take the total, the
            ' MAECHUL 0 column and the MAECHUL 1 column.
            For i = 0 To 3
                .Cells(10 + i, 3).Text = TRG(Dcard(i, 0), config.xxPICGUM, "##########")
                .Cells(10 + i, 3).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(10 + i, 5).Text = TRG(Dcard(i, 1), config.xxPICGUM, "##########")
                .Cells(10 + i, 5).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(10 + i, 7).Text = TRG(Dcard(i, 2), config.xxPICGUM, "##########")
                .Cells(10 + i, 7).HorizontalAlignment = CellHorizontalAlignment.Center
            Next
            ' Row 15 always shows a formatted zero in columns 3 and 7.
            .Cells(15, 3).Text = TRG(0, config.xxPICGUM, "##########")
            .Cells(15, 3).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(15, 7).Text = TRG(0, config.xxPICGUM, "##########")
            .Cells(15, 7).HorizontalAlignment = CellHorizontalAlignment.Center

        End With

        ' Page is reset and the print flags are set before Show, so the sheet prints as laid out
        ' and without a print timestamp.
        Page = 0
        frmSUB.is그대로찍기모드 = True

        frmSUB.is계산서 = True

        frmSUB.is인쇄일시표시 = False ' 인쇄일시 표시안함
        frmSUB.Text = "카드매출집계표"
        Cursor = Cursors.Arrow

        frmSUB.Show()

    End Sub

    ''' <summary>
    ''' Builds the card purchase summary: totals per KIND on the first sheet, then per-group lines
    ''' that spill onto continuation sheets after the first 15 groups.
    ''' </summary>
    Private Sub bt카드매입집계표_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt카드매입집계표.Click

        If FirstCheck(840) = False Then Exit Sub

        Cursor = Cursors.WaitCursor

        If rd임의.Checked = True Then
            br기간 = "전표일자= " + DTOC4(dt1.Value) + " and " + DTOC4(dt2.Value)
        End If

        Dim dbCards As New OleDbConnection(config.ConnStr)
        Dim drCards As OleDbDataAdapter
        Dim dtCards As New DataTable

        Dim SqlStr As String

        '-----기간 확인
        SqlStr = "SELECT CARD_LIST.YMD,CARD_LIST.TOT,CARD_LIST.MAECHUL,CARD_LIST.KIND " & _
                    ",CARD_LIST.COMPANY,CARD_LIST.GUNGJE,CARD_LIST.BONSA,cardsave.sev,cardsave.KIND세부" & _
                    " FROM CARD_LIST INNER JOIN cardsave ON (CARD_LIST.CUS_NO = cardsave.길1) AND (CARD_LIST.SEC_JNO = cardsave.idx)" & _
                    " WHERE CARD_LIST.cprn>= " & Chr(39) & DTOC4(dt1.Value) & Chr(39) & " AND CARD_LIST.cprn<= " & Chr(39) & DTOC4(dt2.Value) & Chr(39) & " ORDER BY cardsave.SEV,CARD_LIST.YMD"

        Try
            drCards = New OleDbDataAdapter(SqlStr, dbCards)
            drCards.Fill(dtCards)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        If dtCards.Rows.Count = 0 Then
            Cursor = Cursors.Arrow
            MsgBox("해당내역이 없습니다.") : Exit Sub
        End If

        ' Column 0 counts rows, column 1 holds the amount including VAT and column 2 the supply
        ' value. Row 0 is the grand total. Other rows are indexed by KIND, with KIND 0 moved to
        ' row 4, and rows 0–4 are the ones printed.
        Dim Dcard(5, 3) As Decimal

        Dim ArrBIG As New System.Collections.ArrayList
        Dim ArrSEV As New System.Collections.ArrayList
        Dim i1, i, k, nCD, cnt, nRow As Integer
        Dim big As String

        For i = 0 To dtCards.DefaultView.Count - 1
            With dtCards.DefaultView(i)
                Dcard(0, 0) += 1
                Dcard(0, 1) += NullToNum(.Item("COMPANY")) + NullToNum(.Item("GUNGJE"))
                Dcard(0, 2) += NullToNum(.Item("COMPANY"))
                nCD = Convert.ToInt32(NullToNum(.Item("KIND")))
                If nCD = 0 Then nCD = 4
                Dcard(nCD, 0) += 1
                Dcard(nCD, 1) += NullToNum(.Item("COMPANY")) + NullToNum(.Item("GUNGJE"))
                Dcard(nCD, 2) += NullToNum(.Item("COMPANY"))
            End With
        Next
        ' Only rows that pass this filter are grouped. The key is the KIND text followed by the
        ' KIND세부 text, and ArrBIG keeps keys at the same index as their ArrSEV entries.
        dtCards.DefaultView.RowFilter = "[KIND세부] <> ''"
        For i = 0 To dtCards.DefaultView.Count - 1
            With dtCards.DefaultView(i)
                big = NullToStr(.Item("KIND")) + NullToStr(.Item("KIND세부"))
                i1 = ArrBIG.IndexOf(big)
                If i1 = -1 Then
                    ArrBIG.Add(big)
                    ' Entry layout: SEV, KIND세부, count, amount including VAT, supply value. The
                    ' first row seen for a key sets the SEV shown for that key.
                    ArrSEV.Add(New Object() {NullToStr(.Item("SEV")), NullToStr(.Item("KIND세부")), 0, 0, 0})
                    i1 = ArrBIG.Count - 1
                End If
                ArrSEV(i1)(2) += 1
                ArrSEV(i1)(3) += NullToNum(.Item("COMPANY")) + NullToNum(.Item("GUNGJE"))
                ArrSEV(i1)(4) += NullToNum(.Item("COMPANY"))
            End With
        Next

        Dim fc1, fc2 As String
        ' fc1 is the first-page template and fc2 the continuation-page template. Each is fetched
        ' through F유틸다운로드 when missing, and the button stops if either cannot be found or fetched.
        fc1 = config.GLOVALUS + "\MyForm\REPORT7.xls"
        fc2 = config.GLOVALUS + "\MyForm\REPORT8.xls"
        If System.IO.File.Exists(fc1) = False Then
            If F유틸다운로드(fc1, 0) = False Then
                Cursor = Cursors.Arrow
                MsgBox("카드매출집계표 Excel Form이 없습니다.") : Exit Sub
            End If
        End If
        If System.IO.File.Exists(fc2) = False Then
            If F유틸다운로드(fc2, 0) = False Then
                Cursor = Cursors.Arrow
                MsgBox("카드매입집계표 Excel Form이 없습니다.") : Exit Sub
            End If
        End If

        Dim fpE, fpX As New FarPoint.Win.Spread.SheetView()

        Dim sev1 As String
        sev1 = drLEFT(cb복수공급자선택.Text, 12)

        frmSUB = New frmPRINT()
        config.al독립폼.Add(New Object() {frmSUB, ""})
        Try
            ' fc2 is opened and prepared first: 37 by 10 cells, rows 10–35 styled, and the period
            ' and supplier header filled. It is then cloned into fpX before fc1 is opened over it.
            frmSUB.fp.OpenExcel(fc2)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        With frmSUB.fp.Sheets(0)

            .Protect = True
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            .RowCount = 37
            .ColumnCount = 10
            .Cells(3, 0, .RowCount - 1, .ColumnCount - 1).CellType = util_Farpoint.TxtCell
            .Cells(10, 1, 35, 9).ForeColor = Drawing.Color.Black
            .Cells(10, 1, 35, 9).HorizontalAlignment = CellHorizontalAlignment.Center

            .Cells(3, 1).Text = br기간
            .Cells(5, 6).Text = VatUtil.sv공급자대체(3105, "", sev1)
            .Cells(5, 6).HorizontalAlignment = CellHorizontalAlignment.Center

        End With

        fpX = fpUTIL.fpClone(frmSUB.fp.Sheets(0))

        Try
            ' fc1 becomes the first page: 34 by 13 cells, with rows 18–32 styled for the group
            ' lines.
            frmSUB.fp.OpenExcel(fc1)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        With frmSUB.fp.Sheets(0)

            .Protect = True
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            .RowCount = 34
            .ColumnCount = 13
            .SheetName = "매입"
            .Cells(3, 0, .RowCount - 1, .ColumnCount - 1).CellType = util_Farpoint.TxtCell
            .Cells(18, 1, 32, 12).ForeColor = Drawing.Color.Black
            .Cells(18, 1, 32, 12).HorizontalAlignment = CellHorizontalAlignment.Center

            .Cells(3, 1).Text = br기간
            .Cells(5, 3).Text = VatUtil.sv공급자대체(3105, "", sev1)
            .Cells(5, 3).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(6, 3).Text = VatUtil.sv공급자대체(3105, "", sev1)
            .Cells(6, 3).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(5, 10).Text = VatUtil.sv공급자대체(3105, "", sev1)
            .Cells(5, 10).HorizontalAlignment = CellHorizontalAlignment.Center

        End With

        fpE = fpUTIL.fpClone(frmSUB.fp.Sheets(0))

        ' All sheets are removed from the back and one clone of the first page is added back, so
        ' only fpX clones follow it.
        For cnt = frmSUB.fp.Sheets.Count - 1 To 0 Step -1
            frmSUB.fp.Sheets.RemoveAt(cnt)
        Next

        k = 0
        Dim TXTxtece As New FarPoint.Win.Spread.CellType.TextCellType
        TXTxtece.WordWrap = True
        TXTxtece.Multiline = True
        TXTxtece.MaxLength = 40000

        Dim TCElecSay As New FarPoint.Win.Spread.CellType.TextCellType
        TCElecSay.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown

        frmSUB.fp.Sheets.Add(fpUTIL.fpClone(fpE))

        With frmSUB.fp.Sheets(0)
            ' Dcard rows 0–4 go to sheet rows 9–13. Columns 4, 7 and 11 take the count, the amount
            ' and the supply value.
            For i = 0 To 4
                .Cells(9 + i, 4).Text = TRG(Dcard(i, 0), config.xxPICGUM, "##########")
                .Cells(9 + i, 4).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(9 + i, 7).Text = TRG(Dcard(i, 1), config.xxPICGUM, "##########")
                .Cells(9 + i, 7).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(9 + i, 11).Text = TRG(Dcard(i, 2), config.xxPICGUM, "##########")
                .Cells(9 + i, 11).HorizontalAlignment = CellHorizontalAlignment.Center
            Next
            ' The first 15 groups fill rows 18–32 of the first sheet, and the loop stops early
            ' when there are fewer groups.
            For i = 0 To 14
                If i > ArrBIG.Count - 1 Then Exit For
                .Cells(18 + i, 2).Text = ArrSEV(i)(0)
                .Cells(18 + i, 5).Text = ArrSEV(i)(1)
                .Cells(18 + i, 8).Text = ArrSEV(i)(2)
                .Cells(18 + i, 9).Text = TRG(ArrSEV(i)(3), config.xxPICGUM, "##########")
                .Cells(18 + i, 12).Text = TRG(ArrSEV(i)(4), config.xxPICGUM, "##########")
            Next

        End With

        cnt = 0
        ' Groups from index 15 onward go onto fpX clones, 26 per sheet, on rows 10–35. nRow starts
        ' at its default of 0, so a sheet is added right away. With 50 groups, numbers 16–41 land
        ' on "매입2" and 42–50 on "매입3".
        For i = 15 To ArrBIG.Count - 1
            If nRow = 0 Or nRow = 26 Then
                nRow = 0
                frmSUB.fp.Sheets.Add(fpUTIL.fpClone(fpX))
                cnt = cnt + 1
                frmSUB.fp.Sheets(cnt).SheetName = "매입" + CStr(cnt + 1)
            End If

            With frmSUB.fp.Sheets(cnt)
                .Cells(10 + nRow, 1).Text = CStr(i + 1)
                .Cells(10 + nRow, 1).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(10 + nRow, 2).Text = ArrSEV(i)(0)
                .Cells(10 + nRow, 2).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(10 + nRow, 3).Text = ArrSEV(i)(1)
                .Cells(10 + nRow, 3).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(10 + nRow, 5).Text = ArrSEV(i)(2)
                .Cells(10 + nRow, 5).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(10 + nRow, 7).Text = TRG(ArrSEV(i)(3), config.xxPICGUM, "##########")
                .Cells(10 + nRow, 7).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(10 + nRow, 8).Text = TRG(ArrSEV(i)(4), config.xxPICGUM, "##########")
                .Cells(10 + nRow, 8).HorizontalAlignment = CellHorizontalAlignment.Center
            End With

            nRow = nRow + 1
        Next

        ' Same print flags as the sales summary, set before the form is shown.
        Page = 0
        frmSUB.is그대로찍기모드 = True

        frmSUB.is계산서 = True

        frmSUB.is인쇄일시표시 = False ' 인쇄일시 표시안함
        frmSUB.Text = "카드매입집계표"
        Cursor = Cursors.Arrow
        frmSUB.Show()

    End Sub

End Class
