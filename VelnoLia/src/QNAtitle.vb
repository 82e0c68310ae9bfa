Imports System.Data.OleDb
Imports System.Collections
Imports FarPoint.Win.Spread
''' <summary>
''' Help list window: F전체자료가져오기 loads articles into the shared config.dt도움말, F자료보여주기 copies them
''' into fpS and builds the part list, and searching, part selection and sorting then rebuild or
''' reorder fpS from dt1.
''' </summary>
Public Class QNAtitle
#Region " Designer 코드 추가 "
    '-------------------------------------------------------------------------------
    Public cid As Integer
    Public c제목 As String
    Public a메뉴모음() As String

    ''' <summary>
    ''' c화면환경 is the setting name the layout is read from at load and written to at close; c화면내용 is
    ''' the default layout used when the stored value is blank.
    ''' </summary>
    Dim c검색어, c화면설정, c화면환경, c화면내용 As String

    Public Sub New()
        Me.New("")
    End Sub

    ''' <summary>
    ''' p검색어 is searched for as soon as the list is loaded; empty shows the whole list.
    ''' </summary>
    Public Sub New(ByVal p검색어 As String)
        InitializeComponent()
        c검색어 = p검색어 & ""
    End Sub

    ''' <summary>
    ''' Maps field names such as "Key" or "제목" to fpS column indexes through pos, so the cell code
    ''' does not depend on column order.
    ''' </summary>
    Dim f컬럼번호 As fp유틸
    Dim da1 As OleDbDataAdapter
    Dim dv1 As DataView
    Dim cb1 As OleDbCommandBuilder
    Dim r1 As DataRow
    ''' <summary>
    ''' b1 becomes True once F화면조정 finishes; until then F정렬 and the favourites handler return at
    ''' once, so the radio buttons set while restoring settings do not sort a grid that is still
    ''' empty.
    ''' </summary>
    Dim b1, b2 As Boolean
    ''' <summary>
    ''' True while the search box has focus.
    ''' </summary>
    Dim b입력 As Boolean
    ''' <summary>
    ''' Layout string as loaded at startup, compared at close so the setting is only written when
    ''' something changed.
    ''' </summary>
    Dim ct1 As String
    ''' <summary>
    ''' Points at the config.dt도움말 table that was last displayed; search and part filtering read
    ''' from it, not from the service.
    ''' </summary>
    Dim dt1 As DataTable
    Dim n1 As Integer
    Dim fn1 As Font
