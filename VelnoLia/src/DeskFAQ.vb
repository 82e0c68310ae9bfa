Option Strict Off
Option Explicit On

Imports System.Net
Imports System.Data.OleDb

Public Class DeskFAQ
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returned to the caller after the window closes: the post id and title of the chosen row. OK
    ''' leaves them set and Cancel clears them.
    ''' </summary>
    Public ret_id As Integer
    Public ret_제목 As String
    ''' <summary>
    ''' Passed unchanged to every Desk직원게시판작성 editor opened from this window.
    ''' </summary>
    Public a메뉴모음 As String()

    ''' <summary>
    ''' Key under which the layout string is read at load and written back at close. HST_Def is the
    ''' value used when nothing is stored.
    ''' </summary>
    Dim HST_config As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("DeskFAQ.HST_config")
    ''' <summary>
    ''' Layout string as read at load. Closing compares against it so an unchanged layout is not
    ''' written again.
    ''' </summary>
    Dim HST_cfgOLD As String
    Dim HST_Def As String = ""
    ''' <summary>
    ''' Part of the layout string from character 19 onward: three characters per grid column width,
    ''' then the OR flag, then the sort word.
    ''' </summary>
    Dim str코드이름 As String
    ''' <summary>
    ''' Stays False until the saved layout has been applied, so F정렬 ignores radio-button events
    ''' raised while restoring.
    ''' </summary>
    Dim bFormLoad As Boolean
    Dim b거래처폼호출 As Boolean
    ''' <summary>
    ''' Maps the header names defined in DeskFAQ_load to grid column indexes. Every cell access
    ''' below goes through its pos lookup instead of fixed numbers.
    ''' </summary>
    Dim Util_fp As fp유틸

    ''' <summary>
    ''' Adapter and command builder are created per delete in bt삭제_Click. The builder generates the
    ''' DELETE command from the SELECT.
    ''' </summary>
    Dim da_자재 As OleDbDataAdapter
    Dim dv_자재 As DataView
    Dim cb As OleDbCommandBuilder
    Dim dr As DataRow

    ''' <summary>
    ''' True while the search box has focus, so Space and Enter typed into it are not taken as
    ''' shortcuts.
    ''' </summary>
    Dim b검색포커스 As Boolean

    Private Sub DeskFAQ_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restores a maximized or minimized window first, so the saved height, width, top and left
        ' are the normal bounds.
        Me.WindowState = FormWindowState.Normal
        Dim strCFG As String = ""
        ' The layout is a fixed-width string: height in characters 1-4, width in 5-8, top in 9-13,
        ' left in 14-18. DeskFAQ_load reads it back at the same offsets.
        strCFG = strCFG + drSTR(Me.Height, 4) + drSTR(Me.Width, 4)
        strCFG = strCFG + drSTR(Me.Top, 5) + drSTR(Me.Left, 5)
        Dim i As Integer
        For i = 0 To fpS.Columns.Count - 1
            ' Each column width takes three characters. With 5 columns, the widths fill characters
            ' 19-33.
            strCFG = strCFG + drSTR(fpS.Columns(i).Width, 3)
        Next
        ' One character for the OR-search checkbox, then the sort word. Only the sort word's first
        ' character is checked when reading it back.
        strCFG += StrIF(ckOR.Checked, "1", "0")

        If rd최신글.Checked Then
            strCFG = strCFG + "최신글"
        ElseIf rd많이본글.Checked Then
            strCFG = strCFG + "많이본글"
        ElseIf rd제목가나다.Checked Then
            strCFG = strCFG + "제목가나다"
        Else
            strCFG = strCFG + "최신글"
        End If

        ' Writes only when something changed since load, so an untouched window leaves the stored
        ' value alone.
        If HST_cfgOLD <> strCFG Then
            cfg(HST_config, strCFG)
        End If
    End Sub

    Private Sub DeskFAQ_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see keystrokes before the focused control does.
        Me.KeyPreview = True
        HST_cfgOLD = cfgRead(HST_config, HST_Def, "")
        ' A blank stored value falls back to HST_Def, so the substring reads below always have a
        ' layout to parse.
        If HST_cfgOLD.Trim = "" Then HST_cfgOLD = HST_Def
        ' Arguments are top (chars 9-13), left (14-18), width (5-8) and height (1-4), matching the
        ' order written in DeskFAQ_Closing.
        Call F폼조정_독립(Me, drVAL(SUBS(HST_cfgOLD, 9, 5), True), drVAL(SUBS(HST_cfgOLD, 14, 5), True),
                                         drVAL(SUBS(HST_cfgOLD, 5, 4), True), drVAL(SUBS(HST_cfgOLD, 1, 4), True), False)

        str코드이름 = SUBS(HST_cfgOLD, 19, 10000000) '코드이름
        '----------------------------------------------------------------------------------
        '종류 : Spread초기화-1
        '-----------------------------------------------------------------------------------
        'FPI NAME
        '----------------------------------------------------------------------------------
        With lstPart
            ' The category list allows one selection at a time. Choosing a row fires
            ' FpPart_EnterCell, which filters the post grid.
            .OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
            .Rows.Default.Resizable = False
            .DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            FpPart.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        End With
        '------------------------------------------------------------------------------------------
        Util_fp = New fp유틸(fp)
        With Util_fp
            ' Header names defined here are the keys later passed to Util_fp.pos. Renaming one
            ' means changing every pos call that uses it.
            Dim HST_Fcol(,) As String = {{"순번", "", ""}, {"제목", "", ""}, {"조회수", "", ""},
                                         {"아이콘", "", ""}, {"내용", "", ""}}

            .spFIELD = HST_Fcol
            .spEXTEND = New String(,) {}
            .fp정의(False, True)
        End With
        '----------------------------------------------------------------------------------------------------
        'fpP
        With fpS
            .OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
            .Rows.Default.Resizable = False
        End With

        ' Colour scheme: 0 uses BlackSkin on the system control colour. Any other value uses
        ' YellowSkin with the configured background, and buttons are recoloured to match.
        If cfgFCOLOR = 0 Then
            lstPart.ActiveSkin = BlackSkin
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            lstPart.ActiveSkin = YellowSkin
            fpS.ActiveSkin = YellowSkin
            BackColor = config.cfg가변창바탕색
            F버튼색상처리(BackColor, bt검색, bt다시읽기, bt메모장, bt삭제, bt선택, bt세부내용보기, bt수정, bt추가, bt취소, bt파일업로드)
        End If

        lstPart.RowHeaderVisible = False
        '--------------------------------------------------------------------------
        Dim i As Integer
        For i = 0 To fpS.ColumnCount - 1
            ' Lets users also sort by clicking a column header, independently of the three sort
            ' radio buttons.
            fpS.Columns(i).AllowAutoSort = True
        Next
        '------------------------------------------------------------------

        F화면출력변환()
        ' Set only after F화면출력변환 has restored the sort radio button, so that restore does not
        ' trigger a sort of the still-empty grid.
        bFormLoad = True

        ' dt직원답변도움말 is not declared in this class, so data loaded earlier is reused. The web query
        ' runs only when nothing is loaded yet. Both paths try to reselect the title last picked.
        If dt직원답변도움말 Is Nothing Then
            F조회(xDeskTopFAQ종전위치글제목)
        Else
            F자료출력처리(xDeskTopFAQ종전위치글제목)
        End If
    End Sub

    Private Sub F화면출력변환()
        Dim i, w, pos As Integer
        Dim StrTMP As String
        For i = 0 To fpS.Columns.Count - 1
            ' Column i's width is read from characters i*3+1 to i*3+3. A missing or zero value
            ' becomes 50.
            w = drVAL(SUBS(str코드이름, i * 3 + 1, 3), True)
            fpS.Columns(i).Width = IIf(w = 0, 50, w)
        Next
        ' pos starts at 0, so it becomes the total width-field length. With 5 columns, the OR flag
        ' is at 16 and the sort word starts at 17.
        pos = pos + fpS.Columns.Count * 3
        ckOR.Checked = BooIF(SUBS(str코드이름, pos + 1, 1) = "1", True, False)
        StrTMP = SUBS(str코드이름, pos + 2, 1)
        ' Only the sort word's first character is compared. Anything unrecognised falls back to
        ' the newest-first order.
        If StrTMP = "최" Then
            rd최신글.Checked = True
        ElseIf StrTMP = "많" Then
            rd많이본글.Checked = True
        ElseIf StrTMP = "제" Then
            rd제목가나다.Checked = True
        Else
            rd최신글.Checked = True
        End If
    End Sub

    Private Sub F조회(Optional ByVal a As String = "")
        Me.Cursor = Cursors.WaitCursor

        '웹에서 데이터를 받아와야...
        Dim strW As String
        ' The content-search checkbox chooses which expression QryHome receives, so content search
        ' needs a fresh query.
        If ck내용검색.Checked Then
            strW = "IF(DEL='Y', CONCAT(TT, CC),'')"
        Else
            strW = "IF(DEL='Y','','TT')"
        End If
        Try
            ' On failure the previous table and grid stay as they were, and the cursor is reset
            ' before leaving.
            dt직원답변도움말 = QryHome(strW, True)
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End Try

        ' With no rows, the grid and Me.dt are not refreshed and keep their previous contents.
        If dt직원답변도움말.Rows.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        F자료출력처리(a)

        Me.Cursor = Cursors.Arrow
    End Sub

    Dim dt As DataTable
    ''' <summary>
    ''' Fills the post grid from dt직원답변도움말, builds the category list, applies the current sort, then
    ''' selects a row. Called by F조회 and directly at load when data is cached.
    ''' </summary>
    Private Sub F자료출력처리(Optional ByVal a As String = "")
        '----------------------------------------------------------------------------
        Dim sa제목들 As New ArrayList
        With fpS
            ' Setting RowCount to 0 first clears old cell text and colours before resizing to the
            ' new row count.
            .RowCount = 0
            .RowCount = dt직원답변도움말.Rows.Count
        End With
        '----------------------------------------------------------------------------
        Dim i, v, c As Integer
        Dim r As DataRow
        Dim str메모 As String

        ' Me.dt keeps this table so F검색 and F색인 can re-filter without another web query.
        dt = dt직원답변도움말
        For i = 0 To Me.dt.Rows.Count - 1
            r = Me.dt.Rows(i)
            With fpS
                .Cells(i, Util_fp.pos("순번", True, True)).Text = TRA(r("id"), "", "", -1, -1)
                .Cells(i, Util_fp.pos("제목", True, True)).Text = r("제목")
                .Cells(i, Util_fp.pos("조회수", True, True)).Text = r("조회수")
                .Cells(i, Util_fp.pos("아이콘", True, True)).Text = r("아이콘")
                .Cells(i, Util_fp.pos("내용", True, True)).Text = TRA(r("내용"), "", "", -1, -1)
                '---------------------------------------------------------------------
                If NullToNum(r("1")) >= 1 Then
                    If drLEFT(.Cells(i, Util_fp.pos("제목", True, True)).Text, 6) = "[alnetra]" Then
                        .Cells(i, Util_fp.pos("제목", True, True)).ForeColor = Color.Red
                    Else
                        .Cells(i, Util_fp.pos("제목", True, True)).ForeColor = Color.Blue
                    End If
                End If
                '--------------------------------------------------------------------------------
                v = drAT("|", r("메모"), False)
                If drLEFT(r("제목"), 1) = "[" AndAlso v >= 3 Then
                    str메모 = SUBS(r("메모"), 2, v - 2)
                    ' IndexOf keeps the list free of duplicates before it is sorted for display.
                    If sa제목들.IndexOf(str메모) = -1 Then sa제목들.Add(str메모)
                End If
            End With
        Next
        ' Re-applies the chosen sort after filling, so the title lookup below sees the sorted
        ' order.
        Call Rd최신글_checkedChanged(New Object, New EventArgs)

        If fpS.RowCount > 0 Then
            If a = "" Then
                fpS.SetActiveCell(0, 0)
                fpS.AddSelection(0, 0, 1, 1)
            Else
                c = 0
                For i = 0 To fpS.RowCount - 1
                    ' Exact title match. If no row matches, c stays 0 and the first row is
                    ' selected.
                    If fpS.Cells(i, Util_fp.pos("제목", True, True)).Text = a Then
                        c = i
                        Exit For
                    End If
                Next
                fpS.SetActiveCell(c, 0)
                fpS.AddSelection(c, 0, 1, 1)
                ' Scrolls so the reselected row sits at the top of the visible area.
                fp.ShowRow(0, c, FarPoint.Win.Spread.VerticalPosition.Top)
            End If
        End If

        '----------------------------------------------------------------------------
        'LST
        '----------------------------------------------------------------------------
        With lstPart
            .RowCount = 0
            ' One extra row for the fixed red entry in row 0. Category names start at row 1, in
            ' column 1 because column 0 is only 1 pixel wide.
            .RowCount = sa제목들.Count + 1
            .Cells(0, 1).Text = "긴급공지"
            .Cells(0, 1).ForeColor = Color.Red
            sa제목들.Sort()
            For i = 0 To sa제목들.Count - 1
                .Cells(i + 1, 1).Text = sa제목들.Item(i)
                If sa제목들.Item(i) = "긴급공지" Then
                    .Cells(i + 1, 1).ForeColor = Color.Red
                End If
            Next
            .SetActiveCell(0, 0)
            .AddSelection(0, 0, 1, 1)
        End With
    End Sub

    Private Sub bt선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt선택.Click
        Dim r As Integer = fpS.ActiveRowIndex

        ' An empty grid returns without closing, leaving ret_id and ret_제목 as they were.
        If fpS.RowCount = 0 Then Exit Sub

        ret_id = drVAL(fpS.Cells(r, Util_fp.pos("순번", True, True)).Text, True)
        ret_제목 = fpS.Cells(r, Util_fp.pos("제목", True, True)).Text
        ' Remembered outside the form so the next opening can reselect this title.
        xDeskTopFAQ종전위치글제목 = ret_제목

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt세부내용보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt세부내용보기.Click
        Dim r As Integer = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then Exit Sub

        ' Only the id is set here. The post opens in a separate non-modal QNAhelp window and this
        ' window stays open.
        ret_id = drVAL(fpS.Cells(r, Util_fp.pos("순번", True, True)).Text, True)

        Dim f As QNAhelp = New QNAhelp
        f.url = url_Help(ret_id)
        f.Show()

    End Sub

    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색.Click
        F검색()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from Me.dt with the text search, over all loaded rows regardless of the
    ''' selected category. No web query is made.
    ''' </summary>
    Private Sub F검색()
        '-----------------------------------------------------------------------------------
        '검색
        '-----------------------------------------------------------------------------------
        fpS.RowCount = 0
        Dim r As DataRow
        Dim i, rr As Integer
        Dim str검색대상 As String
        For i = 0 To Me.dt.Rows.Count - 1
            r = Me.dt.Rows(i)
            ' The target is the title alone, or title followed by content when content search is
            ' on.
            If ck내용검색.Checked Then str검색대상 = r("제목") & r("내용") Else str검색대상 = r("제목")
            ' Rows whose ATTR starts with "[삭제]" are always left out of search results. GoTo L1
            ' skips to the next row.
            If drLEFT(r("ATTR"), 4) = "[삭제]" Then GoTo L1
            ' The search-box text and the OR checkbox go to F멀티조건검색. Rows it rejects are skipped.
            If F멀티조건검색(str검색대상, Me.tb검색.Text, Me.ckOR.Checked) = False Then GoTo L1
            With fpS
                ' Rows are appended one at a time, so rr is the index of the row just added.
                .RowCount = .RowCount + 1
                rr = .RowCount - 1

                .Cells(rr, Util_fp.pos("순번", True, True)).Text = TRA(r("id"), "", "", -1, -1)
                .Cells(rr, Util_fp.pos("제목", True, True)).Text = r("제목")
                .Cells(rr, Util_fp.pos("조회수", True, True)).Text = r("조회수")
                .Cells(rr, Util_fp.pos("아이콘", True, True)).Text = r("아이콘")
                .Cells(rr, Util_fp.pos("내용", True, True)).Text = TRA(r("내용"), "", "", -1, -1)
                If NullToNum(r("1")) >= 1 Then
                    If drLEFT(.Cells(rr, Util_fp.pos("제목", True, True)).Text, 6) = "[alnetra]" Then
                        .Cells(rr, Util_fp.pos("제목", True, True)).ForeColor = Color.Red
                    Else
                        .Cells(rr, Util_fp.pos("제목", True, True)).ForeColor = Color.Blue
                    End If
                End If


            End With
L1:
        Next
        '------------------------------------------------------------------
        Call Rd최신글_checkedChanged(New Object, New EventArgs)

        fpS.SetActiveCell(0, 0)
        fpS.AddSelection(0, 0, 1, 1)
        fp.Focus()
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Cancel clears both return values so the caller cannot pick up a stale selection.
        ret_id = 0
        ret_제목 = ""

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub bt추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt추가.Click
        Dim a글작성 As New Desk직원게시판작성
        a글작성.a메뉴모음 = a메뉴모음
        ' After a successful save the list is reloaded from the web and the row with the entered
        ' title is selected. Dispose is needed because ShowDialog does not dispose the form on
        ' close.
        If a글작성.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            F조회(a글작성.tb제목.Text)
        End If
        a글작성.Dispose()
    End Sub

    Private Sub bt수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt수정.Click
        Dim r As Integer = fpS.ActiveRowIndex
        ' Requires the active row's first cell to be selected, not just an active cell.
        If fpS.IsSelected(r, 0) = False Then SIGN("수정할 자료를 먼저 선택해주세요.") : Exit Sub
        ret_id = drVAL(fpS.Cells(r, Util_fp.pos("순번", True, True)).Text, True)

        Dim ff As New Desk직원게시판작성
        ' pID carries the id of the post to open for editing in the editor.
        ff.pID = ret_id
        ff.a메뉴모음 = a메뉴모음
        If ff.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            F조회(ff.tb제목.Text)
        End If
        ff.Dispose()
    End Sub

    Private Sub bt삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim r As Integer = fpS.ActiveRowIndex
        If fpS.IsSelected(r, 0) = False Then SIGN("삭제할 자료를 먼저 선택해주세요.") : Exit Sub

        If MsgBox("삭제하시면 복구가 불가능합니다.계속진행하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ret_id = drVAL(fpS.Cells(r, Util_fp.pos("순번", True, True)).Text, True)

        ' Saves the next row's title so the selection moves to the following post after reload.
        ' For the last row it stays empty and the first row is selected.
        Dim strNext As String = "" : If r + 1 < fpS.RowCount Then strNext = fpS.Cells(r + 1, Util_fp.pos("제목", True, True)).Text

        Dim cnt As New OleDbConnection(HostConnStr)
        ' Loads only the row with this id, so the command builder's DELETE affects just that post.
        Dim strQuery As String = "SELECT * FROM QNAhelp WHERE  id=" & ret_id
        da_자재 = New OleDbDataAdapter(strQuery, cnt)
        cb = New OleDbCommandBuilder(da_자재)
        Dim dt삭제 As New DataTable

        Try
            da_자재.Fill(dt삭제)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' If the row is already gone nothing is deleted and the grid is not reloaded.
        If dt삭제.Rows.Count > 0 Then

            ' Delete only marks the row. Update then sends the DELETE generated by the command
            ' builder.
            dt삭제.Rows(0).Delete()


            da_자재.Update(dt삭제)
            F조회(strNext)
        End If
    End Sub

    Private Sub bt파일업로드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt파일업로드.Click
        '파일업로드
        Dim dialog As New System.Windows.Forms.OpenFileDialog
        ' The dialog opens in xDIR and offers image types first, with all files as the second
        ' filter.
        dialog.InitialDirectory = xDIR
        dialog.Filter = "JPG 파일(*.jpg,*.jpeg,*.bmp,*.gif)|*.jpg;*.jpeg;*.bmp;*.gif|모든 파일(*.*)|*.*"

        Dim wClient As New WebClient

        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Dim FF As k_FTP = New k_FTP
            ' Uploads go into the remote folder 북마크/폴더아이콘. On failure the cursor is reset and the
            ' error is shown.
            FF.ChangeDirectory("북마크/폴더아이콘")
            Try
                FF.UploadFile(dialog.FileName)
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Arrow
            MsgBox("파일이 업로드 되었습니다.")
        End If
    End Sub

    Private Sub bt메모장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt메모장.Click
        Process.Start("notepad.exe")
    End Sub
    Private Sub FpPart_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        F색인()

    End Sub

    ''' <summary>
    ''' Shows the posts for the chosen category. Row 0 of the list applies no filter and lists every
    ''' row of Me.dt.
    ''' </summary>
    Private Sub F색인()
        Dim r As Integer = lstPart.ActiveRowIndex
        If lstPart.RowCount = 0 Then Exit Sub
        '------------------------------------------------------------------------------------------
        dv_자재 = New DataView(dt)
        ' CurrentRows leaves out rows marked deleted in the table.
        dv_자재.RowStateFilter = DataViewRowState.CurrentRows
        '------------------------------------------------------------------------------------------
        Dim strFilter As String
        If r > 0 Then
            strFilter = "[" & lstPart.Cells(r, 1).Text & "]"
            ' Filters on the title's leading bracketed name. Category 인사 gives "[인사]" of length 4,
            ' so the filter is SUBSTRING(제목,1,4)='[인사]'. Doubling single quotes keeps the filter
            ' expression valid.
            dv_자재.RowFilter = "SUBSTRING(제목,1," & strFilter.Length & ")='" & strFilter.Replace("'", "''") & "'"
        End If

        fpS.RowCount = 0
        fpS.RowCount = dv_자재.Count
        Dim dvr As DataRowView
        ' r is reused here as the view row index, since the list row was needed only for the
        ' filter.
        For r = 0 To dv_자재.Count - 1
            dvr = dv_자재.Item(r)
            fpS.Cells(r, Util_fp.pos("순번", True, True)).Text = TRA(dvr("id"), "", "", -1, -1)
            fpS.Cells(r, Util_fp.pos("제목", True, True)).Text = dvr("제목")
            fpS.Cells(r, Util_fp.pos("조회수", True, True)).Text = dvr("조회수")
            fpS.Cells(r, Util_fp.pos("아이콘", True, True)).Text = dvr("아이콘")
            fpS.Cells(r, Util_fp.pos("내용", True, True)).Text = TRA(dvr("내용"), "", "", -1, -1)
            If NullToNum(dvr("1")) >= 1 Then
                If drLEFT(fpS.Cells(r, Util_fp.pos("제목", True, True)).Text, 6) = "[alnetra]" Then
                    fpS.Cells(r, Util_fp.pos("제목", True, True)).ForeColor = Color.Red
                Else
                    fpS.Cells(r, Util_fp.pos("제목", True, True)).ForeColor = Color.Blue
                End If
            End If
        Next r
        ' Re-applies the chosen sort to the filtered rows before selecting the first one.
        Call Rd최신글_checkedChanged(New Object, New EventArgs)
        '----------------------------------------------------------------------------------
        If fpS.RowCount > 0 Then
            fpS.SetActiveCell(0, 0)
            fpS.AddSelection(0, 0, 1, 1)
        End If
    End Sub
#Region "이벤트처리--------------------------------------------------------------------"
    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Enter in the search box runs the local search.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bt검색_Click(sender, e)
        End If
    End Sub
    Private Sub DeskFAQ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Space   '스페이스바 - 검색
                If b검색포커스 = False Then
                    e.Handled = True
                    tb검색.Focus()
                End If
            Case Keys.Enter
                If b검색포커스 = False Then
                    e.Handled = True
                    bt검색_Click(sender, e)
                End If
            Case Keys.F2
                tb검색.Focus()
        End Select
    End Sub

    Private Sub DeskFAQ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        ' Double-clicking a post picks it, the same as the select button.
        bt선택_Click(sender, e)
    End Sub

    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        ' Escape closes the window. Space moves focus to the search box unless it already has
        ' focus.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Space   '스페이스바 - 검색
                If b검색포커스 = False Then
                    tb검색.Focus()
                End If
            Case Keys.Enter
        End Select
    End Sub
    Private Sub bt다시읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt다시읽기.Click
        ' Reloads from the web with no title, so the first row is selected afterwards.
        Call F조회("")
    End Sub

    Private Sub ckOR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckOR.CheckedChanged
        ' Toggling AND/OR re-runs the local search at once.
        If Me.dt Is Nothing Then Exit Sub
        F검색()
    End Sub

    Private Sub ck내용검색_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck내용검색.CheckedChanged
        ' Only checking the box reloads, because content search needs the other query. Unchecking
        ' keeps the loaded data.
        If ck내용검색.Checked = True Then F조회("")
    End Sub

    ''' <summary>
    ''' Shared by all three radio buttons and called directly after refills. The sort follows
    ''' whichever button is currently checked.
    ''' </summary>
    Private Sub Rd최신글_checkedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd최신글.CheckedChanged, rd제목가나다.CheckedChanged, rd많이본글.CheckedChanged
        If rd최신글.Checked Then
            F정렬(1)
        ElseIf rd많이본글.Checked Then
            F정렬(2)
        ElseIf rd제목가나다.Checked Then
            F정렬(3)
        End If
    End Sub

    Public Sub F정렬(ByVal n정렬 As Integer)
        ' Ignored until load has finished restoring the layout.
        If bFormLoad = False Then Exit Sub
        '----------------------------------------------------------------------------
        Dim sortdata(0) As FarPoint.Win.Spread.SortInfo
        ' 1 sorts by 순번 descending, 2 by 조회수 descending, 3 by title ascending. The second SortInfo
        ' argument is the ascending flag.
        Select Case n정렬
            Case 1
                sortdata(0) = New FarPoint.Win.Spread.SortInfo(Util_fp.pos("순번", True, True), False, Comparer.Default)
            Case 2
                sortdata(0) = New FarPoint.Win.Spread.SortInfo(Util_fp.pos("조회수", True, True), False, Comparer.Default)
            Case 3
                sortdata(0) = New FarPoint.Win.Spread.SortInfo(Util_fp.pos("제목", True, True), True, Comparer.Default)
        End Select
        ' Sorts every current row of the grid, so it must run after the rows are filled.
        fpS.SortRows(0, fpS.RowCount, sortdata)
    End Sub

    Private Sub tb검색_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.GotFocus
        ' Lets the Space shortcut in fp_KeyUp tell whether the user is typing in the search box.
        b검색포커스 = True
    End Sub
    Private Sub tb검색_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.LostFocus
        b검색포커스 = False
    End Sub
#End Region

End Class
