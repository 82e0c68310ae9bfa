Imports VelnoLia.util

Partial Public Class DEPART
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False until Load has restored every control, so the branch radio handler ignores the
    ''' CheckedChanged events that setup raises.
    ''' </summary>
    Dim 시작완료 As Boolean
    ''' <summary>
    ''' The background report thread; Closing and the stop button abort it, and each print run
    ''' replaces it with a new thread.
    ''' </summary>
    Dim 차트쓰레드 As Threading.Thread
    ''' <summary>
    ''' Progress count shown by BARCOUNT against PBar1.Maximum; F쓰레드종료 resets it to 0.
    ''' </summary>
    Dim BARCNT As Integer
    ''' <summary>
    ''' Polled by Timer1_Tick; when it is True the tick restores the controls and shows the report
    ''' window.
    ''' </summary>
    Dim PRINT중 As Boolean
    ''' <summary>
    ''' Start time in seconds from ToSECOND, taken when a run begins, so each tick can show the
    ''' elapsed time.
    ''' </summary>
    Dim TIME1 As Integer
    ''' <summary>
    ''' Branch scope from the radio buttons: 1 head office, 2 branches, 3 head office plus branches;
    ''' a value of -1 after JIGARR만들기 stops the print.
    ''' </summary>
    Dim FLDCNT As Integer
    Dim CHOISUN() As Integer
    Dim FROMDATE As String
    Dim TODATE As String
    Dim NDAY, MDAY As Integer

    Dim R As frmPRINT

    Dim JIJUM As C지점고정

    Dim STR지점 As String
    Dim CFGPRO As String
    Dim CFGSET As String
    ''' <summary>
    ''' The settings string as loaded, kept so Closing writes only when the user changed something.
    ''' </summary>
    Dim OLDFLD As String

    ''' <summary>
    ''' Builds one character per checkbox ("0" means checked) plus a two-digit sort index; the
    ''' positions must match the ones Load reads.
    ''' </summary>
    Private Sub DEPART_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If B라이센스조회("I") = False Then Exit Sub

        Dim FX As String = ""
        FX = FX & util.StrIF(ck전체출력.Checked, "0", "1")
        FX = FX & util.StrIF(ck판매재고있는지점만.Checked, "0", "1")
        FX = FX & util.StrIF(ck제외.Checked, "0", "1")
        FX = FX & util.StrIF(ck이름없는.Checked, "0", "1")
        FX = FX & util.StrIF(ck판매재고있는품목만.Checked, "0", "1")
        FX = FX & util.StrIF(ck자유품목제외.Checked, "0", "1")
        ' Fills positions 7-8, e.g. sort index 3 gives "03"; checkboxes before this take positions
        ' 1-6 and those after take 9-12.
        FX = FX & util.STRZERO(cb품목정렬.SelectedIndex, 2)

        FX = FX & util.StrIF(ck소계.Checked, "0", "1")
        FX = FX & util.StrIF(ck소계만출력.Checked, "0", "1")
        FX = FX & util.StrIF(ck오늘.Checked, "0", "1")
        FX = FX & util.StrIF(ck대분류출력.Checked, "0", "1")

        ' Skips the write when nothing changed, e.g. after a session where no option was touched.
        If OLDFLD <> FX Then
            util.cfg(CFGPRO, FX)
        End If

        ' Aborts a running report thread so it does not keep working after the form has closed.
        If 차트쓰레드 IsNot Nothing Then
            차트쓰레드.Abort()
        End If
    End Sub

    Private Sub DEPART_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If B라이센스조회("L") = False Then Exit Sub

        Me.KeyPreview = True

        ' The fast SQL print button is hidden only in mode 3.
        btSQL고속인쇄.Visible = True
        If WORK = 3 Then btSQL고속인쇄.Visible = False

        AddHandler lst지점.ColumnClick, AddressOf lstColumnClick

        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            Dim 색깔 As System.Drawing.Color
            색깔 = Me.BackColor
            util.F버튼색상처리(색깔, bt인쇄, bt일괄선택, bt일괄취소, bt종료, bt출력대분류, bt품목별현황인쇄, bt품목선택)
        End If

        TabPage1.BackColor = Me.BackColor
        TabPage2.BackColor = Me.BackColor
        TabPage3.BackColor = Me.BackColor

        cb품목정렬.DataSource = NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20

        JIJUM.F지점준비(lst지점, rd본사, rd지점, rd본지점, Tab지점, gb본지점선택)

        cb표시가격.DataSource = New String() {"표시원가", "거래마진", "금액마진", "표시가격"}
        ' With this config flag set, the price list becomes three entries instead of four, so any
        ' saved or read index should be checked against the current list.
        If cfg숫자("대분류그룹명체크") = 1 Then
            cb표시가격.DataSource = New String() {"원가", "양판", "공급"}
        End If
        Select Case WORK
            Case 1
                rd지점재고현황.Checked = True
            Case 2
                rd지점판매현황.Checked = True
            Case Else
                ' Here a branch is fixed, so the title is that branch's name; otherwise the title
                ' is generic and only branch scope can be picked.
                If JIJUM.is지점고정 Then '지점이 고정된 경우
                    Me.Text = DBUtil.GuraeRead("F3", JIJUM.F지점고정거래처코드(x지점고정), False, False)
                Else
                    Me.Text = "지점 판매 재고 현황"
                    rd지점.Checked = True
                    rd본지점.Enabled = False
                    rd본사.Enabled = False
                End If
                gb양식종류.Visible = False
                gb출력내용.Visible = False
                gb포함제외.Visible = False
                gb품목범위.Visible = False
                gb품목구분.Visible = False
                ' Switches to the second tab, since the layout and option groups are hidden in
                ' this mode.
                Tab지점.SelectedIndex = 1
        End Select

        bt품목별현황인쇄.Enabled = False

        ' Uses the default CFGSET string when nothing is saved yet, so the parsing below always
        ' reads the full 12-character layout.
        OLDFLD = util.cfgRead(CFGPRO, CFGSET, "")
        If OLDFLD = "" Then OLDFLD = CFGSET

        ck전체출력.Checked = util.BooIF(SUBS(OLDFLD, 1, 1) = "0", True, False)
        ck판매재고있는지점만.Checked = util.BooIF(SUBS(OLDFLD, 2, 1) = "0", True, False)
        ck제외.Checked = util.BooIF(SUBS(OLDFLD, 3, 1) = "0", True, False)
        ck이름없는.Checked = util.BooIF(SUBS(OLDFLD, 4, 1) = "0", True, False)
        ck판매재고있는품목만.Checked = util.BooIF(SUBS(OLDFLD, 5, 1) = "0", True, False)
        ck자유품목제외.Checked = util.BooIF(SUBS(OLDFLD, 6, 1) = "0", True, False)
        ' Val turns the two digits into a number, e.g. "03" gives 3; a saved index outside the
        ' list would fail here.
        cb품목정렬.SelectedIndex = CInt(Val(SUBS(OLDFLD, 7, 2)))
        ck소계.Checked = util.BooIF(SUBS(OLDFLD, 9, 1) = "0", True, False)
        ck소계만출력.Checked = util.BooIF(SUBS(OLDFLD, 10, 1) = "0", True, False)
        ck오늘.Checked = util.BooIF(SUBS(OLDFLD, 11, 1) = "0", True, False)
        ck대분류출력.Checked = util.BooIF(SUBS(OLDFLD, 12, 1) = "0", True, False)

        시작완료 = True
        MENUCUD(sender, e)

    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        PARTSEL(False)
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 지적선택
    Private Sub rd지점_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd본지점.CheckedChanged, rd지점.CheckedChanged, rd본사.CheckedChanged
        ' Ignores events raised while Load is still setting the controls.
        If 시작완료 = False Then Exit Sub
        ' Head office alone needs no branch list, so the list and the select all / clear all
        ' buttons are hidden.
        If rd본사.Checked Then
            FLDCNT = 1
            lst지점.Visible = False
            bt일괄선택.Visible = False
            bt일괄취소.Visible = False
        ElseIf rd지점.Checked Then
            FLDCNT = 2
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True
        ElseIf rd본지점.Checked Then
            FLDCNT = 3
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True
        End If
    End Sub

    Private Sub bt일괄선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt일괄선택.Click
        Dim I As Integer
        For I = 0 To lst지점.Items.Count - 1
            lst지점.Items(I).Checked = True
        Next
    End Sub

    Private Sub bt일괄취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt일괄취소.Click
        Dim I As Integer
        For I = 0 To lst지점.Items.Count - 1
            lst지점.Items(I).Checked = False
        Next
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''양식
    Private Sub rd지점재고현황_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd지점재고현황.CheckedChanged, rd지점판매현황.CheckedChanged, rd금액.CheckedChanged, rd수량.CheckedChanged
        ' The stock report shows current stock, so only the end date matters and dt1 is turned
        ' off; the sales report covers a range and needs both dates.
        If rd지점재고현황.Checked Then
            If rd수량.Checked Then
                Me.Text = "현재고물량 상세현황"
            Else
                Me.Text = "현재고금액 상세현황"
            End If
            dt1.Enabled = False
        Else
            If rd수량.Checked Then
                Me.Text = "지점 판매 물량 현황"
            Else
                Me.Text = "지점 판매 금액 현황"
            End If
            dt1.Enabled = True
        End If
    End Sub

    Sub lstColumnClick(ByVal o As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' Sorts by the clicked column through a new comparer on each click.
        lst지점.ListViewItemSorter = New util.ListViewItemComparer(e.Column)
        lst지점.Sort()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        BARCOUNT()
        ' Elapsed seconds since the run began, e.g. TIME1 3600 and a clock at 3725 give 125; the
        ' label stays unchanged while GAP is not positive.
        Dim GAP As Integer = ToSECOND(x가상시계) - TIME1
        If GAP > 0 Then lbTIME.Text = ToTIME(GAP, False)
        ' When PRINT중 is True, ends the running state and shows the report, docked in the main
        ' window unless preview-on-run is configured.
        If PRINT중 Then
            F쓰레드종료(False)
            If cfg숫자("보고서미리보기실행") = 0 Then R.MdiParent = n메인폼
            R.Show()
        End If
    End Sub

    Private Sub BARCOUNT()
        ' Prevents a divide by zero on an empty bar and an out-of-range Value, e.g. Maximum 200
        ' and BARCNT 50 shows 25%.
        If PBar1.Maximum <= 0 Or BARCNT > PBar1.Maximum Then Exit Sub

        PBar1.Value = BARCNT
        lbPer.Text = util.ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"
    End Sub
    ''' <summary>
    ''' True puts the form into running state (timer on, inputs locked, stop label, start time
    ''' recorded); False restores it. Both reset the progress bar to zero.
    ''' </summary>
    Private Sub F쓰레드종료(ByVal 작동 As Boolean)
        ' Returns early when 바로제거 reports True, leaving the controls as they are.
        If 바로제거() Then Exit Sub
        PRINT중 = False
        Timer1.Enabled = 작동
        Tab지점.Enabled = Not 작동
        bt인쇄.Enabled = Not 작동

        gb출력기간.Enabled = Not 작동
        gb포함제외.Enabled = Not 작동
        gb기타옵션.Enabled = Not 작동

        If 작동 Then
            TIME1 = util.ToSECOND(x가상시계)
            bt종료.Text = "PRINT중지"
            lb안내.Text = "취소버튼을 누르면 인쇄가 중지됩니다"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종료"
            lb안내.Text = ""
        End If
        BARCNT = 0
        BARCOUNT()
    End Sub

    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' The button's label tells the two modes apart, so the text set in F쓰레드종료 must stay the
        ' same as this check.
        If bt종료.Text.Trim = "종료" Then
            Me.Close()
        Else
            차트쓰레드.Abort()
            F쓰레드종료(False)
        End If
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        If B라이센스조회("L") = False Then Exit Sub

        FROMDATE = util.DTOC(dt1.Value, False, 0)
        TODATE = util.DTOC(dt2.Value, False, 0)

        If rd지점재고현황.Checked Then
            ' Stock and sales reports call DemoCheck with different last flags; a False result
            ' stops before anything is locked.
            If DemoCheck(FROMDATE, TODATE, NDAY, MDAY, False) = False Then Exit Sub
        Else
            If DemoCheck(FROMDATE, TODATE, NDAY, MDAY, True) = False Then Exit Sub
        End If

        ' Collects the chosen branch codes for the current scope; FLDCNT is checked right after
        ' this call.
        CHOISUN = JIJUM.JIGARR만들기(lst지점, FLDCNT, rd본사.Checked, rd지점.Checked, False)
        If FLDCNT = -1 Then Exit Sub


        STR지점 = ""

        Dim I As Integer


        For I = 0 To CHOISUN.Length - 1
            STR지점 = STR지점 & CStr(CHOISUN(I)) & "|"
        Next
        ' Drops the trailing separator, e.g. {1,4,7} becomes "1|4|7|" and then "1|4|7".
        STR지점 = util.drLEFT(STR지점, STR지점.Length - 1)

        Me.Cursor = Cursors.WaitCursor
        ' Printing only subtotals needs subtotals on, so that option is forced to match.
        If ck소계만출력.Checked Then ck소계.Checked = True

        ' Locks the inputs and starts the timer before the thread exists, so the user can't start
        ' a second run while this one is being set up.
        F쓰레드종료(True)

        If WORK = 3 Then
            ' In mode 3, a failed MISUCHECK for the start month unlocks the form, and no thread is
            ' started.
            If MISUCHECK("지점거래현황", MONTHCH2(FROMDATE), Nothing) = False Then
                F쓰레드종료(False)
                Exit Sub
            End If
        End If

        R = New frmPRINT
        ' The new report window is kept in the shared form list, and Timer1_Tick shows it once the
        ' run finishes.
        al독립폼.Add({R, ""})

        Me.Cursor = Cursors.WaitCursor

        If WORK = 3 Then
            차트쓰레드 = New Threading.Thread(AddressOf F스레드지점거래현황)
        Else
            차트쓰레드 = New Threading.Thread(AddressOf F스레드지점)
        End If
        차트쓰레드.Start()
    End Sub

End Class
