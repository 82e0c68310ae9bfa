Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports VelnoLia.util

Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set in F기본정보설정 from the demo-room name and phone, each falling back to the service name or
    ''' phone, and then copied into 질문qid and 질문업체.
    ''' </summary>
    Dim inc, ind As String

    Dim inh As Date
    ''' <summary>
    ''' Saved width string for the main grid, three characters per column from the start, read by
    ''' F칼럼설정.
    ''' </summary>
    Dim 주폭설정 As String
    ''' <summary>
    ''' inm holds the settings read in Load under key ino, with inn as the default; inq and inr feed
    ''' the two menu checks in F칼럼설정.
    ''' </summary>
    Dim inm, inn, ino, inq, inr As String
    ''' <summary>
    ''' Raised only as the last step of Load, after every grid, control and timer has been set up.
    ''' </summary>
    Dim is로드완료 As Boolean
    Dim ipb As String
    ''' <summary>
    ''' Receives QNA배열 from a CL답변모음 built in Load.
    ''' </summary>
    Dim ipj() As String

    Private Sub Desk전자충전관리_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' When the save button is visible, asks before closing: Yes saves first and then closes, No
    ''' closes without saving, and any other answer cancels the close and returns before fn윈도우닫기시,
    ''' so that cleanup runs only when the form really closes.
    ''' </summary>
    Private Sub Desk전자충전관리_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The window is put back to normal size first, before the prompt and before fn윈도우닫기시.
        Me.WindowState = FormWindowState.Normal
        If bt저장보내기.Visible = True Then
            Select Case MsgBox(LNG(537), MsgBoxStyle.YesNoCancel, LNG(538))
                Case MsgBoxResult.Yes
                    bt저장보내기_Click(sender, e)
                Case MsgBoxResult.No
                Case Else
                    ' Setting Cancel keeps the form open, and the Exit Sub skips the closing
                    ' routine below.
                    e.Cancel = True
                    '-------------------------------
                    Exit Sub
            End Select
        End If
        fn윈도우닫기시()
    End Sub

    ''' <summary>
    ''' Builds everything in a fixed order: saved layout, the two column helpers, grid styling, skin
    ''' colours, cell types, the date picker, then F칼럼설정 and F기본정보설정, and only then the timer and
    ''' the ready flag.
    ''' </summary>
    Private Sub Desk전자충전관리_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        x질문과답변화면 = True
        Me.ContextMenu = Me.ct팝업메뉴

        Dim 콤보박스체크, 버튼체크, 화살표체크, 추가체크1, 추가체크2, 이미지체크 As CellType.ICellType
        Dim ii As Integer
        '--------------------------------------------
        Dim 클래스_답변모음 As CL답변모음 = New CL답변모음
        ipj = 클래스_답변모음.QNA배열
        '--------------------------------------------
        inm = cfgRead(ino, inn, "")
        If inm.Trim = "" Then inm = inn
        ' The first 18 characters carry the form geometry: slices 9–13 and 14–18 are passed first,
        ' then 5–8 and 1–4.
        F폼조정_독립(Me, drVAL(SUBS(inm, 9, 5), True), drVAL(SUBS(inm, 14, 5), True), drVAL(SUBS(inm, 5, 4), True), drVAL(SUBS(inm, 1, 4), True), False)

        ' Everything from position 19 onward is the column-width string.
        주폭설정 = SUBS(inm, 19, 10000000)
        ' A saved width string shorter than the default, after trailing spaces are trimmed, is
        ' thrown away for the default one. A saved setting that covers fewer columns than the grid
        ' now has would otherwise leave the extra columns at the 50 fallback.
        If 주폭설정.TrimEnd().Length < SUBS(inn, 19, 10000000).TrimEnd().Length Then
            주폭설정 = SUBS(inn, 19, 10000000)
        End If
        '-------------------------------------------------------------------
        fp계좌조회유틸 = New fp유틸(Fp계좌조회)
        With fp계좌조회유틸
            ' The account grid is laid out from these four entries through fp계좌조회유틸.
            .spFIELD = New String(,) { _
                               {"상호", "", ""}, _
                               {"일자요일", "", ""}, _
                               {"수량금액", "SUM(그룹건수),SUM(그룹금액)", ""}, _
                               {"건수금액", "그룹건수,그룹금액", ""}}
            .spEXTEND = New String(,) {{vbTab, ""}}
            .fp정의(False, True)
        End With
        '-------------------------------------------------------------------
        fpS유틸 = New fp유틸(fp)
        ' The main grid's columns are defined through fpS유틸; the pos calls later in Load and in
        ' F기본정보설정 look columns up by these names.
        With fpS유틸
            .spFIELD = New String(,) { _
                                {"서비스전화00", "", ""}, _
                                {"서비스전화01", "", ""}, _
                                {"서비스전화02", "", ""}, _
                                {"IP주소", "", ""}, _
                                {"컴수량", "", ""}, _
                                {"CPU", "", ""}, _
                                {"운영형태", "", ""}, _
                                {"메모리", "", ""}, _
                                {"하드디스크", "", ""}, _
                                {"OS버전", "", ""}, _
                                {"L크기", "", ""}, _
                                {"전화번호", "", ""}, _
                                {"노트북여부", "", ""}, _
                                {"판매실", "", ""}, _
                                {"서비스실", "", ""}, _
                                {"에이전트", "", ""}, _
                                {"A설치일", "", ""}, _
                                {"충전금액", "", ""}, _
                                {"약정개월", "", ""}, _
                                {"최초금액", "", ""}, _
                                {"할부개월", "", ""}, _
                                {"입력시간", "", ""}, _
                                {"수정시간", "", ""}, _
                                {"입력자", "", ""}, _
                                {"수정자", "", ""}, _
                                {"고객고유번호", "", ""}, _
                                {"장치구분", "", ""}, _
                                {"B별명", "", ""}, _
                                {"B키", "", ""}, _
                                {"BE구분명", "", ""}, _
                                {"BC구분명", "", ""}}
            .spEXTEND = New String(,) { _
                                {"CNT", ""}, _
                                {"RowType", ""}, _
                                {"RowPosition", ""}, _
                                {"RowNO", ""}, _
                                {"화면넓이조정", "0"}}
            .fp정의(False, True)
        End With
        '-------------------------------------------------------------------

        '-----------------------------------------------------------------
        fp.SetCursor(CursorType.Normal, Cursors.Arrow)
        ' With the sheet protected and every cell locked by default, only columns unlocked below
        ' can be edited.
        Fp계좌조회S.Protect = True
        Fp계좌조회S.DefaultStyle.Locked = True
        Fp계좌조회S.SelectionUnit = SelectionUnit.Row
        Fp계좌조회S.OperationMode = OperationMode.SingleSelect
        Fp계좌조회S.ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
        Fp계좌조회S.ColumnHeader.Rows(0).CellType = TxtCell
        Fp계좌조회S.Rows.Default.Resizable = False

        Fp계좌조회S.Columns(0).Width = 67
        Fp계좌조회S.Columns(2).Width = 60
        Fp계좌조회S.Columns(3).Width = 27
        ' Column 1 takes whatever width is left. For a 300-wide grid: 300 - 67 - 60 - 27 - 20 =
        ' 126.
        Fp계좌조회S.Columns(1).Width = Fp계좌조회.Width - Fp계좌조회S.Columns(0).Width - Fp계좌조회S.Columns(2).Width - Fp계좌조회S.Columns(3).Width - 20
        ' Hides every column from 입금주 through the last one.
        Fp계좌조회S.Columns(fp계좌조회유틸.pos("입금주", True, True), Fp계좌조회S.Columns.Count - 1).Visible = False
        Fp계좌조회S.RowHeader.Visible = False
        Fp계좌조회S.ColumnHeader.Visible = False

        fpS.Protect = True
        fpS.OperationMode = OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = SelectionPolicy.Single
        fpS.SelectionUnit = SelectionUnit.Row
        fpS.ColumnHeader.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Left
        fpS.ColumnHeader.Rows(0).CellType = TxtCell
        fpS.Rows.Default.Resizable = False

        fp.ContextMenu = Me.ct팝업메뉴

        '--------------------------------------------------------------------------
        fpAIS.Protect = True
        fpAI.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        fpAIS.ColumnHeaderVisible = False
        fpAIS.OperationMode = OperationMode.Normal
        fpAIS.DefaultStyle.Locked = True
        fpAIS.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        fpAIS.DefaultStyle.CellType = TxtCellWordwrap
        fpAIS.ColumnCount = 3
        fpAIS.Columns(0).Width = 65
        ' The two text columns split the space left after the row header, column 0 and a 20
        ' margin. For a 400-wide grid with a 40-wide row header: (400 - 40 - 65 - 20) / 2 = 137.5
        ' each.
        fpAIS.Columns(1).Width = (fpAI.Width - fpAIS.RowHeader.Columns(0).Width - fpAIS.Columns(0).Width - 20) / 2
        fpAIS.Columns(2).Width = fpAIS.Columns(1).Width
        '--------------------------------------------------------------------------

        '-------------------------------------------------------------------------------------------
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt새로고침, Me.bt수정답하기, Me.bt서비스등록, Me.bt저장보내기, Me.bt종료)
        End If
        ' The text boxes always take the yellow skin's cell colour, whatever skin the grid uses.
        tb질문.BackColor = YellowSkin.CellBackColor
        tb질문업체.BackColor = YellowSkin.CellBackColor
        tb질문업체정보.BackColor = YellowSkin.CellBackColor
        tb검색.BackColor = YellowSkin.CellBackColor
        '--------------------------------------------------------------------------
        For ii = 0 To fpS.ColumnCount - 1
            Select Case ii
                Case fpS유틸.pos("상담내용", True, True), fpS유틸.pos("에이전트", True, True), fpS유틸.pos("A설치일", True, True)
                Case Else
                    fpS.Columns(ii).AllowAutoSort = True
            End Select
        Next
        '--------------------------------------------------------------------------
        콤보박스체크 = New CellType.CheckBoxCellType
        CType(콤보박스체크, CellType.CheckBoxCellType).ThreeState = False
        CType(콤보박스체크, CellType.CheckBoxCellType).TextTrue = "완료" & Chr(13) & "제외"
        CType(콤보박스체크, CellType.CheckBoxCellType).TextFalse = ""
        fpS.Columns(fpS유틸.pos("서비스전화02", True, True)).ForeColor = System.Drawing.Color.Red
        fpS.Columns(fpS유틸.pos("서비스전화02", True, True)).CellType = 콤보박스체크
        ' Unlocked so this check column can be toggled even though the sheet is protected.
        fpS.Columns(fpS유틸.pos("서비스전화02", True, True)).Locked = False
        '--------------------------------------------------------------------------
        화살표체크 = New CellType.CheckBoxCellType
        CType(화살표체크, CellType.CheckBoxCellType).ThreeState = False
        CType(화살표체크, CellType.CheckBoxCellType).TextTrue = "상향"
        CType(화살표체크, CellType.CheckBoxCellType).TextFalse = ""
        fpS.Columns(fpS유틸.pos("서비스전화01", True, True)).ForeColor = System.Drawing.Color.Red
        fpS.Columns(fpS유틸.pos("서비스전화01", True, True)).CellType = 화살표체크
        ' Also unlocked and editable; 서비스전화00 below gets the same kind of cell but stays locked,
        ' so it only shows its value.
        fpS.Columns(fpS유틸.pos("서비스전화01", True, True)).Locked = False

        '--------------------------------------------------------------------------
        버튼체크 = New CellType.CheckBoxCellType
        CType(버튼체크, CellType.CheckBoxCellType).ThreeState = False
        CType(버튼체크, CellType.CheckBoxCellType).TextTrue = "상향"
        CType(버튼체크, CellType.CheckBoxCellType).TextFalse = ""
        fpS.Columns(fpS유틸.pos("서비스전화00", True, True)).ForeColor = System.Drawing.Color.Red
        fpS.Columns(fpS유틸.pos("서비스전화00", True, True)).CellType = 버튼체크

        '--------------------------------------------------------------------------
        추가체크1 = New CellType.CheckBoxCellType
        CType(추가체크1, CellType.CheckBoxCellType).ThreeState = False
        CType(추가체크1, CellType.CheckBoxCellType).TextTrue = "확인4"
        CType(추가체크1, CellType.CheckBoxCellType).TextFalse = ""
        fpS.Columns(fpS유틸.pos("체크열4", True, True)).ForeColor = System.Drawing.Color.Red
        fpS.Columns(fpS유틸.pos("체크열4", True, True)).CellType = 추가체크1

        '--------------------------------------------------------------------------
        추가체크2 = New CellType.CheckBoxCellType
        CType(추가체크2, CellType.CheckBoxCellType).ThreeState = False
        CType(추가체크2, CellType.CheckBoxCellType).TextTrue = "확인5"
        CType(추가체크2, CellType.CheckBoxCellType).TextFalse = ""
        fpS.Columns(fpS유틸.pos("체크열5", True, True)).ForeColor = System.Drawing.Color.Red
        fpS.Columns(fpS유틸.pos("체크열5", True, True)).CellType = 추가체크2

        이미지체크 = New CellType.ImageCellType
        fpS.Columns(fpS유틸.pos("입력자", True, True)).CellType = 이미지체크
        '--------------------------------------------------------------------------

        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "-1-1")
        dt1.Value = config.x서버시계

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy-MM-dd"

        ' Auto refresh starts checked.
        ck자동갱신.Checked = True
        cb자주사용.DataSource = 클래스_답변모음.QNA단답형DB(True, 116)

        F칼럼설정()
        F기본정보설정()

        tm1Sec.Enabled = True
        ' inh records the moment the timer was switched on.
        inh = Now()

        '--------------------------------------------------------------------------
        is로드완료 = True
    End Sub

    ''' <summary>
    ''' Applies the saved column widths and restores the two menu checks from their own saved
    ''' setting.
    ''' </summary>
    Private Sub F칼럼설정()
        Dim n, c As Integer
        For n = 0 To fpS.Columns.Count - 1
            ' Column n reads three characters starting at n*3+1, so column 0 reads 1–3 and column
            ' 2 reads 7–9. A slice that gives 0 gets a width of 50.
            c = drVAL(SUBS(주폭설정, n * 3 + 1, 3), True)
            fpS.Columns(n).Width = IIf(c = 0, 50, c)
        Next

        Dim s As String = cfgRead(inr, inq, "")

        ' An empty setting falls back to the default inq.
        If s = "" Then s = inq
        ctm제외보기.Checked = BooIF(SUBS(s, 1, 1) = "Ȯ", True, False)
        ' The two checks test the same first character in opposite ways: 제외보기 is checked only on
        ' its own marker, while 충전완료제외 is checked unless the character is its marker.
        ctm충전완료제외.Checked = BooIF(SUBS(s, 1, 1) = "Ⱦ", False, True)

    End Sub

    ''' <summary>
    ''' Fills the default contact and company values, resets column visibility for the current role,
    ''' and then starts the query setup.
    ''' </summary>
    Private Sub F기본정보설정()
        lb안내.Text = ""
        '==========================================
        inc = sv데모실상호.Trim
        ind = sv데모실전화.Trim
        ' The demo-room name is replaced by the service name when it is empty or equals one of the
        ' listed placeholder texts.
        If inc = "서비스담당자 정보가 없읍" Or inc = "" Or inc = "" Or inc.Trim = "(주)예시상사(주)" Then
            inc = sv서비스상호
        End If
        ' A phone number of seven characters or fewer, such as "123-4567" (8) kept but "1234567"
        ' (7) replaced, falls back to the service phone.
        If ind.Length <= 7 Then
            ind = sv서비스전화
        End If
        질문qid = inc : 질문업체 = ind
        질문자 = xCPU
        질문입력시간 = "0.0.9005" '-버젼
        답변입력시간 = "상담담당자"
        답변at = "예시 연구소"
        ipb = "000-00-00000"
        답변업체정보 = "홍길동"
        ipd = "예시시 예시구 예시로 1"
        요청정보 = "서비스"
        답변자 = "소프트웨어"
        답변업체 = "http://www.sample.example"
        iow = "000-000-0000"
        답변am = "http://web.sample.example"
        결과정보 = "예시 전산"
        고객휴대전화 = "예시 홈페이지"
        고객이메일정보 = "예시 슬로건"

        bt추가답하기.ForeColor = Color.Black
        ' All columns are made visible first, so that the role check below starts from a full grid
        ' each time this runs.
        fpS.Columns(0, fpS.ColumnCount - 1).Visible = True
        If config.xJIGWON = "자원" Then
            ' For this role, every column from A설치일 through the last one is hidden.
            fpS.Columns(fpS유틸.pos("A설치일", True, True), fpS.ColumnCount - 1).Visible = False
        End If
        F조회하기_준비(-1)

        '---------------------------
    End Sub

    ''' <summary>
    ''' Builds one bracketed OR group of LIKE tests, one for each tab-separated keyword, for the
    ''' given field.
    ''' </summary>
    Public Function F멀티조건SQL(ByVal c필드 As String, ByVal c검색열 As String) As String
        Dim s, sa() As String
        Dim ii As Integer
        sa = Split(c검색열, vbTab)

        s = "("
        For ii = 0 To sa.Length - 1
            If sa(ii).Trim = "" Then Continue For '공백
            ' Blank keywords are skipped, and single quotes are doubled so each keyword stays
            ' inside its SQL literal. For field 상호 and keywords "ab", tab, "c'd": "((상호 LIKE
            ' '%ab%') OR (상호 LIKE '%c''d%'))".
            s = s & "(" & c필드 & " LIKE '%" & sa(ii).Trim.Replace("'", "''") & "%') OR "
        Next ii

        ' Only when at least one test was added are the last four characters, the trailing " OR ",
        ' cut off and the group closed.
        If drAT(" OR ", s, False) > 0 Then
            s = SUBS(s, 1, s.Length - 4) & ")" '마지막 OR와 공백제거
        Else
            s = "(1=1)"
        End If
        F멀티조건SQL = s
    End Function
End Class
