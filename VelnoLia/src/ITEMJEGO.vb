' Builds a stock report on a worker thread and then lays it out as a multi-column print sheet.
' bt인쇄_Click checks input, puts the form into busy mode through TimerEnable and starts F재고표작성 on
' t1. F재고표작성 reads item rows and adds in quantities from BON_TABLE, jijeom_TABLE1 and, when
' enabled, BOX_TABLE. It writes one grid row per kept item into frmPR, then packs those rows side
' by side into frmPrint2 using the column count in up단수. Progress is shared through gProgress and
' completion through w출력완료, which Timer1_Tick polls on the UI thread before showing frmPrint2.
' Checkbox and sort choices are kept as a fixed-position string that Load reads and FormClosing
' writes back.
Imports System.Data.OleDb
Imports System.Threading

Public Class ITEMJEGO

    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

    End Sub

    '-----------------------------------------------------------------------------------
    Dim InvKind As Integer = 29
    ''' <summary>
    ''' When 0, the P대분류특별할인 layout column is written blank instead of calling P대분류특별할인.
    ''' </summary>
    Dim 특별할인구분 As Integer = 0
    ''' <summary>
    ''' Worker thread running F재고표작성; it is aborted by bt종료 while running and when the form closes.
    ''' </summary>
    Dim t1 As Thread
    ''' <summary>
    ''' Counter advanced by the worker and read by Timer1_Tick; it counts once per item row and once
    ''' per frmPR row, matching the Maximum set in F재고표작성.
    ''' </summary>
    Dim gProgress As Integer
    ''' <summary>
    ''' Set by the worker at the very end; Timer1_Tick reacts to it, and TimerEnable clears it
    ''' again.
    ''' </summary>
    Dim w출력완료 As Boolean
    ''' <summary>
    ''' Start time in seconds, used by Timer1_Tick for the elapsed-time label.
    ''' </summary>
    Dim tSTART As Integer
    ''' <summary>
    ''' 1, 2 or 3, set from rd본사/rd지점/rd본지점. 1 reads BON_TABLE, 2 reads jijeom_TABLE1, and 3 reads
    ''' both.
    ''' </summary>
    Dim JIJEOM_REMAIN As Integer = 1
    ''' <summary>
    ''' Codes picked in lst지점; used to build the IN list of the store query and to keep only
    ''' matching rows.
    ''' </summary>
    Dim JIGARR() As Integer
    Dim BON_TABLE As DataTable
    Dim jijeom_TABLE1 As DataTable
    Dim BOX_TABLE As DataTable
    Dim w폼로드완료 As Boolean = False
    ''' <summary>
    ''' Layout definitions from F004_재고보고서; element (0,0) is the default layout string, and rows 1
    ''' and up are selected by the 3-character codes in that string.
    ''' </summary>
    Dim JEGO_ARR As Array
    Dim Config_Key As String
    Dim Config_Form As String
    Dim P환경폭디폴트 As String
    Dim P환경폰트디폴트 As String
    Dim InvJegoKEY As String = ""
    Dim InvJegoFORM As String = ""
    ''' <summary>
    ''' Option string as loaded, so FormClosing can skip writing when nothing changed.
    ''' </summary>
    Dim InvJegoSAVED As String
    ''' <summary>
    ''' Single-column grid filled row by row; frmPrint2 is the packed multi-column sheet shown at
    ''' the end.
    ''' </summary>
    Dim frmPR As frmPRINT
    Dim frmPrint2 As frmPRINT
    Dim c지점 As New C지점고정()
    '-----------------------------------------------------------------------------------

    Private Sub ITEMJEGO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Fixed layout that Load reads back by position: chars 1–5 are one flag each, 6–7 hold
        ' STRZERO of the sort index, and char 8 is the date flag. For example, only ck소계 checked
        ' gives "소----" as the first five chars.
        Dim buf As String = ""
        buf &= StrIF(ck소계.Checked, "소", "-")
        buf &= StrIF(ck재고없는품목출력.Checked, "재", "-")
        buf &= StrIF(ck이름없는.Checked, "이", "-")
        buf &= StrIF(ck제외.Checked, "제", "-")
        buf &= StrIF(ck099자유품목제외.Checked, "0", "-")
        buf &= STRZERO(cb품목정렬.SelectedIndex, 2)
        buf &= StrIF(ck재고일자적용.Checked, "재", "-")
        ' Writes the setting only when the string differs from what was loaded.
        If InvJegoSAVED <> buf Then cfg(InvJegoKEY, buf)
        ' Stops a report still being built so the worker does not outlive the form.
        If t1 IsNot Nothing Then t1.Abort()
    End Sub

    Private Sub ITEMJEGO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' Column clicks on the list re-sort it through lstColumnClick.
        AddHandler lst지점.ColumnClick, New System.Windows.Forms.ColumnClickEventHandler(AddressOf Me.lstColumnClick)
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, {bt양식변경, bt인쇄, bt일괄선택, bt일괄취소, bt종료, bt출력대분류})
        End If
        Me.TabPage1.BackColor = Me.BackColor : Me.TabPage2.BackColor = Me.BackColor
        ' Default of two packed blocks per printed row.
        up단수.Value = 2
        bt양식변경.Enabled = ChkPass("", 70, "")
        cb품목정렬.DataSource = NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20 : cb품목정렬.SelectedIndex = 5
        ck소계.Checked = True
        ck재고없는품목출력.Checked = False
        ck099자유품목제외.Checked = True
        InvJegoSAVED = cfgRead(InvJegoKEY, InvJegoFORM, "")
        If InvJegoSAVED = "" Then InvJegoSAVED = InvJegoFORM
        ck소계.Checked = BooIF(SUBS(InvJegoSAVED, 1, 1) = "소", True, False)
        ck재고없는품목출력.Checked = BooIF(SUBS(InvJegoSAVED, 2, 1) = "재", True, False)
        ck이름없는.Checked = BooIF(SUBS(InvJegoSAVED, 3, 1) = "이", True, False)
        ck제외.Checked = BooIF(SUBS(InvJegoSAVED, 4, 1) = "제", True, False)
        ck099자유품목제외.Checked = BooIF(SUBS(InvJegoSAVED, 5, 1) = "0", True, False)
        ' Val of a short or non-numeric substring yields 0, which selects the first sort entry.
        cb품목정렬.SelectedIndex = CInt(Val(SUBS(InvJegoSAVED, 6, 2)))
        ck재고일자적용.Checked = BooIF(SUBS(InvJegoSAVED, 8, 1) = "재", True, False)
        ' Hands the store list, radio buttons and tab to c지점 for setup.
        c지점.F지점준비(lst지점, rd본사, rd지점, rd본지점, Tab지점, gb본지점선택)
        ' InvKind starts at 29, so the two-column radio is checked, which fires
        ' rd2단재고표_CheckedChanged and sets the title.
        Select Case InvKind
            Case 29 : rd2단재고표.Checked = True
            Case Else : rd다단재고표.Checked = True
        End Select
        w폼로드완료 = True
    End Sub

    Public Sub lstColumnClick(ByVal o As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' A new comparer per click sorts by the clicked column.
        Me.lst지점.ListViewItemSorter = New ListViewItemComparer(e.Column)
        Me.lst지점.Sort()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and polls the worker's shared fields.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar표시()
        Dim tSECOND As Integer = ToSECOND(Now) - tSTART
        ' Elapsed seconds since TimerEnable(True), shown once at least one second has passed.
        If tSECOND > 0 Then lbTIME.Text = ToTIME(tSECOND, False)
        If w출력완료 Then
            TimerEnable(False)
            ' With cfg숫자 returning 0 the sheet opens inside n메인폼; otherwise it opens as a separate
            ' window.
            If cfg숫자("", "", "") = 0 Then frmPrint2.MdiParent = n메인폼
            frmPrint2.Show()
        End If
    End Sub

    Private Sub ProgressBar표시()
        ' Skips the update when Maximum is not yet set or the counter is past it, since a
        ' ProgressBar rejects a Value above Maximum. Example: 50 items give Maximum 100, and
        ' gProgress 25 shows 25%.
        If PBar1.Maximum <= 0 Or gProgress > PBar1.Maximum Then Exit Sub
        PBar1.Value = gProgress
        lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub TimerEnable(ByVal key As Boolean)
        ' Cleared in both directions, so a finished flag is acted on once.
        w출력완료 = False
        Timer1.Enabled = key
        ' Input controls are locked while a report is being built and unlocked afterwards.
        Tab지점.Enabled = Not key
        bt인쇄.Enabled = Not key
        gb양식종류.Enabled = Not key
        gb단수.Enabled = Not key
        If key Then
            tSTART = ToSECOND(Now)
            ' The exit button doubles as a stop button; bt종료_Click tells the two apart by this
            ' caption.
            bt종료.Text = "진행중지(&Q)"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종료(&Q)"
        End If
        ' Resets the bar for the next run.
        gProgress = 0 : ProgressBar표시()
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' With the "종료" caption the form closes; otherwise the worker is aborted and busy mode is
        ' switched off.
        If bt종료.Text.Trim = "종료(&Q)" Then Me.Close() Else t1.Abort() : Call TimerEnable(False)
    End Sub

    ''' <summary>
    ''' Handles both radios; InvKind 29 or 30 picks the definitions F004_재고보고서 returns and the
    ''' layout frm양식변경 edits.
    ''' </summary>
    Private Sub rd2단재고표_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd2단재고표.CheckedChanged, rd다단재고표.CheckedChanged
        If rd2단재고표.Checked Then
            Me.Text = "두단 재고표"
            InvKind = 29
        Else
            Me.Text = "다단 재고표"
            InvKind = 30
        End If
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        Call PARTSEL(False)
    End Sub

    Private Sub rd본사_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd본사.CheckedChanged, rd지점.CheckedChanged, rd본지점.CheckedChanged
        ' The store list and its select/clear buttons are shown only in modes 2 and 3.
        If rd본사.Checked Then
            JIJEOM_REMAIN = 1 : lst지점.Visible = False : bt일괄선택.Visible = False : bt일괄취소.Visible = False
        ElseIf rd지점.Checked Then
            JIJEOM_REMAIN = 2 : lst지점.Visible = True : bt일괄선택.Visible = True : bt일괄취소.Visible = True
        ElseIf rd본지점.Checked Then
            JIJEOM_REMAIN = 3 : lst지점.Visible = True : bt일괄선택.Visible = True : bt일괄취소.Visible = True
        End If
    End Sub

    Private Sub bt일괄선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄선택.Click
        Dim lst_I As Integer
        For lst_I = 0 To lst지점.Items.Count - 1
            lst지점.Items(lst_I).Checked = True
        Next
    End Sub

    Private Sub bt일괄취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄취소.Click
        Dim lst_I As Integer
        For lst_I = 0 To lst지점.Items.Count - 1
            lst지점.Items(lst_I).Checked = False
        Next
    End Sub
    '------------------------------------------------------------------------

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Me.Cursor = Cursors.WaitCursor
        ' JEGOCHECK failing leaves the form idle with no thread started.
        If Not JEGOCHECK(Nothing, Nothing) Then Me.Cursor = Cursors.Arrow : Exit Sub
        TimerEnable(True)
        frmPR = New frmPRINT()
        ' frmPR is registered in al독립폼 before the worker starts filling it.
        al독립폼.Add(New Object() {frmPR, ""})
        ' The report is built off the UI thread so Timer1 can keep updating progress.
        t1 = New Thread(AddressOf F재고표작성)
        t1.Start()
    End Sub

    Private Sub F재고표작성()
        Dim 재고박스, 현재고박스, 차이박스 As Decimal
        Dim c As Integer, ChuCell As Integer
        Dim str As Object = Nothing
        Dim boxbang As Boolean
        ' The store selection is captured once at the start; later list changes do not affect this
        ' run.
        JIGARR = c지점.JIGARR만들기(lst지점, JIJEOM_REMAIN, rd본사.Checked, rd지점.Checked, False)
        ' A mode of -1 here ends the run without output.
        If JIJEOM_REMAIN = -1 Then Me.Cursor = Cursors.Arrow : TimerEnable(False) : Exit Sub
        JEGO_ARR = F004_재고보고서(InvKind)
        ' FIELD is 1-based on rows, one per layout column, up to the number of definitions in
        ' JEGO_ARR.
        Dim FIELD(,) As Object = New Object(JEGO_ARR.GetUpperBound(0), 5) {}
        If InvKind = 29 Then
            Me.Text = "두단 재고표"
            Config_Key = "" : Config_Form = ""
            P환경폭디폴트 = REPL("", 10) : P환경폰트디폴트 = ASPACE("품목명출력", 20) & "재고"
        Else
            Me.Text = "다단 재고표"
            Config_Key = "" : Config_Form = ""
            P환경폭디폴트 = REPL("", 10) : P환경폰트디폴트 = ASPACE("품목명출력", 20) & "재고"
        End If
        ' The saved layout string starts with a two-digit column count; if that count is zero, the
        ' default layout JEGO_ARR(0,0) is used instead.
        Dim jegoSTR As String = cfgRead(Config_Key, JEGO_ARR(0, 0), "")
        If Val(SUBS(jegoSTR, 1, 2)) = 0 Then jegoSTR = JEGO_ARR(0, 0)
        Dim NewPmax As Integer = Val(SUBS(jegoSTR, 1, 2))
        Dim 오류내용 As String = ""
        ' CHK_FORM checks the layout against the number of definitions and aborts the run when it
        ' fails.
        If Not CHK_FORM(NewPmax, JEGO_ARR.GetUpperBound(0), jegoSTR, 오류내용) Then Me.Cursor = Cursors.Arrow : TimerEnable(False) : Exit Sub
        jegoSTR = NewFreeForm(NewPmax, jegoSTR)
        Dim Par As Integer
        For Par = 1 To NewPmax
            ' Column Par reads its 3-character definition code starting at position (Par-1)*3+4.
            ' For example, Par 1 uses chars 4–6 and Par 3 uses chars 10–12.
            Dim BanObj As Integer = drVAL(SUBS(jegoSTR, (Par - 1) * 3 + 4, 3), True)
            ' Column 0 keeps the zero-based definition index, used later as spFIELD slot 4.
            FIELD(Par, 0) = BanObj - 1
            FIELD(Par, 1) = JEGO_ARR(BanObj, 1)
            FIELD(Par, 2) = JEGO_ARR(BanObj, 2)
            FIELD(Par, 4) = JEGO_ARR(BanObj, 4)
            FIELD(Par, 5) = JEGO_ARR(BanObj, 5)
        Next
        ' Copies FIELD columns 1, 4, 5 and 0 into spFIELD slots 0, 1, 2 and 4; slot 1 of the first
        ' column is left empty.
        ReDim frmPR.spFIELD(NewPmax - 1, 4)
        For Par = 1 To NewPmax
            frmPR.spFIELD(Par - 1, 0) = FIELD(Par, 1)
            If Par = 1 Then
                frmPR.spFIELD(Par - 1, 1) = ""
            Else
                frmPR.spFIELD(Par - 1, 1) = FIELD(Par, 4)
            End If
            frmPR.spFIELD(Par - 1, 2) = FIELD(Par, 5)
            frmPR.spFIELD(Par - 1, 4) = FIELD(Par, 0)
        Next
        frmPR.F항목변경값불러오기(Config_Key, 0) : ReDim frmPR.spEXTEND(0, 1) : frmPR.spEXTEND(0, 0) = "품목구분" : frmPR.spEXTEND(0, 1) = "" : frmPR.fp정의(True, True)

        Dim jTITLE() As String, 정렬필드 As String, 테이블명 As String, 조건 As String, 정렬종류 As String, S1 As String
        ' NTXITEM returns table name, condition, sort field and sort kind for the chosen sort
        ' (index + 1) and the range boxes.
        jTITLE = NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        테이블명 = jTITLE(0) : 조건 = jTITLE(1) : 정렬필드 = jTITLE(2) : 정렬종류 = jTITLE(3)
        ' S1 becomes the first sort field, cut before any "AS"; it names the item column whose
        ' text fills the 품목구분 column.
        S1 = STRT(정렬필드, "ITEMKND,,,,,, ", "") : Par = drAT("AS", S1, False) : If Par > 0 Then S1 = drLEFT(S1, Par - 1)
        ' Sorting by kind turns subtotals off and sets the grouping length to 0, and the second
        ' sort column also gets length 0.
        If S1.ToLower = "itemkind" Then ck소계.Checked = False : tb소계.Text = "0"
        If S1.ToLower = "itemksel" Then tb소계.Text = "0"
        Dim da As OleDbDataAdapter
        Dim CN, A재고기준일자 As String
        ' The connection is opened before Try, and Finally closes it even when a step fails.
        Dim CONN As OleDbConnection : CONN = New OleDbConnection(ConnStr) : CONN.Open()
        Try

        CN = "" & 테이블명 & "" & 조건
        da = New OleDbDataAdapter(CN, CONN)
        Dim table As New DataTable
        da.Fill(table)
        Dim dv As DataView
        dv = New DataView(table)
        ' Rows are read through dv, so output order follows 정렬필드 and not the table's fill order.
        dv.RowStateFilter = DataViewRowState.CurrentRows
        dv.Sort = STRT(정렬필드, "ITEMKND,,,,, ", "")
        ' The store query's cDATE condition uses the first two parts of the date: the simulated
        ' clock by default, or dt재고일자 when ck재고일자적용 is checked.
        A재고기준일자 = drLEFT(DTOC(x가상시계, False, 0), 2)
        If ck재고일자적용.Checked Then A재고기준일자 = drLEFT(DTOC(dt재고일자.Value, False, 0), 2)

        ' Modes 1 and 3 build BON_TABLE through C본사재고, limited by date when requested.
        If JIJEOM_REMAIN <> 2 Then
            BON_TABLE = New DataTable() : Dim BonSBON_JEJEOM As New C본사재고(BON_TABLE)
            If ck재고일자적용.Checked Then BonSBON_JEJEOM.ddate조건 = DTOC(dt재고일자.Value, False, 0)
            BonSBON_JEJEOM.F본사현재고산출(CONN)
        End If

        If JIJEOM_REMAIN > 1 Then
            Dim BanList As String = "" : Dim BanPar As Integer
            ' Joins codes with commas and drops the last one. For example, {3,7,12} gives
            ' "3,7,12".
            For BanPar = 0 To JIGARR.Length - 1
                BanList &= JIGARR(BanPar) & ","
            Next
            BanList = drLEFT(BanList, BanList.Length - 1)

            ' Ordering by 매장 then 품목 keeps each item's store rows together once the view is
            ' re-sorted on 품목.
            Dim j매장CMD As String = "SELECT 재고, 도착수량, 판매수량, 매장, 품목 FROM 재고 WHERE (cDATE >= " & A재고기준일자 & ") and 매장 IN (" & BanList & ") ORDER BY 매장, 품목"
            da = New OleDbDataAdapter(j매장CMD, CONN)
            jijeom_TABLE1 = New DataTable()
            da.Fill(jijeom_TABLE1)
            Dim JijeomJaegoClass As New C매장재고(jijeom_TABLE1)
            If ck재고일자적용.Checked Then JijeomJaegoClass.ddate조건 = DTOC(dt재고일자.Value, False, 0)
            JijeomJaegoClass.F지점현재고산출(CONN, BanList)
        End If
        ' Box transfers are read only when cfgFJUNINP5 is 5; every later BOX_TABLE use checks the
        ' same value.
        If cfgFJUNINP5 = 5 Then
            BOX_TABLE = New DataTable
            Dim BoxClass As New C박스재고(BOX_TABLE, JIJEOM_REMAIN, JIGARR)
            If ck재고일자적용.Checked Then BoxClass.ddate조건 = DTOC(dt재고일자.Value, False, 0)
            BoxClass.new이월재고호출(CONN) : BoxClass.new재고전표처리(CONN)
            ' Find(ITEM) further down needs the view sorted on 품목.
            BOX_TABLE.DefaultView.Sort = "품목"
        End If

        Dim 특별할인적용 As Boolean = False
        PBar1.Maximum = table.Rows.Count * 2 : gProgress = 0 : Me.Cursor = Cursors.Arrow : frmPR.fpS.RowCount = table.Rows.Count
        Dim No As Integer, ITEM As Integer
        Dim drv As DataRowView, cnt As Integer, bang As Boolean
        Dim jqty, jqty1, jqty2, jqty3, jqty4, 현재고, TotSaleBal, TotBetween, TotJego, bal As Decimal
        Dim 재고금액, 현재고금액, 차이금액 As Decimal, 박스표시 As String
        Dim brtemp, strrow, jcell, R비고 As String
        Dim 단가목록() As Decimal
        ' Starts at -1 and is raised before each kept row is written, so the first row is 0 and
        ' the final count is this value + 1.
        Dim 소계라인카운터 As Integer = -1
        ' Store rows are looked up with Find on 품목, which needs this sort.
        If JIJEOM_REMAIN = 2 Or JIJEOM_REMAIN = 3 Then jijeom_TABLE1.DefaultView.Sort = "품목"
        For No = 0 To table.Rows.Count - 1
            gProgress += 1 : drv = dv(No) : ITEM = drv("ITEM")
            ' Accumulators are reset per item so one item's totals never carry into the next.
            jqty = 0 : jqty4 = 0 : jqty3 = 0 : 현재고 = 0 : TotSaleBal = 0 : jqty1 = 0 : jqty2 = 0
            ' Modes 1 and 3 take BAL and SUBTOT from the item row and add the BON_TABLE row for
            ' the item, if Find locates one.
            If JIJEOM_REMAIN = 1 Or JIJEOM_REMAIN = 3 Then
                현재고 = drv("BAL") : TotSaleBal = drv("SUBTOT") : Dim dvTM As DataView = BON_TABLE.DefaultView : cnt = dvTM.Find(ITEM)
                If cnt > -1 Then jqty = dvTM(cnt).Item("본사재고") : jqty1 = NullToNum(dvTM(cnt).Item("도착수량")) : jqty2 = NullToNum(dvTM(cnt).Item("판매수량"))
                dvTM = Nothing
            End If
            If JIJEOM_REMAIN = 2 Or JIJEOM_REMAIN = 3 Then
                ' From the row Find returns, the loop walks forward while 품목 still equals ITEM and
                ' sums only stores listed in JIGARR.
                Dim dv지점 As DataView = jijeom_TABLE1.DefaultView : cnt = dv지점.Find(ITEM)
                If cnt > -1 Then
                    Dim jp As Integer
                    For jp = cnt To dv지점.Count - 1
                        If dv지점(jp).Item("품목") <> ITEM Then Exit For
                        If Array.IndexOf(JIGARR, dv지점(jp).Item("매장")) > -1 Then
                            jqty += NullToNum(dv지점(jp).Item("재고")) : jqty1 += NullToNum(dv지점(jp).Item("도착수량")) : jqty2 += NullToNum(dv지점(jp).Item("판매수량")) : 현재고 += NullToNum(dv지점(jp).Item("지점재고")) : TotSaleBal += NullToNum(dv지점(jp).Item(""))
                        End If
                    Next
                End If
                dv지점 = Nothing
            End If

            If cfgFJUNINP5 = 5 Then
                ' The same forward walk over box rows; boxbang picks store 0 in mode 1, selected
                ' stores in mode 2, and either in mode 3.
                Dim dvbox As DataView = BOX_TABLE.DefaultView : cnt = dvbox.Find(ITEM)
                If cnt > -1 Then
                    Dim bj As Integer
                    For bj = cnt To dvbox.Count - 1
                        If dvbox(bj).Item("품목") <> ITEM Then Exit For
                        Select Case JIJEOM_REMAIN
                            Case 1 : boxbang = dvbox(bj).Item("매장") = 0
                            Case 2 : boxbang = Array.IndexOf(JIGARR, dvbox(bj).Item("매장")) > -1
                            Case 3 : boxbang = dvbox(bj).Item("매장") = 0 Or Array.IndexOf(JIGARR, dvbox(bj).Item("매장")) > -1
                        End Select
                        If boxbang Then
                            jqty3 += NullToNum(dvbox(bj).Item("전출수량")) : jqty4 += NullToNum(dvbox(bj).Item("전입수량"))
                        End If
                    Next
                End If
                dvbox = Nothing
            End If
            ' Items with 매장 99 show no 재고 quantity or 전입 quantity.
            If drv.Item("매장") = 99 Then jqty = 0 : jqty4 = 0
            ' Each condition can drop the row, and AndAlso stops at the first failure. For
            ' example, with ck재고없는품목출력 unchecked and jqty 0, the item is skipped.
            bang = True
            bang = bang AndAlso PART_FOUND(ITEM, drv.Item("매장"))
            bang = bang AndAlso Not (InvKind = 26 AndAlso 현재고 <= jqty)
            bang = bang AndAlso (ck이름없는.Checked OrElse drv.Item("매장") <> "")
            bang = bang AndAlso (ck재고없는품목출력.Checked OrElse jqty <> 0)
            bang = bang AndAlso (ck제외.Checked OrElse NullToStr(drv.Item("NOTE")) <> "제외")
            bang = bang AndAlso (Not ck099자유품목제외.Checked OrElse drv.Item("매장") <> 99)
            If bang Then
                소계라인카운터 += 1
                jcell = NullToStr(drv.Item(S1))
                ' Fills the grouping column with the whole S1 value when tb소계 is 0 or less, else
                ' with its first tb소계 characters. For example, "2" turns "ABCD" into "AB".
                frmPR.fpS.Cells(소계라인카운터, frmPR.pos("품목구분", True)).Text = StrIF(tb소계.Text <= 0, jcell, drLEFT(jcell, tb소계.Text))
                TotJego = jqty1 * jqty2
                TotBetween = 현재고 - jqty
                ' Differences below zero are shown as 0. For example, 현재고 10 with jqty 14 gives 0,
                ' not -4.
                TotBetween = IIf(TotBetween > 0, TotBetween, 0) : bal = Val(drv.Item("PRICE"))
                ' The drAT result chooses between full amounts and amounts divided by 1000.
                If drAT("", drv.Item("ITEM").ToString, False) > 0 Then
                    재고금액 = jqty * bal : 현재고금액 = 현재고 * bal : 차이금액 = TotBetween * bal
                Else
                    재고금액 = jqty * bal / 1000 : 현재고금액 = 현재고 * bal / 1000 : 차이금액 = TotBetween * bal / 1000
                End If
                박스표시 = ""
                ' Box figures apply only when the per-box count is positive. For example, 25
                ' pieces at 12 per box give 2 boxes and 1 loose piece for 박스표시.
                If drv.Item("") > 0 Then
                    재고박스 = jqty / drv.Item("") : 현재고박스 = 현재고 / drv.Item("") : 차이박스 = TotBetween / drv.Item("")
                    박스표시 = jqty - Int(재고박스) * drv.Item("")
                    박스표시 = drSTR(Int(재고박스), 4) & "" & drSTR(박스표시, 3)
                End If
                ' Each layout column chooses its value from its definition name in FIELD(Par,2).
                For Par = 1 To NewPmax
                    ' A "-" in the definition means the text from two characters after it names an
                    ' item column that is read directly.
                    brtemp = drAT("-", FIELD(Par, 2), False)
                    If brtemp > 0 Then
                        str = chkNull(drv.Item(SUBS(FIELD(Par, 2), brtemp + 2, 10000000)), "")
                        strrow = FIELD(Par, 2).ToString
                        If strrow = "" Then
                            If cfg숫자("장수보고", "", "") = 1 Then str = ""
                        End If
                    Else
                        ' Without a dash, the name is matched against the computed quantities,
                        ' amounts and lookups below.
                        strrow = FIELD(Par, 2).ToString
                        If strrow = "장사파일" Then
                            str = jqty
                        ElseIf strrow = "매출수량" Then
                            str = 현재고
                        ElseIf strrow = "전월말수량" Then
                            str = jqty3
                        ElseIf strrow = "전일말수량" Then
                            str = jqty4
                        ElseIf strrow = "품목구분" Then
                            str = ITEMKIND(CInt(NullToNum(drv.Item("ITEMKND"))))
                        ElseIf strrow = "" Then
                            str = drv.Item("") * jqty
                            If cfg숫자("", "", "") = 1 Then str = ""
                        ElseIf strrow = "" Then
                            str = drv.Item("") * jqty
                        ElseIf strrow = "" Then
                            str = drv.Item("") * jqty
                        ElseIf strrow = "" Then
                            str = drv.Item("") * jqty
                        ElseIf strrow = "" Then
                            str = drv.Item("") * 현재고
                            If cfg숫자("", "", "") = 1 Then str = ""
                        ElseIf strrow = "" Then
                            str = drv.Item("") * TotBetween
                            If cfg숫자("", "", "") = 1 Then str = ""
                        ElseIf strrow = "" Then
                            str = TotBetween
                        ElseIf strrow = "" Then
                            str = 재고금액
                        ElseIf strrow = "" Then
                            str = 현재고금액
                        ElseIf strrow = "" Then
                            str = 차이금액
                        ElseIf strrow = "" Then
                            str = 재고박스
                        ElseIf strrow = "" Then
                            str = 현재고박스
                        ElseIf strrow = "" Then
                            str = 차이박스
                        ElseIf strrow = "" Then
                            str = 박스표시
                        ElseIf strrow = "" Then
                            str = StrIF(TotBetween > 0, "", SPACE(8))
                        ElseIf strrow = "" Then
                            str = VATKIND(CInt(NullToNum(drv.Item(""))))
                        ElseIf strrow = "" Then
                            str = F대대분류명(CONN, drv.Item(""))
                        ElseIf strrow = "" Then
                            str = jqty1
                        ElseIf strrow = "" Then
                            str = jqty2
                        ElseIf strrow = "" Then
                            str = TotJego
                        ElseIf strrow = "" Then
                            str = TotSaleBal
                        ElseIf strrow = "이월수량" Then
                            str = 0
                        ElseIf strrow = "도착단수" OrElse strrow = "" Then
                            str = 0
                        ElseIf strrow = "단가" OrElse strrow = "" Then
                            단가목록 = ITEMSUB(CONN, ITEM)
                            If FIELD(Par, 2) = "공급" Then
                                str = 단가목록(0)
                            Else
                                str = 단가목록(1)
                            End If
                        ElseIf strrow = "유통기간" Then : str = 0
                        ElseIf strrow = "제조일자" Then : str = 0
                        ElseIf strrow = "바코드" Then
                            str = F바코드체크(drv.Item("bacode"))
                        ElseIf strrow = "바코드2" Then
                            str = F바코드체크(drv.Item("bacode"))
                        ElseIf strrow = "P대분류특별할인" Then
                            If 특별할인구분 = 0 Then
                                str = 0
                                frmPR.fpS.Cells(소계라인카운터, Par - 1).Text = ""
                            Else
                                str = P대분류특별할인(CONN, drv.Item(""), 특별할인구분, 특별할인적용)
                                If 특별할인적용 Then
                                    frmPR.fpS.Cells(소계라인카운터, frmPR.pos("", True)).Value = -1
                                    frmPR.fpS.Cells(소계라인카운터, Par - 1).Text = ""
                                Else
                                    frmPR.fpS.Cells(소계라인카운터, Par - 1).Text = TRA(str, "", "", -1, -1)
                                End If
                            End If
                        ElseIf strrow = "무게" Then : str = 0
                        ElseIf strrow = "회사명" Then : str = svCOMPANY
                        ElseIf strrow = "회사전화" Then : str = svCOMPTEL
                        ElseIf strrow = "비고내용" Then
                            R비고 = NullToStr(drv.Item("note"))
                            str = SUBS(R비고, 721, 40)
                        ElseIf strrow = "도착금액총금액" Then
                        Else
                            ' An unrecognised definition name is shown and the whole run stops
                            ' with busy mode switched off.
                            MsgBox(FIELD(Par, 2))
                            Me.Cursor = Cursors.Arrow : TimerEnable(False) : Exit Sub
                        End If
                    End If
                    ' FIELD(Par,4) decides how the value is stored: empty means plain text, "포토"
                    ' loads an image, and numbers go through f숫자소트변환 so they sort as numbers.
                    If FIELD(Par, 4) = "" Then
                        frmPR.fpS.Cells(소계라인카운터, Par - 1).Text = str
                    ElseIf FIELD(Par, 4) = "포토" Then
                        PHOTO인식(frmPR.fpS, 소계라인카운터, Par - 1, NullToStr(drv.Item("바코드")), drv.Item("BAL").ToString)
                    ElseIf drTYPE(str) = "N" Then
                        frmPR.fpS.Cells(소계라인카운터, Par - 1).Value = frmPR.f숫자소트변환(str, FIELD(Par, 4))
                    Else
                        frmPR.fpS.Cells(소계라인카운터, Par - 1).Text = str
                    End If
                Next
            End If
            drv = Nothing
        Next
        CONN.Close()
        ' Drops the preset rows that no kept item used.
        frmPR.fpS.RowCount = 소계라인카운터 + 1
        If frmPR.fpS.RowCount = 0 Then
            ' No kept rows means nothing to print, so busy mode is switched off before the
            ' message.
            Me.Cursor = Cursors.Arrow : Call TimerEnable(False) : MsgBox("등록된 품목이 없거나 조건을 만족하는 품목이 없습니다") : Exit Sub
        End If
        ' Adds subtotal and total rows to frmPR, with subtotals depending on ck소계; the packing
        ' loop below relies on them.
        frmPR.P합계표시(ck소계.Checked, False, "소계", 0, False, 1, False)

        frmPrint2 = New frmPRINT()
        Dim i As Integer, 컬럼수 As Integer, col As Integer, j As Integer

        al독립폼.Add(New Object() {frmPrint2, ""})
        컬럼수 = CInt(up단수.Value) : ReDim frmPrint2.spFIELD(NewPmax * 컬럼수 - 1, 4)
        For i = 1 To 컬럼수
            For j = 1 To NewPmax
                ' Position inside the packed row. For example, with NewPmax 4, block 2, column 3
                ' lands at 4 + 2 = 6.
                col = (i - 1) * NewPmax + (j - 1)
                frmPrint2.spFIELD(col, 0) = FIELD(j, 1)
                If i = 1 And j = 1 Then
                    frmPrint2.spFIELD(col, 1) = ""
                Else
                    frmPrint2.spFIELD(col, 1) = FIELD(j, 4)
                End If
                frmPrint2.spFIELD(col, 2) = FIELD(j, 5)
                frmPrint2.spFIELD(col, 4) = FIELD(j, 0)
            Next
        Next
        ' The packed sheet has no extra 품목구분 column, so spEXTEND is emptied.
        frmPrint2.F항목변경값불러오기(Config_Key, 0) : ReDim frmPrint2.spEXTEND(-1, -1) : frmPrint2.fp정의(True, True)
        ' A title stored under Config_Form wins; otherwise the form title is used with "별지"
        ' removed.
        If cfgRead(Config_Form, "", "") <> "" Then frmPrint2.Text = TRIM(cfgRead(Config_Form, "", "")) Else frmPrint2.Text = STRT(Me.Text, "별지", "")
        frmPrint2.Title = frmPrint2.Text : frmPrint2.c환경폭디폴트 = P환경폭디폴트 : frmPrint2.c환경폰트디폴트 = P환경폰트디폴트
        ' Subtitles show the chosen stores and the sort range.
        frmPrint2.SubTitle = {JIG_NAME_PR(JIJEOM_REMAIN, JIGARR), P정렬범위(정렬종류, tb품목시작범위.Text, tb품목끝범위.Text, True, True), ""} : frmPrint2.fpS.RowCount = 1
        Dim 쯧 As String, 쎌 As String, 끝 As Integer, RowNo As Integer, cs As Integer
        ' cs is the target row in frmPrint2, c the next target column, and ChuCell the first row
        ' of the current section.
        cs = 0 : 끝 = frmPR.fpS.RowCount - 1
        For RowNo = 0 To 끝
            gProgress += 1 : 쎌 = ""
            ' Joins all cell texts so fully blank rows can be skipped.
            For j = 0 To frmPR.fpS.ColumnCount - 1 : 쎌 &= frmPR.fpS.Cells(RowNo, j).Text : Next
            쯧 = frmPR.fpS.Cells(RowNo, 0).Text
            If 쎌.Trim = "" Then Continue For
            ' Rows starting with "대분류" or "합계" are copied across a full row of their own instead
            ' of being packed.
            If drLEFT(쯧, 3) = "대분류" Or drLEFT(쯧, 2) = "합계" Then
                ' Draws a vertical line at each block boundary from the section's first row down
                ' to the current row.
                If cs - ChuCell >= 0 Then
                    For j = 1 To 컬럼수 - 1
                        frmPrint2.fpS.Cells(ChuCell, j * frmPR.fpS.ColumnCount, cs, j * frmPR.fpS.ColumnCount).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, False, False)
                    Next
                End If
                ' A partly filled row is finished first so the heading starts on a fresh row.
                If c > 0 Then
                    frmPrint2.fpS.RowCount += 1 : cs = frmPrint2.fpS.RowCount - 1
                End If
                frmPrint2.fpS.Cells(cs, 0, cs, frmPrint2.fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)
                For j = 0 To frmPR.fpS.ColumnCount - 1
                    frmPrint2.fpS.Cells(cs, j).CellType = frmPR.fpS.Cells(RowNo, j).CellType
                    frmPrint2.fpS.Cells(cs, j).Value = frmPR.fpS.Cells(RowNo, j).Value
                Next
                ' A total row ends packing; nothing after it is copied.
                If drLEFT(쯧, 2) = "합" Then Exit For
                ' Opens a new row after the heading and marks it as the start of the next section.
                c = 0 : frmPrint2.fpS.RowCount += 1 : cs = frmPrint2.fpS.RowCount - 1 : ChuCell = cs
            Else
                ' Ordinary rows are appended block after block, and c advances across the full
                ' packed width.
                For j = 0 To frmPR.fpS.ColumnCount - 1
                    frmPrint2.fpS.Cells(cs, c).CellType = frmPR.fpS.Cells(RowNo, j).CellType
                    frmPrint2.fpS.Cells(cs, c).Value = frmPR.fpS.Cells(RowNo, j).Value : c += 1
                Next
                ' When the row is full, packing continues at column 0 of a new row.
                If c >= frmPrint2.fpS.ColumnCount Then
                    c = 0 : frmPrint2.fpS.RowCount += 1 : cs = frmPrint2.fpS.RowCount - 1
                End If
            End If
        Next
        ' Last step of the worker; Timer1_Tick sees this and shows frmPrint2.
        w출력완료 = True
        Finally
            CONN.Close()
        End Try
    End Sub

    Private Sub ITEMJEGO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            ' KeyPreview, set in Load, lets Escape close the form from any control.
            Case Keys.Escape : e.Handled = True : Me.Close()
        End Select
    End Sub

    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        ' Opens the layout editor for the current InvKind; it is modal and disposed after it
        ' closes.
        Dim frm변경 As New frm양식변경(InvKind)
        frm변경.ShowDialog()
        frm변경.Dispose()
    End Sub
End Class
