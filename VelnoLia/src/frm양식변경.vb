Option Strict Off
Option Explicit On

''' <summary>
''' Dialog state lives in the fields below and moves one way on each form switch. Stored strings are
''' read into CUR_FORMAT, CUR_TITLE and CUR_LIST, expanded into the two grids, edited there, and
''' rebuilt from the grids only when F양식저장 runs. Fp출력S holds the chosen items in print order, and
''' Fp기본항목S holds every other item, sorted by name. Column 3 of both grids carries the item code,
''' which is the row index into LIST_ARR.
''' </summary>
Public Class frm양식변경
    '양식설정
    Public WORK As Integer              '양식설정
    ''' <summary>
    ''' Bound as the data source of cb양식, so its order defines the form numbers: entry k is form k +
    ''' 1.
    ''' </summary>
    Public SUBMENU() As String          '양식명
    '
    Dim INITIAL As Boolean              '초기화
    ''' <summary>
    ''' Two-dimensional table from FORM_Selected. Row 0 column 0 is the default layout string, and
    ''' rows 1 to the upper bound are the items, with column 1 the item name and column 3 its
    ''' default width.
    ''' </summary>
    Dim LIST_ARR As Array               '리스트항목
    ''' <summary>
    ''' Number of items in CUR_FORMAT, taken from its first two characters.
    ''' </summary>
    Dim CUR_ROW As Integer              '현재행
    Dim CUR_FORMAT As String            '출력항목형식 자료
    Dim CUR_TITLE As String             '양식제목 자료
    Dim CUR_LIST As String              '항목명 자료
    ''' <summary>
    ''' Settings key for the current form's layout. With "$ID=" and an ID appended, it names that
    ''' ID's own row in ini.
    ''' </summary>
    Dim FORMAT As String                '출력항목형식 키
    Dim FORMAT_TITLE As String          '양식제목 키
    Dim FORMAT_LIST As String           '사용리스트 키
    ''' <summary>
    ''' Source ID recorded by the copy button and read by the paste button.
    ''' </summary>
    Dim COPY_FORMID As String           '복사된아이디
    ''' <summary>
    ''' The form index, name and ID whose layout is on screen. F양식저장 writes under OLD_FORMID and
    ''' logs OLD_FORMNAME, so these must still describe the previous selection when pending edits
    ''' are saved during a switch.
    ''' </summary>
    Dim OLD_WORK As Integer             '이전활성화상태
    Dim OLD_FORMNAME As String          '이전양식명
    Dim OLD_FORMID As String            '이전아이디
    ''' <summary>
    ''' Dirty flag. It is set by edits, moves, resets and checkbox changes, and cleared after a load
    ''' or a save.
    ''' </summary>
    Dim CHANGED As Boolean              '자료변형여부
    '
    ''' <summary>
    ''' nWORK is the form number to open (SUBMENU index + 1). SUBMENU gets one entry per form number
    ''' that FORM_Selected serves (1 to 66): the number and the form's saved title (FORM_Txx).
    ''' </summary>
    Public Sub New(ByVal nWORK As Integer)
        InitializeComponent()
        WORK = nWORK
        ReDim SUBMENU(65)
        For I As Integer = 1 To 66
            SUBMENU(I - 1) = STRZERO(I, 2) & " " & cfgRead("FORM_T" + STRZERO(I, 2), "", "sysconfig").Trim
        Next
    End Sub
    Private Sub frm양식변경_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
    End Sub
    Private Sub frm양식변경_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' 확인 saves first, which clears the flag, so it closes without this question; 취소 or Escape
        ' after unsaved edits asks.
        If CHANGED AndAlso MsgBox("변경된 내용이 저장되지 않았습니다. 그래도 종료하시겠습니까?", MsgBoxStyle.YesNo, "종료확인") = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub
    Private Sub frm양식변경_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' cfgFCOLOR 0 selects the dark skins and the system background. Any other value uses the
        ' yellow skins and the configured background, and recolours the buttons to match.
        If cfgFCOLOR = 0 Then
            Fp출력S.ActiveSkin = util_Farpoint.BlackSkin
            Fp기본항목S.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Fp출력S.ActiveSkin = util_Farpoint.YellowSkin
            Fp기본항목S.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(Me.BackColor, New Button() {bt다시, bt디폴트, bt상세설명, bt선택, bt선택위, bt적용, bt제외, bt취소, bt확인})
        End If
        ' Lets the form see keys before the focused grid, which the Escape handling in
        ' frm양식변경_KeyDown relies on.
        Me.KeyPreview = True
        Fp출력.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fp기본항목.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fp출력S.Rows.Default.Resizable = False
        Fp출력S.Columns.Default.Resizable = False
        Fp출력S.Columns(1).ForeColor = Color.Blue
        ' Column 1 holds the caption override. Apart from the width column of Fp출력S, it is the
        ' only column open for typing.
        Fp출력S.Columns(1).Locked = False
        Fp출력S.Columns(1).CellType = util_Farpoint.TxtCell
        Fp출력S.Columns(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Fp기본항목S.Rows.Default.Resizable = False
        Fp기본항목S.Columns.Default.Resizable = False
        ' Several rows can be selected in the item list at once, and 이동처리 moves every selected row
        ' together.
        Fp기본항목S.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Fp기본항목S.Columns(1).ForeColor = Color.Blue
        Fp기본항목S.Columns(1).Locked = False
        Fp기본항목S.Columns(1).CellType = util_Farpoint.TxtCell
        Fp기본항목S.Columns(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ' Setting the data source and index here raises SelectedIndexChanged while INITIAL is
        ' still False, so the handler ignores it; the explicit call at the end does the first
        ' load.
        cb양식.DataSource = SUBMENU
        cb양식.MaxDropDownItems = 40
        ' WORK - 1 must be a valid index into SUBMENU.
        cb양식.SelectedIndex = WORK - 1
        OLD_WORK = cb양식.SelectedIndex
        OLD_FORMNAME = cb양식.Text

        Call LoadID()
        bt붙여넣기.Enabled = False
        INITIAL = True
        ' Runs the full load for the starting form and ID now that INITIAL is True.
        cb양식_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Fills cb아이디 with every distinct id in the 용지설정 table, since GROUP BY collapses duplicates,
    ''' and preselects xID. Fill opens and closes the connection itself.
    ''' </summary>
    Public Sub LoadID()
        Dim da As OleDb.OleDbDataAdapter
        Dim conn_sub As New OleDb.OleDbConnection(ConnStr)
        da = New OleDb.OleDbDataAdapter("select  id  from  Config.dbo.용지설정 group by id", conn_sub)
        Dim dt As New DataTable
        da.Fill(dt)
        Dim I As Integer = 0
        For I = 0 To dt.Rows.Count - 1
            cb아이디.Items.Add(dt.Rows(I).Item(0))
        Next
        If cb아이디.Items.Count > 0 Then
            ' Also records the starting ID as the save target. Because INITIAL is still False, the
            ' selection change raised here loads nothing.
            cb아이디.Text = xID
            OLD_FORMID = cb아이디.Text
        End If
        ' With only one ID in the list, the per-ID checkbox is disabled.
        If cb아이디.Items.Count = 1 Then
            ck아이디별설정.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' Maps a form number, given as text, to the builder that returns its LIST_ARR table. Forms
    ''' that share a builder pass it their own number, either through Val or as the text itself. An
    ''' unknown number shows a message, closes the dialog and returns a plain string instead of a
    ''' table.
    ''' </summary>
    Public Function FORM_Selected(ByVal FORM_value As String) As Object
        ' Under Option Strict Off, the integer WORK passed here becomes its decimal text, so form
        ' 7 matches Case "7".
        Select Case FORM_value
            Case "1", "34"
                Return F001_거래처등록현황(Val(FORM_value))
            Case "2", "8", "19", "20", "56", "61"
                Return F002_미수미지급현황(Val(FORM_value))
            Case "3"
                Return F003_명함등록현황()
            Case "4", "5", "26", "29", "30", "31", "33"
                Return F004_재고보고서(Val(FORM_value))
            Case "6", "15"
                Return F006_발주현황(FORM_value)
            Case "7", "9"
                Return F007_거래처판매현황()
            Case "10"
                Return F010_판매일보()
            Case "11"
                Return F011_구매일보()
            Case "12", "13", "14", "40", "41", "42", "53", "54"
                Return F012_기타원장품목관련()
            Case "16", "27"
                Return F016_청구서견적서(Val(FORM_value), False)
            Case "17"
                Return F017_매출이익리스트()
            Case "18", "35"
                Return F018_품목조회화면(Val(FORM_value))
            Case "21"
                Return F021_거래처등록화면()
            Case "22", "32"
                Return F022_거래명세표품목란_단위란()
            Case "23"
                Return F023_사원등록현황()
            Case "24"
                Return F024_거래명세표날짜란()
            Case "25"
                Return F025_명함등록화면()
            Case "28"
                Return F028_사원등록화면()
            Case "36", "57", "58", "59", "60", "62", "63", "64", "65", "66"
                Return F036_외부전표불러오기()
            Case "37", "38", "39"
                Return F037_거래처원장세부(Val(FORM_value))
            Case "43"
                Return F043_세금계산서등록화면()
            Case "44"
                Return F044_거래처매출순위표()
            Case "45"
                Return F045_품목매출순위표()
            Case "46"
                Return F046_품목별거래원장()
            Case "47"
                Return F047_부가세원장()
            Case "48"
                Return F048_품목수불현황()
            Case "49"
                Return F049_매입처별품목판매현황()
            Case "50"
                Return F050_전표찾기()
            Case "51", "52"
                Return F051_카드기입장(FORM_value)
            Case "55"
                ' Form 55 is served by the F052 builder.
                Return F052_바코드화면()
            Case Else
                MsgBox("설정형식이 아직 작성되지 않았습니다.: " + FORM_value)
                Me.Close()
                Return "대상양식 준비중"
        End Select
    End Function
    '
    Private Sub cb양식_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb양식.SelectedIndexChanged, cb아이디.SelectedIndexChanged
        ' Shared by both combo boxes. A change of form or of ID first saves pending edits under
        ' the old pair, then loads the layout of the new pair. The guard skips everything until
        ' Load is done.
        If INITIAL = False Then Exit Sub
        ' In 건설 mode only forms 1, 24, 33, 34 and 43 are allowed. Any other pick is reset to index
        ' 0, which re-enters this handler for form 1 and loads that.
        If MAINWORK = "건설" Then
            If ASCAN(New Integer() {1, 24, 33, 34, 43}, cb양식.SelectedIndex + 1) = -1 Then
                SIGN("해당양식은 사용할수 없는 항목입니다.", 2, "자료오류", True, False, True)
                cb양식.SelectedIndex = 0
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Must run before WORK, the keys and the OLD_ fields change, because F양식저장 reads all of
        ' them to decide where the edited grid goes.
        If CHANGED = True Then Call F양식저장()
        OLD_WORK = cb양식.SelectedIndex
        OLD_FORMNAME = cb양식.Text
        OLD_FORMID = cb아이디.Text
        '
        '양식번호설정
        WORK = cb양식.SelectedIndex + 1
        ' The title key is built with a width of 2, while the layout and caption keys use 3. Code
        ' reading or writing these rows must build them the same way to hit the same row.
        FORMAT = "FORM" + STRZERO(WORK, 3)
        FORMAT_TITLE = "FORM_T" + STRZERO(WORK, 2)
        FORMAT_LIST = "FORM_L" + STRZERO(WORK, 3)
        '
        LIST_ARR = FORM_Selected(WORK)
        '
        ini.F공통처리초기화읽기("", True)
        ' A row keyed FORMAT + "$ID=" + ID means that ID has its own layout for this form. In that
        ' case the box is ticked and all three values are read under that ID; otherwise the shared
        ' sysconfig values are read. Only the layout key is tested, not the title or caption keys.
        If ini.dv.Find(FORMAT + "$ID=" + cb아이디.Text) > -1 Then
            ck아이디별설정.Checked = True
            Me.Text = "양식변경작업 - " + cb아이디.Text
            CUR_FORMAT = cfgRead(FORMAT, LIST_ARR(0, 0), cb아이디.Text)
            CUR_TITLE = cfgRead(FORMAT_TITLE, "", cb아이디.Text)
            CUR_LIST = cfgRead(FORMAT_LIST, "", cb아이디.Text)
        Else
            ck아이디별설정.Checked = False
            Me.Text = "양식변경작업"
            CUR_FORMAT = cfgRead(FORMAT, LIST_ARR(0, 0), "sysconfig")
            CUR_TITLE = cfgRead(FORMAT_TITLE, "", "sysconfig")
            CUR_LIST = cfgRead(FORMAT_LIST, "", "sysconfig")
        End If
        ' A layout whose first two characters give zero, or no number, falls back to the default
        ' in LIST_ARR(0, 0).
        If Val(SUBS(CUR_FORMAT, 1, 2)) = 0 Then
            CUR_FORMAT = LIST_ARR(0, 0)
        End If
        CUR_ROW = CInt(Val(SUBS(CUR_FORMAT, 1, 2)))
        ' CHK_FORM receives the item count, the highest item code and the layout. When it returns
        ' False the load stops here: the grids keep the earlier rows, while WORK and the keys
        ' already point at the new form.
        If CHK_FORM(CUR_ROW, LIST_ARR.GetUpperBound(0), CUR_FORMAT, "") = False Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        '
        If WORK = 22 Or WORK = 24 Or WORK = 31 Or WORK = 32 Then
            ' Forms 22, 24, 31 and 32 label the third column 수량조절 and hide the width note. All
            ' others label it 폭조절 and show the note.
            Fp출력S.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
            Fp기본항목S.ColumnHeader.Cells(0, 2).Text = "수량조절"
            Fp출력S.ColumnHeader.Cells(0, 2).Text = "수량조절"
            lb폭조정안내.Visible = False
        Else
            Fp출력S.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
            Fp기본항목S.ColumnHeader.Cells(0, 2).Text = "폭조절"
            Fp출력S.ColumnHeader.Cells(0, 2).Text = "폭조절"
            lb폭조정안내.Visible = True
        End If
        '
        Fp기본항목S.SetActiveCell(0, 0)
        Fp기본항목S.AddSelection(0, 0, 1, 1)
        Fp출력S.SetActiveCell(0, 0)
        Fp출력S.AddSelection(0, 0, 1, 1)
        ' Reset after the load, so that filling the title box, whose TextChanged sets the flag, is
        ' not counted as an edit.
        Call 제목목록읽기()
        CHANGED = False
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Rebuilds both grids. Output rows come from CUR_FORMAT in stored order; every LIST_ARR item
    ''' whose code is not already in column 3 of Fp출력 goes to the left list, which F위치정렬 sorts.
    ''' 항목명읽기 runs last because it finds rows by code, not by position.
    ''' </summary>
    Private Sub 제목목록읽기()
        If INITIAL = False Then Exit Sub
        tb양식제목.Text = CUR_TITLE
        Fp출력S.RowCount = 0
        Dim I As Integer
        Dim ITEM_CODE As Integer
        Dim NEW_ROW As Integer
        ' Reading SUBS positions as 1-based, a third character "0" selects the width-less layout:
        ' the count is in characters 1-2, then one 3-character code per item starting at character
        ' 4. Example: "020003012" holds codes 3 and 12, and the width is shown as 0.
        If SUBS(CUR_FORMAT, 3, 1) = "0" Then
            For I = 1 To CUR_ROW
                ITEM_CODE = CInt(Val(SUBS(CUR_FORMAT, (I - 1) * 3 + 4, 3)))
                Fp출력S.RowCount = Fp출력S.RowCount + 1
                NEW_ROW = Fp출력S.RowCount - 1
                Fp출력S.Cells(NEW_ROW, 0).Text = LIST_ARR(ITEM_CODE, 1)
                Fp출력S.Cells(NEW_ROW, 2).Text = 0
                Fp출력S.Cells(NEW_ROW, 3).Text = ITEM_CODE
            Next I
        Else
            ' Otherwise each item is a 4-character group starting at character 3: a 2-character
            ' code, then a 2-character width. Example: "0212051105" reads code 12 at 3 and width 5
            ' at 5, then code 11 at 7 and width 5 at 9.
            For I = 1 To CUR_ROW
                ITEM_CODE = CInt(Val(SUBS(CUR_FORMAT, 4 * I - 1, 2)))
                Fp출력S.RowCount = Fp출력S.RowCount + 1
                NEW_ROW = Fp출력S.RowCount - 1
                Fp출력S.Cells(NEW_ROW, 0).Text = LIST_ARR(ITEM_CODE, 1)
                Fp출력S.Cells(NEW_ROW, 2).Text = Val(SUBS(CUR_FORMAT, (4 * I) + 1, 2))
                Fp출력S.Cells(NEW_ROW, 3).Text = ITEM_CODE
            Next I
        End If
        Fp기본항목S.RowCount = 0
        ' Item codes run from 1 to LIST_ARR's upper bound, since row 0 holds the default layout.
        ' The left list shows the default width from LIST_ARR column 3.
        For I = 1 To LIST_ARR.GetUpperBound(0)
            If FnumSCAN(Fp출력, I, 3) = -1 Then
                Fp기본항목S.RowCount = Fp기본항목S.RowCount + 1
                NEW_ROW = Fp기본항목S.RowCount - 1
                Fp기본항목S.Cells(NEW_ROW, 0).Text = LIST_ARR(I, 1)
                Fp기본항목S.Cells(NEW_ROW, 2).Text = LIST_ARR(I, 3)
                Fp기본항목S.Cells(NEW_ROW, 3).Text = I
            End If
        Next I
        F위치정렬("", "")
        항목명읽기()
        Fp기본항목.Focus()
    End Sub
    ''' <summary>
    ''' Sorts the left list by item name and leaves the output list in its own order, which is the
    ''' print order. It then selects the row whose name equals c좌측 or c우측 and scrolls it to the
    ''' middle, or selects row 0 when the name is empty. A name matching no row leaves that list's
    ''' selection as it was.
    ''' </summary>
    Public Sub F위치정렬(Optional ByVal c좌측 As String = "", Optional ByVal c우측 As String = "")
        Dim MySort(0) As FarPoint.Win.Spread.SortInfo
        MySort(0) = New FarPoint.Win.Spread.SortInfo(0, True, Collections.Comparer.Default)
        Fp기본항목S.SortRows(0, Fp기본항목S.RowCount, MySort)
        If c좌측 = "" Then
            If Fp기본항목S.RowCount > 0 Then
                Fp기본항목S.SetActiveCell(0, 0)
                Fp기본항목S.AddSelection(0, 0, 1, 1)
            End If
        Else
            For I = 0 To Fp기본항목S.RowCount - 1
                If Fp기본항목S.Cells(I, 0).Text = c좌측 Then
                    ' This local CUR_ROW shadows the field of the same name, so the field holding
                    ' the loaded item count is not changed here.
                    Dim CUR_ROW As Integer = I
                    Fp기본항목S.SetActiveCell(CUR_ROW, 0)
                    Fp기본항목S.AddSelection(CUR_ROW, 0, 1, 1)
                    Fp기본항목.ShowRow(0, CUR_ROW, FarPoint.Win.Spread.VerticalPosition.Center)
                    Exit For
                End If
            Next I
        End If
        If c우측 = "" Then
            If Fp출력S.RowCount > 0 Then
                Fp출력S.SetActiveCell(0, 0)
                Fp출력S.AddSelection(0, 0, 1, 1)
            End If
        Else
            For I = 0 To Fp출력S.RowCount - 1
                If Fp출력S.Cells(I, 0).Text = c우측 Then
                    Dim CUR_ROW As Integer = I
                    Fp출력S.SetActiveCell(CUR_ROW, 0)
                    Fp출력S.AddSelection(CUR_ROW, 0, 1, 1)
                    Fp출력.ShowRow(0, CUR_ROW, FarPoint.Win.Spread.VerticalPosition.Center)
                    Exit For
                End If
            Next I
        End If

    End Sub
    ''' <summary>
    ''' Puts every item back into the left list and empties the output list. Column 1 is not
    ''' refilled, so caption overrides vanish from the grids and a later save stores blank captions.
    ''' </summary>
    Private Sub bt다시_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt다시.Click
        Fp출력S.RowCount = 0
        Fp기본항목S.RowCount = 0
        Fp기본항목.Focus()
        For I = 1 To LIST_ARR.GetUpperBound(0)
            Fp기본항목S.RowCount = Fp기본항목S.RowCount + 1
            Dim NEW_ROW As Integer = Fp기본항목S.RowCount - 1
            Fp기본항목S.Cells(NEW_ROW, 0).Text = LIST_ARR(I, 1)
            Fp기본항목S.Cells(NEW_ROW, 2).Text = LIST_ARR(I, 3)
            Fp기본항목S.Cells(NEW_ROW, 3).Text = I
        Next I
        F위치정렬("", "")
        CHANGED = True
    End Sub
    Private Sub Fp출력_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp출력.EnterCell
        ' Entering any output cell starts editing and marks the layout dirty, even if nothing is
        ' then typed.
        Fp출력.EditMode = True
        CHANGED = True
    End Sub
    Private Sub bt디폴트_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt디폴트.Click
        If MsgBox("초기설치의 양식을 선택하시겠습니까?", MsgBoxStyle.YesNo, "초기설정") = MsgBoxResult.No Then Exit Sub
        ' Form 32 resets to a fixed layout string, and every other form uses LIST_ARR(0, 0). The
        ' grids are rebuilt from it, but nothing is stored until a save.
        Dim JNo = WORK
        Select Case JNo
            Case 32
                CUR_FORMAT = "11111"
            Case Else
                CUR_FORMAT = LIST_ARR(0, 0)
        End Select
        CUR_ROW = CInt(Val(SUBS(CUR_FORMAT, 1, 2)))
        Call 제목목록읽기()
        CHANGED = True
    End Sub
    Private Sub bt선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt선택.Click
        Call 이동처리("선택")
    End Sub
    ''' <summary>
    ''' Moves the selected output rows back into the left list, keeping caption, width and code.
    ''' They are inserted at the left list's active row, and the list is then re-sorted.
    ''' </summary>
    Private Sub bt제외_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt제외.Click
        If Fp출력S.RowCount = 0 Then
            Exit Sub
        End If
        Dim aL As ArrayList = New ArrayList()
        Dim COL_INSERT() As Integer = {}
        Dim I, B1, B2, NEW_ROW, LIST_ROW As Integer
        Dim LIS1, LIS2 As String
        For I = 0 To Fp출력S.RowCount - 1
            If Fp출력S.IsSelected(I, 0) = True Then
                LIS1 = Fp출력S.Cells(I, 0).Text
                LIS2 = Fp출력S.Cells(I, 1).Text
                B1 = Fp출력S.Cells(I, 2).Text
                B2 = CType(Fp출력S.Cells(I, 3).Value, Integer)
                aL.Add(New Object() {LIS1, LIS2, B1, B2})
                AADD(COL_INSERT, I)
            End If
        Next I

        '삭제건이 없으면 종료한다.
        If aL.Count = 0 Then
            Exit Sub
        End If
        '선택된행을 삭제한다.
        For I = COL_INSERT.Length - 1 To 0 Step -1
            ' Removing from the highest index down keeps the lower indexes in COL_INSERT valid.
            ' With rows 1 and 3 selected, removing row 1 first would shift row 3 to row 2.
            Fp출력S.Rows(COL_INSERT(I)).Remove()
        Next I
        '입력대상을 결정한다.
        NEW_ROW = Fp기본항목S.ActiveRowIndex
        ' Read after the removal, so it is the output row now active. It is used to reselect that
        ' row by name after sorting.
        LIST_ROW = Fp출력S.ActiveRowIndex
        '신규행을 추가한다
        Fp기본항목S.AddRows(NEW_ROW, aL.Count)
        '첨자를 순환하여 해당건을 입력한다.
        For I = 0 To aL.Count - 1
            Fp기본항목S.Cells(NEW_ROW + I, 0).Text = aL(I)(0)
            Fp기본항목S.Cells(NEW_ROW + I, 1).Text = aL(I)(1)
            Fp기본항목S.Cells(NEW_ROW + I, 2).Text = aL(I)(2)
            Fp기본항목S.Cells(NEW_ROW + I, 3).Text = aL(I)(3)
        Next I
        If Fp출력S.RowCount = 0 Then
            ' Reselects the first moved item by name, wherever sorting placed it.
            F위치정렬(aL(0)(0), "")
        Else
            F위치정렬(aL(0)(0), Fp출력S.Cells(LIST_ROW, 0).Text)
        End If
        '자료변형상태 표시
        CHANGED = True
    End Sub
    '
    Private Sub bt선택위_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt선택위.Click
        Call 이동처리("위")
    End Sub
    '
    Private Sub 이동처리(ByVal c처리 As String)
        ' Moves the selected left-list rows into the output list as one block. c처리 "선택" inserts
        ' after the active output row, and "위" inserts at it, before that row. Example: with A, B,
        ' C and B active (row 1), "선택" gives A, B, X, C and "위" gives A, X, B, C.
        If Fp기본항목S.RowCount = 0 Then
            Exit Sub
        End If
        Dim aL As ArrayList = New ArrayList()
        Dim COL_INSERT() As Integer = {}
        Dim I, B1, B2, NEW_ROW As Integer
        Dim LIS1, LIS2 As String
        ' Taken before removal. Afterwards the same index points at the item that followed the
        ' removed rows, and that item is reselected.
        Dim OLD_ROW As Integer = Fp기본항목S.ActiveRowIndex
        For I = 0 To Fp기본항목S.RowCount - 1
            If Fp기본항목S.IsSelected(I, 0) = True Then
                LIS1 = Fp기본항목S.Cells(I, 0).Text
                LIS2 = Fp기본항목S.Cells(I, 1).Text
                ' The width text goes through drVAL before being stored as an Integer.
                B1 = CInt(drVAL(Fp기본항목S.Cells(I, 2).Text, True))
                B2 = CType(Fp기본항목S.Cells(I, 3).Value, Integer)
                aL.Add(New Object() {LIS1, LIS2, B1, B2})
                AADD(COL_INSERT, I)
            End If
        Next I

        '선택건이 없으면 종료한다.
        If aL.Count = 0 Then
            Exit Sub
        End If
        '선택된행을 삭제한다.
        For I = COL_INSERT.Length - 1 To 0 Step -1
            Fp기본항목S.Rows(COL_INSERT(I)).Remove()
        Next I
        '입력대상을 결정한다.
        NEW_ROW = Fp출력S.ActiveRowIndex
        ' An empty output list takes the block at row 0, whatever c처리 says.
        If Fp출력S.RowCount = 0 Then
            NEW_ROW = 0
        ElseIf c처리 = "선택" Then
            NEW_ROW = NEW_ROW + 1
        End If
        '신규행을 추가한다
        Fp출력S.AddRows(NEW_ROW, aL.Count)
        '첨자를 순환하여 해당건을 입력한다.
        For I = 0 To aL.Count - 1
            Fp출력S.Cells(NEW_ROW + I, 0).Text = aL(I)(0)
            Fp출력S.Cells(NEW_ROW + I, 1).Text = aL(I)(1)
            Fp출력S.Cells(NEW_ROW + I, 2).Text = aL(I)(2)
            Fp출력S.Cells(NEW_ROW + I, 3).Text = aL(I)(3)
        Next I
        ' The last inserted row becomes active, so repeated 선택 picks keep appending below it in
        ' order.
        Fp출력S.ActiveRowIndex = NEW_ROW + aL.Count - 1
        If Fp기본항목S.RowCount = 0 Then
            F위치정렬("", Fp출력S.Cells(Fp출력S.ActiveRowIndex, 0).Text)
        ElseIf OLD_ROW <= Fp기본항목S.RowCount - 1 Then
            F위치정렬(Fp기본항목S.Cells(OLD_ROW, 0).Text, Fp출력S.Cells(Fp출력S.ActiveRowIndex, 0).Text)
        Else
            ' When the removed rows were at the end, OLD_ROW points past the last row, so it is
            ' clamped. Example: moving row 4 out of five rows leaves four, and row 3 is
            ' reselected.
            OLD_ROW = Fp기본항목S.RowCount - 1
            F위치정렬(Fp기본항목S.Cells(OLD_ROW, 0).Text, Fp출력S.Cells(Fp출력S.ActiveRowIndex, 0).Text)
        End If
        '자료변형상태 표시
        CHANGED = True
    End Sub
    '
    Private Sub Fp기본항목_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp기본항목.CellDoubleClick
        ' Double-click and Enter act as 선택 on the left list and as 제외 on the output list.
        bt선택_Click(sender, e)
    End Sub
    Private Sub Fp출력_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp출력.CellDoubleClick
        bt제외_Click(sender, e)
    End Sub
    Private Sub Fp기본항목_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp기본항목.KeyUp
        If e.KeyCode = Keys.Enter Then
            bt선택_Click(sender, e)
        End If
    End Sub
    Private Sub Fp출력_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp출력.KeyUp
        If e.KeyCode = Keys.Enter Then
            bt제외_Click(sender, e)
        End If
    End Sub
    '
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Closing with Cancel saves nothing; FormClosing asks for confirmation while CHANGED is
        ' set.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub bt적용_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt적용.Click
        ' Saves without closing, so the user can go on to another form or ID.
        Call F양식저장()
    End Sub
    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Call F양식저장()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    '
    Private Sub F양식저장()
        ' Cleared first, so even the early exit for an empty output list leaves the layout counted
        ' as unchanged.
        CHANGED = False
        ' With an empty output list nothing is written, and the stored layout stays as it was.
        If Fp출력S.RowCount = 0 Then
            SIGN("출력할 항목이 없습니다.", 2, "자료오류", True, False, True)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        CUR_FORMAT = ""
        CUR_LIST = ""
        Dim conn As OleDb.OleDbConnection
        Dim I As Integer
        ' Rebuilds CUR_FORMAT from the output grid in row order, in the two layouts 제목목록읽기 reads.
        ' The three listed groups write the count, a "0" marker and 3-character codes with no
        ' width: codes 3 and 12 give "020003012". All other forms write the count, then code and
        ' width as 2 characters each: codes 12 and 11 at width 5 give "0212051105".
        Select Case WORK
            Case 2, 8, 19, 20, 56
                For I = 0 To Fp출력S.RowCount - 1
                    CUR_FORMAT += drSTR(drVAL(Fp출력S.Cells(I, 3).Text, True), 3)
                Next I
                CUR_FORMAT = drSTR(Fp출력S.RowCount, 2) + "0" + CUR_FORMAT
            Case 4, 5, 26, 29, 30, 31, 33
                For I = 0 To Fp출력S.RowCount - 1
                    CUR_FORMAT += drSTR(drVAL(Fp출력S.Cells(I, 3).Text, True), 3)
                Next I
                CUR_FORMAT = drSTR(Fp출력S.RowCount, 2) + "0" + CUR_FORMAT
            Case 12, 13, 14, 40, 41, 42, 53, 54
                For I = 0 To Fp출력S.RowCount - 1
                    CUR_FORMAT += drSTR(drVAL(Fp출력S.Cells(I, 3).Text, True), 3)
                Next I
                CUR_FORMAT = drSTR(Fp출력S.RowCount, 2) + "0" + CUR_FORMAT
            Case Else
                For I = 0 To Fp출력S.RowCount - 1
                    CUR_FORMAT = CUR_FORMAT + drSTR(drVAL(Fp출력S.Cells(I, 3).Text, True), 2) + drSTR(drVAL(Fp출력S.Cells(I, 2).Text, True), 2)
                Next I
                CUR_FORMAT = drSTR(Fp출력S.RowCount, 2) + CUR_FORMAT
        End Select
        CUR_LIST = 항목명저장()
        ' Writes to OLD_FORMID, the ID whose layout was loaded, which need not be the one cb아이디
        ' shows now, and to the keys of the form on screen.
        F설정저장(CUR_FORMAT, tb양식제목.Text.Trim(), CUR_LIST, OLD_FORMID)
        conn = New OleDb.OleDbConnection(ConnStr)
        conn.Open()
        ' Logs the change under the ID and form name being saved, on a connection opened and
        ' closed just for this call.
        MainUt.F작업로그기록(conn, OLD_FORMID + ":" + OLD_FORMNAME, "양식변경", False, "", 0, "수정")
        conn.Close()
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds the caption string for every item of the form. Each grid row becomes its 3-character
    ''' code plus its trimmed caption; the entries are sorted so that position follows code, and the
    ''' captions are joined with a trailing "|". Example: code 1 blank and code 2 "단가" give "|단가|".
    ''' </summary>
    Private Function 항목명저장() As String
        Dim aLIST As New ArrayList
        Dim S_LIST As String = ""
        Dim I As Integer
        For I = 0 To Fp출력S.RowCount - 1
            aLIST.Add(drSTR(drVAL(Fp출력S.Cells(I, 3).Text, True), 3) + Fp출력S.Cells(I, 1).Text.Trim())
        Next I
        For I = 0 To Fp기본항목S.RowCount - 1
            aLIST.Add(drSTR(drVAL(Fp기본항목S.Cells(I, 3).Text, True), 3) + Fp기본항목S.Cells(I, 1).Text.Trim())
        Next I
        aLIST.Sort()
        For I = 0 To aLIST.Count - 1
            ' Removing "|" keeps a caption from splitting into extra fields when 항목명읽기 splits the
            ' string.
            aLIST(I) = STRT(aLIST(I), "|", "")
            aLIST(I) = STRT(aLIST(I), ";", "")
            S_LIST = S_LIST + SUBS(aLIST(I), 4, 10000000) + "|"
        Next I
        Return S_LIST
    End Function
    ''' <summary>
    ''' Applies CUR_LIST to both grids: field k of the "|" list, counted from 0, is the caption for
    ''' item code k + 1. The array is resized to LIST_ARR's upper bound plus one, and missing fields
    ''' become empty, so a short or empty list blanks the rest. Example: "|단가|" gives code 2 the
    ''' caption 단가.
    ''' </summary>
    Private Function 항목명읽기() As String
        Dim S_LIST() As String
        Dim S_RET As String
        Dim I, ITEM_CODE As Integer
        S_LIST = Split(CUR_LIST, "|")
        ReDim Preserve S_LIST(LIST_ARR.GetUpperBound(0))
        For I = 0 To S_LIST.Length - 1
            If S_LIST(I) Is Nothing Then
                S_LIST(I) = ""
            End If
        Next I
        For I = 0 To Fp출력S.RowCount - 1
            ITEM_CODE = CInt(drVAL(Fp출력S.Cells(I, 3).Text, True))
            Fp출력S.Cells(I, 1).Text = S_LIST(ITEM_CODE - 1)
        Next I
        For I = 0 To Fp기본항목S.RowCount - 1
            ITEM_CODE = CInt(drVAL(Fp기본항목S.Cells(I, 3).Text, True))
            Fp기본항목S.Cells(I, 1).Text = S_LIST(ITEM_CODE - 1)
        Next I
        Return S_RET
    End Function
    ''' <summary>
    ''' Writes one layout, title and caption string to per-ID rows or to shared settings, following
    ''' the ID checkbox. In per-ID mode each row is updated or added, the table is sent to the
    ''' database, and F아이디별설정복사 fills in this ID's rows for the other forms. In shared mode every
    ''' per-ID row of this ID is deleted, for all forms, before the values go to cfg.
    ''' </summary>
    Private Sub F설정저장(ByVal cFORMAT As String, ByVal cTITLE As String, ByVal cLIST As String, ByVal cID As String)
        Dim KEY_F As String = FORMAT + "$ID=" + cID
        Dim KEY_T As String = FORMAT_TITLE + "$ID=" + cID
        Dim KEY_L As String = FORMAT_LIST + "$ID=" + cID
        ini.F공통처리초기화읽기("", True)
        ' The three indexes are taken once, before any row is added. DataView.Find returns -1 for
        ' a missing key.
        Dim J1 As Integer = ini.dv.Find(KEY_F)
        Dim J2 As Integer = ini.dv.Find(KEY_T)
        Dim J3 As Integer = ini.dv.Find(KEY_L)
        If ck아이디별설정.Checked Then
            If J1 > -1 Then
                ini.dv(J1).Item("항목값") = cFORMAT
            Else
                Dim newrow As DataRow = ini.dt.NewRow()
                newrow.Item("가용성") = KEY_F
                newrow.Item("항목값") = cFORMAT
                ini.dt.Rows.Add(newrow)
            End If
            If J2 > -1 Then
                ini.dv(J2).Item("항목값") = cTITLE
            Else
                Dim newrow As DataRow = ini.dt.NewRow()
                newrow.Item("가용성") = KEY_T
                newrow.Item("항목값") = cTITLE
                ini.dt.Rows.Add(newrow)
            End If
            If J3 > -1 Then
                ini.dv(J3).Item("항목값") = cLIST
            Else
                Dim newrow As DataRow = ini.dt.NewRow()
                newrow.Item("가용성") = KEY_L
                newrow.Item("항목값") = cLIST
                ini.dt.Rows.Add(newrow)
            End If
            ini.ap.Update(ini.dt)
            F아이디별설정복사(cID)
            Me.Text = "양식변경작업 - " + cID
        Else
            F아이디별설정삭제(cID)
            cfg(FORMAT, cFORMAT)
            cfg(FORMAT_TITLE, cTITLE)
            cfg(FORMAT_LIST, cLIST)
            Me.Text = "양식변경작업"
        End If
    End Sub
    ''' <summary>
    ''' For each form number up to the number of cb양식 entries, adds a per-ID layout, title and
    ''' caption row wherever the ID lacks one, copying the shared sysconfig value. Existing per-ID
    ''' rows are left unchanged.
    ''' </summary>
    Private Sub F아이디별설정복사(ByVal cID As String)
        Dim F원자료 As String
        Dim I As Integer
        Dim FN1, FN2, FT1, FT2, LS1, LS2 As String
        Dim J As Integer
        Dim newrow As DataRow
        For I = 1 To cb양식.Items.Count
            FN1 = "FORM" + STRZERO(I, 3)
            FN2 = "FORM" + STRZERO(I, 3) + "$ID=" + cID
            J = ini.dv.Find(FN2)
            If J = -1 Then
                F원자료 = cfgRead(FN1, "", "sysconfig")
                newrow = ini.dt.NewRow()
                newrow.Item("가용성") = FN2
                newrow.Item("항목값") = F원자료
                ini.dt.Rows.Add(newrow)
            End If
            FT1 = "FORM_T" + STRZERO(I, 2)
            FT2 = "FORM_T" + STRZERO(I, 2) + "$ID=" + cID
            J = ini.dv.Find(FT2)
            If J = -1 Then
                F원자료 = cfgRead(FT1, "", "sysconfig")
                newrow = ini.dt.NewRow()
                newrow.Item("가용성") = FT2
                newrow.Item("항목값") = F원자료
                ini.dt.Rows.Add(newrow)
            End If
            LS1 = "FORM_L" + STRZERO(I, 3)
            LS2 = "FORM_L" + STRZERO(I, 3) + "$ID=" + cID
            J = ini.dv.Find(LS2)
            If J = -1 Then
                F원자료 = cfgRead(LS1, "", "sysconfig")
                newrow = ini.dt.NewRow()
                newrow.Item("가용성") = LS2
                newrow.Item("항목값") = F원자료
                ini.dt.Rows.Add(newrow)
            End If
        Next I
        ini.ap.Update(ini.dt)
    End Sub
    ''' <summary>
    ''' Marks every per-ID layout, title and caption row of cID for deletion across all forms, then
    ''' sends the deletions in one adapter Update.
    ''' </summary>
    Private Sub F아이디별설정삭제(ByVal cID As String)
        Dim I As Integer
        Dim FN, FT, LS As String
        Dim J As Integer
        For I = 1 To cb양식.Items.Count
            FN = "FORM" + STRZERO(I, 3) + "$ID=" + cID
            J = ini.dv.Find(FN)
            If J > -1 Then
                ' Find runs again for each key, and deleted rows drop out of the view, so earlier
                ' deletions never leave a stale index here.
                ini.dv(J).Delete()
            End If
            FT = "FORM_T" + STRZERO(I, 2) + "$ID=" + cID
            J = ini.dv.Find(FT)
            If J > -1 Then
                ini.dv(J).Delete()
            End If
            LS = "FORM_L" + STRZERO(I, 3) + "$ID=" + cID
            J = ini.dv.Find(LS)
            If J > -1 Then
                ini.dv(J).Delete()
            End If
        Next I
        ini.ap.Update(ini.dt)
    End Sub
    Private Sub frm양식변경_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Escape closes the form through FormClosing and its unsaved-changes prompt.
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    '
    Private Sub bt붙여넣기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt붙여넣기.Click
        ' Copies every form's layout, title and caption settings from COPY_FORMID to the ID now
        ' shown in cb아이디, overwriting what that ID had. For each key the source's own row is used
        ' when it exists, otherwise the shared value, so the target ends up with a full per-ID
        ' set.
        If cb아이디.Text = COPY_FORMID Then
            SIGN("동일한 아이디로의 자료복사는 의미가 없습니다.", 2, "자료오류", True, False, True)
            Exit Sub
        End If
        If MsgBox("[" + COPY_FORMID + "] => " + cb아이디.Text + vbCrLf + "위 아이디로 양식을 변경하시겠습니까?", MsgBoxStyle.YesNo, "양식복사") = MsgBoxResult.No Then Exit Sub
        Dim F원자료 As String
        Me.Cursor = Cursors.WaitCursor
        CHANGED = False
        ' The target now holds per-ID rows, so the box is ticked to match before the reload.
        ck아이디별설정.Checked = True
        Dim I As Integer
        For I = 1 To cb양식.Items.Count
            Dim FN1 As String = "FORM" + STRZERO(I, 3)
            Dim FN2 As String = "FORM" + STRZERO(I, 3) + "$ID=" + COPY_FORMID
            Dim J2 As Integer = ini.dv.Find(FN2)
            If J2 > -1 Then
                F원자료 = cfgRead(FN1, "", COPY_FORMID)
            Else
                F원자료 = cfgRead(FN1, "", "sysconfig")
            End If
            Dim FN3 As String = "FORM" + STRZERO(I, 3) + "$ID=" + cb아이디.Text
            Dim J3 As Integer = ini.dv.Find(FN3)
            If J3 > -1 Then
                ini.dv(J3).Item("항목값") = F원자료
            Else
                Dim newrow As DataRow
                newrow = ini.dt.NewRow()
                newrow.Item("가용성") = FN3
                newrow.Item("항목값") = F원자료
                ini.dt.Rows.Add(newrow)
            End If
            '
            Dim FT1 As String = "FORM" + "_T" + STRZERO(I, 2)
            Dim FT2 As String = "FORM" + "_T" + STRZERO(I, 2) + "$ID=" + COPY_FORMID
            Dim J4 As Integer = ini.dv.Find(FT2)
            If J4 > -1 Then
                F원자료 = cfgRead(FT1, "", COPY_FORMID)
            Else
                F원자료 = cfgRead(FT1, "", "sysconfig")
            End If
            Dim FT3 As String = "FORM" + "_T" + STRZERO(I, 2) + "$ID=" + cb아이디.Text
            Dim J5 As Integer = ini.dv.Find(FT3)
            If J5 > -1 Then
                ini.dv(J5).Item("항목값") = F원자료
            Else
                Dim newrow As DataRow
                newrow = ini.dt.NewRow()
                newrow.Item("가용성") = FT3
                newrow.Item("항목값") = F원자료
                ini.dt.Rows.Add(newrow)
            End If
            '
            Dim LS1 As String = "FORM" + "_L" + STRZERO(I, 3)
            Dim LS2 As String = "FORM" + "_L" + STRZERO(I, 3) + "$ID=" + COPY_FORMID
            Dim J6 As Integer = ini.dv.Find(LS2)
            If J6 > -1 Then
                F원자료 = cfgRead(LS1, "", COPY_FORMID)
            Else
                F원자료 = cfgRead(LS1, "", "sysconfig")
            End If
            Dim LS3 As String = "FORM" + "_L" + STRZERO(I, 3) + "$ID=" + cb아이디.Text
            Dim J7 As Integer = ini.dv.Find(LS3)
            If J7 > -1 Then
                ini.dv(J7).Item("항목값") = F원자료
            Else
                Dim newrow As DataRow
                newrow = ini.dt.NewRow()
                newrow.Item("가용성") = LS3
                newrow.Item("항목값") = F원자료
                ini.dt.Rows.Add(newrow)
            End If
        Next I
        '
        ini.ap.Update(ini.dt)
        ' Reloads the current form so the grids show the layout just copied to the target ID.
        cb양식_SelectedIndexChanged(sender, e)
        Me.Cursor = Cursors.Arrow
        SIGN("자료복사완료", 2, "복사완료", True, False, True)
    End Sub
    ''' <summary>
    ''' Only records the source ID and shows it on the button; nothing is read until 붙여넣기.
    ''' </summary>
    Private Sub bt복사읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt복사읽기.Click
        bt복사읽기.Text = cb아이디.Text
        COPY_FORMID = cb아이디.Text
        bt붙여넣기.Enabled = True
    End Sub
    '
    Private Sub ck아이디별설정_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck아이디별설정.CheckedChanged
        Dim DEF_COLOR As Color
        If ck아이디별설정.Checked Then
            ck아이디별설정.ForeColor = Color.Red
        Else
            ' DEF_COLOR is never assigned, so it is Color.Empty, which makes the checkbox take its
            ' parent's fore colour again.
            ck아이디별설정.ForeColor = DEF_COLOR
        End If
        ' Toggling the box counts as a change, because the next save moves the layout between
        ' per-ID and shared storage.
        CHANGED = True
    End Sub

    Private Sub tb양식제목_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb양식제목.TextChanged
        CHANGED = True
    End Sub
    ''' <summary>
    ''' Starting an edit in the output list marks the layout dirty and highlights the editor.
    ''' </summary>
    Private Sub Fp출력S_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp출력.EditModeOn
        CHANGED = True
        Dim cell As FarPoint.Win.Spread.CellType.GeneralEditor = CType(Fp출력.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
        cell.BackColor = Color.GreenYellow
        cell.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
    End Sub
    Private Sub bt항목명변경초기화_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt항목명변경초기화.Click
        ' Blanks the caption column in both lists, so every item falls back to its item name. The
        ' blanks are stored only on the next save.
        If MsgBox("변경된 항목명을 디폴트로 환원시키겠습니까?", MsgBoxStyle.YesNo, "초기설정") = MsgBoxResult.No Then Exit Sub
        CHANGED = True
        Dim I As Integer
        For I = 0 To Fp출력S.RowCount - 1
            Fp출력S.Cells(I, 1).Text = ""
        Next I
        For I = 0 To Fp기본항목S.RowCount - 1
            Fp기본항목S.Cells(I, 1).Text = ""
        Next I
    End Sub
    '

    Private Sub bt상세설명_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세설명.Click
        ' Opens the help window at the address returned by UtilWebService.url_Help.
        Dim HLP As New QNAhelp
        HLP.url = UtilWebService.url_Help(47)
        HLP.Show()
    End Sub
End Class
