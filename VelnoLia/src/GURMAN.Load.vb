Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves and restores the dialog's print options as a string with one character per option. A
    ''' combo box contributes its zero-based selected index as one digit, and a check box
    ''' contributes "1" or "0". On load, the string is read from the settings under uzt, with uzu as
    ''' the fallback, and each position is copied back into its control; the combo indexes are
    ''' range-checked before use. On closing, the string is rebuilt in the same position order and
    ''' written back only when it differs from the loaded m화면설정값, so both methods must keep the same
    ''' layout whenever an option is added or moved. Loading also sets colours, fills the partner
    ''' list and preselects mCust when it is above zero.
    ''' </summary>
    Private Sub GURMAN_FormClosing(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim gs As String = ""
        ' Position 1 holds the index zero-based, and Load adds 1, so index 2 is saved as "2" and
        ' read back as m소계출력 3.
        gs += STRZERO(cb소계출력.SelectedIndex, 1)
        gs += STRZERO(cb출력양식.SelectedIndex, 1)
        gs += StrIF(ck견적내역.Checked, "1", "0")
        gs += StrIF(ck발수주내역.Checked, "1", "0")
        gs += StrIF(ck소계잔액표시.Checked, "1", "0")
        gs += StrIF(ck한건소계표시.Checked, "1", "0")
        gs += StrIF(ck현금거래내역표시.Checked, "1", "0")
        gs += StrIF(ck현재잔액표시.Checked, "1", "0")
        gs += StrIF(ck관리코드.Checked, "1", "0")
        gs += StrIF(ck한건소계표시.Checked, "1", "0")
        gs += StrIF(ck거래있는곳만.Checked, "1", "0")
        gs += StrIF(ck건별소계.Checked, "1", "0")
        gs += StrIF(ck단위인쇄.Checked, "1", "0")
        gs += StrIF(ck3개월거래집계.Checked, "1", "0")
        gs += StrIF(ck부품전표인쇄.Checked, "1", "0")
        gs += StrIF(ck반품상대위치.Checked, "1", "0")
        gs += StrIF(ck상호타이틀.Checked, "1", "0")
        gs += StrIF(ck건계라인에대표비고인쇄.Checked, "1", "0")
        gs += StrIF(ck오늘.Checked, "1", "0")
        gs += StrIF(ck발신처검색.Checked, "1", "0")
        gs += StrIF(ck수신처검색.Checked, "1", "0")
        gs += StrIF(ck거래광고문.Checked, "1", "0")
        gs += StrIF(ck계좌번호.Checked, "1", "0")
        gs += StrIF(ckAS내역인쇄.Checked, "1", "0")
        gs += StrIF(ck셋트입출고제품만인쇄.Checked, "1", "0")
        gs += StrIF(ck소계색상표시.Checked, "1", "0")
        gs += StrIF(ck회계거래처자동회계용.Checked, "1", "0")
        ' Position 28 holds the grouping combo index, between the check box at 27 and those from
        ' 29 on, so moving it would shift every later flag.
        gs += STRZERO(cb집계합산.SelectedIndex, 1)
        gs += StrIF(ck거래처비고2.Checked, "1", "0")
        gs += StrIF(ck사업번호.Checked, "1", "0")
        gs += StrIF(ck전화번호.Checked, "1", "0")
        gs += StrIF(ck팩스.Checked, "1", "0")
        gs += StrIF(ck담당.Checked, "1", "0")
        gs += StrIF(ck주소.Checked, "1", "0")
        gs += StrIF(ck이메일.Checked, "1", "0")
        gs += StrIF(ck휴대폰.Checked, "1", "0")
        gs += StrIF(ck내부코드.Checked, "1", "0")
        gs += StrIF(ck품목별집계.Checked, "1", "0")
        ' Comparing with the string read at load skips the settings write when nothing changed.
        If m화면설정값 <> gs Then cfg(uzt, gs)
        If m인쇄스레드 IsNot Nothing Then m인쇄스레드.Abort()
    End Sub
    Private Sub GURMAN_Load(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        config.x모달창카운트 += 1
        ' In a single-line If, both statements after Else run only when cfgFCOLOR is not 0, so the
        ' button colours are left untouched when the system colour is used.
        If cfgFCOLOR = 0 Then Me.BackColor = SystemColors.Control Else Me.BackColor = cfg메뉴바탕색 : F버튼색상처리(Me.BackColor, bt거래처, bt복수거래처선택, bt인쇄, bt양식변경, bt종료)
        m옵션체크목록 = New Object() {ck현금거래내역표시, ck현재잔액표시, ck견적내역, ck발수주내역, ck거래있는곳만, ck소계잔액표시, ck관리코드, ck한건소계표시, ck건별소계, ck단위인쇄, ck3개월거래집계, ck부품전표인쇄, ck반품상대위치, ck건계라인에대표비고인쇄, ck수신처검색, ck발신처검색, ck거래광고문, ck계좌번호, ckAS내역인쇄, ck셋트입출고제품만인쇄, ck소계색상표시, ck회계거래처자동회계용, ck팩스, ck주소, ck이메일, ck휴대폰, ck전화번호, ck담당, ck내부코드, ck품목별집계, ck상호타이틀}
        ' The lists are filled before the saved indexes are applied below, because the range
        ' checks there use Items.Count.
        cb소계출력.DataSource = {"처리천자(1)", "더블천자(2)", "작은(1/2)천자", "작은(1/4)천자"}
        cb집계합산.DataSource = {"발신처기준", "수신처기준", "입금처기준", "출금처기준", "화물사무소기준", "택배기준", "대표거래처기준"}
        cb출력양식.DataSource = {"라인살림A4", "관리자-장부용", "주문서스타일", "심플스타일", "라인살림A5", "거래처보관용A5"}
        m화면설정값 = cfgRead(uzt, uzu, "")
        ' An empty stored value is replaced by uzu, so every position below reads from that
        ' default layout.
        If m화면설정값 = "" Then m화면설정값 = uzu
        ' Positions 1 and 2 become the 1-based m소계출력 and m출력양식, which are checked against the list
        ' sizes further down.
        m소계출력 = CInt(drVAL(SUBS(m화면설정값, 1, 1), True) + 1)
        m출력양식 = CInt(drVAL(SUBS(m화면설정값, 2, 1), True) + 1)
        ck견적내역.Checked = BooIF(SUBS(m화면설정값, 3, 1) = "1", True, False)
        ck발수주내역.Checked = BooIF(SUBS(m화면설정값, 4, 1) = "1", True, False)
        ck소계잔액표시.Checked = BooIF(SUBS(m화면설정값, 5, 1) = "1", True, False)
        ck한건소계표시.Checked = BooIF(SUBS(m화면설정값, 6, 1) = "1", True, False)
        ck현금거래내역표시.Checked = BooIF(SUBS(m화면설정값, 7, 1) = "1", True, False)
        ck현재잔액표시.Checked = BooIF(SUBS(m화면설정값, 8, 1) = "1", True, False)
        ck관리코드.Checked = BooIF(SUBS(m화면설정값, 9, 1) = "1", True, False)
        ck한건소계표시.Checked = BooIF(SUBS(m화면설정값, 10, 1) = "1", True, False)
        ck거래있는곳만.Checked = BooIF(SUBS(m화면설정값, 11, 1) = "1", True, False)
        ck건별소계.Checked = BooIF(SUBS(m화면설정값, 12, 1) = "1", True, False)
        ck단위인쇄.Checked = BooIF(SUBS(m화면설정값, 13, 1) = "1", True, False)
        ck3개월거래집계.Checked = BooIF(SUBS(m화면설정값, 14, 1) = "1", True, False)
        ck부품전표인쇄.Checked = BooIF(SUBS(m화면설정값, 15, 1) = "1", True, False)
        ck반품상대위치.Checked = BooIF(SUBS(m화면설정값, 16, 1) = "1", True, False)
        ck상호타이틀.Checked = BooIF(SUBS(m화면설정값, 17, 1) = "1", True, False)
        ck건계라인에대표비고인쇄.Checked = BooIF(SUBS(m화면설정값, 18, 1) = "1", True, False)
        ck오늘.Checked = BooIF(SUBS(m화면설정값, 19, 1) = "1", True, False)
        ck발신처검색.Checked = BooIF(SUBS(m화면설정값, 20, 1) = "1", True, False)
        ck수신처검색.Checked = BooIF(SUBS(m화면설정값, 21, 1) = "1", True, False)
        ck거래광고문.Checked = BooIF(SUBS(m화면설정값, 22, 1) = "1", True, False)
        ck계좌번호.Checked = BooIF(SUBS(m화면설정값, 23, 1) = "1", True, False)
        ckAS내역인쇄.Checked = BooIF(SUBS(m화면설정값, 24, 1) = "1", True, False)
        ck셋트입출고제품만인쇄.Checked = BooIF(SUBS(m화면설정값, 25, 1) = "1", True, False)
        ck소계색상표시.Checked = BooIF(SUBS(m화면설정값, 26, 1) = "1", True, False)
        ck회계거래처자동회계용.Checked = BooIF(SUBS(m화면설정값, 27, 1) = "1", True, False)
        ' Position 28 is read the same way into m집계합산 for the grouping combo.
        m집계합산 = CInt(drVAL(SUBS(m화면설정값, 28, 1), True) + 1)
        ck거래처비고2.Checked = BooIF(SUBS(m화면설정값, 29, 1) = "1", True, False)
        ck사업번호.Checked = BooIF(SUBS(m화면설정값, 30, 1) = "1", True, False)
        ck전화번호.Checked = BooIF(SUBS(m화면설정값, 31, 1) = "1", True, False)
        ck팩스.Checked = BooIF(SUBS(m화면설정값, 32, 1) = "1", True, False)
        ck담당.Checked = BooIF(SUBS(m화면설정값, 33, 1) = "1", True, False)
        ck주소.Checked = BooIF(SUBS(m화면설정값, 34, 1) = "1", True, False)
        ck이메일.Checked = BooIF(SUBS(m화면설정값, 35, 1) = "1", True, False)
        ck휴대폰.Checked = BooIF(SUBS(m화면설정값, 36, 1) = "1", True, False)
        ck내부코드.Checked = BooIF(SUBS(m화면설정값, 37, 1) = "1", True, False)
        ck품목별집계.Checked = BooIF(SUBS(m화면설정값, 38, 1) = "1", True, False)
        bt양식변경.Enabled = config.ChkPass("70", 70, "")
        ' Both check boxes are hidden together, and only when cfgFWORK is not 8.
        If cfgFWORK <> 8 Then ck발신처검색.Visible = False : ck수신처검색.Visible = False

        ' An out-of-range value falls back to the first item, and m소계출력 is reset to 1 to match. For
        ' example, a saved "9" gives m소계출력 10 against four items.
        If m소계출력 < 1 Or m소계출력 > cb소계출력.Items.Count Then cb소계출력.SelectedIndex = 0 : m소계출력 = 1 Else cb소계출력.SelectedIndex = m소계출력 - 1
        If m집계합산 < 1 Or m집계합산 > cb집계합산.Items.Count Then cb집계합산.SelectedIndex = 0 : m집계합산 = 1 Else cb집계합산.SelectedIndex = m집계합산 - 1
        ' For the layout list the fallback is index 3, the fourth entry, with m출력양식 set to 4.
        If m출력양식 < 1 Or m출력양식 > cb출력양식.Items.Count Then cb출력양식.SelectedIndex = 3 : m출력양식 = 4 Else cb출력양식.SelectedIndex = m출력양식 - 1

        If VIP유료(False) = False Then ck3개월거래집계.Enabled = False

        ' This comes after bt양식변경 was enabled by ChkPass, so for "지점" the restriction overrides
        ' that permission.
        If config.MAINWORK = "지점" Then F라이트제한()
        Me.lv복수거래처.CheckBoxes = True
        Me.lv복수거래처.View = View.Details
        Me.lv복수거래처.FullRowSelect = True
        Me.lv복수거래처.GridLines = True
        Me.lv복수거래처.Columns.Add("거 래 처", 155, HorizontalAlignment.Left)
        Me.lv복수거래처.Columns.Add("코드", 40, HorizontalAlignment.Right)
        Me.tb거래처.Text = ""
        ' When mCust is above zero, the list holds just that partner, checked, with its code in
        ' the second column. uoq is set to the same single code, and focus goes to the print
        ' button.
        If mCust > 0 Then
            uoq = {mCust}
            Me.lv복수거래처.Items.Clear()
            Me.lv복수거래처.Items.Add(GuraeRead("상호", mCust, False, False))
            Me.lv복수거래처.Items(0).SubItems.Add(mCust)
            Me.lv복수거래처.Items(0).Checked = True
            bt인쇄.Focus()
        End If
        ' m로드완료 is set only after every control has its value. Then ck옵션_CheckedChanged and ck오늘_CheckedChanged run once with the
        ' load event's own arguments.
        m로드완료 = True
        Call Me.ck옵션_CheckedChanged(a, b)
        Call Me.ck오늘_CheckedChanged(a, b)
    End Sub
    ''' <summary>
    ''' Guarded on MAINWORK, so a call has no effect unless it is "지점"; otherwise it disables only
    ''' the multiple-partner and format-change buttons.
    ''' </summary>
    Sub F라이트제한()
        If config.MAINWORK <> "지점" Then Return
        bt복수거래처선택.Enabled = False
        bt양식변경.Enabled = False
    End Sub
End Class
