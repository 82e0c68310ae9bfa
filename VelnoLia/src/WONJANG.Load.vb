Option Strict Off
Option Explicit On

Imports System.Object
Imports system
Imports system.Collections
Imports System.collections.Specialized
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint
Imports dframework
Imports dframework.BroadCast


Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once from WONJANG_Load. It fills the account list and the sort and cost-group
    ''' combos, sets which controls are enabled, and restores the saved options from the
    ''' one-character-per-option string 옵션값. Positions 1 to 19 are read here in the same order
    ''' that WONJANG_FormClosing appends them, so the two methods must change together.
    ''' </summary>
    Public Sub F로딩초기화()

        ' With DEVMOD set, the whole setup is skipped by jumping to NEXTPROG. The other
        ' handlers use the same pattern.
        If DEVMOD Then GoTo NEXTPROG
        Me.KeyPreview = True


        ' Clicking a column header in the branch list sorts it through lstColumnClick.
        AddHandler lst지점.ColumnClick, AddressOf lstColumnClick


        '20050927 양식변경(FG1~9)에 따라 출력순서(파트관리폼) 제어 기능 제거
        원래FPART = cfgFPART
        원래FPART설정 = cfgRead(foFOXA1, "", "")
        ' cfgFPART is replaced while this screen is open. The previous value and the cfgRead
        ' setting are kept in 원래FPART and 원래FPART설정 so that closing can put them back.
        cfgFPART = foFOXA2

        ' When cfgFCOLOR is 0, the system control colour is used. Otherwise the menu
        ' background colour is applied, and F버튼색상처리 recolours the listed buttons to match.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, New Button() {bt도움말, bt사원, bt양식변경, bt인쇄, bt일괄선택, bt일괄취소, bt종료, bt출력대분류, bt품명})
        End If
        TabPage1.BackColor = Me.BackColor
        TabPage2.BackColor = Me.BackColor

        Dim I, A As Integer
        ' A is the 1-based position of each KARR entry. In the first MAINWORK mode, only
        ' positions 1 to 12 and 14 are listed. In the second, ASCAN returns -1 for positions
        ' not in ARR, so, for example, I = 18 gives A = 19, which is skipped. All other modes
        ' list every entry.
        For I = 0 To KARR.Length - 1
            A = I + 1
            If MAINWORK = foFOXA3 Then '대리점용
                If A <= 12 Or A = 14 Then
                    lst계정.Items.Add(STRT(KARR(I), foFOXA4, ""))
                End If
            ElseIf MAINWORK = foFOXA5 Then '제약용
                Dim ARR As Integer() = _
                    {19, 22, 23, 28, 31}
                If ASCAN(ARR, A) = -1 Then
                    lst계정.Items.Add(STRT(KARR(I), "[신용카드 매출]", ""))
                End If

            Else
                lst계정.Items.Add(STRT(KARR(I), foFOXA6, ""))
            End If
        Next

        If MAINWORK = foFOXA7 Then
            rd매출장.Checked = True
            rd기타.Enabled = False
        End If
        ' When ROOTSEL is 6 or 7, the screen is locked to the sales or purchase book and the
        ' all-accounts box is disabled. Otherwise the third account and the other-books option
        ' are selected.
        If ROOTSEL = 6 Then
            rd매출장.Checked = True
            ck전체계정.Enabled = False
        ElseIf ROOTSEL = 7 Then
            rd매입장.Checked = True
            ck전체계정.Enabled = False
        Else
            lst계정.SelectedIndex = 2
            rd기타.Checked = True
        End If

        ' Each button and book choice is enabled only if ChkPass grants the matching
        ' permission.
        bt양식변경.Enabled = ChkPass(71, 70, "")
        rd매출장.Enabled = ChkPass(80, 6, "")
        rd매입장.Enabled = ChkPass(81, 7, "")
        rd기타.Enabled = ChkPass(82, 8, "")
        ascg.F지점준비(lst지점, rd본사, rd지점, rd본지점, Tab지점및옵션, gb본지점선택)
        ' When the branch is not fixed, the default is head office plus branches.
        If ascg.is지점고정 = False Then
            rd본지점.Checked = True
        End If
        If MAINWORK = foFOXA8 Then
            F라이트제한()
        Else
            lst계정.Items.Add(foFOXA9)
            lst계정.Items.Add(foFOXA10)
        End If
        ' Selecting index 2 requires the list to hold at least three entries by this point.
        lst계정.SelectedIndex = 2
        cb품목정렬.DataSource = NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20
        cb거래처정렬.DataSource = NTXSEL(81, -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20
        cb사원정렬.DataSource = NTXSEL(30, -1, "", "")
        cb사원정렬.MaxDropDownItems = 20
        ' The staff captions are built from SaName(1), so the configured staff term appears in
        ' the labels.
        gb사원출력범위.Text = SaName(1) & foFOXA11
        bt사원.Text = SaName(1) & foFOXA12
        ck개별사원.Text = foFOXA13 & SaName(1)
        ck전체.Checked = True
        rd전체관리비.Checked = True
        '20000512
        cb관리비.MaxDropDownItems = 20
        ck현금대체합산.Checked = True
        옵션값 = cfgRead(옵션키, 옵션기본값, "")
        ' Character 1 chooses between per-item and per-slip processing. Each later character
        ' is compared with its own constant to set one check box.
        If SUBS(옵션값, 1, 1) = foFOXA17 Then
            rd개별처리.Checked = True
        Else
            rd건별처리.Checked = True
        End If
        ck일계출력.Checked = BooIF(SUBS(옵션값, 2, 1) = foFOXA18, True, False)
        ck월계출력.Checked = BooIF(SUBS(옵션값, 3, 1) = foFOXA19, True, False)
        ck구분선표시.Checked = BooIF(SUBS(옵션값, 4, 1) = foFOXA20, True, False)

        '201808
        If F특수업종(54) = False Then
            ' When F특수업종(54) is false, the box stays disabled and unchecked. Its character is
            ' still written on closing, so later positions keep their places.
            ck외부파일작성용.Enabled = False
        Else
            ck외부파일작성용.Checked = BooIF(SUBS(옵션값, 5, 1) = foFOXA21, True, False)
        End If

        If MAINWORK = foFOXA22 Or MAINWORK = foFOXA23 Then
            ck지점거래포함.Enabled = False
        Else
            ck지점거래포함.Checked = BooIF(SUBS(옵션값, 6, 1) = foFOXA24, True, False)
        End If
        ck오늘.Checked = BooIF(SUBS(옵션값, 7, 1) = foFOXA25, True, False)
        ck한건소계표시.Checked = BooIF(SUBS(옵션값, 8, 1) = foFOXA26, True, False)
        ck제조전표부품표시.Checked = BooIF(SUBS(옵션값, 9, 1) = foFOXA27, True, False)
        ck발신처검색.Checked = BooIF(SUBS(옵션값, 10, 1) = foFOXA28, True, False)
        ck수신처검색.Checked = BooIF(SUBS(옵션값, 11, 1) = foFOXA29, True, False)
        ' Positions 12, 14 and 17 hold a single digit used as a combo index. A value that
        ' fails to parse or is out of range falls back to the first item.
        Try
            cb양식.SelectedIndex = CInt(drVAL(SUBS(옵션값, 12, 1), True))
        Catch ex As Exception
            cb양식.SelectedIndex = 0
        End Try
        ck건계출력.Checked = BooIF(SUBS(옵션값, 13, 1) = foFOXA30, True, False)
        Try
            cb이력제.SelectedIndex = CInt(drVAL(SUBS(옵션값, 14, 1), True))
        Catch ex As Exception
            cb이력제.SelectedIndex = 0
        End Try
        ck동일품명합산_brinoVia.Checked = BooIF(SUBS(옵션값, 15, 1) = foFOXA31, True, False)
        ck동일품명합산_brinoVia.Enabled = Not (MAINWORK = foFOXA32)
        ck이력제.Checked = BooIF(SUBS(옵션값, 16, 1) = foFOXA33, True, False)
        Try
            cb출고대장_동일품명규격화.SelectedIndex = CInt(drVAL(SUBS(옵션값, 17, 1), True))
        Catch ex As Exception
            cb출고대장_동일품명규격화.SelectedIndex = 0
        End Try
        '20060926 견적수발주표시 추가
        ck품목별집계.Checked = BooIF(SUBS(옵션값, 18, 1) = foFOXA34, True, False)
        ck견적수발주표시.Checked = BooIF(SUBS(옵션값, 19, 1) = foFOXA35, True, False)
        ' Unless cfgFWORK is 8, the sender and recipient search boxes are hidden. They are
        ' still saved on closing.
        If cfgFWORK <> 8 Then
            '20070829 요청에 의해서 안보이게 한다.
            ck발신처검색.Visible = False
            ck수신처검색.Visible = False
        End If
        '2006-05-26 관리비 그룹 빈 공백일 때 빈 공백이 리스트에 뜨는 것 수정
        Dim 관리비목록() As String = {}
        ' Index 0 of BIARR is skipped, and so is any entry whose name field (columns 5 to 20)
        ' is blank. Each item is the name padded to 16, a separator, then the entry's first
        ' three characters. Sorting therefore orders the list by name.
        For I = 1 To BIARR.Length - 1
            If prtSUBS(BIARR(I), 5, 16).Trim <> "" Then
                arrStrADD(관리비목록, prtASPACE(SUBS(BIARR(I), 5, 10000000), 16, foFOXA36) & foFOXA37 & SUBS(BIARR(I), 1, 3))
            End If
        Next
        Array.Sort(관리비목록)
        cb관리비.DataSource = 관리비목록
        ' Showing Items(0) requires at least one non-blank group.
        If 관리비목록.Length > 0 Then cb관리비.Text = cb관리비.Items(0)
NEXTPROG:
    End Sub


    ''' <summary>
    ''' Builds the option string in the same order that F로딩초기화 reads it: flags as single
    ''' characters and combo indexes as one digit each. It then puts back the part settings
    ''' replaced at load and stops any running report thread.
    ''' </summary>
    Private Sub WONJANG_FormClosing(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing '20011208
        If DEVMOD Then GoTo NEXTPROG
        Dim ABC$ = ""
        ABC$ += StrIF(rd개별처리.Checked, foFOXA38, foFOXA39)
        ABC$ += StrIF(ck일계출력.Checked, foFOXA40, foFOXA41)
        ABC$ += StrIF(ck월계출력.Checked, foFOXA42, foFOXA43)
        ABC$ += StrIF(ck구분선표시.Checked, foFOXA44, foFOXA45)
        '201808
        ABC$ += StrIF(ck외부파일작성용.Checked, foFOXA46, foFOXA47)
        ABC$ += StrIF(ck지점거래포함.Checked, foFOXA48, foFOXA49)
        ABC$ += StrIF(ck오늘.Checked, foFOXA50, foFOXA51)
        ABC$ += StrIF(ck한건소계표시.Checked, foFOXA52, foFOXA53)
        ABC$ += StrIF(ck제조전표부품표시.Checked, foFOXA54, foFOXA55)
        ABC$ += StrIF(ck발신처검색.Checked, foFOXA56, foFOXA57)
        ABC$ += StrIF(ck수신처검색.Checked, foFOXA58, foFOXA59)
        ABC$ += STRZERO(cb양식.SelectedIndex, 1)
        ABC$ += StrIF(ck건계출력.Checked, foFOXA60, foFOXA61)
        ABC$ += STRZERO(cb이력제.SelectedIndex, 1)
        ABC$ += StrIF(ck동일품명합산_brinoVia.Checked, foFOXA62, foFOXA63)
        ABC$ += StrIF(ck이력제.Checked, foFOXA64, foFOXA65)
        ABC$ += STRZERO(cb출고대장_동일품명규격화.SelectedIndex, 1)
        ABC$ += StrIF(ck품목별집계.Checked, foFOXA66, foFOXA67)
        '20060926 견적수발주표시 추가
        ABC$ += StrIF(ck견적수발주표시.Checked, foFOXA68, foFOXA69)
        ' The option string is written only when it differs from what was loaded.
        If 옵션값 <> ABC$ Then CFG(옵션키, ABC$)
        cfgFPART = 원래FPART
        CFG(foFOXA70, 원래FPART)
        CFG(foFOXA71, 원래FPART설정)
        ' Aborting here keeps a running report from continuing after the form is gone.
        If th조회 IsNot Nothing Then
            th조회.Abort()
        End If
NEXTPROG:
    End Sub

    ''' <summary>
    ''' Initialises the controls, collects the option controls in a fixed order into 옵션상자목록,
    ''' marks loading as complete, and only then calls 옵션불러오기 and 화면설정.
    ''' </summary>
    Private Sub WONJANG_Load(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Load
        If DEVMOD Then GoTo NEXTPROG
        F로딩초기화()
        옵션상자목록 = New Object() {ck일계출력, ck월계출력, ck전체, ck수량, ck단가, ck금액, ck적요, _
        ckVAT, ck단가0, ck로트, rd관리비선택, rd전체관리비, rd매입장, rd매출장, rd기타, ck전체계정, _
        ck수량마이너스, ck지점거래포함, ck현금대체합산, ck개별거래처, ck개별사원, ck개별품목, ck외부파일작성용, _
        rd본지점, rd지점, rd본사, ck구분선표시, ck반제품, ck재공품, ck부재료, ck원재료, ck제품, ck상품, ck예비, _
        ck면세, ck과세, ck영세, ck부가0아님, ck한건소계표시, ck수량플러스, ck제조전표부품표시, _
        ck수신처검색, ck발신처검색, ck건계출력, ck동일품명합산_brinoVia, ck이력제, ck품목별집계, ck견적수발주표시, _
        rd소비가기준체크_초과, rd소비가기준체크_미만, rd소비가기준체크_동일, ck소비가기준체크, rdAND, rdOR}

        Dim si As String = "", mi As String = ""

        ' PART아이디별LOAD fills si and mi by reference. A non-empty si hides the part selection
        ' button.
        PART아이디별LOAD(si, mi)
        If si.Length > 0 Then bt출력대분류.Visible = False
        is옵션색상사용 = True

        옵션불러오기(a, b)
        화면설정(a, b)

NEXTPROG:
    End Sub

    Public Sub lstColumnClick(ByVal o As Object, ByVal e As ColumnClickEventArgs)
        ' A new comparer is built for the clicked column on every click.
        lst지점.ListViewItemSorter = New util.ListViewItemComparer(e.Column)
        lst지점.Sort()
    End Sub
    Private Sub bt출력대분류_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt출력대분류.Click
        PARTSEL(False)
    End Sub
    Private Sub bt종료_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt종료.Click
        ' The button caption set by F작업중설정 tells the two states apart. The idle caption closes
        ' the form. The running caption aborts the report thread and restores the idle
        ' controls.
        If bt종료.Text.Trim = foFOXA72 Then
            Me.Close()
        Else
            th조회.Abort()
            F작업중설정(False)
        End If
    End Sub


    ''' <summary>
    ''' One handler serves all three branch options. arws is 1 for head office only, which hides
    ''' the branch list and its buttons; 2 is for branches and 3 is for both, and these two show
    ''' them.
    ''' </summary>
    Private Sub rd본지점_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles rd본사.CheckedChanged, rd지점.CheckedChanged, rd본지점.CheckedChanged
        If DEVMOD Then GoTo NEXTPROG

        If rd본사.Checked Then
            arws = 1
            lst지점.Visible = False
            bt일괄선택.Visible = False
            bt일괄취소.Visible = False
        ElseIf rd지점.Checked Then
            arws = 2
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True
        ElseIf rd본지점.Checked Then
            arws = 3
            lst지점.Visible = True
            bt일괄선택.Visible = True
            bt일괄취소.Visible = True
        End If
NEXTPROG:
    End Sub


    Private Sub bt일괄선택_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt일괄선택.Click
        Dim I As Integer
        For I = 0 To lst지점.Items.Count - 1
            lst지점.Items(I).Checked = True
        Next
    End Sub
    Private Sub bt일괄취소_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt일괄취소.Click
        Dim I As Integer
        For I = 0 To lst지점.Items.Count - 1
            lst지점.Items(I).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Timer1 runs only while a job is active. Elapsed seconds are now minus arwr; for example,
    ''' a start of 3600 and a current value of 3725 give IX = 125, which ToTIME formats. When
    ''' is출력완료 is set, the controls are reset and frm출력 is shown. If the config number is 0, it
    ''' opens as an MDI child of n메인폼.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal a As Object, ByVal b As EventArgs) Handles Timer1.Tick
        진행표시()
        Dim IX As Integer = CInt(ToSECOND(Now) - arwr)
        If IX > 0 Then
            lbTIME.Text = ToTIME(IX, False)
        End If
        If is출력완료 Then
            F작업중설정(False)
            If cfg숫자(foFOXA73, foFOXA74, "") = 0 Then frm출력.MdiParent = n메인폼
            frm출력.Show()
            frm출력.WindowState = FormWindowState.Normal
        End If

    End Sub
    Private Sub 진행표시()
        ' A Maximum of zero or less would divide by zero below, and a Value above Maximum
        ' would throw, so both cases are skipped. For example, 30 of 120 shows 25 percent.
        If PBar1.Maximum <= 0 Or i진행수 > PBar1.Maximum Then Exit Sub
        PBar1.Value = i진행수
        lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & foFOXA75
    End Sub
    ''' <summary>
    ''' True means a job is starting: the timer starts, the start time is recorded and inputs
    ''' are locked. False restores the idle state. Both paths clear is출력완료, so a stale finish flag
    ''' cannot reopen the result form.
    ''' </summary>
    Private Sub F작업중설정(ByVal a As Boolean)
        If DEVMOD Then GoTo NEXTPROG
        is출력완료 = False
        Timer1.Enabled = a
        bt인쇄.Enabled = Not a
        ' The all-accounts box is usable only when idle and with the other-books option
        ' chosen.
        ck전체계정.Enabled = Not a And rd기타.Checked
        gb출력기간.Enabled = Not a

        gb장부.Enabled = Not a
        gb출력범위.Enabled = Not a
        gb다중조건.Enabled = Not a
        gb사원출력범위.Enabled = Not a
        gb품목출력범위.Enabled = Not a
        gb품목구분.Enabled = Not a
        ck지점거래포함.Enabled = Not a
        ck구분선표시.Enabled = Not a
        gb처리.Enabled = Not a
        ck오늘.Enabled = Not a
        ck한건소계표시.Enabled = Not a
        ck제조전표부품표시.Enabled = Not a
        ck발신처검색.Enabled = Not a
        cb양식.Enabled = Not a
        ck건계출력.Enabled = Not a
        ck이력제.Enabled = Not (a OrElse MAINWORK = foFOXA76)
        cb이력제.Enabled = Not (a OrElse MAINWORK = foFOXA77)
        ck동일품명합산_brinoVia.Enabled = Not (a OrElse MAINWORK = foFOXA78)
        ck품목별집계.Enabled = Not a
        ' The account list and cost group box are disabled only on start. On the idle path,
        ' rd매입장_CheckedChanged is called instead so that book-dependent states are recomputed.
        If a Then
            lst계정.Enabled = Not a
            gb관리비.Enabled = Not a
            arwr = CInt(ToSECOND(Now))
            bt종료.Text = foFOXA79
        Else
            rd매입장_CheckedChanged(New Object(), New System.EventArgs())
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            bt종료.Text = foFOXA80
        End If
        ' F라이트제한 runs after all enable settings so its limits take precedence. Progress is
        ' then reset to zero and redrawn.
        F라이트제한()
        i진행수 = 0
        진행표시()
NEXTPROG:
    End Sub
End Class
