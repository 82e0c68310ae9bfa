Imports System.Threading

Partial Public Class MISULIST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised only at the end of loading, just before the period setup and layout change are run
    ''' for the first time.
    ''' </summary>
    Dim 화면로드완료 As Boolean
    ''' <summary>
    ''' The background worker started by the print button; closing the form and pressing the stop
    ''' button both abort it.
    ''' </summary>
    Dim Thread처리 As Thread
    ''' <summary>
    ''' Progress count shared between the worker and the timer; the timer copies it into the
    ''' progress bar, and it is reset to zero whenever the buttons are switched.
    ''' </summary>
    Dim 진행숫자 As Integer

    ''' <summary>
    ''' When set, the next timer tick ends the run: it restores the controls and then opens whatever
    ''' follows the list.
    ''' </summary>
    Dim Thread다시시도 As Boolean

    ''' <summary>
    ''' Start time in seconds, recorded when a run begins; each tick subtracts it from the current
    ''' second count to show the elapsed time.
    ''' </summary>
    Dim Time시작 As Integer

    ''' <summary>
    ''' Text forms of the two period dates; the first is also cut to its first two characters to
    ''' pick the yearly table.
    ''' </summary>
    Dim TODAY최종 As String
    Dim TODAY저장 As String

    Dim AREA1 As Integer
    Dim AREA2 As Integer

    Dim CFGTEXT As String
    Dim CFGVAL As String

    Dim CFG키 As String
    Dim CFG기본값 As String
    ''' <summary>
    ''' The settings string read at load; at close the new string is compared with it so the stored
    ''' value is only rewritten when something changed.
    ''' </summary>
    Dim CFG현재값 As String

    Dim 양식목록 As String()

    ''' <summary>
    ''' Follow-up flags checked by the timer once a run ends; each is cleared before it is acted on,
    ''' so its menu opens only once.
    ''' </summary>
    Dim Thread라벨 As Boolean
    Dim Thread다시시도끝 As Boolean

    ''' <summary>
    ''' The print window shown by the timer after a run that sets neither follow-up flag.
    ''' </summary>
    Dim miPrn As frmPRINT

    ''' <summary>
    ''' Saves the screen's choices as one fixed-position string and stops any running worker; the
    ''' order of the pieces must match the positions MISULIST_Load reads back.
    ''' </summary>
    Private Sub MISULIST_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15048) Then Exit Sub
        Dim TEXT As String = ""

        ' Positions 1–2 hold the sort index and 3–4 the layout index.
        TEXT &= util.STRZERO(cb거래처정렬.SelectedIndex, 2)
        TEXT &= util.STRZERO(cb양식.SelectedIndex, 2)
        ' From here each check box adds a single character, taking positions 5 to 19 in this
        ' order; a wider value would shift every later field.
        TEXT &= util.StrIF(ck소계.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852718), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852724))
        TEXT &= util.StrIF(ck전체출력.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852730), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852736))
        TEXT &= util.StrIF(ck당월매출.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852742), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852748))
        TEXT &= util.StrIF(ck당월입금.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852754), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852760))
        TEXT &= util.StrIF(ck당월매입.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852766), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852772))
        TEXT &= util.StrIF(ck당월출금.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852778), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852784))
        TEXT &= util.StrIF(ck전월잔액.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852790), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852796))
        TEXT &= util.StrIF(ck당월발생.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852802), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852808))
        TEXT &= util.StrIF(ck당월잔액.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852814), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852820))

        TEXT &= util.StrIF(ck가거래처제외.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852826), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852832))
        TEXT &= util.StrIF(ck공란거래처제외.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852838), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852844))
        TEXT &= util.StrIF(ck일평균미수인쇄.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852850), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852856))
        TEXT &= util.StrIF(ck제외거래처포함.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852862), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852868))
        TEXT &= util.StrIF(ck오늘.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852874), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852880))
        TEXT &= util.StrIF(ck소계만출력.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852886), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852892))
        ' The account range follows in two three-character fields, positions 20–22 and 23–25; a
        ' start of 5 is read back from "005".
        TEXT &= util.STRZERO(kind시작.Value, 3)
        TEXT &= util.STRZERO(kind끝.Value, 3)
        TEXT &= util.StrIF(ck한건소계표시.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852898), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852904))
        TEXT &= util.StrIF(ck월별미수당월제외.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852910), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852916))
        ' The free range is padded to 20 characters at positions 28–47, making the whole string 47
        ' characters long.
        TEXT &= util.ASPACE(tb자유범위.Text, 20)

        ' Skipping an unchanged string avoids rewriting the stored setting on every close.
        If CFG현재값 <> TEXT Then util.cfg(CFG키, TEXT)

        ' Aborting here keeps the worker from updating controls of a form that is closing.
        If Not Thread처리 Is Nothing Then Thread처리.Abort()
    End Sub

    ''' <summary>
    ''' Sets colours and permissions, then restores the saved choices by reading fixed character
    ''' positions from the settings string; if nothing is stored, the default string is used
    ''' instead.
    ''' </summary>
    Private Sub MISULIST_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15052) Then Exit Sub

        Me.KeyPreview = True


        ' Zero means the system colours; any other value applies the menu background colour and
        ' matches the three buttons to it.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor,
                            Me.bt양식변경, Me.bt인쇄, Me.bt종료)
        End If


        선택컨트롤 = {rd미수미지급, rd미수, rd미지급,
                    ck전체출력, ck당월매출, ck당월출금, ck당월매입, ck전월잔액, ck당월입금, ck당월발생, ck당월잔액, ck가거래처제외, ck공란거래처제외,
                    ck제외거래처포함, ck간이자산평가검증용, ck휴대폰문자메시지, ck일평균미수인쇄,
                    ck소계, ck한건소계표시, ck월별미수당월제외, ck소계만출력}

        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852922)
        CFGTEXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2852950)
        CFGVAL = util.ASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853002), 20) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853020)

        ' The layout change button is enabled only when this permission check passes.
        bt양식변경.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853030), 70, "")

        cb거래처정렬.DataSource = MainUt.NTXSEL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853038), -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20


        cb양식.DataSource = 양식목록
        tb거래처시작범위.Text = ""
        tb거래처끝범위.Text = ""
        tb거래처시작범위.Focus()

        ' The maxima are set before the saved account range is restored, so the range test further
        ' down compares against the real limits.
        kind시작.Maximum = config.x계정최대인덱스
        kind끝.Maximum = config.x계정최대인덱스

        ' Both kinds are the starting choice; the option buttons are not part of the saved string.
        rd미수미지급.Checked = True

        CFG키 = CFGTEXT
        CFG기본값 = CFGVAL
        CFG현재값 = util.cfgRead(CFG키, CFG기본값, "")
        ' An empty read falls back to the default so that the position slicing below always has a
        ' string to cut.
        If CFG현재값 = "" Then CFG현재값 = CFG기본값
        ' The two-digit indices saved at close are turned back into list positions for the sort
        ' and layout lists.
        cb거래처정렬.SelectedIndex = util.drVAL(util.SUBS(CFG현재값, 1, 2), True)
        cb양식.SelectedIndex = util.drVAL(util.SUBS(CFG현재값, 3, 2), True)

        ' Each flag is on only when its single character equals the expected marker; any other
        ' character, or a string too short to reach it, leaves the box unchecked.
        ck소계.checked = util.BooIF(util.SUBS(CFG현재값, 5, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853048), True, False)


        ck전체출력.checked = util.BooIF(util.SUBS(CFG현재값, 6, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853054), True, False)
        ck당월매출.Checked = util.BooIF(util.SUBS(CFG현재값, 7, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853060), True, False)
        ck당월입금.Checked = util.BooIF(util.SUBS(CFG현재값, 8, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853066), True, False)

        ck당월매입.Checked = util.BooIF(util.SUBS(CFG현재값, 9, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853072), True, False)
        ck당월출금.Checked = util.BooIF(util.SUBS(CFG현재값, 10, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853078), True, False)

        ck전월잔액.Checked = util.BooIF(util.SUBS(CFG현재값, 11, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853084), True, False)
        ck당월발생.Checked = util.BooIF(util.SUBS(CFG현재값, 12, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853090), True, False)
        ck당월잔액.Checked = util.BooIF(util.SUBS(CFG현재값, 13, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853096), True, False)

        ck가거래처제외.checked = util.BooIF(util.SUBS(CFG현재값, 14, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853102), True, False)
        ck공란거래처제외.Checked = util.BooIF(util.SUBS(CFG현재값, 15, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853108), True, False)
        ck일평균미수인쇄.Checked = util.BooIF(util.SUBS(CFG현재값, 16, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853114), True, False)

        ' Without this permission the option is forced off and disabled, whatever was saved.
        If config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853120), 79, "") Then
            ck제외거래처포함.Checked = util.BooIF(util.SUBS(CFG현재값, 17, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853128), True, False)
        Else
            ck제외거래처포함.Checked = False
            ck제외거래처포함.Enabled = False
        End If

        ck오늘.Checked = util.BooIF(util.SUBS(CFG현재값, 18, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853134), True, False)
        ck소계만출력.Checked = util.BooIF(util.SUBS(CFG현재값, 19, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853140), True, False)


        ' In this mode the restrictions are applied right after the saved flags, so they override
        ' a saved subtotal setting.
        If config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853146) Then
            F라이트제한()
        End If


        ' Stored free-range text; when it is not empty and the user lacks the related permission,
        ' it replaces the saved range below.
        Dim TEXTVAL As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853152), "", "").Trim

        ' If either permission fails, the account range is locked to a fixed kind and the free
        ' range is disabled.
        If config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853176), 44, "") = False Or
            config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853184), 45, "") = False Then

            kind시작.Enabled = False
            kind끝.Enabled = False

            ' The fixed kind is 2 when this check fails and 1 otherwise.
            If config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853192), 45, "") = False Then
                kind시작.Value = 2
                kind끝.Value = 2
            Else
                kind시작.Value = 1
                kind끝.Value = 1
            End If

            tb자유범위.Enabled = False

        Else
            ' A stored range together with a missing permission pins the free range to that text
            ' and locks the account range.
            If TEXTVAL.Length > 0 AndAlso config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853200), 43, "") = False Then
                kind시작.Enabled = False
                kind끝.Enabled = False

                tb자유범위.Text = TEXTVAL
                tb자유범위.Enabled = False

            Else
                ' Positions 20–22 and 23–25 give the saved account range.
                Dim 계정시작 As Integer = util.drVAL(util.SUBS(CFG현재값, 20, 3), True)
                Dim 계정끝 As Integer = util.drVAL(util.SUBS(CFG현재값, 23, 3), True)
                ' NumericUpDown throws when Value is set outside Minimum..Maximum, so an
                ' out-of-range saved value such as 150 with a maximum of 99 is ignored and the
                ' current value stays.
                If 계정시작 >= kind시작.Minimum And 계정시작 <= kind시작.Maximum Then kind시작.Value = 계정시작
                If 계정끝 >= kind끝.Minimum And 계정끝 <= kind끝.Maximum Then kind끝.Value = 계정끝

                ' The free range comes from positions 28–47, with trailing padding removed.
                tb자유범위.Text = util.SUBS(CFG현재값, 28, 20).Trim
            End If
        End If

        ' These two flags are read after the account range because they sit at positions 26 and
        ' 27, between the range and the free text.
        ck한건소계표시.Checked = util.BooIF(util.SUBS(CFG현재값, 26, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853208), True, False)
        ck월별미수당월제외.Checked = util.BooIF(util.SUBS(CFG현재값, 27, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853214), True, False)

        ' The layout list can be changed only with this permission.
        cb양식.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853220), 46, "")

        화면로드완료 = True
        ' Runs the period setup and the layout change once, now that the saved choices are in
        ' place.
        Me.Dt범위Setting(sender, e)
        Me.bt양식변경_Click(sender, e)
    End Sub

    ''' <summary>
    ''' In the matching mode this forces subtotals on and locks the layout group and the subtotal
    ''' box; it is rerun after every start and stop because the button switching re-enables the
    ''' layout group.
    ''' </summary>
    Sub F라이트제한()
        If config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853228) Then
            ck소계.Checked = True
            gb양식선택.Enabled = False

            tb소계.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on the interface thread while a run is active; it shows the worker's progress and
    ''' elapsed time, and on the finish flag chooses what opens next.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15056) Then Exit Sub

        PBar1Increment()

        ' Elapsed seconds appear only once at least one second has passed.
        Dim ELISECOND As Integer = util.ToSECOND(Now) - Time시작
        If ELISECOND > 0 Then
            lbTIME.Text = util.ToTIME(ELISECOND, False)
        End If

        If Thread다시시도 Then
            ' Switching back first turns the timer off and clears the finish flag, so this branch
            ' runs on a single tick.
            Thread시작버튼처리(False)

            ' Choice order: the finish follow-up first, then the label follow-up, and otherwise
            ' the print window.
            If Thread다시시도끝 Then
                Thread다시시도끝 = False
                menuGO.MainMenuExcuter(Initial.UTILMENU(1))
            Else
                If Thread라벨 Then
                    Thread라벨 = False
                    menuGO.MainMenuExcuter(Initial.SUB라벨(0))
                Else
                    '자료처리일처리과정에서 리스트, 인쇄
                    If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853234), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853250), "") = 0 Then
                        ' The print window becomes a child of the main window only when this
                        ' stored number is 0; otherwise it opens on its own.
                        miPrn.MdiParent = config.n메인폼
                    End If

                    miPrn.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the shared count into the bar and shows the percentage to one decimal place, so 37 of
    ''' 200 reads as 18.5.
    ''' </summary>
    Private Sub PBar1Increment()
        ' A maximum of zero would divide by zero below, and a value above the maximum is refused
        ' by the ProgressBar, so both cases leave the bar as it is.
        If PBar1.Maximum <= 0 Or 진행숫자 > PBar1.Maximum Then Exit Sub
        PBar1.Value = 진행숫자
        lbPer.Text = util.ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853256)

    End Sub

    ''' <summary>
    ''' Switches the screen between running (True) and idle (False): the timer, the print button and
    ''' every option group follow the flag, and the stop button's caption changes with it.
    ''' </summary>
    Private Sub Thread시작버튼처리(ByVal startBOO As Boolean)
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15060) Then Exit Sub

        Thread다시시도 = False
        ' The timer runs only during a run, so ticks never poll an idle worker.
        Timer1.Enabled = startBOO
        bt인쇄.enabled = Not startBOO

        gb출력기간.Enabled = Not startBOO
        gb출력범위.Enabled = Not startBOO
        gb양식선택.Enabled = Not startBOO

        gb기타옵션.Enabled = Not startBOO
        gb포함조건.Enabled = Not startBOO

        gb거래처구분범위.Enabled = Not startBOO
        gb잔액출력조건.Enabled = Not startBOO

        ' The start second is recorded only when starting; the stop button's caption changes in
        ' both cases, which is what bt종료_Click compares against.
        If startBOO Then
            Time시작 = util.ToSECOND(Now)
            bt종료.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853262)

            lb안내.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853284)
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            bt종료.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853296)
            lb안내.Text = ""
        End If

        ' Run again because the group switching above would otherwise undo the mode lock.
        F라이트제한()

        진행숫자 = 0
        ' The count has just been reset to zero, so the bar and percentage go back to the start.
        PBar1Increment()

    End Sub

    ''' <summary>
    ''' Checks the period and data before starting; then it locks the screen and starts the worker,
    ''' which reads the options the user left set.
    ''' </summary>
    Private Sub bt인쇄_Click(sender As Object, e As EventArgs) Handles bt인쇄.Click
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15064) Then Exit Sub

        TODAY최종 = util.DTOC(dt1.Value, False, 0)
        TODAY저장 = util.DTOC(dt2.Value, False, 0)


        ' The yearly table name is built from the first two characters of the start date.
        Dim NEW년도 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853318) & util.drLEFT(TODAY최종, 2)
        ' If that table is missing, the user is told and the start date moves to the virtual
        ' clock's year with a fixed suffix.
        If util.StrASCAN(config.x전체테이블, NEW년도) = -1 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853330), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853404))
            TODAY최종 = util.cYY(config.x가상시계.Year) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853424)
        End If

        ' Either of these two checks can end the click before anything is locked or started.
        If config.DemoCheck(TODAY최종, TODAY저장, AREA1, AREA2, True) = False Then Exit Sub

        If MainUt.MISUCHECK(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853440),
                        util.MONTHCH2(TODAY최종, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853454)), Nothing) = False Then
            Exit Sub
        End If

        ' Printing only subtotals needs subtotals turned on, so the second box is forced on before
        ' the run.
        If ck소계만출력.Checked Then
            ck소계.Checked = True
        End If

        ' The controls are locked before the worker starts, so the options cannot change and print
        ' cannot be pressed again during a run.
        Thread시작버튼처리(True)

        Thread처리 = New Thread(AddressOf Thread동작)
        Thread처리.Start()


    End Sub

    ''' <summary>
    ''' One button does two jobs: its caption tells whether it closes the form or cancels a run.
    ''' </summary>
    Private Sub bt종료_Click(sender As Object, e As EventArgs) Handles bt종료.Click
        If bt종료.Text.Trim = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2853460) Then
            Me.Close()
        Else
            ' Aborts the worker, then puts the screen back into its idle state.
            Thread처리.Abort()
            Thread시작버튼처리(False)
        End If
    End Sub
End Class
