' Edits the component list of one parent item in a Windows form. The left FarPoint grid (Fps대분류)
' lists candidate ITSUB items, filtered by the chosen category or by a search. The right grid
' (fpS) holds the rows of the selected slot, and tb제조원가 and tb소요량계 are recalculated after each
' change. Adding, inserting, copying, moving, editing and removing only change the grid and set
' IsSAVE; nothing reaches the database until 배출변환 runs, from the save button, from a slot switch
' in cb다중BOM, or from a Yes when the form closes dirty. CFG저장 stores column widths, two check
' boxes and the panel width as fixed-width text on close, SubCfg_적용 reads them back on load, and
' IsCTR_ACT silences change handlers while the form fills its own controls.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

''' <summary>
''' The public fields are the form's inputs and its one output: Load and the grid handlers read
''' them, and n입고가 is the only one this class writes, in 배출변환.
''' </summary>
Public Class ITEMGT3

    '------입출력변수
    Public a대분류코드() As Integer
    ''' <summary>
    ''' a대분류명 feeds cb대분류 and a대분류코드 is indexed by the same SelectedIndex, so the arrays must be
    ''' parallel and of equal length. Load selects index 0, so a대분류명 must not be empty.
    ''' </summary>
    Public a대분류명() As String

    ''' <summary>
    ''' pWORK sets the mode. "출력" disables saving and the editing controls, and any value other than
    ''' "작업" unlocks the 소요량 and 수동입력 columns.
    ''' </summary>
    Public pWORK As String
    ''' <summary>
    ''' p품목코드 is the parent item: it keys the ITSUB rows and the header row that are loaded, it goes
    ''' into every insert command on save, and it is refused as its own component.
    ''' </summary>
    Public p대분류코드, p품목코드 As Integer
    Public c품명, c규격 As String
    Public pYY As String
    ''' <summary>
    ''' n입고가 is written only by 배출변환; otherwise it keeps whatever value was set before the form
    ''' opened.
    ''' </summary>
    Public n입고가 As Decimal

    '테이블
    Private dt_H1WON As System.Data.DataTable '측정단위 전화번호가 들어있다.
    ''' <summary>
    ''' dt_ITSUB holds the rows of the current slot as loaded by SubBOM멀티_불러옴. dt_H1WON above is
    ''' loaded from LIBX and sorted on ITEMHJGB, so each DefaultView.Find on it matches against
    ''' ITEMHJGB.
    ''' </summary>
    Private dt_ITSUB As System.Data.DataTable
    ''' <summary>
    ''' Copy of slot 0's rows, taken once in Load; bt기본호출 later pours it into the grid of another
    ''' slot.
    ''' </summary>
    Private dt_ITSUB_기본 As System.Data.DataTable

    '디비 어댑터
    Private da_ITSUB As System.Data.OleDb.OleDbDataAdapter
    '
    Private dt_BOM멀티 As System.Data.DataTable
    ''' <summary>
    ''' These hold the parent's single header row. The command builder attached in SubBOM멀티_불러옴 lets
    ''' 배출변환 write that row back with Update.
    ''' </summary>
    Private da_BOM멀티 As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Scratch values shared by every row-filling loop; a TAXTYPE outside the bounds of a품목구분 falls
    ''' back to entry 0.
    ''' </summary>
    Dim n품목구분 As Integer
    Dim c품목구분 As String
    ''' <summary>
    ''' SQL criteria text built by bt검색_Click and spliced into the query by SubFP디비_대분류_검색.
    ''' </summary>
    Dim c검색문자 As String
    ''' <summary>
    ''' cfgFW_D and cfgFW_D2 are the keys under which CFG저장 stores the widths of the left and right
    ''' grids, and cfg기타 is the key for the option flags and panel width. The str기본 values are the
    ''' defaults handed to cfgRead.
    ''' </summary>
    Dim str기본폭 As String
    Dim cfgFW_D As String
    Dim str기본폭2 As String
    Dim cfgFW_D2 As String
    Dim str기본기타 As String
    Dim cfg기타 As String
    ''' <summary>
    ''' Left grid width string after an empty stored value has been replaced by the default.
    ''' </summary>
    Dim cfg_FW_D As String
    Dim c기존값 As String
    ''' <summary>
    ''' Map field names to column positions for fpS and Fps대분류. Named cell access goes through pos,
    ''' so renaming a spFIELD entry changes every lookup that uses that name.
    ''' </summary>
    Dim fp유틸 As fp유틸
    Dim fp3유틸 As fp유틸
    '삭제된 항목의 배열
    Dim al삭제품목 As ArrayList = New ArrayList

    ''' <summary>
    ''' Dirty flag, set by the editing handlers and cleared only at the end of 배출변환; it gates both
    ''' the close prompt and 배출변환 itself.
    ''' </summary>
    Dim IsSAVE As Boolean
    ''' <summary>
    ''' Index 0 to 4 of the slot on screen. It equals cb다중BOM.SelectedIndex except during a switch,
    ''' when 배출변환 must still see the old value.
    ''' </summary>
    Dim i다중BOM순번 As Integer
    ''' <summary>
    ''' False until Load finishes and while SubBOM멀티_불러옴 renames the combo items. Handlers that
    ''' check it return at once, so changes the form makes itself neither reload nor mark the form
    ''' dirty.
    ''' </summary>
    Dim IsCTR_ACT As Boolean

    ''' <summary>
    ''' Saving is offered only when IsSAVE is set, but CFG저장 stores widths and options whether or
    ''' not the user saves. After the OK button, 배출변환 has already cleared the flag, so no prompt
    ''' appears.
    ''' </summary>
    Private Sub ITEMGT3_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If IsSAVE Then
            If MsgBox("변경사항을 저장하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                배출변환()
            End If
        End If
        CFG저장()
    End Sub

    ''' <summary>
    ''' Order matters here. The grids are defined before anything fills them. SubBOM멀티_불러옴 runs
    ''' while IsCTR_ACT is still False, so the SelectedIndex assignments do not fire their handlers.
    ''' Slot 0 is snapshotted into dt_ITSUB_기본, and only then is the category handler called
    ''' directly to fill the left grid.
    ''' </summary>
    Private Sub ITEMGT3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        KeyPreview = True

        cb대분류.DataSource = a대분류명
        cb대분류.SelectedIndex = 0


        cb검색.DataSource = aFITEMCODE
        ' cfgFITEMCODE is 1-based, hence the minus one; bt검색_Click adds the one back.
        cb검색.SelectedIndex = cfgFITEMCODE - 1

        '1. 상단타이틀 설정
        Text = " [" & pWORK & "] [" & p품목코드 & "] [" & c품명 & "] [" & c규격
        ' In 출력 mode the relabelled 취소 button is the way out, and SubControl_Enable disables the
        ' editing controls.
        If pWORK = "출력" Then
            bt저장.Enabled = False
            bt취소.Text = "종  료"
            SubControl_Enable()
        End If
        fp3유틸 = New fp유틸(Fp대분류)
        ' spFIELD names the columns in display order, and these names are the keys later passed to
        ' pos.
        With fp3유틸
            '위치번호 초기화 및 필드등록
            .spFIELD = {{"대분류코드", "", ""}, {"품목구분", "", ""}, _
                        {"품목코드", "", ""}, {"품명", "", ""}, _
                        {"규격", "", ""}, {"측정단위", "", ""}}
            .spEXTEND = {{"0", 0}}
            .fp정의(False, True)
        End With
        fp유틸 = New fp유틸(fp)
        With fp유틸
            '위치번호 초기화 및 필드등록
            .spFIELD = {{"사진", "", ""}, {"표준소요량", "", ""}, _
                        {"색상", "", ""}, {"품목코드", "", ""}, {"품명", xxPIC부품, ""}, _
                        {"규격", "", ""}, {"측정단위", "", ""}, _
                        {"품목구분", "", ""}, {"순번", xxPICPR, ""}, {"입고가", xxPICEA, ""}, _
                        {"소요량", "", ""}, {"입출고구분", "", ""}, {"수동입력", "", ""}, _
                        {"조회", "", ""}, {"미사용", "", ""}}
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With

        Fp대분류.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        Fps대분류.RowCount = 0
        Fps대분류.DefaultStyle.Locked = True
        Fps대분류.OperationMode = OperationMode.SingleSelect
        Fps대분류.Rows.Default.Resizable = False
        fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        fpS.OperationMode = OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.[Single]
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        ' 작업 mode keeps 소요량 and 수동입력 locked like the other columns. Other modes make just these
        ' two editable, and edits there fire fpS_EditChange.
        If pWORK <> "작업" Then
            fpS.Columns.Get(fp유틸.pos("소요량", True, True), fp유틸.pos("소요량", True, True)).Locked = False
            fpS.Columns.Get(fp유틸.pos("수동입력", True, True), fp유틸.pos("수동입력", True, True)).Locked = False

        End If
        fpS.Columns.Get(fp유틸.pos("표준소요량", True, True), fp유틸.pos("표준소요량", True, True)).ForeColor = Color.Blue
        fpS.Columns.Get(fp유틸.pos("소요량", True, True), fp유틸.pos("소요량", True, True)).ForeColor = Color.Blue
        fpS.ColumnHeader.Cells.Get(0, fp유틸.pos("표준소요량", True, True)).ForeColor = Color.Blue
        fpS.ColumnHeader.Cells.Get(0, fp유틸.pos("소요량", True, True)).ForeColor = Color.Blue
        ' Columns.Get with two positions hides the whole range from 입출고구분 through 조회; 배출변환 still
        ' reads values from these hidden columns.
        fpS.Columns.Get(fp유틸.pos("입출고구분", True, True), fp유틸.pos("조회", True, True)).Visible = False
        fp.EditMode = True
        ' A cfgFCOLOR of 0 picks the black skin and resets the form background; any other value
        ' picks the yellow skin.
        If cfgFCOLOR = 0 Then
            Fps대분류.ActiveSkin = util_Farpoint.BlackSkin
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Fps대분류.ActiveSkin = util_Farpoint.YellowSkin
            fpS.ActiveSkin = util_Farpoint.YellowSkin

        End If
        SubCfg_적용()
        cb다중BOM.SelectedIndex = 0
        SubBOM멀티_불러옴()
        ' The snapshot holds slot 0 because index 0 was just selected; bt기본호출 relies on it.
        dt_ITSUB_기본 = dt_ITSUB.Copy
        IsCTR_ACT = True
        ' Called by hand because the cb대분류 SelectedIndex assignment above ran while IsCTR_ACT was
        ' False.
        cb대분류_SelectedIndexChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Each stored width string has three characters per column in column order, so column i is
    ''' read from characters i*3+1 to i*3+3; column 2, for example, uses characters 7 to 9. A width
    ''' that reads as 0 becomes 2. When cfg기타 is empty, the right grid widths and the options also
    ''' come from the cfgFW_D string. Otherwise the right grid uses cfgFW_D2, and cfg기타 supplies two
    ''' Y/N flags followed by the panel width in characters 3 to 5.
    ''' </summary>
    Private Sub SubCfg_적용()

        '검색문자, 도움말 보이기 기타 전역적 설정 적용
        Dim str_fp3, str_fp3_시스템 As String, i As Integer
        Dim w As Integer
        Dim str_fp3_항목 As String
        str_fp3 = cfgRead(cfg기타, "", "").TrimEnd()
        cfg_FW_D = cfgRead(cfgFW_D, str기본폭, "")
        '길이가 0이면 초기화로 간주
        If cfg_FW_D.Trim = "" Then
            ' A blank stored value counts as never saved, so the default string is used.
            cfg_FW_D = str기본폭
        End If
        str_fp3_시스템 = cfg_FW_D
        '폭설정 불러오기
        For i = 0 To Fps대분류.ColumnCount - 1
            w = drVAL(SUBS(str_fp3_시스템, (i * 3) + 1, 3), True)
            Fps대분류.Columns.Get(i).Width = IIf(w = 0, 2, w)
        Next
        If str_fp3 = "" Then
            '시스템 폭설정
            str_fp3_항목 = SUBS(str_fp3_시스템, Fps대분류.ColumnCount * 3 + 1, 10000000)
            For i = 0 To fpS.ColumnCount - 1
                w = drVAL(SUBS(str_fp3_시스템, (i * 3) + 1, 3), True)
                fpS.Columns.Get(i).Width = IIf(w = 0, 2, w)
            Next
            Dim str항목 As String
            str항목 = SUBS(str_fp3_시스템, 43, 10000000)
            ' Only an explicit "N" unchecks the box; any other character leaves it checked.
            ck입고가저장.Checked = BooIF(SUBS(str항목, 1, 1) = "N", False, True)
            ck전체검색.Checked = BooIF(SUBS(str항목, 2, 1) = "N", False, True)
            '대분류 화면 넓이
            Dim w3 As Integer
            w3 = drVAL(SUBS(str항목, 3, 3), True)
            ' A stored panel width below 200 is replaced by 300, so 150 gives 300 while 250 stays
            ' 250.
            pn대분류.Width = IntIF(w3 < 200, 300, w3)
        Else
            '작업별 폭설정
            str_fp3_항목 = cfgRead(cfgFW_D2, str기본폭2, "")
            'fp3 폭설정
            For i = 0 To fpS.ColumnCount - 1
                w = drVAL(SUBS(str_fp3_항목, (i * 3) + 1, 3), True)
                fpS.Columns.Get(i).Width = IIf(w = 0, 2, w)
            Next
            ck입고가저장.Checked = BooIF(SUBS(str_fp3, 1, 1) = "N", False, True)
            ck전체검색.Checked = BooIF(SUBS(str_fp3, 2, 1) = "N", False, True)
            '대분류 화면 넓이
            Dim w3 As Integer
            w3 = drVAL(SUBS(str_fp3, 3, 3), True)
            pn대분류.Width = IntIF(w3 < 200, 300, w3)
        End If
    End Sub

    ''' <summary>
    ''' Only disables controls. It is called for 출력 mode, where Load also disables bt저장.
    ''' </summary>
    Private Sub SubControl_Enable()
        ck전체검색.Enabled = False
        bt검색.Enabled = False
        cb대분류.Enabled = False
        Fp대분류.Enabled = False
        ck입고가저장.Enabled = False
        bt재계산.Enabled = False
        bt부품복사.Enabled = False
        bt추가.Enabled = False
        bt삽입.Enabled = False
        bt위.Enabled = False
        bt아래.Enabled = False
        bt제외.Enabled = False
        bt전체해제.Enabled = False
        tb제조경비.Enabled = False
    End Sub


    ''' <summary>
    ''' 배출변환 runs first, then DialogResult is set to OK. Because IsSAVE has been cleared,
    ''' ITEMGT3_Closing will not prompt again.
    ''' </summary>
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Cursor.Current = Cursors.Arrow
        배출변환()

        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Fills the left grid with each ITSUB row whose PL equals a대분류코드 at the selected index, in
    ''' PLSEQ order, and selects the first row so bt추가 has an active row.
    ''' </summary>
    Private Sub cb대분류_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb대분류.SelectedIndexChanged
        '대분류 선택후 하위목록 출력
        If IsCTR_ACT = False Then Exit Sub

        Dim Conn As System.Data.OleDb.OleDbConnection
        Dim Da As System.Data.OleDb.OleDbDataAdapter

        Dim dt품목 As System.Data.DataTable
        Dim c_Command As String     '전체 검색 커맨드

        Dim n대분류코드 As Integer
        Dim i As Integer
        n대분류코드 = a대분류코드(cb대분류.SelectedIndex)

        Conn = New System.Data.OleDb.OleDbConnection(ConnStr)
        c_Command = "select *  from ITSUB where PL=" & CStr(n대분류코드) & " order by PLSEQ ASC "

        Da = New System.Data.OleDb.OleDbDataAdapter(c_Command, Conn)
        dt품목 = New System.Data.DataTable
        Da.Fill(dt품목)

        ' Setting Rows.Count to the result size drops rows from a previous list. An empty result
        ' leaves the grid empty with no row selected.
        Fps대분류.Rows.Count = dt품목.Rows.Count

        With dt품목
            For i = 0 To .Rows.Count - 1
                With .Rows.Item(i)

                    Fps대분류.Cells.Get(i, fp3유틸.pos("품목코드", True, True)).Text = CStr(.Item("K"))
                    Fps대분류.Cells.Get(i, fp3유틸.pos("품명", True, True)).Text = CStr(.Item("ITEMNAME_K"))
                    n품목구분 = CInt(.Item("TAXTYPE"))
                    If n품목구분 >= 0 And n품목구분 <= a품목구분.Length - 1 Then
                        c품목구분 = a품목구분(n품목구분)
                    Else
                        c품목구분 = a품목구분(0)
                    End If

                    Fps대분류.Cells.Get(i, fp3유틸.pos("품목구분", True, True)).Text = c품목구분

                    Fps대분류.Cells.Get(i, fp3유틸.pos("규격", True, True)).Text = CStr(.Item("ITEMSIZE_K"))     '규격
                    Fps대분류.Cells.Get(i, fp3유틸.pos("대분류코드", True, True)).Text = CStr(.Item("PL"))
                    Fps대분류.Cells.Get(i, fp3유틸.pos("측정단위", True, True)).Text = CStr(.Item("FILM"))      '측정단위

                End With
            Next
        End With
        ' The selection and focus matter because bt추가, bt삽입 and bt부품복사 all take the active row of
        ' this grid.
        If Fps대분류.RowCount > 0 Then
            Fps대분류.SetActiveCell(0, 0)
            Fps대분류.AddSelection(0, 0, 1, 1)
        End If
        Fp대분류.Focus()
    End Sub

    ''' <summary>
    ''' Appends one component from the active row of the left grid. The new row gets 순번 0, which
    ''' 배출변환 treats as an insert, a 소요량 of 1, and the item's QTY as 표준소요량. Its price is found by
    ''' item code in the table handed to C본사재고.
    ''' </summary>
    Private Sub bt추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt추가.Click

        Dim Conn As System.Data.OleDb.OleDbConnection
        Dim Da As System.Data.OleDb.OleDbDataAdapter

        Dim dt품목, 입고가 As System.Data.DataTable
        Dim i, n행번호 As Integer
        Dim c_Command As String            '전체 검색 커맨드
        Dim n입고가행, n구분행 As Integer
        Dim 본사재고 As C본사재고

        Dim n품목코드, n대분류 As Integer

        '2. 선택하여 추가한다.
        n행번호 = Fps대분류.ActiveRowIndex
        ' An empty left grid leaves nothing to add, so the method exits before any query.
        If Fps대분류.RowCount > 0 Then
            n품목코드 = drVAL(Fps대분류.Cells(n행번호, fp3유틸.pos("품목코드", True, True)).Text, True)
            n대분류 = drVAL(Fps대분류.Cells(n행번호, fp3유틸.pos("대분류코드", True, True)).Text, True)
        Else
            n품목코드 = 0
            n대분류 = 0
            Exit Sub
        End If
        ' A parent may not be added as its own component.
        If n품목코드 = p품목코드 Then
            MsgBox("자신을 자신의 하위 부품으로 추가할 수없습니다.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Unless cfgFWORK is 38, an item already in the list prompts with the 1-based row of its
        ' first occurrence. Yes adds the duplicate anyway and No cancels; with cfgFWORK 38,
        ' duplicates are added without asking.
        If cfgFWORK <> 38 Then
            For i = 0 To fpS.RowCount - 1
                ' Cell text is compared with an Integer through Visual Basic's implicit
                ' conversion, so the text "105" matches the code 105.
                If fpS.Cells.Get(i, fp유틸.pos("품목코드", True, True)).Text = n품목코드 Then
                    If MsgBox(CStr(i + 1) & " 번째에 같은 항목이 있습니다.", MsgBoxStyle.YesNo, "추가하시겠습니까?") = MsgBoxResult.Yes Then
                        Exit For
                    Else
                        Exit Sub
                    End If
                End If
            Next
        End If


        Cursor.Current = Cursors.WaitCursor

        Conn = New System.Data.OleDb.OleDbConnection(ConnStr)

        c_Command = "select *   from ITSUB where K=" & CStr(n품목코드)

        Da = New System.Data.OleDb.OleDbDataAdapter(c_Command, Conn)
        dt품목 = New System.Data.DataTable
        ' The item came from the left grid, so its row is expected here; Rows.Item(0) below needs
        ' at least one row.
        Da.Fill(dt품목)
        입고가 = New System.Data.DataTable
        본사재고 = New C본사재고(Conn, 입고가, dt품목, "")

        ' The grid grows by one, and the new row is the last, at index RowCount − 1.
        fpS.RowCount = fpS.RowCount + 1

        i = fpS.RowCount - 1

        With dt품목
            With .Rows.Item(0)

                fpS.Cells.Get(i, fp유틸.pos("품목코드", True, True)).Text = CStr(.Item("K"))
                fpS.Cells.Get(i, fp유틸.pos("품명", True, True)).Text = CStr(.Item("ITEMNAME_K"))
                n품목구분 = CInt(.Item("TAXTYPE"))
                If n품목구분 >= 0 And n품목구분 <= a품목구분.Length - 1 Then
                    c품목구분 = a품목구분(n품목구분)
                Else
                    c품목구분 = a품목구분(0)
                End If
                fpS.Cells.Get(i, fp유틸.pos("품목구분", True, True)).Text = c품목구분
                fpS.Cells.Get(i, fp유틸.pos("규격", True, True)).Text = CStr(.Item("ITEMSIZE_K"))     '규격
                fpS.Cells.Get(i, fp유틸.pos("대분류코드", True, True)).Text = CStr(.Item("PL"))
                fpS.Cells.Get(i, fp유틸.pos("표준소요량", True, True)).Text = TRA(.Item("QTY"), xxPICPR, "", -1, -1)      '표준소요량
                ' A miss (-1) leaves the 입고가 cell empty.
                n입고가행 = 입고가.DefaultView.Find(.Item("K"))
                If n입고가행 > -1 Then
                    fpS.Cells.Get(i, fp유틸.pos("입고가", True, True)).Text = TRA(입고가.DefaultView.Item(n입고가행).Item("TCOST"), xxPICEA, "", -1, -1)
                End If
                fpS.Cells.Get(i, fp유틸.pos("소요량", True, True)).Text = TRA(1, xxPIC부품, "", -1, -1)           '소요량
                If cfgFWORK <> 38 Then
                    fpS.Cells.Get(i, fp유틸.pos("수동입력", True, True)).Text = ""       '수동입력
                End If
                fpS.Cells.Get(i, fp유틸.pos("조회", True, True)).Text = CStr(n품목코드)

                ' Looks up the category in the ITEMHJGB-sorted view of dt_H1WON and, when found,
                ' copies ITEMHJGB into the hidden 입출고구분 column.
                n구분행 = dt_H1WON.DefaultView.Find(n대분류)
                If n구분행 > -1 Then
                    fpS.Cells.Get(i, fp유틸.pos("입출고구분", True, True)).Text = CStr(dt_H1WON.DefaultView.Item(n구분행).Item("ITEMHJGB"))
                End If
                ' 순번 0 marks the row as not yet stored, so 배출변환 inserts it instead of updating.
                fpS.Cells.Get(i, fp유틸.pos("순번", True, True)).Text = CStr(0)
                fpS.Cells.Get(i, fp유틸.pos("미사용쪽지", True, True)).Text = CStr(0)
                fpS.Cells.Get(i, fp유틸.pos("삭제", True, True)).Text = ""

                fpS.SetActiveCell(i, 0)
                fpS.AddSelection(i, 0, 1, 1)
                ' Scrolls the new row to the vertical centre of viewport 0.
                fp.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)
            End With
        End With
        '금액계산

        Call fp_금액계산()
        Cursor.Current = Cursors.Arrow
        IsSAVE = True

    End Sub

    ''' <summary>
    ''' Works like bt추가_Click except that the new row is placed at the active row of fpS, pushing
    ''' that row and everything below it down by one.
    ''' </summary>
    Private Sub bt삽입_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삽입.Click
        Dim Conn As System.Data.OleDb.OleDbConnection
        Dim Da As System.Data.OleDb.OleDbDataAdapter

        Dim dt품목, 입고가 As System.Data.DataTable
        Dim i, j, k As Integer
        Dim c_Command As String            '전체 검색 커맨드
        Dim n입고가행, n구분행 As Integer
        Dim 본사재고 As C본사재고
        ' Taken before the grid grows, so the insert position is the row the user had selected.
        Dim 행번호 As Integer = fpS.ActiveRowIndex
        Dim n품목코드, n대분류, n행번호2 As Integer
        ' k is the old last row index, read before RowCount increases.
        k = fpS.RowCount - 1
        n행번호2 = Fps대분류.ActiveRowIndex
        If Fps대분류.RowCount > 0 Then
            n품목코드 = drVAL(Fps대분류.Cells(n행번호2, fp3유틸.pos("품목코드", True, True)).Text, True)
            n대분류 = drVAL(Fps대분류.Cells(n행번호2, fp3유틸.pos("대분류코드", True, True)).Text, True)
        Else
            Exit Sub
        End If
        If n품목코드 = p품목코드 Then
            MsgBox("자신을 자신의 하위 부품으로 추가할 수없습니다.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If cfgFWORK <> 38 Then
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells.Get(i, fp유틸.pos("품목코드", True, True)).Text = n품목코드 Then
                    If MsgBox(CStr(i + 1) & " 번째에 같은 항목이 있습니다.", MsgBoxStyle.YesNo, "추가하시겠습니까?") = MsgBoxResult.Yes Then
                        Exit For
                    Else
                        Exit Sub
                    End If
                End If
            Next
        End If
        Cursor.Current = Cursors.WaitCursor
        Conn = New System.Data.OleDb.OleDbConnection(ConnStr)

        '3.선택된 행에서 삽입한다.

        c_Command = "select *  from ITSUB where K=" & CStr(n품목코드)

        Da = New System.Data.OleDb.OleDbDataAdapter(c_Command, Conn)
        dt품목 = New System.Data.DataTable
        Da.Fill(dt품목)

        입고가 = New System.Data.DataTable
        본사재고 = New C본사재고(Conn, 입고가, dt품목, "")

        fpS.RowCount = fpS.RowCount + 1


        ' Copies bottom-up so that no row is overwritten before it has moved. With three rows (k =
        ' 2) and 행번호 1, row 2 goes to 3, then row 1 goes to 2, and row 1 is refilled below.
        For i = k To 행번호 Step -1   '아래행에서 부터 위로
            For j = 0 To fpS.ColumnCount - 1

                ' Whole cell values are copied column by column, hidden columns included, so 순번,
                ' 조회 and the change marker move with their rows.
                Me.fpS.Cells.Get(i + 1, j).Value = Me.fpS.Cells.Get(i, j).Value
            Next
        Next


        With dt품목
            With .Rows.Item(0)

                fpS.Cells.Get(행번호, fp유틸.pos("품목코드", True, True)).Text = CStr(.Item("K"))
                fpS.Cells.Get(행번호, fp유틸.pos("품명", True, True)).Text = CStr(.Item("ITEMNAME_K"))
                n품목구분 = CInt(.Item("TAXTYPE"))
                If n품목구분 >= 0 And n품목구분 <= a품목구분.Length - 1 Then
                    c품목구분 = a품목구분(n품목구분)
                Else
                    c품목구분 = a품목구분(0)
                End If
                fpS.Cells.Get(행번호, fp유틸.pos("품목구분", True, True)).Text = c품목구분
                fpS.Cells.Get(행번호, fp유틸.pos("규격", True, True)).Text = CStr(.Item("ITEMSIZE_K"))     '규격
                fpS.Cells.Get(행번호, fp유틸.pos("대분류코드", True, True)).Text = CStr(.Item("PL"))
                fpS.Cells.Get(행번호, fp유틸.pos("표준소요량", True, True)).Text = TRA(.Item("QTY"), xxPICPR, "", -1, -1)
                n입고가행 = 입고가.DefaultView.Find(.Item("K"))
                If n입고가행 > -1 Then
                    fpS.Cells.Get(행번호, fp유틸.pos("입고가", True, True)).Text = TRA(입고가.DefaultView.Item(n입고가행).Item("TCOST"), xxPICEA, "", -1, -1)
                End If
                fpS.Cells.Get(행번호, fp유틸.pos("소요량", True, True)).Text = TRA(1, xxPIC부품, "", -1, -1)    '소요량
                ' Unlike bt추가, 수동입력 is blanked whatever cfgFWORK is.
                fpS.Cells.Get(행번호, fp유틸.pos("수동입력", True, True)).Text = ""       '수동입력
                fpS.Cells.Get(행번호, fp유틸.pos("조회", True, True)).Text = CStr(n품목코드)
                n구분행 = dt_H1WON.DefaultView.Find(n대분류)


                If n구분행 > -1 Then
                    fpS.Cells.Get(행번호, fp유틸.pos("입출고구분", True, True)).Text = CStr(dt_H1WON.DefaultView.Item(n구분행).Item("ITEMHJGB"))
                End If
                fpS.Cells.Get(행번호, fp유틸.pos("순번", True, True)).Text = CStr(0)
                fpS.Cells.Get(행번호, fp유틸.pos("미사용쪽지", True, True)).Text = CStr(0)
                fpS.Cells.Get(행번호, fp유틸.pos("삭제", True, True)).Text = ""
                fpS.SetActiveCell(행번호, 0)
                fpS.AddSelection(행번호, 0, 1, 1)
                fp.ShowRow(0, 행번호, FarPoint.Win.Spread.VerticalPosition.Center)
            End With
        End With
        '금액계산

        Call fp_금액계산()
        Cursor.Current = Cursors.Arrow
        IsSAVE = True
    End Sub


    ''' <summary>
    ''' Sets 제조원가 to 제조경비 plus the sum of 입고가 × 소요량 over all rows, and 소요량계 to the sum of 소요량. Each
    ''' row's 종전소요량 becomes its share of that sum as a percentage with two decimals. With 제조경비 1000
    ''' and rows (입고가 100, 소요량 2) and (200, 3), the result is 1000 + 200 + 600 = 1800, a 소요량계 of 5,
    ''' and shares of 40.00 and 60.00.
    ''' </summary>
    Private Sub fp_금액계산()
        Dim i As Integer

        Dim hap1 As Decimal = drVAL(tb제조경비.Text, True)
        Dim hap2 As Decimal
        Dim Hap3 As Decimal
        For i = 0 To fpS.RowCount - 1
            hap1 = hap1 + drVAL(fpS.Cells.Get(i, fp유틸.pos("입고가", True, True)).Text, True) * drVAL(fpS.Cells.Get(i, fp유틸.pos("소요량", True, True)).Text, True)
            hap2 = hap2 + drVAL(fpS.Cells.Get(i, fp유틸.pos("소요량", True, True)).Text, True)
        Next

        For i = 0 To fpS.RowCount - 1
            Hap3 = drVAL(fpS.Cells.Get(i, fp유틸.pos("소요량", True, True)).Text, True)
            ' A zero total would mean dividing by zero, so the share column is blanked instead.
            If hap2 <> 0 Then
                fpS.Cells.Get(i, fp유틸.pos("종전소요량", True, True)).Text = TRA(Hap3 / hap2 * 100, "F2", "", -1, -1)  '종전소요량
            Else
                fpS.Cells.Get(i, fp유틸.pos("종전소요량", True, True)).Text = ""  '종전소요량
            End If
        Next
        tb제조원가.Text = TRA(hap1, xxPICPR, "", -1, -1)
        tb소요량계.Text = TRA(hap2, xxPIC부품, "", -1, -1)

    End Sub

    ''' <summary>
    ''' Leaving the 제조경비 box marks the form dirty and recalculates, even if the text did not change.
    ''' </summary>
    Private Sub tb기타경비_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb제조경비.Leave
        IsSAVE = True
        fp_금액계산()
    End Sub

    ''' <summary>
    ''' Appends each row returned for the selected left-grid item, skipping any row whose K equals
    ''' the parent code. 소요량, 수동입력 and 조회 come from the query result rather than defaults, and each
    ''' added row gets 순번 0, so all of them are inserted on save.
    ''' </summary>
    Private Sub bt부품복사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt부품복사.Click
        Dim Conn As System.Data.OleDb.OleDbConnection
        Dim Da As System.Data.OleDb.OleDbDataAdapter

        Dim dt품목, 입고가 As System.Data.DataTable
        Dim i, n행번호, n추가행 As Integer
        Dim c_Command As String            '전체 검색 커맨드
        Dim n입고가행, n구분행 As Integer
        Dim 본사재고 As C본사재고

        Dim n품목코드, n대분류 As Integer

        n행번호 = Fps대분류.ActiveRowIndex

        ' With no candidate rows nothing is copied; unlike bt추가, no duplicate check is made.
        If Fps대분류.RowCount > 0 Then
            n품목코드 = drVAL(Fps대분류.Cells(n행번호, fp3유틸.pos("품목코드", True, True)).Text, True)
            n대분류 = drVAL(Fps대분류.Cells(n행번호, fp3유틸.pos("대분류코드", True, True)).Text, True)

            Cursor.Current = Cursors.WaitCursor

            Conn = New System.Data.OleDb.OleDbConnection(ConnStr)

            c_Command = ""
            c_Command = "" & c_Command & "" & CStr(n품목코드) & ""

            Da = New System.Data.OleDb.OleDbDataAdapter(c_Command, Conn)
            dt품목 = New System.Data.DataTable
            Da.Fill(dt품목)

            입고가 = New System.Data.DataTable
            본사재고 = New C본사재고(Conn, 입고가, dt품목, "")

            With dt품목
                For i = 0 To .Rows.Count - 1
                    With .Rows.Item(i)
                        ' Skipping the parent keeps a copied list that contains it from making it
                        ' its own component.
                        If p품목코드 <> .Item("K") Then
                            fpS.RowCount = fpS.RowCount + 1
                            n추가행 = fpS.RowCount - 1

                            fpS.Cells.Get(n추가행, fp유틸.pos("품목코드", True, True)).Text = CStr(.Item("K"))
                            fpS.Cells.Get(n추가행, fp유틸.pos("품명", True, True)).Text = CStr(.Item("ITEMNAME_K"))
                            n품목구분 = CInt(.Item("TAXTYPE"))
                            If n품목구분 >= 0 And n품목구분 <= a품목구분.Length - 1 Then
                                c품목구분 = a품목구분(n품목구분)
                            Else
                                c품목구분 = a품목구분(0)
                            End If
                            fpS.Cells.Get(n추가행, fp유틸.pos("품목구분", True, True)).Text = c품목구분
                            fpS.Cells.Get(n추가행, fp유틸.pos("규격", True, True)).Text = CStr(.Item("ITEMSIZE_K"))     '규격
                            fpS.Cells.Get(n추가행, fp유틸.pos("대분류코드", True, True)).Text = CStr(.Item("PL"))
                            fpS.Cells.Get(n추가행, fp유틸.pos("표준소요량", True, True)).Text = TRA(.Item("QTY"), xxPICPR, "", -1, -1)      '표준소요량
                            n입고가행 = 입고가.DefaultView.Find(.Item("K"))
                            If n입고가행 > -1 Then
                                fpS.Cells.Get(n추가행, fp유틸.pos("입고가", True, True)).Text = TRA(입고가.DefaultView.Item(n입고가행).Item("TCOST"), xxPICEA, "", -1, -1)
                            End If
                            fpS.Cells.Get(n추가행, fp유틸.pos("소요량", True, True)).Text = TRA(.Item("소요량"), xxPIC부품, "", -1, -1)             '소요량
                            fpS.Cells.Get(n추가행, fp유틸.pos("수동입력", True, True)).Text = CStr(.Item("수동입력"))
                            fpS.Cells.Get(n추가행, fp유틸.pos("조회", True, True)).Text = CStr(.Item("조회"))
                            n구분행 = dt_H1WON.DefaultView.Find(n대분류)
                            If n구분행 > -1 Then
                                fpS.Cells.Get(n추가행, fp유틸.pos("입출고구분", True, True)).Text = CStr(dt_H1WON.DefaultView.Item(n구분행).Item("ITEMHJGB"))
                            End If
                            fpS.Cells.Get(n추가행, fp유틸.pos("순번", True, True)).Text = CStr(0)
                            fpS.Cells.Get(n추가행, fp유틸.pos("미사용쪽지", True, True)).Text = CStr(0)
                            fpS.Cells.Get(n추가행, fp유틸.pos("삭제", True, True)).Text = ""
                        End If
                    End With
                Next
            End With
            '금액계산

            Call fp_금액계산()
            IsSAVE = True
            Cursor.Current = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Queues the row's 순번 in al삭제품목 before removing the row, so 배출변환 can delete the stored row
    ''' later. With no active row, only the totals are recomputed.
    ''' </summary>
    Private Sub bt제외_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제외.Click
        '행을 삭제될 행목록에 추가한 다음 삭제시킨다.

        Dim n행번호 As Integer = fpS.ActiveRowIndex
        If n행번호 > -1 Then
            ' 순번 must be read before RemoveRows, because after it the index points at the next
            ' row.
            al삭제품목.Add(Me.fpS.Cells.Get(n행번호, fp유틸.pos("순번", True, True)).Text)
            fpS.RemoveRows(n행번호, 1)
        End If
        fp_금액계산()
        IsSAVE = True
    End Sub
    Private Sub bt아래행추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bt추가_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Queues the 순번 of every row and then empties the grid; the deletions happen only on save.
    ''' </summary>
    Private Sub bt전체해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전체해제.Click
        '전체행 삭제하다.
        Dim i As Integer

        For i = 0 To fpS.RowCount - 1
            al삭제품목.Add(Me.fpS.Cells.Get(i, fp유틸.pos("순번", True, True)).Text)
        Next
        fpS.RowCount = 0
        fp_금액계산()
        IsSAVE = True
    End Sub


    ''' <summary>
    ''' Close still runs ITEMGT3_Closing, which offers to save edits not yet saved.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub tb검색문자_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp, tb규격.KeyUp
        ' Enter in either search box runs the same search as the button.
        If e.KeyCode = Keys.Enter Then
            bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub tb검색문자_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb규격.GotFocus, tb품명.GotFocus
        ' A cfgFHAN_ON2 of 1 switches the input method to Hangul and 2 to alphanumeric; other
        ' values leave it as it is.
        Select Case cfgFHAN_ON2   '검색창 한영전환
            Case 1
                CType(sender, Control).ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                CType(sender, Control).ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub

    ''' <summary>
    ''' Builds the left-grid query from c검색문자. With 전체검색 checked, the criteria alone filter ITSUB;
    ''' unchecked, the selected category's PL is added with "and", or with "where" when there are no
    ''' criteria. The result is wrapped as ITSUB2 and ordered by PLSEQ. With no criteria, the box
    ''' unchecked and category code 5, the query is select * from ( select *  from ITSUB  where  PL
    ''' =5 ) ITSUB2 order by PLSEQ ASC.
    ''' </summary>
    Private Sub SubFP디비_대분류_검색()
        '결과만 출력하기 때문에 dataset을 사용하지 않아도 된다.
        Dim Conn As System.Data.OleDb.OleDbConnection
        Dim Da As System.Data.OleDb.OleDbDataAdapter

        Dim dt품목 As System.Data.DataTable
        Dim c_Command As String = ""     '전체 검색 커맨드
        Dim c_전체검색 As String  '전체 검색 커맨드
        Dim n대분류코드 As Integer
        Dim i As Integer

        n대분류코드 = a대분류코드(cb대분류.SelectedIndex)

        Conn = New System.Data.OleDb.OleDbConnection(ConnStr)

        c_Command = "select *  from ITSUB "
        If c검색문자 <> "" Then
            c_Command = c_Command & " where " & c검색문자 & ""
        End If

        ' With 전체검색 checked and no criteria, every ITSUB row is listed.
        If ck전체검색.Checked = True Then
            c_전체검색 = "select * from ( " & c_Command & " ) ITSUB2 order by PLSEQ ASC"
        Else
            c_Command = c_Command & StrIF(c검색문자 <> "", " and ", " where ") & " PL =" & CStr(n대분류코드)
            c_전체검색 = "select * from ( " & c_Command & " ) ITSUB2 order by PLSEQ ASC"
        End If

        Da = New System.Data.OleDb.OleDbDataAdapter(c_전체검색, Conn)
        dt품목 = New System.Data.DataTable
        Da.Fill(dt품목)

        Fps대분류.Rows.Count = dt품목.Rows.Count

        With dt품목
            For i = 0 To .Rows.Count - 1

                With .Rows.Item(i)

                    Fps대분류.Cells.Get(i, fp3유틸.pos("품목코드", True, True)).Text = CStr(.Item("K"))
                    Fps대분류.Cells.Get(i, fp3유틸.pos("품명", True, True)).Text = CStr(.Item("ITEMNAME_K"))
                    n품목구분 = CInt(.Item("TAXTYPE"))
                    If n품목구분 >= 0 And n품목구분 <= a품목구분.Length - 1 Then
                        c품목구분 = a품목구분(n품목구분)
                    Else
                        c품목구분 = a품목구분(0)
                    End If

                    Fps대분류.Cells.Get(i, fp3유틸.pos("품목구분", True, True)).Text = c품목구분

                    Fps대분류.Cells.Get(i, fp3유틸.pos("규격", True, True)).Text = CStr(.Item("ITEMSIZE_K"))     '규격
                    Fps대분류.Cells.Get(i, fp3유틸.pos("대분류코드", True, True)).Text = CStr(.Item("PL"))
                    Fps대분류.Cells.Get(i, fp3유틸.pos("측정단위", True, True)).Text = CStr(.Item("FILM"))      '측정단위

                End With
            Next
        End With

        ' Selecting the first result gives the add buttons an active row at once.
        If Fps대분류.RowCount > 0 Then
            Fps대분류.SetActiveCell(0, 0)
            Fps대분류.AddSelection(0, 0, 1, 1)
        End If
        Fp대분류.Focus()


    End Sub


    ''' <summary>
    ''' Escape in the component grid cancels the form, the same as the 취소 button.
    ''' </summary>
    Private Sub fp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyDown

        '단축키 설정
        Dim k = e.KeyCode
        Select Case k
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
        End Select
    End Sub


    ''' <summary>
    ''' Writes the three strings SubCfg_적용 reads back. Each grid's column widths are stored as three
    ''' characters per column. The options are two Y/N flags followed by the left panel width in
    ''' three characters, so both boxes checked and a panel 300 wide give "YY300".
    ''' </summary>
    Private Sub CFG저장()
        Dim i As Integer
        Dim 시트정보 As String = ""
        Dim 부품시트정보 As String = ""
        Dim 기타 As String = ""
        With Fps대분류
            For i = 0 To .ColumnCount - 1
                '열넓이 설정을 문자열로 만들어 Cfg에 저장
                시트정보 = 시트정보 & drSTR(Fps대분류.Columns.Get(i).Width, 3)
            Next
        End With

        With fpS
            For i = 0 To .ColumnCount - 1
                '열넓이 설정을 문자열로 만들어 Cfg에 저장
                부품시트정보 = 부품시트정보 & drSTR(fpS.Columns.Get(i).Width, 3)
            Next
        End With

        '입고가 저장, 전체 검색 여부 등 
        기타 = 기타 & StrIF(ck입고가저장.Checked, "Y", "N")
        기타 = 기타 & StrIF(ck전체검색.Checked, "Y", "N")
        '대분류 화면 넓이
        기타 = 기타 & drSTR(pn대분류.Width, 3)

        cfg(cfgFW_D, 시트정보)
        cfg(cfgFW_D2, 부품시트정보)
        cfg(cfg기타, 기타)

    End Sub

    ''' <summary>
    ''' Writes the current slot to the database and does nothing while IsSAVE is False. The slot
    ''' header goes first through da_BOM멀티. A connection is then opened for the queued deletions and
    ''' the row writes, and Finally closes it even if a command fails.
    ''' </summary>
    Private Sub 배출변환()
        '마지막에 DB에 저장하는 과정
        If IsSAVE = False Then Exit Sub


        Dim i, n순번, n조회 As Integer
        Dim i입고가 As Decimal
        Dim n소요량 As Decimal

        Dim c입출고구분 As String
        Dim cmdITSUB As System.Data.OleDb.OleDbCommand
        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)

        Cursor.Current = Cursors.WaitCursor


        '기본금액 등 보관(DB 접속을 최소화하기 위하여 여기에 넣었음.)

        If Not (dt_BOM멀티 Is Nothing) Then
            ' Slot 0 also keeps 제조경비 and 제조원가 in their own header columns, which SubBOM멀티_불러옴
            ' reads back for slot 0 only.
            If i다중BOM순번 = 0 Then
                dt_BOM멀티.Rows.Item(0).Item("제조경비") = drVAL(tb제조경비.Text, True)
                dt_BOM멀티.Rows.Item(0).Item("제조원가") = drVAL(tb제조원가.Text, True)
            End If

            ' The encoded string stored in ITEM_ plus the slot number carries this slot's 제조경비,
            ' 제조원가, 제조수량 and 명칭변경, so slot 2 writes ITEM_2.
            Dim cls다중BOM As New BOM멀티_ITSUB2
            cls다중BOM.제조경비 = drVAL(tb제조경비.Text, True)
            cls다중BOM.제조원가 = drVAL(tb제조원가.Text, True)
            cls다중BOM.제조수량 = drVAL(tb제조수량.Text, True)
            cls다중BOM.명칭변경 = tb명칭변경.Text
            ' A 제조수량 of 0 is stored as 1, the same default SubBOM멀티_불러옴 applies on load.
            If cls다중BOM.제조수량 = 0 Then
                cls다중BOM.제조수량 = 1
            End If

            dt_BOM멀티.Rows.Item(0).Item("ITEM_" & CStr(i다중BOM순번)) = cls다중BOM.Encoding()
            ' Update relies on the OleDbCommandBuilder created for this adapter when the header
            ' was loaded. It inserts the row added there for a new parent, or updates the existing
            ' row.
            da_BOM멀티.Update(dt_BOM멀티)
        End If


        Conn.Open()
        Try

        cmdITSUB = Conn.CreateCommand
        '	1. 삭제된 항목을 삭제 해준다.(순번)로 찾아서 
        For i = 0 To al삭제품목.Count - 1
            ' Each queued 순번 from bt제외 or bt전체해제 is executed once, in queue order.
            cmdITSUB.CommandText = "" & al삭제품목.Item(i)
            cmdITSUB.ExecuteNonQuery()
        Next
        ' Each row's grid index i goes into both the insert and the update command.
        For i = 0 To fpS.RowCount - 1
            With fpS
                n순번 = .Cells.Get(i, fp유틸.pos("순번", True, True)).Text
                n조회 = .Cells.Get(i, fp유틸.pos("조회", True, True)).Text
                i입고가 = drVAL(.Cells.Get(i, fp유틸.pos("입고가", True, True)).Text, True)
                n소요량 = drVAL(.Cells.Get(i, fp유틸.pos("소요량", True, True)).Text, True)
                c입출고구분 = .Cells.Get(i, fp유틸.pos("입출고구분", True, True)).Text

                ' 순번 0 marks a row added in this session, and it is inserted with the parent code
                ' and the slot number. Other rows are rewritten only when the hidden change marker
                ' holds any text, such as "EDITED" from fpS_EditChange or the "0" written by
                ' bt기본호출, or when 조회 no longer equals the row's index, as can happen after a move.
                If n순번 = 0 Then
                    cmdITSUB.CommandText = "" & p품목코드 & _
                                            "" & i다중BOM순번 & _
                                            "" & i입고가 & _
                                            "" & n소요량 & _
                                            "" & c입출고구분 & _
                                            "" & i & ""
                    cmdITSUB.ExecuteNonQuery()
                ElseIf Not (.Cells.Get(i, fp유틸.pos("미사용쪽지", True, True)).Text = "") Or Not (i = n조회) Then
                    '값이 변경되었거나 순서가 바뀌었으면
                    cmdITSUB.CommandText = "" & i입고가 & _
                                           "" & n소요량 & _
                                           "" & c입출고구분 & _
                                           "" & i & _
                                           "" & n순번
                    cmdITSUB.ExecuteNonQuery()

                End If
            End With
        Next
        Finally
            Conn.Close()
        End Try

        If ck입고가저장.Checked Then
            If cfgFWORK <> 38 Then
                n입고가 = drVAL(tb제조원가.Text, True)
            End If
        End If
        ' Cleared last, so a failing write leaves the form dirty, and the close prompt will offer
        ' to save again.
        IsSAVE = False

    End Sub

    Private Sub fpS_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        ' Edit mode is switched on at each cell entry, so typing goes straight into the editable
        ' cells.
        fp.EditMode = True
    End Sub


    ''' <summary>
    ''' Any edit marks the row "EDITED" in the hidden change marker, so 배출변환 rewrites it even when
    ''' its position is unchanged; the totals are recomputed on each edit change.
    ''' </summary>
    Private Sub fpS_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        Dim 행, 열 As Integer
        행 = fpS.ActiveRowIndex
        열 = fpS.ActiveColumnIndex
        fpS.Cells.Get(행, fp유틸.pos("미사용쪽지", True, True)).Text = "EDITED"
        fp_금액계산()
        IsSAVE = True
    End Sub

    Private Sub fpS_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        ' The editing control must be a GeneralEditor for this cast.
        Dim t_tc As GeneralEditor = fp.EditingControl

        t_tc.BackColor = Color.GreenYellow
        t_tc.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)

    End Sub

    ''' <summary>
    ''' Swaps the active row with the one below: the active row's values are saved, the lower row is
    ''' copied up, and the saved values are written down. The selection follows the moved row. On
    ''' the last row the method returns before anything changes and without marking the form dirty.
    ''' </summary>
    Private Sub bt아래_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt아래.Click
        Dim i, 행번호 As Integer
        Dim alCell값 As System.Collections.ArrayList

        행번호 = fpS.ActiveRowIndex

        alCell값 = New System.Collections.ArrayList

        '선택열의 값을 alCell에 취득
        For i = 0 To fpS.ColumnCount - 1
            alCell값.Add(Me.fpS.Cells.Get(행번호, i).Value)
        Next

        If 행번호 + 1 > fpS.RowCount - 1 Then
            Exit Sub
        Else
            For i = 0 To fpS.ColumnCount - 1

                Me.fpS.Cells.Get(행번호, i).Value = Me.fpS.Cells.Get(행번호 + 1, i).Value
                Me.fpS.Cells.Get(행번호 + 1, i).Value = alCell값.Item(i)
            Next
        End If

        fpS.SetActiveCell(행번호 + 1, 0)
        fpS.AddSelection(행번호 + 1, 0, 1, 1)
        IsSAVE = True
    End Sub

    ''' <summary>
    ''' Mirror of bt아래_Click that swaps with the row above; the first row stays where it is.
    ''' </summary>
    Private Sub bt위_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt위.Click
        Dim i, 행번호 As Integer
        Dim alCell값 As System.Collections.ArrayList

        행번호 = fpS.ActiveRowIndex
        alCell값 = New System.Collections.ArrayList
        '선택열의 값을 alCell에 취득
        For i = 0 To fpS.ColumnCount - 1
            alCell값.Add(Me.fpS.Cells.Get(행번호, i).Value)
        Next

        If 행번호 - 1 < 0 Then
            Exit Sub
        Else
            For i = 0 To fpS.ColumnCount - 1

                ' All columns swap, including 조회, so a moved row's 조회 can stop matching its index,
                ' which is how 배출변환 detects the new order.
                Me.fpS.Cells.Get(행번호, i).Value = Me.fpS.Cells.Get(행번호 - 1, i).Value
                Me.fpS.Cells.Get(행번호 - 1, i).Value = alCell값.Item(i)
            Next
        End If

        fpS.SetActiveCell(행번호 - 1, 0)
        fpS.AddSelection(행번호 - 1, 0, 1, 1)
        IsSAVE = True

    End Sub

    ''' <summary>
    ''' Double-clicking a candidate adds it, except in 출력 mode.
    ''' </summary>
    Private Sub Fp대분류_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp대분류.CellDoubleClick
        If pWORK <> "출력" Then
            bt추가_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a component removes it, except in 출력 mode.
    ''' </summary>
    Private Sub fpS_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        If pWORK <> "출력" Then
            bt제외_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the totals and marks the form dirty, so the recomputed values are offered for
    ''' saving.
    ''' </summary>
    Private Sub bt재계산_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt재계산.Click
        fp_금액계산()
        IsSAVE = True
    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        ' The 0-based combo index is passed plus one, matching the 1-based cfgFITEMCODE that Load
        ' subtracts one from.
        c검색문자 = ItemUT.F품목검색문자열(cb검색.SelectedIndex + 1, tb품명.Text, tb규격.Text)
        ' Any "dbo.itsub." text is removed from the criteria before they are spliced into the
        ' unqualified query in SubFP디비_대분류_검색.
        c검색문자 = STRT(c검색문자, "dbo.itsub.", "")
        SubFP디비_대분류_검색()
    End Sub

    ''' <summary>
    ''' After each resize, every left-grid column wider than 240 is clamped to 240, which also keeps
    ''' each saved width within the three characters CFG저장 gives it.
    ''' </summary>
    Private Sub Fp대분류_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp대분류.ColumnWidthChanged
        Dim i As Integer
        For i = 0 To Fp대분류.Sheets(0).ColumnCount - 1
            If Fp대분류.Sheets(0).Columns.Get(i).Width > 240 Then
                Fp대분류.Sheets(0).Columns.Get(i).Width = 240
            End If
        Next
    End Sub

    ''' <summary>
    ''' The same 240 cap applies to the component grid.
    ''' </summary>
    Private Sub fpS_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged
        Dim i As Integer
        For i = 0 To fp.Sheets(0).ColumnCount - 1
            If fp.Sheets(0).Columns.Get(i).Width > 240 Then
                fp.Sheets(0).Columns.Get(i).Width = 240
            End If
        Next
    End Sub

    Private Sub pn부품_Layout(ByVal sender As Object, ByVal e As System.EventArgs)
        fp_금액계산()
    End Sub

    ''' <summary>
    ''' 배출변환 must run before i다중BOM순번 changes, because it writes to the slot that index names;
    ''' swapping the two steps would save the old slot's rows under the new slot number.
    ''' </summary>
    Private Sub cb다중BOM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb다중BOM.SelectedIndexChanged
        If IsCTR_ACT = False Then Exit Sub

        '저장되지 않은 데이터가 있다면 먼저 저장한다.
        배출변환()
        i다중BOM순번 = cb다중BOM.SelectedIndex
        SubBOM멀티_불러옴()
        fp_금액계산()
    End Sub

    ''' <summary>
    ''' Reloads everything for the selected slot: the LIBX lookup table, the component rows joined
    ''' to BARCODE by item code and ordered by ITEMSEQ, and the parent's header row. It then
    ''' refreshes the combo labels and the 제조경비, 제조원가, 제조수량 and 명칭변경 boxes.
    ''' </summary>
    Private Sub SubBOM멀티_불러옴()

        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim Da As System.Data.OleDb.OleDbDataAdapter
        Dim cb As System.Data.OleDb.OleDbCommandBuilder
        Dim dt입고 As System.Data.DataTable
        Dim i, i입고가, i구분 As Integer
        Dim cls다중BOM As BOM멀티_ITSUB2
        Dim 본사재고 As C본사재고
        Dim c_Command_다중BOM_sub As String = ""
        Dim Row As DataRow

        ' 기본호출 pours the slot 0 snapshot into the grid, so it is offered only for slots 1 to 4.
        bt기본호출.Enabled = cb다중BOM.SelectedIndex > 0

        Conn.Open()

        '측정단위 전화번호
        Da = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM LIBX", Conn)
        dt_H1WON = New System.Data.DataTable()

        Da.Fill(dt_H1WON)
        ' The sort sets the key that each later DefaultView.Find on dt_H1WON searches, so those
        ' calls compare their argument against ITEMHJGB.
        dt_H1WON.DefaultView.Sort = "ITEMHJGB"

        If cb다중BOM.SelectedIndex = 0 Then
            ' Slot 0 selects the ITSUB rows whose k is the parent code, with nulls for the list
            ' columns, QTY as 소요량 and PLSEQ as ItemSeq, so the outer ORDER BY ITEMSEQ works for it
            ' too.
            c_Command_다중BOM_sub = " select ITSUB.*, null as 제조경비, null as 수동입력, null as 입고가,ITSUB.QTY as 소요량,ITSUB.PLSEQ as ItemSeq, null as 조회,null as 미사용,null as 입출고구분 ," & _
                                                " null as 순번, 1 as 다중BOM, null as BARCODE, null as BARCODESIZE from itsub where itsub.k=" & CStr(p품목코드) & ""
        Else
            c_Command_다중BOM_sub = "" & CStr(p품목코드) & "" & CStr(cb다중BOM.SelectedIndex)
        End If

        ' The slot query is wrapped as ITSUB2 and left-joined to BARCODE, so rows without a
        ' barcode are kept with null barcode columns.
        da_ITSUB = New System.Data.OleDb.OleDbDataAdapter("SELECT ITSUB2.* ,BARCODE.barcode,BARCODE.barcodesize FROM ( " & c_Command_다중BOM_sub & _
                                        " ) ITSUB2 LEFT OUTER JOIN BARCODE ON ITSUB2.K = BARCODE.품목코드  ORDER BY ITEMSEQ", Conn)
        dt_ITSUB = New System.Data.DataTable
        da_ITSUB.Fill(dt_ITSUB)

        ' Setting the count to 0 first drops all old cells before the grid is resized to the new
        ' row count.
        fpS.RowCount = 0
        fpS.RowCount = dt_ITSUB.Rows.Count
        dt입고 = New System.Data.DataTable
        본사재고 = New C본사재고(Conn, dt입고, dt_ITSUB, "")

        With dt_ITSUB
            For i = 0 To .Rows.Count - 1
                With .Rows.Item(i)
                    ' A null K marks a row whose item is missing. It is shown with the stored code
                    ' and the placeholder name "품목이 존재하지 않습니다.", and it keeps its 순번 so it can
                    ' still be removed or rewritten.
                    If IsDBNull(.Item("K")) Then
                        fpS.Cells.Get(i, fp유틸.pos("품목코드", True, True)).Text = CStr(.Item("품목코드"))
                        fpS.Cells.Get(i, fp유틸.pos("품명", True, True)).Text = "품목이 존재하지 않습니다."  '품목명
                        fpS.Cells.Get(i, fp유틸.pos("표준소요량", True, True)).Text = TRA(.Item("표준소요량"), xxPIC부품, "", -1, -1)      '표준소요량
                        fpS.Cells.Get(i, fp유틸.pos("순번", True, True)).Text = CStr(.Item("순번"))
                        fpS.Cells.Get(i, fp유틸.pos("미사용쪽지", True, True)).Text = CStr(.Item("미사용"))
                        fpS.Cells.Get(i, fp유틸.pos("조회", True, True)).Text = CStr(NullToNum(.Item("조회")))
                        fpS.Cells.Get(i, fp유틸.pos("수동입력", True, True)).Text = ""       '수동입력
                    Else
                        fpS.Cells.Get(i, fp유틸.pos("품목코드", True, True)).Text = CStr(.Item("k"))
                        fpS.Cells.Get(i, fp유틸.pos("품명", True, True)).Text = CStr(.Item("ITEMNAME_K"))  '품목명
                        n품목구분 = CInt(.Item("TAXTYPE"))
                        If n품목구분 >= 0 And n품목구분 <= a품목구분.Length - 1 Then
                            c품목구분 = a품목구분(n품목구분)
                        Else
                            c품목구분 = a품목구분(0)
                        End If
                        fpS.Cells.Get(i, fp유틸.pos("품목구분", True, True)).Text = c품목구분
                        fpS.Cells.Get(i, fp유틸.pos("규격", True, True)).Text = CStr(.Item("ITEMSIZE_K"))     '규격
                        fpS.Cells.Get(i, fp유틸.pos("대분류코드", True, True)).Text = CStr(.Item("PL"))
                        fpS.Cells.Get(i, fp유틸.pos("표준소요량", True, True)).Text = TRA(.Item("QTY"), xxPICPR, "", -1, -1)      '표준소요량
                        i입고가 = dt입고.DefaultView.Find(.Item("K"))
                        If i입고가 > -1 Then
                            fpS.Cells.Get(i, fp유틸.pos("입고가", True, True)).Text = TRA(dt입고.DefaultView.Item(i입고가).Item("TCOST"), xxPICEA, "", -1, -1)
                        End If
                        fpS.Cells.Get(i, fp유틸.pos("측정단위", True, True)).Text = CStr(.Item("FILM"))        '측정단위
                        i구분 = dt_H1WON.DefaultView.Find(.Item("대분류코드"))
                        If i구분 > -1 Then
                            fpS.Cells.Get(i, fp유틸.pos("입출고구분", True, True)).Text = CStr(dt_H1WON.DefaultView.Item(i구분).Item("ITEMHJGB"))
                        End If
                        fpS.Cells.Get(i, fp유틸.pos("소요량", True, True)).Text = TRA(.Item("소요량"), xxPIC부품, "", -1, -1)
                        fpS.Cells.Get(i, fp유틸.pos("순번", True, True)).Text = CStr(NullToNum(.Item("순번")))
                        ' The stored 미사용 text becomes the change marker, so a non-empty value
                        ' makes 배출변환 rewrite the row on the next save.
                        fpS.Cells.Get(i, fp유틸.pos("미사용쪽지", True, True)).Text = NullToStr(.Item("미사용"))
                        fpS.Cells.Get(i, fp유틸.pos("조회", True, True)).Text = CStr(NullToNum(.Item("조회")))
                        fpS.Cells.Get(i, fp유틸.pos("수동입력", True, True)).Text = ""       '수동입력
                    End If
                End With
            Next
        End With

        ' This adapter reads the parent's header row; the command builder below supplies the
        ' commands that da_BOM멀티.Update needs in 배출변환.
        da_BOM멀티 = New System.Data.OleDb.OleDbDataAdapter("" & CStr(p품목코드), Conn)

        cb = New System.Data.OleDb.OleDbCommandBuilder(da_BOM멀티)

        dt_BOM멀티 = New System.Data.DataTable

        da_BOM멀티.Fill(dt_BOM멀티)  '디비데이터 불러온다.

        fpS.SetActiveCell(0, 0)
        fpS.AddSelection(0, 0, 1, 1)

        ' Filling is done, so the connection closes before the in-memory header is prepared.
        Conn.Close()

        ' A parent without a header gets a fresh row with ITEM_0 to ITEM_4 empty. It stays in
        ' memory as an added row until 배출변환 calls Update.
        If dt_BOM멀티.Rows.Count = 0 Then
            Row = dt_BOM멀티.NewRow
            Row.Item("조회") = p품목코드
            Row.Item("다중BOM") = 0
            Row.Item("제조수량") = 0
            Row.Item("ITEM_0") = ""
            Row.Item("ITEM_1") = ""
            Row.Item("ITEM_2") = ""
            Row.Item("ITEM_3") = ""
            Row.Item("ITEM_4") = ""
            dt_BOM멀티.Rows.Add(Row)
        End If

        cls다중BOM = New BOM멀티_ITSUB2
        ' The labels are rewritten with IsCTR_ACT False, so handlers guarded by it return at once
        ' instead of saving and reloading.
        IsCTR_ACT = False
        ' Each of the five slots shows its stored 명칭변경, or "BOM 1" to "BOM 5" when that is empty.
        For i = 0 To 4
            cls다중BOM.Decoding(NullToStr(dt_BOM멀티.Rows.Item(0).Item("ITEM_" & CStr(i))))
            If cls다중BOM.명칭변경.Length > 0 Then
                cb다중BOM.Items.Item(i) = cls다중BOM.명칭변경
            Else
                cb다중BOM.Items.Item(i) = "BOM " & CStr(i + 1)
            End If
        Next
        IsCTR_ACT = True

        ' The same object is decoded again for the selected slot, overwriting the values left by
        ' the label loop.
        cls다중BOM.Decoding(NullToStr(dt_BOM멀티.Rows.Item(0).Item("ITEM_" & CStr(cb다중BOM.SelectedIndex))))
        tb명칭변경.Text = cls다중BOM.명칭변경
        ' A zero 제조수량 is shown as 1.
        If cls다중BOM.제조수량 = 0 Then
            cls다중BOM.제조수량 = 1
        End If
        tb제조수량.Text = TRA(cls다중BOM.제조수량, xxPICEA, "", -1, -1)


        ' Slot 0 takes 제조경비 and 제조원가 from the header columns that 배출변환 keeps for it; the other
        ' slots take them from their encoded ITEM_ string.
        If cb다중BOM.SelectedIndex = 0 Then
            tb제조경비.Text = TRA(dt_BOM멀티.Rows.Item(0).Item("제조경비"), "F0", "", -1, -1)
            tb제조원가.Text = TRA(dt_BOM멀티.Rows.Item(0).Item("제조원가"), xxPICPR, "", -1, -1)
        Else

            tb제조경비.Text = TRA(cls다중BOM.제조경비, "F0", "", -1, -1)
            tb제조원가.Text = TRA(cls다중BOM.제조원가, xxPICPR, "", -1, -1)
        End If

    End Sub

    ''' <summary>
    ''' Typing in 제조수량 or 명칭변경 marks the form dirty, so these header values reach the slot's ITEM_
    ''' string on save; fills made while IsCTR_ACT is False do not.
    ''' </summary>
    Private Sub tb소요량계_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb제조수량.TextChanged, tb명칭변경.TextChanged
        If IsCTR_ACT = False Then Exit Sub

        IsSAVE = True

    End Sub

    ''' <summary>
    ''' Replaces the grid with the slot 0 rows snapshotted in Load and empties the deletion queue.
    ''' Rows keep their 순번 and get "0" as their change marker.
    ''' </summary>
    Private Sub bt기본호출_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt기본호출.Click
        Dim 본사재고 As C본사재고
        Dim dt입고 As New DataTable
        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        ' The connection is open only while C본사재고 is built from dt입고 and the snapshot rows; dt입고
        ' is then searched by item code below.
        Conn.Open()
        본사재고 = New C본사재고(Conn, dt입고, dt_ITSUB_기본, "")

        Conn.Close()
        '
        al삭제품목 = New ArrayList


        Dim i입고가, i구분 As Integer
        ' With the queue just reset, rows removed earlier in this slot are no longer deleted on
        ' save. The grid is cleared before it is resized.
        fpS.RowCount = 0
        fpS.RowCount = dt_ITSUB_기본.Rows.Count
        Dim i As Integer
        With dt_ITSUB_기본
            For i = 0 To .Rows.Count - 1
                With .Rows.Item(i)
                    If IsDBNull(.Item("K")) Then
                        fpS.Cells.Get(i, fp유틸.pos("품목코드", True, True)).Text = CStr(.Item("품목코드"))
                        fpS.Cells.Get(i, fp유틸.pos("품명", True, True)).Text = "품목이 존재하지 않습니다."  '품목명
                        fpS.Cells.Get(i, fp유틸.pos("표준소요량", True, True)).Text = TRA(.Item("표준소요량"), xxPIC부품, "", -1, -1)      '표준소요량
                        fpS.Cells.Get(i, fp유틸.pos("순번", True, True)).Text = CStr(.Item("순번"))
                        fpS.Cells.Get(i, fp유틸.pos("미사용쪽지", True, True)).Text = CStr(0)
                        fpS.Cells.Get(i, fp유틸.pos("조회", True, True)).Text = CStr(NullToNum(.Item("조회")))
                        fpS.Cells.Get(i, fp유틸.pos("수동입력", True, True)).Text = ""       '수동입력
                    Else
                        fpS.Cells.Get(i, fp유틸.pos("품목코드", True, True)).Text = CStr(.Item("k"))
                        fpS.Cells.Get(i, fp유틸.pos("품명", True, True)).Text = CStr(.Item("ITEMNAME_K"))  '품목명
                        n품목구분 = CInt(.Item("TAXTYPE"))
                        If n품목구분 >= 0 And n품목구분 <= a품목구분.Length - 1 Then
                            c품목구분 = a품목구분(n품목구분)
                        Else
                            c품목구분 = a품목구분(0)
                        End If
                        fpS.Cells.Get(i, fp유틸.pos("품목구분", True, True)).Text = c품목구분
                        fpS.Cells.Get(i, fp유틸.pos("규격", True, True)).Text = CStr(.Item("ITEMSIZE_K"))     '규격
                        fpS.Cells.Get(i, fp유틸.pos("대분류코드", True, True)).Text = CStr(.Item("PL"))
                        fpS.Cells.Get(i, fp유틸.pos("표준소요량", True, True)).Text = TRA(.Item("QTY"), xxPICPR, "", -1, -1)      '표준소요량
                        i입고가 = dt입고.DefaultView.Find(.Item("K"))
                        If i입고가 > -1 Then
                            fpS.Cells.Get(i, fp유틸.pos("입고가", True, True)).Text = TRA(dt입고.DefaultView.Item(i입고가).Item("TCOST"), xxPICEA, "", -1, -1)
                        End If
                        fpS.Cells.Get(i, fp유틸.pos("측정단위", True, True)).Text = CStr(.Item("FILM"))        '측정단위
                        i구분 = dt_H1WON.DefaultView.Find(.Item("대분류코드"))
                        If i구분 > -1 Then
                            fpS.Cells.Get(i, fp유틸.pos("입출고구분", True, True)).Text = CStr(dt_H1WON.DefaultView.Item(i구분).Item("ITEMHJGB"))
                        End If
                        fpS.Cells.Get(i, fp유틸.pos("소요량", True, True)).Text = TRA(.Item("소요량"), xxPIC부품, "", -1, -1)
                        fpS.Cells.Get(i, fp유틸.pos("순번", True, True)).Text = CStr(NullToNum(.Item("순번")))
                        ' "0" is not empty, so 배출변환 rewrites every row here that already has a 순번.
                        fpS.Cells.Get(i, fp유틸.pos("미사용쪽지", True, True)).Text = CStr(0)
                        fpS.Cells.Get(i, fp유틸.pos("조회", True, True)).Text = CStr(NullToNum(.Item("조회")))
                        fpS.Cells.Get(i, fp유틸.pos("수동입력", True, True)).Text = ""       '수동입력
                    End If

                End With
            Next
        End With
        ' Totals are recomputed for the replaced rows.
        fp_금액계산()

    End Sub

End Class
