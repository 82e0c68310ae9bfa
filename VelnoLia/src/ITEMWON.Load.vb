Option Explicit On
Partial Public Class ITEMWON
    Inherits System.Windows.Forms.Form

    Dim a옵션체크목록() As Object, is로드완료 As Boolean
    ''' <summary>
    ''' Background print thread started by the print button. Both the cancel path and form closing
    ''' call Abort on it.
    ''' </summary>
    Dim th품목원장 As System.Threading.Thread
    ''' <summary>
    ''' Progress count that F진행표시 copies into PBar1 on each timer tick; F작업모드 resets it to 0.
    ''' </summary>
    Dim n진행값 As Integer
    ''' <summary>
    ''' Checked on every timer tick. When True, the run is finished up and frm is shown; F작업모드 clears
    ''' it first, so the form is shown once.
    ''' </summary>
    Dim is출력완료 As Boolean
    ''' <summary>
    ''' Start time in seconds from ToSECOND, recorded by F작업모드(True); the tick subtracts it to get
    ''' elapsed time.
    ''' </summary>
    Dim n시작초 As Integer
    ''' <summary>
    ''' Insert-statement prefix rebuilt on every print click from cfgFJUNINP14, the branch and the
    ''' layout.
    ''' </summary>
    Dim yyp As String
    Dim yyt As Boolean
    Dim n출력양식 As Integer
    Dim yyw As String
    Dim yyx As String
    Dim n선택품목코드 As Integer
    Dim n품목순번 As Integer
    Dim zaz As Integer
    Dim zba As Integer
    Dim s출력조건키 As String = "ITEMWON조건" '출력조건 설정키
    Dim s출력조건기본값 As String = "------"      '출력조건 기본값
    ''' <summary>
    ''' The six-character +/- option string as read at load. Closing compares against it so the
    ''' config is written only when a checkbox changed.
    ''' </summary>
    Dim s출력조건 As String

    ''' <summary>
    ''' Writes one "+" or "-" per checkbox, in the same order that load reads positions 1 to 6.
    ''' Example: only ck단가 checked gives "+-----".
    ''' </summary>
    Private Sub ITEMWON_FormClosing(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim wClose As String = ""

        wClose &= StrIF(ck단가.Checked, "+", "-")
        wClose &= StrIF(ck금액표시.Checked, "+", "-")
        wClose &= StrIF(ck거래내역없어도인쇄.Checked, "+", "-")
        wClose &= StrIF(ck현장인쇄.Checked, "+", "-")
        wClose &= StrIF(ck오늘.Checked, "+", "-")
        wClose &= StrIF(ck계정색상표시.Checked, "+", "-")

        If s출력조건 <> wClose Then
            cfg(s출력조건키, wClose)
        End If

        ' Abort runs whenever a thread was ever started, even a finished one. On .NET Framework,
        ' aborting a thread that has already ended has no effect.
        If Not (th품목원장 Is Nothing) Then '----------------------=> 쓰레드가 종료되지않아서 프로세서 점유
            th품목원장.Abort()
        End If
    End Sub

    Private Sub ITEMWON_Load(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        Me.KeyPreview = True
        x모달창카운트 += 1 '=> 모든 폼에 최상단에 필요       

        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색 : F버튼색상처리(Me.BackColor, bt복수품목선택, bt양식변경, bt품목선택, bt인쇄, bt종료)
        End If

        a옵션체크목록 = New Object() {ck금액표시, ck단가, ck거래내역없어도인쇄, ck현장인쇄, ck계정색상표시}

        bt양식변경.Enabled = ChkPass("CH", 70, "")
        cb출력양식.DataSource = New String() {"전표형식", "계산서 형식", "세로형식", "인수증형식", "목록출력 형식"}
        ' The saved layout number is 1-based. Anything outside 1 to Items.Count (five entries) is
        ' replaced by cfg called with default "1". Example: a saved "7" fails the check and the
        ' fallback value is used instead.
        i = CInt(cfgRead("ITEMWON양식", "1", "")) '=> 폼로드시 원장인쇄 양식불러오기
        If i < 1 Or i > cb출력양식.Items.Count Then i = CInt(cfg("ITEMWON양식", CStr(1)))

        If MAINWORK = "JJC" Then
            i = 1
        End If

        ' Items is 0-based, so number 3 shows "세로형식". n출력양식 keeps the 1-based number.
        cb출력양식.Text = CStr(cb출력양식.Items(i - 1)) : n출력양식 = i

        '출력조건
        s출력조건 = cfgRead(s출력조건키, s출력조건기본값, "")
        ' An empty stored value falls back to s출력조건기본값. A string shorter than six characters leaves the
        ' checkboxes for the missing positions unchecked, because only "+" checks them.
        If s출력조건 = "" Then s출력조건 = s출력조건기본값
        ck단가.Checked = BooIF(SUBS(s출력조건, 1, 1) = "+", True, False)
        ck금액표시.Checked = BooIF(SUBS(s출력조건, 2, 1) = "+", True, False)
        ck거래내역없어도인쇄.Checked = BooIF(SUBS(s출력조건, 3, 1) = "+", True, False)
        ck현장인쇄.Checked = BooIF(SUBS(s출력조건, 4, 1) = "+", True, False)
        ck오늘.Checked = BooIF(SUBS(s출력조건, 5, 1) = "+", True, False)
        ck계정색상표시.Checked = BooIF(SUBS(s출력조건, 6, 1) = "+", True, False)

        ' When VIP유료(False) is False, site printing is forced off and locked, overriding the saved
        ' option.
        If VIP유료(False) = False Then
            ck현장인쇄.Checked = False : ck현장인쇄.Enabled = False
        End If
        ck현장인쇄.Text = SaName("1") & " 별도인쇄"

        '규격
        If ASCAN(New Integer() {004, 011, 017, 019, 021}, cfgFITEMCODE) <= -1 Then
            tb규격.Enabled = False
        End If

        yyt = True '콤보박스에서 지우지마셈//지웠다가 다시 추가위해

        With lv복수품목
            .CheckBoxes = True
            .View = View.Details : .FullRowSelect = True : .GridLines = True
            .Columns.Add("매출일자", 150, HorizontalAlignment.Left)
            .Columns.Add("수리모델", 150, HorizontalAlignment.Left)
            .Columns.Add("차량번호", 130, HorizontalAlignment.Left)
            .Columns.Add("단가", 50, HorizontalAlignment.Right)
        End With

        If MAINWORK = "RIGHT" Then F라이트제한()

        ' This runs after F라이트제한 and sets tb규격 both ways, so this decides its final state for the
        ' codes 4, 11, 17, 19 and 21.
        If ASCAN(New Integer() {4, 11, 17, 19, 21}, cfgFITEMCODE) > -1 Then
            tb규격.Enabled = True
        Else
            tb규격.Enabled = False
        End If

        Dim cla As C지점고정 = New C지점고정
        cla.F지점콤보만들기(cb지점, True)

        ' An empty branch list disables the branch group. Otherwise index 0 is selected first, so
        ' a selection always exists before n본지점지정 is applied.
        If cb지점.Items.Count = 0 Then
            gb지점처리.Enabled = False
        Else
            cb지점.SelectedIndex = 0
            If Me.n본지점지정 > -1 Then
                cb지점.SelectedIndex = Me.n본지점지정
            End If
        End If

        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        If al품목코드기억.Count > 0 Then '=> 전송옵션 지점선택 + 품명, 규격 기억=> 내역조회,수주조회,발주내역조회,원장조회
            ' One connection is opened and shared by all ItemReadFast calls in the loop, then
            ' closed after it.
            Dim oleCon As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(ConnStr)
            oleCon.Open()
            Try

            lv복수품목.Items.Clear()
            For n품목순번 = 0 To al품목코드기억.Count - 1
                n선택품목코드 = CInt(al품목코드기억(n품목순번))
                ' Only the first code fills the name and spec boxes and enables printing.
                If n품목순번 = 0 Then
                    tb품명.Text = ItemReadFast(oleCon, "PRTNAME", n선택품목코드, False, False)
                    tb규격.Text = ItemReadFast(oleCon, "PRTSPEC", n선택품목코드, False, False)
                    bt인쇄.Enabled = True
                End If

                lv복수품목.Items.Add(ItemReadFast(oleCon, "PRTSERIAL", n선택품목코드, False, False))
                lv복수품목.Items(n품목순번).SubItems.Add(ItemReadFast(oleCon, "PRTNAME", n선택품목코드, False, False))
                lv복수품목.Items(n품목순번).SubItems.Add(ItemReadFast(oleCon, "PRTSPEC", n선택품목코드, False, False))
                ' The fourth column of a preloaded row holds the item code as text. Rows from
                ' SEL_ITEM carry that form's column 6 there instead.
                lv복수품목.Items(n품목순번).SubItems.Add(CStr(n선택품목코드))

                lv복수품목.Items(n품목순번).Checked = True
                bt인쇄.Focus()
            Next
            Finally
            oleCon.Close()
            End Try
        End If

        is로드완료 = True

        ck옵션_CheckedChanged(a, b) : ck오늘_CheckedChanged(a, b)
    End Sub
    Public Sub F라이트제한()
        If MAINWORK = "RIGHT" Then
            ' F작업모드 calls this after every run because F작업모드 re-enables these groups.
            gb지점처리.Enabled = False : bt복수품목선택.Enabled = False : cb출력양식.Enabled = False
        End If
    End Sub

    Private Sub bt종료_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt종료.Click
        ' The button caption is the mode switch. F작업모드 sets it to "취소" while a run is active, so any
        ' caption other than "종료" means cancel: abort the thread and restore the idle state.
        If bt종료.Text.Trim = "종료" Then
            Me.Close()
        Else
            th품목원장.Abort()
            F작업모드(False)
        End If
    End Sub

    Private Sub bt복수품목선택_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt복수품목선택.Click
        Dim I As Integer : Dim 항목수 As Integer
        Dim 폼 As SEL_ITEM = New SEL_ITEM()

        폼.ShowDialog()
        ' On OK the list is replaced, not merged, with only the checked rows, copying that form's
        ' subitems 1, 2, 3 and 6.
        If 폼.DialogResult = DialogResult.OK Then
            lv복수품목.Items.Clear()
            For I = 0 To 폼.ListView1.Items.Count - 1
                If 폼.ListView1.Items(I).Checked = True Then
                    항목수 = lv복수품목.Items.Count
                    lv복수품목.Items.Add(폼.ListView1.Items(I).SubItems(1).Text) '매출일자, 품목고유번호, 수리모델
                    lv복수품목.Items(항목수).SubItems.Add(폼.ListView1.Items(I).SubItems(2).Text)
                    lv복수품목.Items(항목수).SubItems.Add(폼.ListView1.Items(I).SubItems(3).Text)
                    lv복수품목.Items(항목수).SubItems.Add(폼.ListView1.Items(I).SubItems(6).Text) '단가 or 재고수량
                    lv복수품목.Items(항목수).Checked = True
                End If
            Next
        End If
        폼.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles Timer1.Tick
        Dim yySnd As Integer

        F진행표시()
        ' Elapsed seconds since n시작초. Example: start 100 and now 165 pass 65 to ToTIME; zero leaves
        ' the label unchanged.
        yySnd = ToSECOND(Now) - n시작초
        If yySnd > 0 Then
            lbTIME.Text = ToTIME(CInt(yySnd), False)
        End If

        If is출력완료 = True Then
            F작업모드(False)
            ' A modal caller gets frm as a dialog. Otherwise, when the 멀티자료창모드 setting is 0, frm
            ' becomes an MDI child of n메인폼 before Show.
            If Me.is모달폼 Then
                frm.MinimizeBox = False
                frm.ShowDialog()
            Else
                If cfg숫자("멀티자료창모드", "0", "") = 0 Then frm.MdiParent = n메인폼
                frm.Show()
            End If
        End If
    End Sub

    Private Sub F진행표시()
        ' Returns early when n진행값 exceeds Maximum, since setting Value above it would throw, and
        ' when Maximum is zero, which would divide by zero. Example: n진행값 30 of 120 shows 25%.
        If PBar1.Maximum <= 0 Or n진행값 > PBar1.Maximum Then Return

        PBar1.Value = n진행값
        lbPer.Text = ROUND(CDec(PBar1.Value / PBar1.Maximum * 100), 1) & "%"
    End Sub

    Private Sub F작업모드(ByVal a As Boolean)
        ' A argument of True means running: start the timer, lock the inputs, record the start
        ' time and caption the button "취소". False reverses all of this. is출력완료 is cleared in both
        ' cases.
        is출력완료 = False
        Timer1.Enabled = a
        bt인쇄.Enabled = Not a : lv복수품목.Enabled = Not a : bt복수품목선택.Enabled = Not a : gb품목입력.Enabled = Not a
        gb출력기간.Enabled = Not a : gb양식선택.Enabled = Not a : gb출력조건.Enabled = Not a

        If a = True Then
            n시작초 = ToSECOND(Now)
            bt종료.Text = "취소"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "종료"
            tb품명.Focus()

        End If
        F라이트제한()
        n진행값 = 0
        F진행표시()
    End Sub

    Private Sub bt인쇄_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt인쇄.Click
        Dim strCTABLE As String
        yyw = DTOC(dt1.Value, False, 0)
        yyx = DTOC(dt2.Value, False, 0)

        ' The table name is "TRADE" plus the first two characters of the start date string. If
        ' x전체테이블 lacks it, the start date becomes January 1 of x가상시계's year.
        strCTABLE = "TRADE" & drLEFT(yyw, 2)
        If StrASCAN(x전체테이블, strCTABLE) = -1 Then
            MsgBox("전년도 내역이 존재하지않습니... 설정이 잘못되었습니다.", MsgBoxStyle.Information, "인쇄 확인")
            yyw = cYY(x가상시계.Year) & "0101"
        End If

        If DemoCheck(yyw, yyx, zaz, zba, True) = False Then Return

        ' Index 0 skips the OUTARR check. Any other branch whose OUTARR entry is 0 stops the
        ' print.
        If cb지점.SelectedIndex > 0 Then
            If OUTARR(cb지점.SelectedIndex) = 0 Then SIGN("출력상태가 False입니다 인쇄할수없습니다", CDec(2), "알림", True, False, True) : Return
        End If


        Me.Cursor = Cursors.WaitCursor
        Select Case cfgFJUNINP14
            Case 0 : yyp = "INSERT INTO TRADE(PDATE, JUNID, JUNSTS, JDATE, JUNNOD, JUNEMPS, JUNCAID, JUNCANO"
            Case 1 : yyp = "INSERT INTO TRADE(PDATE, JUNID, JUNSTS, JUNNO4, JDATE, JUNNOD, JUNEMPS, JUNCAID, JUNCANO"
            Case Else : yyp = ""
        End Select
        ' The extra columns and the VALUES opening are appended only for branch index 0 with
        ' layout 1 or 5. Other cases keep the shorter prefix.
        If cb지점.SelectedIndex = 0 Then
            Select Case cb출력양식.SelectedIndex + 1
                Case 1, 5 : yyp += ", JUNCZ30, JUNCZ31, JUNCZ32) VALUES('"
            End Select
        End If

        ' F작업모드(True) starts the timer before the thread, and frm is registered in al독립폼 before F품목원장
        ' runs.
        F작업모드(True)
        frm = New frmPRINT()
        al독립폼.Add(New Object() {frm, ""})
        th품목원장 = New Threading.Thread(AddressOf F품목원장) : th품목원장.Start()
    End Sub
End Class
