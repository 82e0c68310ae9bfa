Imports dotNetDR.util
Imports dotNetDR.util_SpreadCode
Imports System.Data.SqlClient
Imports dotNetDR.RemoteSQL
Imports dotNetDR.our_DBLib

Imports FarPoint.Win.Spread
Imports OpenNETCF.Desktop.Communication
Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

    '보조메신저 모드

    ''' <summary>
    ''' hph and hpi are filled in 화면초기화 from the config demo values, with the service values used as
    ''' fallbacks, and are then copied into hqq and hqs.
    ''' </summary>
    Private hph As String
    Private hpi As String
    ''' <summary>
    ''' 칼럼폭설정 holds the column-width part of the saved layout string, from character 19 on. 칼럼정보적용
    ''' reads it in 3-character slices and then cuts off the part it has read.
    ''' </summary>
    Private 칼럼폭설정 As String
    ''' <summary>
    ''' 저장화면설정 is the saved layout string and 완료답변제외설정 a second stored value whose first character sets
    ''' ctm완료답변제외. 기본화면설정 is the default layout, hpt the key the layout is read from, and hpu the key
    ''' for 완료답변제외설정.
    ''' </summary>
    Private 저장화면설정 As String
    Private 완료답변제외설정 As String
    Private 기본화면설정 As String = ""
    Private hpt As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("hpt")
    Private hpu As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("hpu")
    Private hpv As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("hpv")
    Private hqo As String
    Private hqp As String
    Private hqs As String
    Private hqu As String
    Private hqw As String
    Private hqx As String
    Private hra As String
    Private hrb As String
    Private hre As String
    Private hrg As String
    Private hrh As String

    ''' <summary>
    ''' The tray icon is hidden here so it does not remain after the form has closed.
    ''' </summary>
    Private Sub Desk서비스메신저_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        NotifyIcon1.Visible = False
    End Sub
    ''' <summary>
    ''' Unsaved edits are offered as Yes (save through bt저장_Click), No (discard) or Cancel. The
    ''' close then runs the one-time cfgQNA check, saves the layout and clears the open-screen flag
    ''' that Load set.
    ''' </summary>
    Private Sub Desk서비스메신저_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The window is put back to Normal before 화면정보저장 runs at the end of this handler.
        Me.WindowState = FormWindowState.Normal
        If bt저장.Visible = True Then
            Select Case MsgBox(교체(131172), MsgBoxStyle.YesNoCancel, 교체(131204))
            Case MsgBoxResult.Yes
                bt저장_Click(sender, e)
            Case MsgBoxResult.No
            Case Else
                ' Cancelling keeps the form open and returns before the cfgQNA scan and before
                ' 화면정보저장, so nothing is recorded.
                e.Cancel = True : Exit Sub
            End Select
        End If
        '응답 100% 체크한다.
        If config.cfgQNA = 0 Then
            Dim k As Integer
            For k = 0 To fpS.RowCount - 1
                If fpS.Cells(k, hqk.pos(교체(131230), True, True)).Text = 교체(131238) Or fpS.Cells(k, hqk.pos(교체(131246), True, True)).Text = 교체(131254) Or fpS.Cells(k, hqk.pos(교체(131262), True, True)).Text = 교체(131270) Then
                    config.cfgQNA = 1 : util.cfg(교체(131278), 1)
                    Exit For
                End If
            Next
        End If
        화면정보저장()
        ' Paired with Load, which sets this flag to True.
        config.x질문과답변화면 = False
    End Sub
    ''' <summary>
    ''' Each tick re-enables the average-time label. Load starts this timer as one of its last
    ''' steps.
    ''' </summary>
    Private Sub Desk서비스메신저_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        config.x질문과답변화면 = True
        '보조창모드일경우 자동갱신해제
        If is보조창모드 Then
            ck자동갱신.Checked = False
            ck자동갱신.Visible = False
        End If
        Me.ContextMenu = ct팝업메뉴

        '단답형 응답
        Dim cl As CL답변모음 : cl = New CL답변모음
        hrk = cl.QNA배열()
        cb검색조건.DataSource = New String() {교체(131286), 교체(131310), 교체(131334), 교체(131358), 교체(131384)}

        ' An assistant window reads its layout from the key in hpv instead, so it keeps a size
        ' separate from the main window.
        If is보조창모드 Then
            hpt = hpv
        End If
        ' The layout is read with 기본화면설정 as the default. A value that is present but blank is
        ' replaced by 기본화면설정 on the next line.
        저장화면설정 = cfgRead(hpt, 기본화면설정, "")   '화면사이즈
        완료답변제외설정 = cfgRead(hpu, "", "")

        If 저장화면설정.Trim = "" Then 저장화면설정 = 기본화면설정
        '화면크기
        MainUt.F폼조정_독립(Me, drVAL(SUBS(저장화면설정, 9, 5), True), drVAL(SUBS(저장화면설정, 14, 5), True), drVAL(SUBS(저장화면설정, 5, 4), True), drVAL(SUBS(저장화면설정, 1, 4), True), False)
        ' Characters 1-4, 5-8, 9-13 and 14-18 of 저장화면설정 are the four numbers given to F폼조정_독립 above.
        ' Everything from character 19 on is the column-width list.
        칼럼폭설정 = SUBS(저장화면설정, 19, 10000000)

        ' A saved width list shorter than the default list is thrown away for the default. For
        ' example, 30 saved characters against 60 default characters means the default is used.
        If 칼럼폭설정.TrimEnd.Length < SUBS(기본화면설정, 19, 10000000).TrimEnd.Length Then
            칼럼폭설정 = SUBS(기본화면설정, 19, 10000000)
        End If

        hqk = New fp유틸(fp)
        ' Each row has three strings, and only a few rows fill the second one. Both tables must be
        ' assigned before fp정의 runs.
        hqk.spFIELD = New String(,) { _
        {교체(131408), "", ""}, _
        {교체(131412), 교체(131422), ""}, _
        {교체(131434), "", ""}, _
        {교체(131442), 교체(131452), ""}, _
        {교체(131460), "", ""}, _
        {교체(131464), "", ""}, _
        {교체(131478), "", ""}, _
        {교체(131494), "", ""}, _
        {교체(131500), "", ""}, _
        {교체(131514), "", ""}, _
        {교체(131532), "", ""}, _
        {교체(131546), "", ""}, _
        {교체(131562), "", ""}, _
        {교체(131578), "", ""}, _
        {교체(131594), "", ""}, _
        {교체(131606), "", ""}, _
        {교체(131622), "", ""}, _
        {교체(131638), 교체(131646), ""}, _
        {교체(131652), "", ""}, _
        {교체(131666), "", ""}, _
        {교체(131676), "", ""}, _
        {교체(131692), "", ""}, _
        {교체(131708), "", ""}, _
        {교체(131568), "", ""} _
        }
        hqk.spEXTEND = New String(,) { _
        {교체(131724), ""}, _
        {교체(131740), ""}, _
        {교체(131756), ""}, _
        {교체(131774), 교체(131786)} _
        }
        ' Runs before any hqk.pos call and any column formatting below.
        hqk.fp정의(False, True)

        fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, System.Windows.Forms.Cursors.Arrow)
        ' The sheet is locked with single-row selection, so a click picks a whole question row and
        ' cells cannot be edited.
        fpS.Protect = True ''''보호
        fpS.OperationMode = OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = Model.SelectionPolicy.Single
        fpS.SelectionUnit = Model.SelectionUnit.Row
        fpS.ColumnHeader.Rows.Item(0).HorizontalAlignment = CellHorizontalAlignment.Left
        fpS.ColumnHeader.Rows.Item(0).CellType = util_Farpoint.TxtCell

        fpS.Rows.Default.Resizable = False
        fp.ContextMenu = ct팝업메뉴


        ' With cfgFCOLOR 0 the grid uses the black skin and the system form colour. Any other
        ' value uses the yellow skin and the configured background, and F버튼색상처리 recolours the
        ' listed buttons to match.
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            F버튼색상처리(Me.BackColor, bt상호새로고침, bt닷넷FAQ, bt닷넷FAQ2, bt공지쓰기, bt상세도움말1, bt새로고침, bt수정, bt서비스등록, bt저장, bt종료)
        End If
        ' The input boxes always take the yellow skin's cell colour, whatever cfgFCOLOR is.
        tb질문.BackColor = util_Farpoint.YellowSkin.CellBackColor
        tb질문업체.BackColor = util_Farpoint.YellowSkin.CellBackColor
        tb질문업체정보.BackColor = util_Farpoint.YellowSkin.CellBackColor
        tb검색.BackColor = util_Farpoint.YellowSkin.CellBackColor
        Dim no As Integer
        For no = 0 To fpS.ColumnCount - 1
            ' Every column gets auto-sort except the three named ones, which fall into the empty
            ' Case and are left as they are.
            Select Case no
            Case hqk.pos(교체(131788), True, True), hqk.pos(교체(131796), True, True), hqk.pos(교체(131806), True, True)
            Case Else
                fpS.Columns(no).AllowAutoSort = True
            End Select
        Next

        ' Create a new CheckBoxCellType.
        Dim 완료txt As CellType.CheckBoxCellType = New CellType.CheckBoxCellType

        완료txt.ThreeState = False
        완료txt.TextTrue = 교체(131814)
        완료txt.TextFalse = ""

        ' The red text and the checkbox type are set through separate pos lookups. The same
        ' pattern repeats for 처리 and 취소: two-state boxes that show their text when checked and
        ' nothing when unchecked.
        fpS.Columns(hqk.pos(교체(131822), True, True)).ForeColor = Color.Red

        fpS.Columns(hqk.pos(교체(131830), True, True)).CellType = 완료txt

        ' Create a new CheckBoxCellType.
        Dim 처리txt As CellType.CheckBoxCellType = New CellType.CheckBoxCellType

        처리txt.ThreeState = False
        처리txt.TextTrue = 교체(131838)
        처리txt.TextFalse = ""

        fpS.Columns(hqk.pos(교체(131846), True, True)).ForeColor = Color.Red

        fpS.Columns(hqk.pos(교체(131856), True, True)).CellType = 처리txt

        Dim 취소txt As CellType.CheckBoxCellType = New CellType.CheckBoxCellType

        취소txt.ThreeState = False
        취소txt.TextTrue = 교체(131866)
        취소txt.TextFalse = ""

        fpS.Columns(hqk.pos(교체(131874), True, True)).ForeColor = Color.Red

        fpS.Columns(hqk.pos(교체(131882), True, True)).CellType = 취소txt

        ' Create a new ImageCellType.
        Dim imageType1 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()

        fpS.Columns(hqk.pos(교체(131890), True, True)).CellType = imageType1
        ' The earliest date is built from the first four characters of svSTARTYEAR plus a fixed
        ' suffix. The latest date is not limited, and the initial value is the server clock.
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) + 교체(131896))

        dt1.Value = config.x서버시계
        dt1.Format = DateTimePickerFormat.Custom
        '문자열 포맷 지정
        dt1.CustomFormat = 교체(131912)
        ' Auto refresh is on in normal mode and off in assistant mode.
        ck자동갱신.Checked = Not is보조창모드

        ' cb고정답변 gets its own QNA배열 result, requested separately from the one stored in hrk.
        cb단답형.DataSource = cl.QNA단답형DB(False, 116)
        cb고정답변.DataSource = cl.QNA배열()

        ' The two MAC menu items stay visible only for one xJIGWON value.
        If config.xJIGWON <> 교체(131948) Then
            ctm관련MAC등록자료.Visible = False : ctmMAC검색.Visible = False
        End If

        칼럼정보적용() : 화면초기화()
        ' 새로고침 restarts this timer itself, but it returns early if svRead fails. Enabling it here
        ' makes sure it runs in that case too.
        tm보조메신저요청.Enabled = True

        hpl = Now()
        Timer_2sec.Enabled = True

        ' Set as the last step of Load.
        hpy = True
    End Sub

    Private Sub 칼럼정보적용()
        Dim no As Integer, nWIDTH As Integer
        For no = 0 To fpS.Columns.Count - 1
            ' Column n reads characters n*3+1 to n*3+3. With 칼럼폭설정 "120080", column 0 gets width 120
            ' and column 1 gets width 80. A slice that yields 0 gives width 50.
            nWIDTH = drVAL(SUBS(칼럼폭설정, no * 3 + 1, 3), True)
            fpS.Columns(no).Width = IIf(nWIDTH = 0, 50, nWIDTH)
        Next
        칼럼폭설정 = SUBS(칼럼폭설정, fpS.Columns.Count * 3 + 1, 10000000)

        ' The menu item is ticked when the first character of 완료답변제외설정 matches the stored marker.
        ctm완료답변제외.Checked = SUBS(완료답변제외설정, 1, 1) = 교체(131956)
    End Sub

    Private Sub 화면초기화()
        hph = config.sv데모실상호.Trim : hpi = config.sv데모실전화.Trim
        ' The demo name falls back to the service name when it is blank or matches either of two
        ' fixed values.
        If hph = 교체(131962) Or hph = "" Or hph = "" Or hph.Trim = 교체(131978) Then hph = config.sv서비스상호
        ' A phone number of 7 characters or fewer, such as "123-456", is replaced by the service
        ' phone. "02-123-4567" is kept.
        If hpi.Length <= 7 Then hpi = config.sv서비스전화

        hqq = hph : hqs = hpi
        hqt = config.xCPU : hqu = ""
        hqo = 교체(131984) : hqp = 교체(131992)
        hqx = 교체(131998) : hra = 교체(132006) : hrb = 교체(132014) : hrc = 교체(132022) : hrd = 교체(132030)

        hqy = 교체(132038) : hqz = 교체(132046) : hqv = 교체(132054) : hqw = 교체(132062)
        hre = 교체(132066) : hrg = 교체(132070) : hrh = 교체(132078)


        lb상세도움말1.Text = "" : lb상세도움말2.Text = ""
        bt상세도움말1.Visible = False : bt상세도움말2.Visible = False

        bt추가.ForeColor = Color.Black
        ' All columns are shown again first, so the hide below always starts from a fully visible
        ' grid on every call.
        fpS.Columns(0, fpS.ColumnCount - 1).Visible = True

        If config.xJIGWON = 교체(132086) Then
            ' For that one xJIGWON value, every column from the named one through the last is
            ' hidden.
            fpS.Columns(hqk.pos(교체(132104), True, True), fpS.ColumnCount - 1).Visible = False
        End If

        화면정보체크()
        새로고침(p초기검색모드)
    End Sub


    '단순히 텍스트박스 목록을 하나 만들어 주는것이므로 tb=탭 사이 SQL로 조합하는것이다. 공백은 자동으로 제거된다.
    '네이버의 경우 다단계 or 와 and 를 혼합하여 사용한다. 느리기 때문에 좋은 방법은 아닌거 같다. 반드시 붙여서 입력해야 한다.
    Public Function F멀티조건SQL(ByVal c필드 As String, ByVal c검색열 As String) As String
        ' The search text is split on a separator, and each non-blank piece becomes one condition
        ' on c필드, appended in order. When drAT finds its token in the result, the last four
        ' characters are removed.
        Dim tb질문 As String() = Split(c검색열, 교체(132112))
        Dim SQL As String = 교체(132118)
        Dim i As Integer
        For i = 0 To tb질문.Length - 1
            ' Blank pieces, such as those from doubled or trailing separators, add no condition.
            If tb질문(i).Trim() = "" Then Continue For
            ' Single quotes are doubled so each piece stays inside its quoted literal. For
            ' example, it's becomes it''s.
            SQL = SQL + c필드 + 교체(132130) + tb질문(i).Trim.Replace("'", "''") + 교체(132144)
        Next
        If drAT(교체(132156), SQL, False) > 0 Then SQL = SUBS(SQL, 1, SQL.Length - 4)
        Return SQL
    End Function
    ''' <summary>
    ''' The parameter shadows the field of the same name. 화면초기화 passes the field's value, and any
    ''' other call without an argument gets -1.
    ''' </summary>
    Private Sub 새로고침(Optional ByVal p초기검색모드 As Integer = -1)
        hpl = Now()

        Try
            bt전담직원.Text = Initial.svRead(교체(132166), False)
        Catch ex As Exception
            ' If reading the staff name fails, the whole refresh is skipped: bt수정, the timer and
            ' the list stay as they were, while hpl has already been updated.
            Exit Sub
        End Try

        config.OCommMsgBank.set초기화(교체(132198))


        bt수정.Visible = False

        ' The timer is paused while 자료조회 runs and started again afterwards, which also restarts
        ' its interval. bt수정 is hidden for the same span.
        tm보조메신저요청.Stop()
        자료조회(p초기검색모드)
        tm보조메신저요청.Start()

        bt수정.Visible = True
    End Sub

End Class
