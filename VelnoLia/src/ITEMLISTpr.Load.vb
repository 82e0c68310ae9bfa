Imports System.ComponentModel
Imports System.Data.OleDb

Imports VelnoLia.util
Partial Public Class ITEMLISTpr
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Lets the user choose a report type, a customer or supplier, branches and print options, then
    ''' prints on a background thread while a timer polls its progress. The print click locks the
    ''' option controls through F버튼설정(True), creates the frmPRINT held in frm인쇄 and starts thread th재고보고서
    ''' running F재고보고서. Each Timer1 tick reads n진행값 to move the progress bar and elapsed time; once is출력완료
    ''' is True it unlocks the controls and shows frm인쇄. The options travel as one 11-character
    ''' string, each checkbox as "I" or "N" plus a two-digit sort index at positions 8–9. It is read
    ''' on load and written back on close only when it changed.
    ''' </summary>
    Dim n작업구분 As Integer, n거래처코드 As Integer, s거래처명 As String
    ''' <summary>
    ''' th재고보고서 is the print thread, n진행값 the progress count compared against PBar1.Maximum, and is출력완료 the
    ''' flag that makes the next tick finish the run.
    ''' </summary>
    Dim th재고보고서 As System.Threading.Thread, n진행값 As Integer, is출력완료 As Boolean
    ''' <summary>
    ''' Start of the current print in seconds, stamped by F버튼설정(True) and subtracted on each tick to
    ''' get elapsed time.
    ''' </summary>
    Dim n시작초 As Integer
    ''' <summary>
    ''' Cleared just before an Enter-key lookup, passed into G_EDIT, and set back to True after
    ''' every lookup.
    ''' </summary>
    Dim yje As Boolean   '//전지점적용때문에 사용함 
    '[CFG]---
    Dim yjk As String, yjl As String, s출력조건 As String
    ''' <summary>
    ''' A new print window is created on every print click and shown by the timer when the run ends.
    ''' </summary>
    Dim frm인쇄 As frmPRINT
    ''' <summary>
    ''' Fills the branch list and wires the head-office/branch radio buttons and tab during Load.
    ''' </summary>
    Dim x지점고정 As C지점고정

#Region " Windows Form Designer generated code "

#End Region
    Private Sub ITEMLISTpr_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim msg As String = ""
        msg += util.StrIF(ck소계.Checked, "I", "N")
        msg += util.StrIF(ck재고없는품목출력.Checked, "I", "N")
        msg += util.StrIF(ck마이너스재고포함.Checked, "I", "N")
        msg += util.StrIF(ck이름없는.Checked, "I", "N")
        msg += util.StrIF(ck제외.Checked, "I", "N")
        msg += util.StrIF(ck099자유품목제외.Checked, "I", "N")
        msg += util.StrIF(ck미등록품목출력.Checked, "I", "N")
        ' Pads the sort index to two digits, e.g. index 3 becomes "03", so the two flags after it
        ' always land at positions 10 and 11.
        msg += util.STRZERO(cb품목정렬.SelectedIndex, 2)
        msg += util.StrIF(ck소계만출력.Checked, "I", "N")
        msg += util.StrIF(ck재고일자적용.Checked, "I", "N")
        ' Skips the config write when no option changed since load.
        If s출력조건 <> msg Then
            util.cfg(yjk, msg)
        End If
        ' Stops a print still running so the thread does not outlive the form.
        If Not th재고보고서 Is Nothing Then th재고보고서.Abort()
    End Sub
    Private Sub ITEMLISTpr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True   '//ENTER KEY
        AddHandler Me.lst지점.ColumnClick, AddressOf Me.lstColumnClick
        '//***색깔처리
        If cfgFCOLOR = 0 Then
            BackColor = System.Drawing.SystemColors.Control
        Else
            BackColor = cfg메뉴바탕색
            F버튼색상처리(BackColor, bt양식변경, bt인쇄, bt일괄선택, bt일괄취소, bt종료, bt출력대분류, bt거래처)

        End If
        TabPage1.BackColor = BackColor : TabPage2.BackColor = BackColor

        ' The carry-over year may range from svSTARTYEAR to the year of config.x가상시계 and starts at
        ' the latest year.
        up이월연도.Minimum = svSTARTYEAR
        up이월연도.Maximum = config.x가상시계.Year
        up이월연도.Value = up이월연도.Maximum

        bt양식변경.Enabled = ChkPass("POS체계양식변경", 70, "")
        cb품목정렬.DataSource = NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20
        rd거래처.Checked = True

        ' An empty saved value falls back to yjl, so the positional reads below always use one of
        ' the two strings.
        s출력조건 = util.cfgRead(yjk, yjl, "")
        If s출력조건 = "" Then s출력조건 = yjl
        ck소계.Checked = util.BooIF(SUBS(s출력조건, 1, 1) = "I", True, False)
        ck재고없는품목출력.Checked = util.BooIF(SUBS(s출력조건, 2, 1) = "I", True, False)
        ck마이너스재고포함.Checked = util.BooIF(SUBS(s출력조건, 3, 1) = "I", True, False)
        ck이름없는.Checked = util.BooIF(SUBS(s출력조건, 4, 1) = "I", True, False)
        ck제외.Checked = util.BooIF(SUBS(s출력조건, 5, 1) = "I", True, False)
        ck099자유품목제외.Checked = util.BooIF(SUBS(s출력조건, 6, 1) = "I", True, False)
        ck미등록품목출력.Checked = util.BooIF(SUBS(s출력조건, 7, 1) = "I", True, False)
        ' Val turns the two characters into the index, e.g. "03" gives 3.
        cb품목정렬.SelectedIndex = CInt(Val(SUBS(s출력조건, 8, 2)))
        ck소계만출력.Checked = util.BooIF(SUBS(s출력조건, 10, 1) = "I", True, False)
        ck재고일자적용.Checked = util.BooIF(SUBS(s출력조건, 11, 1) = "I", True, False)


        x지점고정.F지점준비(lst지점, rd본사, rd지점, rd본지점, Tab지점, gb본지점선택)

        ' Setting a radio here fires rd재고보고서_CheckedChanged, which sets the window title and may rewrite n작업구분; any
        ' value other than 4 or 5 selects the shortage report.
        Select Case n작업구분
            Case 4 : rd재고보고서.Checked = True
            Case 5 : rd가격표.Checked = True
            Case Else : rd부족재고보고서.Checked = True
        End Select

        bt로트인쇄.Enabled = F특수업종(14)

        '메인업무를 관리로 설정한경우에 체크함
        If config.MAINWORK = "관리" Then
            cb품목정렬.Enabled = False
            bt출력대분류.Enabled = False
            gb특별단가조건.Enabled = False
            bt양식변경.Enabled = False
            rd부족재고보고서.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' A new comparer is built for the clicked column on every click, then the branch list is
    ''' re-sorted.
    ''' </summary>
    Sub lstColumnClick(ByVal o As Object, ByVal e As ColumnClickEventArgs)
        Me.lst지점.ListViewItemSorter = New VelnoLia.util.ListViewItemComparer(e.Column)
        Me.lst지점.Sort()
    End Sub
    Private Sub Timer1_Tick(ByVal a As Object, ByVal b As EventArgs) Handles Timer1.Tick
        F진행표시()
        Dim nowSEC As Integer = util.ToSECOND(Now)
        ' Elapsed seconds since n시작초, e.g. a start at 36000 and a tick at 36075 shows 75 seconds.
        Dim GapSEC As Integer = nowSEC - n시작초
        If GapSEC > 0 Then lbTIME.Text = util.ToTIME(GapSEC, False)
        If is출력완료 Then
            F버튼설정(False)
            ' With output mode 0 the print window opens inside n메인폼 as an MDI child; otherwise it
            ' opens as a separate window.
            If cfg숫자("출력", "모드", "") = 0 Then frm인쇄.MdiParent = n메인폼
            frm인쇄.Show()
        End If
    End Sub
    Private Sub F진행표시()
        ' Updates only when a maximum is set and n진행값 is not past it, e.g. n진행값 30 of 120 shows 25%.
        If PBar1.Maximum > 0 And n진행값 <= PBar1.Maximum Then
            PBar1.Value = n진행값
            lbPer.Text = util.ROUND((PBar1.Value / PBar1.Maximum) * 100, 1) & "%"
        End If
    End Sub
    ''' <summary>
    ''' True locks the options and starts the timer for a print; False unlocks them and stops the
    ''' timer.
    ''' </summary>
    Private Sub F버튼설정(ByVal a As Boolean)
        If cfg모드백업중복실행 Then Exit Sub
        ' Clearing is출력완료 here keeps the next tick from showing the print window a second time.
        is출력완료 = False
        Timer1.Enabled = a
        Tab지점.Enabled = Not a
        bt인쇄.Enabled = Not a
        gb양식종류.Enabled = Not a
        gb특별단가조건.Enabled = Not a
        gb이월재고연도.Enabled = Not a
        gb선택사항.Enabled = Not a
        '메인업무를 관리로 설정한경우에 체크함
        If config.MAINWORK = "관리" Then
            cb품목정렬.Enabled = False
            bt출력대분류.Enabled = False
            gb특별단가조건.Enabled = False
            bt양식변경.Enabled = False
            rd부족재고보고서.Enabled = False

        End If

        If a Then           '//진행중(인쇄중)
            ' Sets the start time that each tick measures elapsed time against.
            n시작초 = ToSECOND(Now)
            bt종료.Text = "중단(&S)"
            lb안내.Text = "환경설정 > 새창모드(알림)에서 안내윈도우 설정 및 창이 팝업되지 않게할수 있습니다."
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            bt종료.Text = "종료(&X)"
            lb안내.Text = ""
        End If
        ' Resets the progress count to 0 and redraws the bar at once.
        n진행값 = Nothing
        F진행표시()

    End Sub
    Private Sub tb거래처_KeyUp(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp

        ' Key code 13 is Enter, which runs the same lookup as the button.
        If b.KeyValue = Keys.Enter Then
            b.Handled = True
            yje = False
            bt거래처_Click(a, b)

        End If

    End Sub
    Private Sub bt거래처_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt거래처.Click
        If cfg모드백업중복실행 Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim fARR() As String
        ' Customer mode searches with G_EDIT and supplier mode with S_EDIT; both return the code
        ' at index 0 and the name at index 1.
        If rd거래처.Checked Then fARR = G_EDIT(0, tb거래처.Text, False, yje, False, False)
        If Not rd거래처.Checked Then fARR = S_EDIT(0, tb거래처.Text, False, False)
        yje = True
        ' A positive code keeps the selection and shows its name; otherwise the chosen code and
        ' name are cleared.
        If fARR(0) > 0 Then
            n거래처코드 = CInt(fARR(0))
            s거래처명 = fARR(1)
            tb거래처.Text = fARR(1)
        Else
            n거래처코드 = Nothing
            s거래처명 = ""
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Maps the report radio to n작업구분 and the window title: 4 for stock, 5 for price list, 26 for
    ''' shortage.
    ''' </summary>
    Private Sub rd재고보고서_CheckedChanged(ByVal a As Object, ByVal b As EventArgs) Handles rd재고보고서.CheckedChanged, rd가격표.CheckedChanged, rd부족재고보고서.CheckedChanged
        If rd재고보고서.Checked Then
            Text = "매장잔여유효기간 보고서"
            n작업구분 = 4
        ElseIf rd가격표.Checked Then
            Text = "물건의 가격리스트"
            n작업구분 = 5
        Else
            Text = "부족재고 보고서"
            n작업구분 = 26
        End If
    End Sub
    Private Sub bt종료_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt종료.Click
        ' The button text is the state: "종료(&X)" closes the form, while the stop text means a
        ' print is running and must be aborted first.
        If bt종료.Text.Trim = "종료(&X)" Then
            Me.Close()
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            th재고보고서.Abort()
            F버튼설정(False)
        End If
    End Sub
    Private Sub bt인쇄_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt인쇄.Click
        If cfg모드백업중복실행 Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' A failed JEGOCHECK restores the cursor and returns before any thread or print window is
        ' created.
        If JEGOCHECK(Nothing, Nothing) = False Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Return
        End If
        ' Printing only subtotals forces subtotals on.
        If ck소계만출력.Checked = True Then
            ck소계.Checked = True
        End If
        F버튼설정(True)
        '//새로운 폼생성(팝업창or내장형중: 선택사용)
        frm인쇄 = New frmPRINT()
        ' Registers the print window in al독립폼 together with an empty text.
        al독립폼.Add(New Object() {frm인쇄, ""}) '//사용하는 곳별로 다르게 text을 전달함
        th재고보고서 = New System.Threading.Thread(AddressOf F재고보고서)
        th재고보고서.Start()

    End Sub




End Class
