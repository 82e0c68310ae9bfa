' Runs a window for managing web login accounts stored in the WEBHISW table. On load it defines
' the grid columns through fp유틸, restores the saved window size, position and column widths, and
' fills the grid through WebID조회5, which every button reuses to reload after a change. Deletion
' works on rows ticked in column 0. Password reset and the 번호1/번호2 edit act on the active row
' only. On closing, the current geometry is packed into one fixed-width string and saved again if
' it changed.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.ComponentModel

Public Class WEBID
    ''' <summary>
    ''' Emptied on every reload.
    ''' </summary>
    Dim mnPREVc As Integer() = {}
    Dim mflgLOADEDx As Boolean = False
    ''' <summary>
    ''' Maps column titles to grid positions. It must be created in Load before any pos lookup, and
    ''' every handler depends on it.
    ''' </summary>
    Dim xFieldSET As fp유틸
    Dim mcfg환자그리드 As String
    Dim mcfg가변창 As String = ""
    Dim mcfgDEFPOS As String = ""
    Dim mcfgPOS As String = "WEBID"

    Dim mcfgFPread As String
    Dim frm출력 As frmPRINT
    Dim mdt As New DataTable
    Dim dt2 As New DataTable

    Public Sub New()
        MyBase.New()

        '이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        '초기화 코드를 InitializeComponent() 호출 뒤에 추가하십시오.

    End Sub

    '폼이 로드되면 폼을 지우고 이벤트를 작동시킨다.
    Private Sub WEB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only these two config.xJIGWON values show the delete button, and the 삭제 grid column
        ' follows the same visibility below.
        If config.xJIGWON = "MEDI" Or config.xJIGWON = "Dr.n" Then
            bt삭제.Visible = True
        Else
            bt삭제.Visible = False
        End If

        '스프레드 컨트롤 을 편리하게 쓰기위해 유틸함수를 로드시킨다.
        xFieldSET = New fp유틸(fp)

        '필드정의
        With xFieldSET
            .spFIELD = {{"NO", "", ""}, _
                        {"일련번호", "", ""}, _
                        {"로그인ID", "", ""}, _
                        {"비밀번호", "", ""}, _
                        {"1회접속여부", "", ""}, _
                        {"사용자명", "", ""}, _
                        {"직위", "", ""}, _
                        {"부서명", "", ""}, _
                        {"직원ID", "", ""}, _
                        {"의사면허번호", "", ""}, _
                        {"", "", ""}, _
                        {"", "", ""}, _
                        {"상태", "", ""}, _
                        {"", "", ""}}

            .spEXTEND = New String(,) {}
            .fp정의(False, True)
        End With

        Dim chk As New CheckBoxCellType
        chk.ThreeState = False
        chk.TextTrue = "접속한적있음"
        chk.TextFalse = ""
        ' Column 0 stays unlocked while DefaultStyle locks everything else, so its checkbox is the
        ' only cell users can edit.
        fpS.Columns(xFieldSET.pos("1회접속여부", True, True)).CellType = chk
        fpS.Columns(xFieldSET.pos("NO", True, True)).Locked = False

        fpS.Columns(xFieldSET.pos("삭제", True, True)).Visible = bt삭제.Visible
        fpS.Columns(xFieldSET.pos("번호1", True, True), xFieldSET.pos("번호2", True, True)).Visible = False


        fpS.Columns(xFieldSET.pos("상태", True, True)).Font = New Font("돋움", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))

        ' Starts at 1 so the checkbox column 0 cannot be sorted.
        For i As Integer = 1 To fpS.Columns.Count - 1
            fpS.Columns(i).AllowAutoSort = True
        Next


        '스프레드 스크롤 방식
        fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        fpS.Rows.Default.Resizable = False

        '스킨 로드
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If

        '그리드 속성
        fpS.Protect = True
        fpS.OperationMode = OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '' 폼모습복구
        mcfg가변창 = cfgRead(mcfgPOS, mcfgDEFPOS, "") '.ini 에서 읽고 
        ' The saved string holds Height in characters 1-4, Width in 5-8, Top in 9-13 and Left in
        ' 14-18, matching the order written in WebID_Closing.
        Call F폼조정_독립(Me, drVAL(SUBS(mcfg가변창, 9, 5), True), drVAL(SUBS(mcfg가변창, 14, 5), True), drVAL(SUBS(mcfg가변창, 5, 4), True), drVAL(SUBS(mcfg가변창, 1, 4), True), False)

        ' Everything from character 19 onward is the list of column widths.
        mcfg환자그리드 = SUBS(mcfg가변창, 19, 10000000)
        Call 환자그리드조정()

        '데이터 표시 초기화
        Call WebID조회5("")

        mflgLOADEDx = True
    End Sub
    Private Sub 환자그리드조정()
        ' Each column takes three characters. For example, column 2 reads characters 7-9 of the
        ' width list. A zero or missing value falls back to width 50.
        For i As Integer = 0 To fpS.Columns.Count - 1
            Dim mnWD As Integer = drVAL(SUBS(mcfg환자그리드, i * 3 + 1, 3), True)
            fpS.Columns(i).Width = IIf(mnWD = 0, 50, mnWD)
        Next
    End Sub


    '컬럼사이즈바꿀때
    Private Sub sp_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reloads with no search filter.
        Call WebID조회5()
    End Sub
    Private Sub WebID_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim s As String = ""
        ' The field order and lengths here must stay in step with the SUBS offsets read in
        ' WEB_Load.
        s = s & drSTR(Me.Height, 4)
        s = s & drSTR(Me.Width, 4)
        s = s & drSTR(Me.Top, 5)
        s = s & drSTR(Me.Left, 5)
        For i As Integer = 0 To fpS.Columns.Count - 1 '해당칼럼 사이즈
            s = s & drSTR(fpS.Columns(i).Width, 3)
        Next
        ' Writes only when something changed since load.
        If mcfg가변창 <> s Then
            cfg(mcfgPOS, s)
        End If

    End Sub

    Private Sub WebID조회5(Optional ByVal sID As String = "")
        '웹아이디그리드 
        Me.Cursor = Cursors.WaitCursor
        Dim da As OleDb.OleDbDataAdapter
        Dim adoCon As OleDb.OleDbConnection
        ' Without a search term, lists up to 2000 rows whose 삭제 flag is 'N'.
        Dim sSQL検索 As String = "SELECT TOP 2000 R.* FROM WEBHISW R " & _
                                 "WHERE R.삭제='N'"
        If sID.Trim.Length > 0 Then
            ' With a term, the same 2000-row cap applies, with an OR match on four columns.
            sSQL検索 = "SELECT TOP 2000 R.* FROM WEBHISW R " & _
                       "WHERE " & _
                        "R.삭제='N' And " & _
                        "(R.로그인ID Like ? OR " & _
                        "R.사용자명 Like ? OR " & _
                        "R.직위 Like ? OR " & _
                        "R.직원ID Like ?)"
        End If

        adoCon = New OleDb.OleDbConnection(SMARTconnStr)
        da = New OleDb.OleDbDataAdapter(sSQL検索, adoCon)
        If sID.Trim.Length > 0 Then
            ' OleDb binds ? placeholders by position, not name, so exactly four parameters are
            ' added in order. For example, "kim" becomes "%kim%" for 로그인ID, 사용자명, 직위 and 직원ID.
            For n As Integer = 1 To 4
                da.SelectCommand.Parameters.AddWithValue("@p" & n, "%" & sID & "%")
            Next
        End If

        dt2 = New DataTable
        Try
            ' If Fill throws, the message is shown and the grid is still rebuilt from whatever dt2
            ' holds.
            da.Fill(dt2)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Data Error")
            Me.Cursor = Cursors.Arrow
        End Try

        ' Resetting to 0 first clears old cell values before the new row count is applied.
        fpS.RowCount = 0
        fpS.RowCount = dt2.Rows.Count

        For i As Integer = 0 To dt2.Rows.Count - 1
            Dim r As Data.DataRow = dt2.Rows(i)
            fpS.Cells(i, 0).Value = False '탭
            fpS.Cells(i, xFieldSET.pos("일련번호", True, True)).Text = NullToStr(r("ID순번")) '
            fpS.Cells(i, xFieldSET.pos("로그인ID", True, True)).Text = NullToStr(r("로그인ID")) '
            fpS.Cells(i, xFieldSET.pos("비밀번호", True, True)).Text = NullToStr(r("pw")) '
            ' The grid's checkbox shows "접속한적있음" only when the column holds "Y".
            fpS.Cells(i, xFieldSET.pos("1회접속여부", True, True)).Text = StrIF(r("1회접속여부") = "Y", "접속한적있음", "") '
            fpS.Cells(i, xFieldSET.pos("사용자명", True, True)).Text = NullToStr(r("사용자명")) '
            fpS.Cells(i, xFieldSET.pos("직위", True, True)).Text = NullToStr(r("직위")) '
            fpS.Cells(i, xFieldSET.pos("부서명", True, True)).Text = NullToStr(r("부서명")) '

            fpS.Cells(i, xFieldSET.pos("직원ID", True, True)).Text = NullToStr(r("직원ID")) '

            fpS.Cells(i, xFieldSET.pos("의사면허번호", True, True)).Text = NullToStr(r("의사면허번호")) '
            fpS.Cells(i, xFieldSET.pos("NO", True, True)).Text = r("NO") '
            fpS.Cells(i, xFieldSET.pos("번호1", True, True)).Text = NullToStr(r("번호1")) '
            fpS.Cells(i, xFieldSET.pos("삭제", True, True)).Value = NullToNum(r("삭제")) '
            fpS.Cells(i, xFieldSET.pos("상태", True, True)).Text = r("상태") '
        Next
        ' The title shows the loaded row count, which is at most 2000.
        Me.Text = "WebID 사용자 관리_건수:" & fpS.RowCount & "명" '건수표시
        mnPREVc = {}
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt삭제_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt삭제.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim row As Int32 = fpS.ActiveRowIndex
        If MsgBox("체크된 데이터를 삭제 하시겠습니까?", vbYesNo, "WEB사용자 삭제") = MsgBoxResult.No Then Exit Sub

        Dim nDOC As Integer
        Dim cn As New OleDb.OleDbConnection(SMARTconnStr)
        cn.Open()
        Try
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            For i As Int32 = 0 To fpS.RowCount - 1
                ' Only rows ticked in column 0 are deleted. Each is removed by its NO key in a
                ' separate statement on one open connection.
                If fpS.Cells(i, 0).Value = True Then
                    nDOC = fpS.Cells(i, xFieldSET.pos("NO", True, True)).Value
                    cmd.CommandText = "DELETE FROM WEBHISW WHERE NO = " & nDOC '데이터삭제
                    cmd.ExecuteNonQuery()
                End If
            Next
        Finally
            ' The Finally block closes the connection even if a DELETE fails partway.
            cn.Close()
        End Try
        ' Reloads without the current search text.
        Call WebID조회5()
    End Sub

    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles fp.CellClick
        ' A click on the column-0 header toggles every row to the opposite of row 0's current
        ' state. For example, if row 0 is ticked, all rows become unticked.
        If fpS.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            Dim bCheck As Boolean = CBool(Not fpS.Cells.Item(0, 0).Value)

            For i As Int32 = 0 To fpS.RowCount - 1
                fpS.Cells.Item(i, 0).Value = bCheck
            Next
        End If
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt새로고침.Click
        Call WebID조회5()
    End Sub

    Private Sub btWEB접속상태_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btWEB접속상태.Click
        ' Reuses an already-open WebUserCount window if F폼존재 finds one.
        Dim w As Form = menuGO.F폼존재("WebUserCount", "")
        If w Is Nothing Then w = New WebUserCount
        ' When the 창위치 setting is 0, the window opens as a child of the main MDI form.
        If cfg숫자("창위치", "메인폼", "") = 0 Then w.MdiParent = config.n메인폼
        w.Show()

    End Sub

    Private Sub bt패스워드초기화_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt패스워드초기화.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim nDOC As Integer
        ' Uses the active row, not the checkboxes.
        Dim row As Int32 = fpS.ActiveRowIndex
        Dim id As String = fpS.Cells(row, xFieldSET.pos("로그인ID", True, True)).Text
        Dim nm As String = fpS.Cells(row, xFieldSET.pos("사용자명", True, True)).Text
        nDOC = fpS.Cells(row, xFieldSET.pos("NO", True, True)).Value
        If MsgBox("비밀번호를 초기화 하시겠습니까?", vbYesNo, id + "(" + nm) = MsgBoxResult.No Then Exit Sub
        Dim cn As New OleDb.OleDbConnection(SMARTconnStr)
        cn.Open()
        Try
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            ' Sets pw to a fixed literal, clears 상태, and marks 1회접속여부 as 'Y' for that NO.
            cmd.CommandText = "UPDATE WEBHISW SET pw='LormeLia', 상태='', " & _
                              "1회접속여부='Y' " & _
                              "WHERE NO = " & nDOC
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try


        ' Unlike the 번호 edit, this reload drops the search filter.
        Call WebID조회5()
    End Sub

    Private Sub bt상호사업번호변경_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt상호사업번호변경.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim row As Int32 = fpS.ActiveRowIndex
        Dim id As String = fpS.Cells(row, xFieldSET.pos("로그인ID", True, True)).Text
        Dim nm As String = fpS.Cells(row, xFieldSET.pos("사용자명", True, True)).Text
        Dim nDOC As Integer = fpS.Cells(row, xFieldSET.pos("NO", True, True)).Value
        ' The dialog is prefilled with the row's login ID and user name. Whatever it returns is
        ' written to 번호1 and 번호2.
        Dim dlg As New DATAREAD2
        dlg.c메시지 = "상호]"
        dlg.c메시지2 = "사업번호]"
        dlg.cGet = id
        dlg.cGet2 = nm
        dlg.ShowDialog()
        ' Nothing is written unless the dialog returns OK.
        If dlg.DialogResult = DialogResult.OK Then
            id = dlg.cGet
            nm = dlg.cGet2

            Dim cn As New OleDb.OleDbConnection(SMARTconnStr)
            cn.Open()
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            cmd.CommandText = "UPDATE WEBHISW SET 번호1=?, " & _
                                                    "번호2=? " & _
                                "WHERE NO = " & nDOC
            ' If() turns Nothing into an empty string so each parameter always has a value. The
            ' two parameters bind by position to the ? marks.
            cmd.Parameters.AddWithValue("@번호1", If(id, ""))
            cmd.Parameters.AddWithValue("@번호2", If(nm, ""))
            cmd.ExecuteNonQuery()
            cn.Close()
            ' Reapplies the current search text so the filtered view is kept.
            Call WebID조회5(tb검색.Text)
        End If
    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Call WebID조회5(tb검색.Text)
    End Sub
    Private Sub tb검색_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Enter runs the same search as the button.
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            Call WebID조회5(tb검색.Text)
        End If
    End Sub


End Class
