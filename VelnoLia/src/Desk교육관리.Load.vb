Partial Public Class Desk교육관리
    Inherits System.Windows.Forms.Form

    '
    Dim m_화면설정기본값 As String = ""
    ''' <summary>
    ''' m_화면설정키 is the config key under which Desk교육관리_FormClosing stores the window and column layout, and from which
    ''' F화면배치복원 reads it back.
    ''' </summary>
    Dim m_화면설정키 As String = "Desk교육관리"
    ''' <summary>
    ''' Holds the layout string read in F화면배치복원; Desk교육관리_FormClosing compares against it so that an unchanged layout is
    ''' not written again.
    ''' </summary>
    Dim m_화면설정값 As String
    ''' <summary>
    ''' Holds only the column-width part of the layout string, from character 19 on, with three
    ''' characters per column.
    ''' </summary>
    Dim m_열너비설정 As String
    '
    '
    '
    '
    Private Sub Desk교육관리_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restores the window first so that the Height, Width, Top and Left saved below are the
        ' normal bounds and not those of a maximized or minimized window.
        Me.WindowState = FormWindowState.Normal
        Dim sz As String = ""
        '
        sz &= drSTR(Me.Height, 4)              '1~4
        ' The layout string has fixed fields: height in characters 1–4, width in 5–8, top in 9–13,
        ' left in 14–18, then the column widths; F화면배치복원 reads it back at the same offsets.
        sz &= drSTR(Me.Width, 4)               '5~4
        sz &= drSTR(Me.Top, 5)                '9~5
        sz &= drSTR(Me.Left, 5)               '14~5
        For i As Integer = 0 To Me.fpS.Columns.Count - 1
            sz &= drSTR(Me.fpS.Columns(i).Width, 3) '19 ~ 3
        Next
        '
        If m_화면설정값 <> sz Then cfg(m_화면설정키, sz)
        cfg("문자발송기본문", tb문자발송.Text)
        '
        Dim rx As Integer
        ' bt저장 acts as the unsaved-changes flag; F교육목록조회 disables it after every load, so a form that
        ' has only been browsed closes without asking.
        If bt저장.Enabled Then
            Dim msgRET As MsgBoxResult
            msgRET = MsgBox("저장(√)를 클릭하지 않았습니다." _
                            & vbCrLf & "저장하시려면?" _
                            , MsgBoxStyle.YesNoCancel _
                            , "종료확인")
            Select Case msgRET
                Case MsgBoxResult.Yes
                    ' Yes saves through bt저장_Click and lets the close go on; No closes without saving;
                    ' Cancel sets e.Cancel and keeps the form open.
                    bt저장_Click(sender, e)
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        If fpS.RowCount > 0 Then
            rx = fpS.ActiveRowIndex
        End If
    End Sub
    '
    Private Sub Desk교육관리_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' The order matters: F그리드정의 builds the grid columns before F화면배치복원 applies the stored widths to
        ' those columns.
        Me.Text = p교육장소 & " 교육관리"
        F그리드정의()
        F화면배치복원()
        '
        dt검색.MinDate = CTOD(util.drSTR(svSTARTYEAR, 4) & "년01월01일")
        dt접수.Value = x가상시계
        dt교육일정.MinDate = Today
        tb문자발송.Text = cfgRead("문자발송기본문", "", "")
        '
        If p교육장소 <> "무안" Then bt입금확인창.Visible = False

        '
        Dim cn As New OleDb.OleDbConnection(HostConnStr)
        ' One connection serves both the schedule combo fill and the first grid load, and is
        ' closed once both are done.
        cn.Open()
        Show교육일정(cn) '일정콤보설정
        ' The first load passes the first 10 characters of the selected schedule as s일정, so it
        ' takes F교육목록조회's second branch; if the combo is empty, it falls back to the date search.
        F교육목록조회(cn, "", UTIL.drLEFT(cb교육일정.Text, 10))
        cn.Close()

        '거래처입력으로 넘어온경우 거래처 찾아 세팅
        If p거래처코드 > 0 Then
            ' Opening with a client code fills the input boxes with that client's business number
            ' and name and puts the code in lb거래처.
            tb사업자번호.Text = DBUtil.GuraeRead("사업자번호", p거래처코드, False, False)
            tb거래처.Text = DBUtil.GuraeRead("거래처", p거래처코드, False, False)
            lb거래처.Text = p거래처코드
        End If
        cb기초회계.SelectedIndex = 0
        ' m_로드완료 becomes True only after every load step above has finished.
        m_로드완료 = True

    End Sub
    '
    Private Sub F그리드정의()
        m_열위치 = New fp유틸(fp)
        '
        m_열위치.spFIELD = New String(,) _
             {{"선택", "", ""}, _
              {"교육구분", "", ""}, _
              {"거래처코드", "", ""}, _
              {"사업자번호", "", ""}, _
              {"거래처", "", ""}, _
              {"접수일자", "", ""}, _
              {"접수시간", "", ""}, _
              {"접수자ID", "", ""}, _
              {"교육일정", "", ""}, _
              {"회계하드", "", ""}, _
              {"기초회계", "", ""}, _
              {"인터넷", "", ""}, _
              {"빔프로젝터", "", ""}, _
              {"LAN선", "", ""}, _
              {"전원선", "", ""}, _
              {"총 교육인원", "", ""}, _
              {"하드사용인원", "", ""}, _
              {"거래명세서", "", ""}, _
              {"세금계산서", "", ""}, _
              {"입금확인", "", ""}, _
              {"입금액", "", ""}, _
              {"이월액", "", ""}, _
              {"사업장주소", "", ""}, _
              {"연락처", "", ""}, _
              {"담당자", "", ""}}
        ' Adds a "전체입금" column that goes with "입금확인"; it is the only column unlocked below.
        m_열위치.spEXTEND = New String(,) { _
        {"입금확인", "전체입금"}}

        'FP 속성부여
        m_열위치.fp정의(False, True)

        'CheckBox 선택, 전체선택
        Dim t As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        t.ThreeState = False
        t.TextTrue = "*"
        t.TextFalse = ""
        ' Column 0 is a two-state selection checkbox that shows "*" when ticked; its header reads
        ' "★".
        fpS.Columns(0).CellType = t
        fpS.ColumnHeader.Cells(0, 0).Text = "★"

        fpS.Columns(m_열위치.pos("전체입금", True, True)).Locked = False

        ' With Protect on and every cell locked by default, no grid cell can be edited except
        ' those in the "전체입금" column unlocked above.
        fpS.Protect = True
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fpS.Rows.Default.Resizable = False
        ' The selection column stays fixed while scrolling, and sorting is turned on from column
        ' 1, so the checkbox column cannot be sorted.
        fpS.FrozenColumnCount = 1 '첫번째는 선택, 전체선택
        For i As Integer = 1 To fpS.ColumnCount - 1
            fpS.Columns(i).AllowAutoSort = True
        Next


        ' Hides the "사업자번호" column.
        fpS.Columns(m_열위치.pos("사업자번호", True, True)).Visible = False

    End Sub
    '
    Private Sub F화면배치복원()
        ' If the saved layout is blank, the layout string in m_화면설정기본값 is used instead.
        m_화면설정값 = cfgRead(m_화면설정키, m_화면설정기본값, "")
        If m_화면설정값.Trim = "" Then m_화면설정값 = m_화면설정기본값

        ' The stored fields are passed in the order top (9–13), left (14–18), width (5–8), height
        ' (1–4).
        Call F폼조정_독립(Me _
                 , drVAL(SUBS(m_화면설정값, 9, 5), True) _
                 , drVAL(SUBS(m_화면설정값, 14, 5), True) _
                 , drVAL(SUBS(m_화면설정값, 5, 4), True) _
                 , drVAL(SUBS(m_화면설정값, 1, 4), True) _
                 , False)

        m_열너비설정 = SUBS(m_화면설정값, 19, 10000000)
        ' A stored layout without column widths takes its widths from m_화면설정기본값, even when the window
        ' size came from the stored value.
        If m_열너비설정.Trim.Length = 0 Then m_열너비설정 = SUBS(m_화면설정기본값, 19, 10000000)


        Dim w As Integer
        '
        For i As Integer = 0 To fpS.Columns.Count - 1
            ' Column i reads characters i*3+1 to i*3+3; for example, column 2 reads characters
            ' 7–9, and a stored "085" gives a width of 85.
            w = drVAL(SUBS(m_열너비설정, i * 3 + 1, 3), True)
            ' A width of zero or less becomes 30, so no column is left collapsed.
            fpS.Columns(i).Width = IIf(w <= 0, 30, w)
        Next
        '
    End Sub
    '
    Private Sub F교육목록조회(ByVal cn As OleDb.OleDbConnection _
                      , Optional ByVal s검색 As String = "" _
                      , Optional ByVal s일정 As String = "")
        Me.Cursor = Cursors.WaitCursor
        Dim r As OleDb.OleDbDataAdapter
        Dim t As DataTable
        Dim s As String
        Dim v As String

        ' The three modes are tried in order: the search text is matched against 거래처코드 (newest
        ' receipt first), the schedule text against 교육일정, or else the date picker against 접수일자.
        If s검색 <> "" Then
            v = s검색
            s = "Select * From 교육관리 Where 거래처코드 = ? And 교육장소 = ? Order By 접수일자 Desc"
        ElseIf s일정 <> "" Then
            v = s일정
            s = "Select * From 교육관리 Where 교육일정 = ? And 교육장소 = ? Order By 거래처코드 Desc"
        Else
            v = DTOC4(dt검색.Value, False)
            s = "Select * From 교육관리 Where 접수일자 = ? And 교육장소 = ? Order By 거래처코드 Desc"
        End If

        r = New OleDb.OleDbDataAdapter(s, cn)
        ' OleDb matches parameters by position, not by name, so these two must stay in the same
        ' order as the two ? marks.
        r.SelectCommand.Parameters.AddWithValue("@p1", v)
        ' A Nothing venue is sent as an empty string.
        r.SelectCommand.Parameters.AddWithValue("@p2", If(p교육장소, ""))
        t = New DataTable
        r.Fill(t)

        Dim ss As String
        ' Setting RowCount to 0 first clears the previous result before the grid is resized for
        ' the new rows.
        fpS.RowCount = 0
        fpS.RowCount = t.Rows.Count

        For i As Integer = 0 To t.Rows.Count - 1
            With t.Rows(i)
                fpS.Cells(i, m_열위치.pos("관리코드", True, True)).Text = .Item("관리코드")
                fpS.Cells(i, m_열위치.pos("거래처코드", True, True)).Text = NullToStr(.Item("거래처코드"))
                fpS.Cells(i, m_열위치.pos("사업자번호", True, True)).Text = NullToStr(.Item("사업자번호"))
                fpS.Cells(i, m_열위치.pos("거래처", True, True)).Text = NullToStr(.Item("거래처"))
                fpS.Cells(i, m_열위치.pos("접수일자", True, True)).Text = NullToStr(.Item("접수일자"))
                fpS.Cells(i, m_열위치.pos("접수시간", True, True)).Text = NullToStr(.Item("접수시각"))
                fpS.Cells(i, m_열위치.pos("회계하드", True, True)).Text = NullToStr(.Item("회계하드"))
                fpS.Cells(i, m_열위치.pos("입금확인", True, True)).Text = NullToStr(.Item("입금확인"))
                fpS.Cells(i, m_열위치.pos("담당자", True, True)).Text = NullToStr(.Item("담당자"))
                fpS.Cells(i, m_열위치.pos("연락처", True, True)).Text = NullToStr(.Item("연락처"))
                fpS.Cells(i, m_열위치.pos("접수자ID", True, True)).Text = NullToStr(.Item("접수자ID"))
                fpS.Cells(i, m_열위치.pos("이월액", True, True)).Text = NullToStr(.Item("이월액"))
                fpS.Cells(i, m_열위치.pos("교육구분", True, True)).Text = NullToStr(.Item("교육구분"))
                fpS.Cells(i, m_열위치.pos("교육일정", True, True)).Text = NullToStr(.Item("교육일정"))
                fpS.Cells(i, m_열위치.pos("인터넷", True, True)).Text = NullToStr(.Item("인터넷"))
                fpS.Cells(i, m_열위치.pos("빔프로젝터", True, True)).Text = NullToStr(.Item("빔프로젝터"))
                fpS.Cells(i, m_열위치.pos("LAN선", True, True)).Text = NullToStr(.Item("LAN선"))
                fpS.Cells(i, m_열위치.pos("전원선", True, True)).Text = NullToStr(.Item("전원선"))
                ' PCdata holds one flag per character: character 1 is 거래명세서, 2 is 세금계산서 and 3 is
                ' 기초회계; for example, "101" marks the first and third with "*".
                ss = NullToStr(.Item("PCdata"))

                fpS.Cells(i, m_열위치.pos("거래명세서", True, True)).Text = StrIF(SUBS(ss, 1, 1) = "1", "*", "")
                fpS.Cells(i, m_열위치.pos("세금계산서", True, True)).Text = StrIF(SUBS(ss, 2, 1) = "1", "*", "")
                fpS.Cells(i, m_열위치.pos("기초회계", True, True)).Text = StrIF(SUBS(ss, 3, 1) = "1", "*", "")
                fpS.Cells(i, m_열위치.pos("총 교육인원", True, True)).Text = NullToStr(.Item("교육인원"))
                fpS.Cells(i, m_열위치.pos("하드사용인원", True, True)).Text = NullToStr(.Item("하드인원"))
                fpS.Cells(i, m_열위치.pos("입금액", True, True)).Text = NullToNum(.Item("입금액"))
                fpS.Cells(i, m_열위치.pos("관리번호", True, True)).Text = CStr(.Item("관리번호"))

            End With
            '입금확인여부가 "입금확인완료"이면 글씨색깔을 회색으로 표시
            If fpS.Cells(i, m_열위치.pos("입금확인", True, True)).Text = "입금확인완료" Then fpS.Rows(i).ForeColor = Color.Silver

            ' An empty payment status is shown in orange.
            If fpS.Cells(i, m_열위치.pos("입금확인", True, True)).Text.Trim.Length = 0 Then
                fpS.Cells(i, m_열위치.pos("입금확인", True, True)).BackColor = Color.Orange
                fpS.Cells(i, m_열위치.pos("입금확인", True, True)).ForeColor = Color.White
            End If
            ' An empty amount turns the status cell blue; this check runs after the orange one, so
            ' a row with both fields empty ends up blue.
            If fpS.Cells(i, m_열위치.pos("입금액", True, True)).Text.Trim.Length = 0 Then
                fpS.Cells(i, m_열위치.pos("입금확인", True, True)).BackColor = Color.Blue
                fpS.Cells(i, m_열위치.pos("입금확인", True, True)).ForeColor = Color.White
            End If
        Next
        '
        bt추가.Enabled = True
        ' Every load returns the form to browse mode: search on, input group off and save off,
        ' which also stops Desk교육관리_FormClosing from asking to save.
        bt수정.Enabled = True
        bt삭제.Enabled = True
        gb검색.Enabled = True
        gb입력.Enabled = False
        bt저장.Enabled = False
        bt종료.Text = "√종료"
        fp.Enabled = True
        '
        Me.Cursor = Cursors.Arrow

    End Sub
    '
    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Dim cn As New OleDb.OleDbConnection(HostConnStr)
        cn.Open()
        ' Searching by the trimmed text box value always takes F교육목록조회's first branch; an empty box
        ' falls through to the date search, since the schedule argument is left empty.
        F교육목록조회(cn, tb검색.Text.Trim)
        cn.Close()
    End Sub
    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Key value 13 is Enter, so pressing Enter in the search box runs the same search as the
        ' button.
        If e.KeyValue = Keys.Enter Then bt검색_Click(sender, e)
    End Sub
End Class
