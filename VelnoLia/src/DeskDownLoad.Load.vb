Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Becomes True only as the last step of DeskDownLoad_Load, after every grid and combo box has been set up.
    ''' </summary>
    Dim m로드완료 As Boolean    '폼로드완료 체크
    ''' <summary>
    ''' Holds the saved layout string read in F화면배치복원. Chars 1-18 hold four form values, and the rest
    ''' holds three-char column widths.
    ''' </summary>
    Dim fmz   As String
    Dim fna As String
    Dim fnb As String
    Dim fnc As String
    ''' <summary>
    ''' m주그리드 wraps the main grid and m세부그리드 wraps the detail grid. Both get the same field list, so a
    ''' column index from m주그리드.pos is valid on either sheet.
    ''' </summary>
    Dim m주그리드, m세부그리드 As fp유틸

    ''' <summary>
    ''' Runs once when the screen starts and prepares both grids with the same column list, then
    ''' locks, freezes, wraps and colours their columns. After that it restores the saved layout,
    ''' starts the first load and fills the two choice boxes. The steps are in this order because
    ''' F화면배치복원 sizes columns by index and F목록읽기(0) expects the grids to be built already.
    ''' </summary>
    Private Sub DeskDownLoad_Load(ByVal a As System.Object, ByVal b As System.EventArgs) Handles MyBase.Load
        ' Leaves the whole setup undone when this check returns True.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(2568) = True Then Exit Sub

        If config.xJIGWON <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652482) Then Close()

        ' Both wrappers must exist before any m주그리드.pos call below, since pos looks up column
        ' indexes in the field list defined here.
        m주그리드 = New fp유틸(Fp) : m세부그리드 = New fp유틸(Fp세부) : mCol = m주그리드
        With m주그리드
            .spFIELD = New String(,) {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652488), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652496), "", ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652504), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652518), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652526), "", ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652538), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652552), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652560), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652574), "", ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652582), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652594), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652602), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652610), "", ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652622), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652634), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652642), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652652), "", ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652664), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652672), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652680), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652690), "", ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652698), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652706), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652714), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652726), "", ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652736), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652752), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652766), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652776), "", ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652784), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652794), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652802), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652814), "", ""}}
            ' No extra columns are added beyond the field list.
            .spEXTEND = New String(,) {}
            .fp정의(False, True)
        End With
        With m세부그리드
            ' This assigns the same array reference rather than a copy, so both sheets define
            ' identical columns in identical order.
            .spFIELD = m주그리드.spFIELD
            .spEXTEND = m주그리드.spEXTEND
            .fp정의(False, True)
        End With
        ' The detail grid starts empty until something fills it.
        FpS세부.RowCount = 0

        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        With FpS
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            ' Every main-grid cell is read-only unless its column is unlocked below.
            .DefaultStyle.Locked = True
            .ColumnHeader.Columns(0, .ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .ColumnHeader.Columns(0, .ColumnCount - 1).CellType = util_Farpoint.TxtCell

            ' These two columns stay editable on the otherwise locked main sheet.
            .Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652832), True, True)).Locked = False
            .Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652840), True, True)).Locked = False
            ' Adding 1 turns the column index into a count, so that column and every one to its
            ' left stay fixed while scrolling sideways. Index 3 freezes columns 0-3.
            .FrozenColumnCount = m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652852), True, True) + 1
            FpS세부.FrozenColumnCount = m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652860), True, True) + 1

            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        End With
        With Fp세부
            .ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        End With
        With FpS세부
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
            .ColumnHeader.Columns(0, FpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .ColumnHeader.Columns(0, FpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        End With

        ' A single two-state checkbox type is shared by column 0 of both sheets. Unticked cells
        ' show empty text.
        Dim cb As New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        cb.ThreeState = False
        cb.TextTrue = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652868)
        cb.TextFalse = ""
        FpS.Columns(0).CellType = cb
        FpS세부.Columns(0).CellType = cb

        ' One wrapping, multi-line text type is shared by the memo columns of both sheets, so long
        ' text grows down instead of being cut off.
        Dim ct As New FarPoint.Win.Spread.CellType.TextCellType
        ct.WordWrap = True : ct.Multiline = True
        FpS.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652876), True, True)).CellType = ct
        FpS.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652888), True, True)).CellType = ct
        FpS.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652900), True, True)).CellType = ct
        FpS.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652912), True, True)).CellType = ct
        FpS.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652922), True, True)).CellType = ct

        ' Using m주그리드.pos here works because m세부그리드 has the same field list.
        FpS세부.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652930), True, True)).CellType = ct
        FpS세부.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652942), True, True)).CellType = ct
        FpS세부.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652954), True, True)).CellType = ct
        FpS세부.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652966), True, True)).CellType = ct
        FpS세부.Columns(m주그리드.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652976), True, True)).CellType = ct

        ' A value of 0 selects the dark skin and resets the form to the system control colour. Any
        ' other value selects the yellow skin and leaves the form colour as is.
        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = util_Farpoint.BlackSkin : FpS세부.ActiveSkin = util_Farpoint.BlackSkin
            BackColor = SystemColors.Control
        Else
            FpS.ActiveSkin = util_Farpoint.YellowSkin : FpS세부.ActiveSkin = util_Farpoint.YellowSkin
        End If

        ' The loop runs to FpS.ColumnCount for both sheets, which relies on the detail sheet
        ' having the same number of columns.
        For igrid As Integer = 0 To FpS.ColumnCount - 1
            FpS.Columns(igrid).AllowAutoSort = True
            FpS세부.Columns(igrid).AllowAutoSort = True
        Next

        ' Saved sizes are applied before the first load, so the grid opens at its restored widths.
        F화면배치복원()
        F목록읽기(0)
        ' Only search modes 6 and 7 start with the timer running and the auto-refresh menu item
        ' ticked.
        If p검색조건 = 6 Or p검색조건 = 7 Then
            Timer1.Enabled = True : ctm자동갱신.Checked = True
        End If

        cb그래프.DataSource = New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652984), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(652996), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653008), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653020), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653032), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653044), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653056), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653068), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653082), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653098)}
        ' The first graph choice is shown by default.
        cb그래프.Text = cb그래프.Items(0)
        cb작업.DataSource = New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653116), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653128), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653140), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653158), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653178), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653190), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653204)}
        If p검색조건 > 0 Then cb작업.SelectedIndex = p검색조건 - 1
        m로드완료 = True
    End Sub

    ''' <summary>
    ''' Restores the form's placement and each column's width from one saved config string.
    ''' </summary>
    Private Sub F화면배치복원()
        ' When this check is False, the designer's sizes stay unchanged.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(2572) = False Then Exit Sub

        fna = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653220)
        fnb = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(653434)
        fmz = cfgRead(fnb, fna, "")
        ' A blank or missing saved entry falls back to the default string held in fna.
        If fmz.Trim = "" Then fmz = fna
        ' The layout string holds fixed-width fields: chars 1-4, 5-8, 9-13 and 14-18 are parsed as
        ' numbers and passed to F폼조정_독립.
        F폼조정_독립(Me, drVAL(SUBS(fmz, 9, 5), True), drVAL(SUBS(fmz, 14, 5), True), drVAL(SUBS(fmz, 5, 4), True), drVAL(SUBS(fmz, 1, 4), True), False)
        ' A length of 10000000 takes everything from char 19 to the end, whatever its length.
        fnc = SUBS(fmz, 19, 10000000)
        For igrid As Integer = 0 To FpS.Columns.Count - 1
            ' Column n's width sits at chars n*3+1 to n*3+3 of fnc. For column 2 that is chars
            ' 7-9, which are chars 25-27 of the whole string.
            Dim a As Integer = drVAL(SUBS(fnc, igrid * 3 + 1, 3), True)
            ' A parsed width of 0 becomes 50, which also covers columns beyond the end of the
            ' saved string. Both sheets get the same width.
            FpS.Columns(igrid).Width = IIf(a = 0, 50, a)
            FpS세부.Columns(igrid).Width = IIf(a = 0, 50, a)
        Next
    End Sub

    ''' <summary>
    ''' Hides the main grid and shows pb시디 before handing the same argument on to fow.
    ''' </summary>
    Private Sub F목록읽기(Optional ByVal a As Integer = 0)
        Fp.Visible = False : pb시디.Visible = True
        LoadList(a)
    End Sub

End Class