#End Region
    '-------------------------------------------------------------------------------
    Private Sub QNAtitle_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub QNAtitle_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring Normal first makes Height, Width, Top and Left report the restored bounds
        ' rather than maximized or minimized values.
        WindowState = FormWindowState.Normal 'windows state 변경시 top, height, width, left 값 변경에 대한 대비
        Dim c1 As String
        c1 = ""
        ' The fixed widths here must match the offsets read back at load: height at 1–4, width at
        ' 5–8, top at 9–13, left at 14–18, then three characters per column from 19; with eight
        ' columns the OR flag is at 27 and the sort digit at 28.
        c1 += drSTR(Height, 4)
        c1 += drSTR(Width, 4)
        c1 += drSTR(Top, 5)
        c1 += drSTR(Left, 5)
        For i1 As Integer = 0 To fpS.Columns.Count - 1
            c1 += drSTR(fpS.Columns(i1).Width, 3)
        Next i1
        c1 += StrIF(ctmOR검색.Checked, "1", "0")
        If rd최신글.Checked Then
            c1 += "1" '-최신순
        ElseIf rd많이본글.Checked Then
            c1 += "2"
        ElseIf rd제목가나다.Checked Then
            c1 += "3"
        Else
            ' "4" is written when no sort button is checked; on load any value other than 1–3
            ' falls back to newest first.
            c1 += "4"
        End If

        If ct1 <> c1 Then
            cfg(c화면환경, c1)
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub QNAtitle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before any data is shown because it builds f컬럼번호, which every fill routine uses
        ' through pos.
        Call F화면조정() '반드시 1번째
        '----------------
        If dt도움말 Is Nothing Then
            F전체자료가져오기()
        Else
            F자료보여주기()
        End If
        If c검색어.Length > 0 Then
            F검색처리()
        End If
        ' Setting Checked raises ck즐겨찾기_CheckedChanged, and since b1 is already True this reloads
        ' the list with the department filter.
        If dt1 IsNot Nothing AndAlso dt1.Rows.Count < 1000 Then
            ck즐겨찾기.Checked = True
        End If

        FpPart.Sheets(0).Columns(1).Font = fn1
        b1 = True '-활성화
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub F화면조정()
        F검색화면처리()
        ' Marks the title when the substitute server is in use.
        If is서버대체 Then Text = Text + "  (DEMO 화면)"
        KeyPreview = True
        '===============================
        ct1 = Cfgread(c화면환경, c화면내용, "") '--화면조절 및 환경설정 불러오기'디폴트 ""
        If ct1.Trim = "" Then ct1 = c화면내용
        ' Arguments are top, left, width and height, taken from the fixed positions written in
        ' QNAtitle_Closing.
        MainUt.F폼조정_독립(Me, CInt(drVAL(SUBS(ct1, 9, 5))), CInt(drVAL(SUBS(ct1, 14, 5))), CInt(drVAL(SUBS(ct1, 5, 4))), CInt(drVAL(SUBS(ct1, 1, 4))), False)
        '--------------------------------------
        c화면설정 = SUBS(ct1, 19)
        '-----------------
        lstPart.OperationMode = OperationMode.SingleSelect
        lstPart.Rows.Default.Resizable = False
        lstPart.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        lstPart.DefaultStyle.CellType = TxtCell '-Key에 대한 ignorecase 처리
        FpPart.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both '-처리량 빠름
        '-----------------
        '--필드 정의
        f컬럼번호 = New fp유틸(fp)
        With f컬럼번호
            ' The field list defines the columns; Key and 갯수 are hidden below but still used for
            ' opening articles and for sorting by read count.
            .spFIELD = New String(,) {{"Key", "A", ""}, _
                                      {"번호", "", ""}, _
                                      {"제목", "", ""}, _
                                      {"등록일", "", ""}, _
                                      {"갯수", "", ""}}
        End With
        f컬럼번호.spEXTEND = New String(,) {}
        f컬럼번호.fp정의(False)

        '------------
        fpS.OperationMode = OperationMode.SingleSelect
        fpS.Rows.Default.Resizable = False
        lstPart.RowHeaderVisible = False
        fpS.Columns(f컬럼번호.pos("Key", True)).Visible = False
        fpS.Columns(f컬럼번호.pos("갯수", True)).Visible = False
        ' Runs while b1 is still False, so checking a sort button here does not sort yet.
        F환경설정전달()
        b1 = True
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub F환경설정전달()
        Dim n1, n2, n3 As Integer

        For n1 = 0 To fpS.Columns.Count - 1
            ' Column n1 takes three characters starting at 1 + n1*3, e.g. column 2 reads positions
            ' 7–9; a missing or zero width becomes 50.
            n2 = drVAL(SUBS(c화면설정, 1 + n1 * 3, 3))
            Me.fpS.Columns(n1).Width = IIf(n2 = 0, 50, n2) '-값이 없는 경우는 Default로 지정함
        Next n1
        ' n3 starts at 0, so it ends up as the length of the width block.
        n3 += (fpS.Columns.Count * 3)
        Me.ctmOR검색.Checked = BooIF(SUBS(c화면설정, n3 + 1, 1) = "1", True, False) '검색필드 정렬순서
        Dim c1 As String = SUBS(c화면설정, n3 + 2, 1)
        If c1 = "1" Then
            rd최신글.Checked = True
        ElseIf c1 = "2" Then
            rd많이본글.Checked = True
        ElseIf c1 = "3" Then
            rd제목가나다.Checked = True
        Else
            rd최신글.Checked = True
        End If
    End Sub
    '-------------------------------------------------------------------------------
    '전제자료
    Private Sub F전체자료가져오기(Optional ByVal c검색 As String = "", Optional ByVal b즐겨찾기 As Boolean = False)
        Dim c조건 As String
        c조건 = "한의원도움말"
        ' The department code is stored under this setting name, possibly wrapped in single
        ' quotes, which are stripped before it goes into the filter.
        Dim kdept As String = Cfgread("Screen_Mouse_move", "", "")

        kdept = kdept.Trim
        If drLEFT(kdept, 1) = "'" Then kdept = SUBS(kdept, 2)
        If drRIGHT(kdept, 1) = "'" Then kdept = drLEFT(kdept, kdept.Length - 1)

        If b즐겨찾기 Then
            If kdept.Length > 0 Then
                ' For a stored value of '12' the condition becomes "한의원도움말 and (부서정보=12 or
                ' 부서정보='0')", so rows for that department and for department 0 are returned.
                c조건 = "한의원도움말 and (부서정보=" & kdept & " or 부서정보='0')"
            Else
                ' Favourites without a department code shows a message and leaves the current list
                ' untouched.
                SIGN("잘못된 방식으로 즐겨찾기가 지정되었습니다.", 2, "관리자에게 문의 조치요망 오류번호: 2")
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' On an exception the shared table keeps its previous contents and the cursor is
            ' restored by Finally.
            config.dt도움말 = UtilWebService.QryHome(c조건, True)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
        ' An empty result has already replaced config.dt도움말, but dt1 and the grid keep the
        ' previous rows because F자료보여주기 is skipped.
        If config.dt도움말.Rows.Count = 0 Then
            Exit Sub
        End If
        '-----------
        Call F자료보여주기(c검색)
        '------------
        Me.Cursor = Cursors.Arrow
    End Sub
    '-------------------------------------------------------------------------------
    '-1번째 자료
    Private Sub F자료보여주기(Optional ByVal c검색 As String = "")
        dt1 = config.dt도움말
        Dim fList1 As New ArrayList
        Dim c부품 As String
        Dim n1, n2, n3, n4, n5 As Integer
        Dim r1 As DataRow
        ' Clearing the row count first removes rows left from an earlier fill before sizing to the
        ' new table.
        fpS.RowCount = 0
        fpS.RowCount = dt1.Rows.Count
        '---
        For n1 = 0 To dt1.Rows.Count - 1
            r1 = dt1.Rows(n1)
            fpS.Cells(n1, f컬럼번호.pos("Key", True)).Text = TRA(r1("KEY"), "Ds", "DB", , -1)
            fpS.Cells(n1, f컬럼번호.pos("번호", True)).Text = r1("번호")
            fpS.Cells(n1, f컬럼번호.pos("제목", True)).Text = r1("제목")
            fpS.Cells(n1, f컬럼번호.pos("갯수", True)).Text = r1("갯수")
            fpS.Cells(n1, f컬럼번호.pos("등록일", True)).Text = TRA(r1("등록일"), "s", "DB", , -1)
            ' Articles registered today are shown in blue by matching the first ten characters of
            ' 등록일 against today's date.
            If drLEFT(r1("등록일"), 10) = DTOC4(Today) Then
                fpS.Cells(n1, f컬럼번호.pos("등록일", True)).ForeColor = Color.Blue
            End If
            ' Part names come from 유형 values that begin with "/": characters 2 through n5-1 are
            ' taken, so when n5 is 4 for "/진료/x" the part is "진료"; names already collected are
            ' skipped.
            n5 = drAT("/", r1("유형"))
            If drLEFT(r1("유형"), 1) = "/" AndAlso n5 >= 3 Then
                c부품 = SUBS(r1("유형"), 2, n5 - 2)
                If fList1.IndexOf(c부품) = -1 Then fList1.Add(c부품)
            End If
            r1 = Nothing
        Next n1
        '=========
        If fpS.RowCount > 0 Then
            ' Without a key the first row is selected; with a key the first row whose Key text
            ' matches is selected and scrolled to the top, or row 0 if none matches.
            If c검색 = "" Then
                fpS.SetActiveCell(0, 0)
                fpS.AddSelection(0, 0, 1, 1)
            Else
                n4 = 0
                For n1 = 0 To fpS.RowCount - 1
                    If fpS.Cells(n1, f컬럼번호.pos("Key", True)).Text = c검색 Then
                        n4 = n1
                        Exit For
                    End If
                Next n1
                fpS.SetActiveCell(n4, 0)
                fpS.AddSelection(n4, 0, 1, 1)
                fp.ShowRow(0, n4, VerticalPosition.Top)
            End If
        End If

        '
        lstPart.RowCount = 0
        ' Row 0 is the "[부품 리스트]" entry that shows all articles, so parts start at row 1.
        lstPart.RowCount = fList1.Count + 1
        lstPart.Cells(0, 1).Text = "[부품 리스트]"
        lstPart.Cells(0, 1).ForeColor = Color.Red
        fList1.Sort()
        For n1 = 0 To fList1.Count - 1
            lstPart.Cells(n1 + 1, 1).Text = CType(fList1(n1), String).ToString
            If fList1(n1) = "기타" Then lstPart.Cells(n1 + 1, 1).ForeColor = Color.Red
        Next n1
        lstPart.SetActiveCell(0, 0)
        lstPart.AddSelection(0, 0, 1, 1)
        ' Refilling the grid loses any ordering, so the current sort choice is applied again.
        rd지정_CheckedChanged(New System.Object, New System.EventArgs)

    End Sub
    '-------------------------------------------------------------------------------
    Private Sub bt세부내용보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt세부내용보기.Click
        Dim fh As QNAhelp
        Dim n1 = fpS.ActiveRowIndex
        ' The row index was read first, but nothing is opened when the grid is empty.
        If fpS.RowCount = 0 Then Exit Sub
        ' The article id is kept in the public cid as well as being used for the help page
        ' address.
        cid = drVAL(fpS.Cells(n1, f컬럼번호.pos("Key", True)).Text)
        Me.Cursor = Cursors.WaitCursor
        fh = New QNAhelp
        fh.url = UtilWebService.url_Help(cid)
        fh.Show()
        Me.Cursor = Cursors.Arrow
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색.Click
        F검색처리()
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub F검색처리()
        ' Rebuilds the grid from all of dt1, not just the selected part, keeping rows whose title
        ' matches the search text; ctmOR검색 chooses how multiple words are combined by F멀티조건검색.
        Dim n1 As Integer
        Dim r1 As DataRow
        Dim r2 As Integer
        fpS.RowCount = 0
        For n1 = 0 To dt1.Rows.Count - 1
            r1 = dt1.Rows(n1)
            If F멀티조건검색(r1("제목"), tb검색.Text, ctmOR검색.Checked) Then
                ' Rows are added one at a time because the number of matches is not known in
                ' advance.
                fpS.RowCount = fpS.RowCount + 1
                r2 = fpS.RowCount - 1
                fpS.Cells(r2, f컬럼번호.pos("Key", True)).Text = TRA(r1("KEY"), "Ds", "DB", , -1)
                fpS.Cells(r2, f컬럼번호.pos("번호", True)).Text = r1("번호")
                fpS.Cells(r2, f컬럼번호.pos("제목", True)).Text = r1("제목")
                fpS.Cells(r2, f컬럼번호.pos("갯수", True)).Text = r1("갯수")
                fpS.Cells(r2, f컬럼번호.pos("등록일", True)).Text = TRA(r1("등록일"), "s", "DB", , -1)
            End If
            r1 = Nothing
        Next n1
        ' Sort is reapplied before selecting the first row, so the selection lands on the first
        ' row in the chosen order.
        Call rd지정_CheckedChanged(New System.Object, New System.EventArgs)
        '----------------
        fpS.SetActiveCell(0, 0)
        fpS.AddSelection(0, 0, 1, 1)
        fp.Focus()
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub lstPart_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        lstPart부품_EnterCell()
    End Sub
    '-------------------------------------------------------------------------------
    '부품리스트
    Private Sub lstPart부품_EnterCell()
        Dim n1 As Integer
        Dim c부품 As String
        Dim r2 As DataRowView
        n1 = lstPart.ActiveRowIndex
        If lstPart.RowCount = 0 Then Exit Sub
        '-------------------------------------------
        dv1 = New DataView(dt1)
        dv1.RowStateFilter = DataViewRowState.CurrentRows '-검색기능
        If n1 > 0 Then
            c부품 = "/" & lstPart.Cells(n1, 1).Text & "/"
            ' For part "진료" the token is "/진료/" (4 characters), giving "len(유형)>4 and
            ' 유형 like '*/진료/*'"; single quotes in the name are doubled and pattern characters
            ' are bracketed so the filter literal stays valid.
            dv1.RowFilter = "len(유형)>" & c부품.Length & " and 유형 like '*" & F패턴문자(c부품).Replace("'", "''") & "*'"
        End If
        fpS.RowCount = 0
        fpS.RowCount = dv1.Count
        For n1 = 0 To dv1.Count - 1
            r2 = dv1(n1)
            fpS.Cells(n1, f컬럼번호.pos("Key", True)).Text = TRA(r2("kEY"), "Ds", "DB", , -1)
            fpS.Cells(n1, f컬럼번호.pos("번호", True)).Text = r2("번호")
            fpS.Cells(n1, f컬럼번호.pos("제목", True)).Text = r2("제목")
            fpS.Cells(n1, f컬럼번호.pos("갯수", True)).Text = r2("갯수")
            fpS.Cells(n1, f컬럼번호.pos("등록일", True)).Text = TRA(r2("등록일"), "d", "DB", , -1)
            r2 = Nothing
        Next n1
        rd지정_CheckedChanged(New System.Object, New System.EventArgs)

        If fpS.RowCount > 0 Then
            fpS.SetActiveCell(0, 0)
            fpS.AddSelection(0, 0, 1, 1)
        End If
        FpPart.Font = fn1
    End Sub
    '-------------------------------------------------------------------------------
    Private Function F패턴문자(ByVal c As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In c
            If ch = "*"c OrElse ch = "%"c OrElse ch = "["c OrElse ch = "]"c Then
                sb.Append("[").Append(ch).Append("]")
            Else
                sb.Append(ch)
            End If
        Next
        Return sb.ToString
    End Function
    '-------------------------------------------------------------------------------
    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Enter in the search box runs the same search as the button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bt검색_Click(sender, e)
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub tb검색_KeyUp2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Space And Not b입력
                e.Handled = True
                tb검색.Focus()
            Case Keys.Enter And Not b입력
                e.Handled = True
                bt검색_Click(sender, e)
            Case Keys.F2
                tb검색.Focus()
        End Select
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub QNAtitle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            ' KeyPreview is set in F화면조정, so Escape closes the window whichever control has focus.
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub tb검색_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.GotFocus
        ' b입력 lets other key handlers tell whether typing is going into the search box.
        b입력 = True
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub tb검색_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.LostFocus
        b입력 = False
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        bt세부내용보기_Click(sender, e)
        '-------------------------------------
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Space And Not b입력
                tb검색.Focus()
            Case Keys.Enter
        End Select
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub rd지정_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd많이본글.CheckedChanged, rd제목가나다.CheckedChanged, rd최신글.CheckedChanged
        ' All three sort buttons share this handler; sort mode follows whichever is checked.
        If rd최신글.Checked Then
            F정렬(1) '최신순
        ElseIf rd많이본글.Checked Then
            F정렬(2)
        ElseIf rd제목가나다.Checked Then
            F정렬(3)
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub bt검색초기화_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call F검색처리()
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub ctm새로고침_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm새로고침.Click
        ' Always reloads without the department filter, whatever ck즐겨찾기 shows.
        F전체자료가져오기()
    End Sub
    '-------------------------------------------------------------------------------
    '전체 OR 검색 전환
    Private Sub ctmOR검색_OnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmOR검색.Click
        ' The menu item is toggled manually; its state is saved at close and read back by F환경설정전달.
        ctmOR검색.Checked = Not ctmOR검색.Checked
    End Sub
    '-------------------------------------------------------------------------------
    Public Sub F정렬(ByVal n정렬 As Integer)
        ' Sorting is skipped until F화면조정 has set b1.
        If b1 = False Then Exit Sub
        Dim fi(0) As FarPoint.Win.Spread.SortInfo
        Select Case n정렬
            Case 1 '최신순서
                ' Newest and most read sort descending, title sorts ascending; the whole row moves
                ' with the sort key.
                fi(0) = New FarPoint.Win.Spread.SortInfo(f컬럼번호.pos("등록일", True), False, Collections.Comparer.Default)
            Case 2
                fi(0) = New FarPoint.Win.Spread.SortInfo(f컬럼번호.pos("갯수", True), False, Collections.Comparer.Default)
            Case 3
                fi(0) = New FarPoint.Win.Spread.SortInfo(f컬럼번호.pos("제목", True), True, Collections.Comparer.Default) '가나다순
        End Select
        fpS.SortRows(0, fpS.RowCount, fi)
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub bt질문하기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt질문하기.Click
        ' The question form is opened through F독립폼관리 rather than shown directly.
        F독립폼관리(New QNAnew)
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub bt초보가이드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt초보가이드.Click
        Me.Cursor = Cursors.WaitCursor
        Dim completeQNA = New QNAhelp
        ' Opens a fixed help article by id instead of the selected row.
        completeQNA.url = UtilWebService.url_Help(530)
        completeQNA.Show()
        Me.Cursor = Cursors.Arrow
    End Sub
    '-------------------------------------------------------------------------------
#Region " 검색 tb검색 보여주기 처리 "
    Private Sub F검색화면처리()
        ' An empty box gets gray hint text; the gray color is what marks the text as a hint
        ' elsewhere.
        If tb검색.Text = "" Then
            tb검색.Text = "사용법 혹은 증상 등 검색어 입력후 엔터"
            tb검색.ForeColor = Color.Gray
            tb검색.Font = New Font("MS sans serif", 9)
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub tb검색_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tb검색.MouseClick
        ' Black text is the user's own search and is selected for retyping; gray hint text is
        ' cleared on the first click.
        If tb검색.ForeColor = Color.Black Then
            tb검색.SelectAll()
            tb검색.ForeColor = Color.Black
        Else
            tb검색.Text = ""
            tb검색.ForeColor = Color.Black
        End If
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub tb검색_LostFocus2(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.Leave
        ' Restores the hint when the box is left empty.
        If tb검색.Text = "" Then
            tb검색.Text = "사용법 혹은 증상 등 검색어 입력후 엔터"
            tb검색.ForeColor = Color.Gray
            tb검색.Font = New Font("MS sans serif", 9)
        End If
    End Sub
#End Region
    '-------------------------------------------------------------------------------
    Private Sub bt세부내용보기_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt세부내용보기.MouseHover
        ' Resets all three header buttons to the same dark color.
        bt초보가이드.BackColor = Color.FromArgb(36, 55, 67)
        bt질문하기.BackColor = Color.FromArgb(36, 55, 67)
        bt세부내용보기.BackColor = Color.FromArgb(36, 55, 67)
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub bt기초영상_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt기초영상.Click
        Me.Cursor = Cursors.WaitCursor
        Dim completeQNA = New QNAhelp
        ' Opens another fixed help article by id.
        completeQNA.url = UtilWebService.url_Help(2839)
        completeQNA.Show()
        Me.Cursor = Cursors.Arrow
    End Sub
    '-------------------------------------------------------------------------------
    Private Sub ck즐겨찾기_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck즐겨찾기.CheckedChanged
        ' Ignored during startup; afterwards each toggle downloads the list again, filtered by
        ' department when checked.
        If b1 = False Then Exit Sub
        F전체자료가져오기(, Me.ck즐겨찾기.Checked)
    End Sub
    '-------------------------------------------------------------------------------
End Class
