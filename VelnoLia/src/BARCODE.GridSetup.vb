Partial Public Class BARCODE

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the main product grid, the auxiliary grid and the customer grid. It does nothing when
    ''' 수식보기() returns True, whereas rd본지점_CheckedChanged and F라벨그리드초기화 do their work only when it
    ''' returns True. The grids' field tables must be filled before fp정의 is called on them, and
    ''' column positions are then looked up by name through pos.
    ''' </summary>
    Private Sub F그리드정의()
        If 수식보기() Then Return
        Dim cb As FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim nu As FarPoint.Win.Spread.CellType.NumberCellType
        ' 항목5 is a two-dimensional table of the fields a label screen can show. Row 0, column 0
        ' holds the default layout string, and for a field row the loop below reads columns 1, 2
        ' and 4.
        Dim 항목5 As Array = F052_바코드화면()

        Dim 화면갯수 As Integer
        ' M is the saved layout string. Its first two characters give the number of fields, and
        ' each following field is a two-character row number into 항목5.
        Dim M As String = util.cfgRead("바코드", "", "")
        ' Falls back to the layout in 항목5(0, 0) when MAINWORK is "주문," or when the count part of M
        ' reads as 0. Val gives 0 for an empty or non-numeric prefix, so a missing setting also
        ' takes the default.
        If config.MAINWORK = "주문," Or (Val(util.SUBS(M, 1, 2)) = 0) Then
            M = 항목5(0, 0)
        End If
        화면갯수 = Val(util.SUBS(M, 1, 2))


        Dim i As Integer, pos1 As Integer
        ' Setup stops here when CHK_FORM rejects the field count, the highest row index of 항목5 or
        ' the layout string, leaving the grid utilities unset.
        If Not CHK_FORM(화면갯수, 항목5.GetUpperBound(0), M, "") Then Return


        fp주유틸 = New fp유틸(fp)
        fp보조유틸 = New fp유틸(Fp2)
        ' Rows 0 to 2 are fixed columns, and rows 3 to 화면갯수+2 come from the layout. For example, a
        ' count of 5 gives eight rows (0 to 7) of five columns (0 to 4). ReDim without Preserve
        ' starts every element as Nothing, so unassigned cells stay Nothing.
        ReDim fp주유틸.spFIELD(화면갯수 + 2, 4)
        fp주유틸.spFIELD(0, 0) = "제외여부"
        fp주유틸.spFIELD(0, 1) = ""
        fp주유틸.spFIELD(0, 2) = ""
        fp주유틸.spFIELD(0, 3) = ""
        fp주유틸.spFIELD(1, 0) = "양식"
        fp주유틸.spFIELD(1, 1) = ""
        fp주유틸.spFIELD(1, 2) = ""
        fp주유틸.spFIELD(1, 3) = ""
        fp주유틸.spFIELD(2, 0) = "라벨그룹"
        fp주유틸.spFIELD(2, 1) = ""
        fp주유틸.spFIELD(2, 2) = ""
        fp주유틸.spFIELD(2, 3) = ""

        For i = 1 To 화면갯수
            ' For field i the two characters start at 4*i-1, so fields 1, 2 and 3 are read from
            ' positions 3, 7 and 11. Column 2 of these rows is never set here.
            pos1 = Val(util.SUBS(M, 4 * i - 1, 2))
            fp주유틸.spFIELD(i + 2, 0) = 항목5(pos1, 1)
            fp주유틸.spFIELD(i + 2, 1) = 항목5(pos1, 4)
            fp주유틸.spFIELD(i + 2, 3) = 항목5(pos1, 2)
            ' Stores the 항목5 row shifted down by one. For example, pos1 = 7 is stored as 6.
            fp주유틸.spFIELD(i + 2, 4) = pos1 - 1
        Next


        ' Runs after the field table is filled and before fp정의, so anything it loads under "바코드"
        ' acts on the finished table.
        fp주유틸.F항목변경값불러오기("바코드")
        ' Declares indices 0 to 49 in the first dimension and 0 to 1 in the second. Only rows 29
        ' and 42 get a non-empty first column.
        fp주유틸.spEXTEND = New String(49, 1) {}
        fp주유틸.spEXTEND(0, 0) = ""
        fp주유틸.spEXTEND(0, 1) = ""
        fp주유틸.spEXTEND(1, 0) = ""
        fp주유틸.spEXTEND(1, 1) = ""
        fp주유틸.spEXTEND(2, 0) = ""
        fp주유틸.spEXTEND(2, 1) = ""
        fp주유틸.spEXTEND(3, 0) = ""
        fp주유틸.spEXTEND(3, 1) = ""
        fp주유틸.spEXTEND(4, 0) = ""
        fp주유틸.spEXTEND(4, 1) = ""
        fp주유틸.spEXTEND(5, 0) = ""
        fp주유틸.spEXTEND(5, 1) = ""
        fp주유틸.spEXTEND(6, 0) = ""
        fp주유틸.spEXTEND(6, 1) = ""
        fp주유틸.spEXTEND(7, 0) = ""
        fp주유틸.spEXTEND(7, 1) = ""
        fp주유틸.spEXTEND(8, 0) = ""
        fp주유틸.spEXTEND(8, 1) = ""
        fp주유틸.spEXTEND(9, 0) = ""
        fp주유틸.spEXTEND(9, 1) = ""
        fp주유틸.spEXTEND(10, 0) = ""
        fp주유틸.spEXTEND(10, 1) = ""
        fp주유틸.spEXTEND(11, 0) = ""
        fp주유틸.spEXTEND(11, 1) = ""
        fp주유틸.spEXTEND(12, 0) = ""
        fp주유틸.spEXTEND(12, 1) = ""
        fp주유틸.spEXTEND(13, 0) = ""
        fp주유틸.spEXTEND(13, 1) = ""
        fp주유틸.spEXTEND(14, 0) = ""
        fp주유틸.spEXTEND(14, 1) = ""
        fp주유틸.spEXTEND(15, 0) = ""
        fp주유틸.spEXTEND(15, 1) = ""
        fp주유틸.spEXTEND(16, 0) = ""
        fp주유틸.spEXTEND(16, 1) = ""
        fp주유틸.spEXTEND(17, 0) = ""
        fp주유틸.spEXTEND(17, 1) = ""
        fp주유틸.spEXTEND(18, 0) = ""
        fp주유틸.spEXTEND(18, 1) = ""
        fp주유틸.spEXTEND(19, 0) = ""
        fp주유틸.spEXTEND(19, 1) = ""
        fp주유틸.spEXTEND(20, 0) = ""
        fp주유틸.spEXTEND(20, 1) = ""
        fp주유틸.spEXTEND(21, 0) = ""
        fp주유틸.spEXTEND(21, 1) = ""
        fp주유틸.spEXTEND(22, 0) = ""
        fp주유틸.spEXTEND(22, 1) = ""
        fp주유틸.spEXTEND(23, 0) = ""
        fp주유틸.spEXTEND(23, 1) = ""
        fp주유틸.spEXTEND(24, 0) = ""
        fp주유틸.spEXTEND(24, 1) = ""
        fp주유틸.spEXTEND(25, 0) = ""
        fp주유틸.spEXTEND(25, 1) = ""
        fp주유틸.spEXTEND(26, 0) = ""
        fp주유틸.spEXTEND(26, 1) = ""
        fp주유틸.spEXTEND(27, 0) = ""
        fp주유틸.spEXTEND(27, 1) = ""
        fp주유틸.spEXTEND(28, 0) = ""
        fp주유틸.spEXTEND(28, 1) = ""
        fp주유틸.spEXTEND(29, 0) = SaName("조건(미송)")
        fp주유틸.spEXTEND(29, 1) = ""
        fp주유틸.spEXTEND(30, 0) = ""
        fp주유틸.spEXTEND(30, 1) = ""
        fp주유틸.spEXTEND(31, 0) = ""
        fp주유틸.spEXTEND(31, 1) = ""
        fp주유틸.spEXTEND(32, 0) = ""
        fp주유틸.spEXTEND(32, 1) = ""
        fp주유틸.spEXTEND(33, 0) = ""
        fp주유틸.spEXTEND(33, 1) = ""
        fp주유틸.spEXTEND(34, 0) = ""
        fp주유틸.spEXTEND(34, 1) = ""
        fp주유틸.spEXTEND(35, 0) = ""
        fp주유틸.spEXTEND(35, 1) = ""
        fp주유틸.spEXTEND(36, 0) = ""
        fp주유틸.spEXTEND(36, 1) = ""
        fp주유틸.spEXTEND(37, 0) = ""
        fp주유틸.spEXTEND(37, 1) = ""
        fp주유틸.spEXTEND(38, 0) = ""
        fp주유틸.spEXTEND(38, 1) = ""
        fp주유틸.spEXTEND(39, 0) = ""
        fp주유틸.spEXTEND(39, 1) = ""
        fp주유틸.spEXTEND(40, 0) = ""
        fp주유틸.spEXTEND(40, 1) = ""
        fp주유틸.spEXTEND(41, 0) = ""
        fp주유틸.spEXTEND(41, 1) = ""
        fp주유틸.spEXTEND(42, 0) = SaName("안전재고") & "입력단가"
        fp주유틸.spEXTEND(42, 1) = ""
        fp주유틸.spEXTEND(43, 0) = ""
        fp주유틸.spEXTEND(43, 1) = ""
        fp주유틸.spEXTEND(44, 0) = ""
        fp주유틸.spEXTEND(44, 1) = ""
        fp주유틸.spEXTEND(45, 0) = ""
        fp주유틸.spEXTEND(45, 1) = ""
        fp주유틸.spEXTEND(46, 0) = ""
        fp주유틸.spEXTEND(46, 1) = ""
        fp주유틸.spEXTEND(47, 0) = ""
        fp주유틸.spEXTEND(47, 1) = ""
        fp주유틸.spEXTEND(48, 0) = ""
        fp주유틸.spEXTEND(48, 1) = ""
        fp주유틸.spEXTEND(49, 0) = ""
        fp주유틸.spEXTEND(49, 1) = ""

        ' The auxiliary grid gets copies of the same tables, so both grids are defined with
        ' identical columns. Replacing an element in one table does not change the other.
        fp보조유틸.spFIELD = fp주유틸.spFIELD.Clone
        fp보조유틸.spEXTEND = fp주유틸.spEXTEND.Clone
        fp주유틸.fp정의(False, True)
        fp보조유틸.fp정의(False, True)

        ' A two-state checkbox that shows "주문수량" when checked and nothing when unchecked. The same
        ' instance is later assigned to column 1 of fpS and to column 0 of Fp거래S.
        cb = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        cb.ThreeState = False
        cb.TextTrue = "주문수량"
        cb.TextFalse = ""

        ' Whole-number input from -9,999,999 to 9,999,999 with spin buttons. Column 2 gets it only
        ' when util.drAT returns 0 for "가격미출력" in config.xxPICEA.
        nu = New FarPoint.Win.Spread.CellType.NumberCellType
        nu.DecimalPlaces = 0
        nu.MaximumValue = 9999999
        nu.MinimumValue = -9999999
        nu.SpinButton = True
        nu.SpinDecimalIncrement = 0.0F


        If util.drAT("가격미출력", config.xxPICEA, False) = 0 Then
            fpS.Columns(2).CellType = nu
        End If


        F스프레드콘트롤키무력화(fp)

        fpS.RowHeader.Visible = True
        fpS.RowCount = 0

        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        ' Every cell starts locked, so only the columns explicitly unlocked below can be edited.
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        fpS.Columns(1).CellType = cb
        fpS.Rows.Default.Resizable = False

        fpS.FrozenColumnCount = 3
        fpS.RowCount = 0


        fpS.Columns(fp주유틸.pos("주문수량", True, True)).BackColor = Color.PaleGreen
        fpS.Columns(fp주유틸.pos("주문", True, True)).BackColor = Color.PaleGreen

        ' In "영업," mode the label group, layout and print columns are left locked by the default
        ' style.
        If config.MAINWORK <> "영업," Then

            fpS.Columns(fp주유틸.pos("라벨그룹", True, True)).Locked = False
            fpS.Columns(fp주유틸.pos("바코드양식", True, True)).Locked = False
            fpS.Columns(fp주유틸.pos("바코드인쇄", True, True)).Locked = False

        End If

        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        ' Columns 0 to 2 are the frozen columns set above and are kept out of automatic sorting.
        For i = 0 To fpS.ColumnCount - 1
            If i > 2 Then fpS.Columns(i).AllowAutoSort = True
        Next i

        ' Every column is made visible first, so that the next line's hiding, from the 거래처EDI
        ' column to the last column, is the only hiding in effect.
        fpS.Columns(0, fpS.Columns.Count - 1).Visible = True

        '디폴트로 거래처edii 숨겨주자
        fpS.Columns(fp주유틸.pos("거래처EDI", True, True), fpS.Columns.Count - 1).Visible = False

        ' Applies saved column widths. The three lines below run afterwards, so columns 0 to 2
        ' always get these fixed widths regardless of the saved values.
        fpUTIL.F폭디자인(fpS, 주폭설정, 주폭목록, 주폭키)

        fpS.Columns(0).Width = 1.0F
        fpS.Columns(1).Width = 50
        fpS.Columns(2).Width = 60

        '2004-06-25
        '<----- 거래처 정리한 부분
        'Fp거래S
        fp거래유틸 = New fp유틸(Fp거래)
        With fp거래유틸
            ' Nine fields (rows 0 to 8) with three columns each. Only the 수금 row carries values in
            ' columns 1 and 2.
            ReDim .spFIELD(8, 2)
            .spFIELD(0, 0) = "제외여부"
            .spFIELD(0, 1) = ""
            .spFIELD(0, 2) = ""
            .spFIELD(1, 0) = "거래처"
            .spFIELD(1, 1) = ""
            .spFIELD(1, 2) = ""
            .spFIELD(2, 0) = "거래구분"
            .spFIELD(2, 1) = ""
            .spFIELD(2, 2) = ""
            .spFIELD(3, 0) = "거래적요"
            .spFIELD(3, 1) = ""
            .spFIELD(3, 2) = ""
            .spFIELD(4, 0) = "그룹"
            .spFIELD(4, 1) = ""
            .spFIELD(4, 2) = ""
            .spFIELD(5, 0) = "계산서"
            .spFIELD(5, 1) = ""
            .spFIELD(5, 2) = ""
            .spFIELD(6, 0) = "수금"
            .spFIELD(6, 1) = config.xxPICGUM
            .spFIELD(6, 2) = "수금인쇄"
            .spFIELD(7, 0) = "거래처상태"
            .spFIELD(7, 1) = ""
            .spFIELD(7, 2) = ""
            .spFIELD(8, 0) = "거래처코드"
            .spFIELD(8, 1) = ""
            .spFIELD(8, 2) = ""

            ' A table with no rows, so this grid gets no extended columns.
            .spEXTEND = New String(-1, -1) {}
        End With
        fp거래유틸.fp정의(False, True)

        Fp거래S.Columns(0).CellType = cb
        Fp거래S.Rows.Default.Resizable = False
        Fp거래S.DefaultStyle.Locked = True
        Fp거래S.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Fp거래S.RowCount = 0
        ' Column 0, the checkbox, is the only editable column, because the sheet default is
        ' locked.
        Fp거래S.Columns(0).Locked = False

        FpS2.ActiveSkin = fpS.ActiveSkin
        Fp전체여백S.ActiveSkin = fpS.ActiveSkin
        Fp바코드1S.ActiveSkin = fpS.ActiveSkin
        ' Fp바코드2 takes sk유통 instead of the main grid's skin, and its first sheet is protected.
        Fp바코드2.Sheets(0).ActiveSkin = sk유통
        Fp바코드2.Sheets(0).Protect = True
        Fp바코드2S.ActiveSkin = sk유통
        Fp시작위치S.ActiveSkin = fpS.ActiveSkin
        Fp거래S.ActiveSkin = fpS.ActiveSkin

        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fp거래.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fp전체여백.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fp바코드1.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Fp바코드2.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        '<--- 지점시트 색깔 바까줌
        TabPage1.BackColor = BackColor
        TabPage2.BackColor = BackColor
        TabPage3.BackColor = BackColor
        TabPage4.BackColor = BackColor
        TabPage5.BackColor = BackColor

        fpUTIL.F폭디자인(Fp거래S, 거래폭설정, 거래폭목록, 거래폭키)
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        Call PARTSEL(False)
    End Sub

    ''' <summary>
    ''' Handles all three radio buttons. Whichever button is checked at the time sets 지점선택구분 to 1, 2
    ''' or 3, so the unchecking and checking events of one switch end in the same state. The branch
    ''' list and its bulk buttons are shown only for 2 and 3.
    ''' </summary>
    Private Sub rd본지점_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd본지점.CheckedChanged, rd지점.CheckedChanged, rd본사.CheckedChanged
        If 수식보기() Then
            If rd본사.Checked Then '본사
                지점선택구분 = 1
                lst지점.Visible = False
                bt일괄선택.Visible = False
                bt일괄취소.Visible = False
            ElseIf rd지점.Checked Then
                지점선택구분 = 2
                lst지점.Visible = True
                bt일괄선택.Visible = True
                bt일괄취소.Visible = True
            ElseIf rd본지점.Checked Then
                지점선택구분 = 3
                lst지점.Visible = True
                bt일괄선택.Visible = True
                bt일괄취소.Visible = True
            End If
        End If

    End Sub
    Private Sub bt일괄선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄선택.Click
        Dim i As Integer
        ' Checks every branch. On an empty list the loop does not run.
        For i = 0 To lst지점.Items.Count - 1
            lst지점.Items(i).Checked = True
        Next i
    End Sub
    Private Sub bt일괄취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄취소.Click

        Dim i As Integer
        For i = 0 To lst지점.Items.Count - 1
            lst지점.Items(i).Checked = False
        Next i
    End Sub
    Public Sub lstColumnClick(ByVal o As Object, ByVal e As ColumnClickEventArgs)
        ' Each click installs a new comparer for the clicked column before sorting, so the list is
        ' always sorted by the most recently clicked column.
        lst지점.ListViewItemSorter = New util.ListViewItemComparer(e.Column)
        lst지점.Sort()
    End Sub
    Private Sub F라벨그리드초기화()
        ' 빈라벨 starts at 0 and counts up across the nested loop at the end.
        Dim 빈라벨 As Integer
        If 수식보기() Then
            Dim i As Integer, j As Integer
            Fp시작위치S.ColumnHeaderVisible = False
            Fp시작위치S.RowHeaderVisible = False
            ' Thirteen rows (0 to 12) and five columns (0 to 4) share the control's size. For
            ' example, a height of 390 gives rows of 30, and a width of 500 gives columns of 99.
            Fp시작위치S.Rows(0, 12).Height = Int(Fp시작위치.Height / 13)
            Fp시작위치S.Columns(0, 4).Width = Int(Fp시작위치.Width / 5) - 1
            Fp시작위치S.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            Fp시작위치S.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Fp시작위치S.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
            Fp시작위치S.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Cell
            Fp시작위치S.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            ' Starts with cell (0, 0) selected.
            Fp시작위치S.AddSelection(0, 0, 1, 1)

            Fp바코드1S.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Fp바코드1S.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

            Fp전체여백S.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Fp전체여백S.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            Fp전체여백S.DefaultStyle.CellType = New FarPoint.Win.Spread.CellType.TextCellType
            Fp전체여백S.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly

            Fp바코드1S.DefaultStyle.CellType = TxtCellWordwrap
            Fp바코드1S.DefaultStyle.Font = New Font("굴림체", 8, FontStyle.Regular, GraphicsUnit.Point)
            Fp바코드1S.ZoomFactor = 1.5


            F스프레드콘트롤키무력화(Fp시작위치)
            F스프레드콘트롤키무력화(Fp바코드1)
            F스프레드콘트롤키무력화(Fp바코드2)

            '<---------사건부 안에서 초기화 한다.
            F스프레드콘트롤키무력화(Fp전체여백)
            F스프레드콘트롤키무력화(Fp거래)

            ' Each combo box gets its own copy of the list. Combo boxes bound to the same object
            ' share one position through the form's BindingContext, so with a shared list a choice
            ' in one box would change the others. MaxDropDownItems throws when the value is
            ' outside 1 to 100.
            cb바코드1_항목1.DataSource = 바코드항목목록.Clone
            cb바코드1_항목1.MaxDropDownItems = CType(바코드항목목록.Length, Integer)

            cb바코드1_항목1_2.DataSource = 바코드항목목록.Clone
            cb바코드1_항목1_2.MaxDropDownItems = CType(바코드항목목록.Length, Integer)

            cb바코드1_항목2.DataSource = 바코드항목목록.Clone
            cb바코드1_항목2.MaxDropDownItems = CType(바코드항목목록.Length, Integer)

            cb바코드1_항목3.DataSource = 바코드항목목록.Clone
            cb바코드1_항목3.MaxDropDownItems = CType(바코드항목목록.Length, Integer)
            cb바코드1_항목4.DataSource = 바코드항목목록.Clone
            cb바코드1_항목4.MaxDropDownItems = CType(바코드항목목록.Length, Integer)
            cb바코드1_항목5.DataSource = 바코드항목목록.Clone
            cb바코드1_항목5.MaxDropDownItems = CType(바코드항목목록.Length, Integer)

            cb바코드2_항목.DataSource = 바코드항목목록.Clone
            cb바코드2_항목.MaxDropDownItems = CType(바코드항목목록.Length, Integer)

            ' Fills rows 1 to 13 and columns 1 to 5 with consecutive numbers, row by row. For
            ' example, (1,1) gets 1, (1,5) gets 5, (2,1) gets 6 and (13,5) gets 65.
            For i = 1 To 13
                For j = 1 To 5
                    빈라벨 = 빈라벨 + 1
                    Fp전체여백S.Cells(i, j).Text = "빈라벨" & PSTR(빈라벨)
                Next j
            Next i
        End If

    End Sub
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub
    '<---- 2004-06-28 수정됨
    '<------------------------------------------ 바코드화면세팅
    Private Sub bt바코드1_저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드1_저장.Click
        If 수식보기() Then Return
        ' The layout index chosen in cb바코드1_양식 selects both the settings key and the width numbers
        ' used below.
        Dim 양식 As Integer
        ' Holds twelve values in fixed order: six item choices, then six sort choices, each passed
        ' through drSTR with width 2. Position is the only key, so reordering changes what every
        ' saved slot means. An index of -1 for an empty selection is passed on as-is.
        Dim 저장 As String
        양식 = cb바코드1_양식.SelectedIndex
        저장 = ""
        저장 = 저장 & drSTR(cb바코드1_항목1.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_항목1_2.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_항목2.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_항목3.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_항목4.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_항목5.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_정렬1.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_정렬1_2.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_정렬2.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_정렬3.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_정렬4.SelectedIndex, 2)
        저장 = 저장 & drSTR(cb바코드1_정렬5.SelectedIndex, 2)
        cfg(양식설정키(양식), 저장)
        ' Saves the margin grid and the label grid widths under the chosen layout's own numbers,
        ' so each layout keeps separate widths.
        fpUTIL.F폭줄저장(Fp전체여백S, 여백폭번호(양식))
        fpUTIL.F폭줄저장(Fp바코드1S, 바코드1폭번호(양식))
        ' After saving, returns to the first tab.
        TabControl1.SelectedIndex = 0

    End Sub
End Class
