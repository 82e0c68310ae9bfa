Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.OleDb
''' <summary>
''' Takes the rows already in the grid and turns them into a priced purchase list, then turns the
''' checked rows into purchase slips. On load it restores the saved layout and loads the item, parts
''' and head-office stock data. It then expands every row flagged 1 or 5 into its parts through
''' F발주율적용 and F소요량전개, subtracts head-office stock, fills names and suppliers, merges rows that
''' share an item and supplier, and prices each row through ILUTIL. Edits to the editable columns
''' recalculate that row through M_견적금액계산, and the slip button sorts and groups the checked rows by
''' supplier, handing each group to F케이블_직전표. fp정의 must run before the form loads, and the tables,
''' f_print and fps단가금액 set up in ds사원정비 are shared by all the expansion methods.
''' </summary>
Public Class BALJU_AUTO
    ''' <summary>
    ''' Default layout string, used when the saved one is blank or has no column part; it has the
    ''' same fixed-width format that BALJU_AUTO_FormClosing builds.
    ''' </summary>
    Private xxFORMSTR As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(83506)
    ''' <summary>
    ''' Config key under which the layout string is saved on closing and read back in 화면초기치.
    ''' </summary>
    Private xxREGKEY As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(83654)
    ''' <summary>
    ''' Layout string as read at load; FormClosing compares its new string with this one and writes
    ''' to config only when they differ.
    ''' </summary>
    Private xxREGSTR As String = ""
    ''' <summary>
    ''' Column-width part of the layout string, everything from character 19 on, three characters
    ''' per column in column order.
    ''' </summary>
    Private xxCOL_WIDTH As String
    ''' <summary>
    ''' Created over Fp in fp정의; Load and every handler get their column indexes from f.pos, so fp정의
    ''' has to run before the form loads.
    ''' </summary>
    Public f As fp유틸
    ''' <summary>
    ''' One adapter variable reused in ds사원정비 to fill both 견적서Table and 본사발주Table.
    ''' </summary>
    Dim da사원코드 As OleDbDataAdapter
    ''' <summary>
    ''' Filled in ds사원정비. 견적서Table is searched by item number with DefaultView.Find, 본사발주Table is
    ''' filtered by parent item to walk the parts tree, and 본사재고table is handed to C본사재고.
    ''' </summary>
    Dim 견적서Table, 본사발주Table, 본사재고table As DataTable

    ''' <summary>
    ''' Gives head-office stock per item through F본사현재고, after F본사현재고산출 has run in ds사원정비.
    ''' </summary>
    Dim C본사재고 As C본사재고

    ''' <summary>
    ''' Hidden frmPRINT created in ds사원정비; F발주율적용 fills its first sheet with one expanded parts tree
    ''' at a time and Load copies rows from it into fps.
    ''' </summary>
    Dim f_print As frmPRINT

    ''' <summary>
    ''' Off-screen spread used as scratch space by F소요량전개 and F레벨찾기; it holds the parts tree of one
    ''' assembly before F발주율적용 copies it to f_print.
    ''' </summary>
    Dim Fp단가금액 As FarPoint.Win.Spread.FpSpread
    Dim fps단가금액 As FarPoint.Win.Spread.SheetView
    Dim f단가금액 As fp유틸
    ''' <summary>
    ''' 품목명, 규격 and 단위 are set inside F발주율적용's copy loop and carry the current part's values into
    ''' the f_print sheet.
    ''' </summary>
    Dim 긴급여부, 품목명, 규격, 견적번호, 단위, 발주월 As String
    ''' <summary>
    ''' Deepest level F소요량전개 expands; parts below level 20 are never added to the tree.
    ''' </summary>
    Dim trVIEW_MAX_LEVEL As Integer = 20
    ''' <summary>
    ''' Column of the cell last entered, set in fps_EnterCell and read and reset to 0 in
    ''' fps_EditModeOn.
    ''' </summary>
    Dim cellCLICK As Integer
    ''' <summary>
    ''' Employee code chosen through bt사원_Click and written to each slip and slip line; 0 when the
    ''' lookup found nobody.
    ''' </summary>
    Dim 사원코드_sa As Integer
    ''' <summary>
    ''' Set when the employee text is typed and cleared when bt사원_Click resolves it; bt발주전표작성_Click
    ''' refuses to create slips while it is set.
    ''' </summary>
    Dim 사원_changed As Boolean
    ''' <summary>
    ''' Config key for the option string, whose first character records the auto-pricing checkbox.
    ''' </summary>
    Private xxColumnREGKEY As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(83678)
    ''' <summary>
    ''' Default option string, used when nothing is saved under xxColumnREGKEY.
    ''' </summary>
    Private xxColumnFORMSTR As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(83702)
    ''' <summary>
    ''' Option string as read at load; FormClosing skips the write when the new string equals it.
    ''' </summary>
    Private xxColumnREGSTR As String

    ''' <summary>
    ''' Defines the grid's columns through f and sets cell types, locking and colours; Load and all
    ''' handlers rely on it having run first.
    ''' </summary>
    Public Sub fp정의()
        f = New fp유틸(Fp)
        ' One entry per column; the first element is the name later passed to f.pos, and the
        ' second, where set, is the same config value passed to util.TRA when that column is
        ' filled.
        f.spFIELD = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84240), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84248), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84258), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84266), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84274), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84282), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84294), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84310), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84318), config.xxPICEA, ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84328), config.xxPICEA, ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84338), config.xxPICEA, ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84348), config.xxPICPR, ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84356), config.xxPICGUM, ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84364), config.xxPICGUM, ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84374), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84382), "", ""}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84400), "", ""}}
        ' Five extra pairs handed to f next to spFIELD; bt인쇄_Click copies both arrays so the print
        ' form gets the same definitions.
        f.spEXTEND = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84412), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84432)}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84438), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84454)}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84460), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84478)}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84484), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84508)}, _
                     {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84514), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84534)}}

        f.fp정의(False, True)
        fps.RowCount = 10
        Fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        Dim NOTE As New FarPoint.Win.Spread.CellType.CheckBoxCellType

        With NOTE
            .ThreeState = False
            .TextTrue = "확정"
            .TextFalse = ""
        End With
        ' Column 0 becomes a two-state checkbox; a checked row is one to put on a slip, and
        ' fps_CellClick toggles all unlocked ones from the header.
        fps.Columns(0).CellType = NOTE
        fps.ColumnHeader.Cells(0, 0).Text = "선택"

        fps.Rows.Default.Resizable = False
        ' Every column is locked first and chosen ranges are unlocked afterwards, so only the
        ' checkbox column and the two ranges below accept input.
        fps.Columns(0, fps.ColumnCount - 1).Locked = True
        ' Single-row selection, so row actions always concern the active row only.
        fps.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fps.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        ' The two ranges below get blue headers, pale green cells and are unlocked, marking them
        ' as the editable columns; M_견적금액계산 recalculates after such edits.
        fps.ColumnHeader.Cells(0, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84556), True, True), 0, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84566), True, True)).ForeColor = Color.Blue
        fps.Columns(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84574), True, True), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84584), True, True)).BackColor = Color.PaleGreen
        fps.Columns(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84592), True, True), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84602), True, True)).Locked = False
        fps.ColumnHeader.Cells(0, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84610), True, True), 0, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84620), True, True)).ForeColor = Color.Blue
        fps.Columns(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84628), True, True), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84638), True, True)).BackColor = Color.PaleGreen
        fps.Columns(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84646), True, True), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84656), True, True)).Locked = False

        ' Column 0 is unlocked again after the blanket lock so the checkbox stays clickable.
        fps.Columns(0).Locked = False
        ' Click sorting is allowed on every column except the checkbox.
        fps.Columns(1, fps.ColumnCount - 1).AllowAutoSort = True

        ' Columns from the named one to the last are hidden; they still hold the codes and values
        ' that lookups, merging and the slip writer read.
        fps.Columns(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84664), True, True), fps.Columns.Count - 1).Visible = False
    End Sub
    ''' <summary>
    ''' Saves window bounds, column widths and the auto-pricing option so that 화면초기치 can restore
    ''' them on the next opening.
    ''' </summary>
    Private Sub BALJU_AUTO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ColumnStr As String
        Dim initSTR As String
        ' Returning to normal state first makes the saved height, width, top and left the normal
        ' bounds rather than those of a maximized or minimized window.
        Me.WindowState = FormWindowState.Normal

        initSTR = ""
        ' Fixed-width fields: height in characters 1 to 4, width 5 to 8, top 9 to 13, left 14 to
        ' 18; 화면초기치 cuts them back out at exactly these offsets, so each piece must keep its
        ' width.
        initSTR &= util.drSTR(Me.Height, 4)   '*!e1
        initSTR &= util.drSTR(Me.Width, 4)   '*!e2
        initSTR &= util.drSTR(Me.Top, 5)    '*!e3
        initSTR &= util.drSTR(Me.Left, 5)    '*!e4

        ' Three characters per column follow from character 19, so column n starts at 19 plus 3
        ' times n; a width needs at most three characters to come back intact.
        For col As Integer = 0 To fps.Columns.Count - 1
            initSTR &= util.drSTR(fps.Columns(col).Width, 3)   '*!e (col* 3 + 5)
        Next

        ' Writing only on change leaves the config untouched when nothing was moved or resized.
        If xxREGSTR <> initSTR Then
            util.cfg(xxREGKEY, initSTR)
        End If


        ' One of two values depending on the checkbox; 화면초기치 tests only its first character.
        ColumnStr = ""
        ColumnStr &= util.StrIF(ck단가금액자동계산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84682), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84688))
        If xxColumnREGSTR <> ColumnStr Then
            util.cfg(xxColumnREGKEY, ColumnStr)
        End If

    End Sub
    ''' <summary>
    ''' Prepares the list on the rows already in fps: expansion and stock subtraction, lookups,
    ''' merging, pricing and sorting, in that order. Merging needs the supplier codes filled by the
    ''' lookup pass, and pricing needs the merged quantities.
    ''' </summary>
    Private Sub BALJU_AUTO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Slips cannot be dated before the configured start year; the year is formatted to four
        ' characters and joined with a fixed suffix before conversion.
        dt전표날짜.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84694)) '*!e
        ' The slip date defaults to today; F케이블_직전표 takes the date from this picker.
        dt전표날짜.Value = Today
        화면초기치()
        ' The employee button caption comes from config.SaName.
        bt사원.Text = config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84710))

        ' Supplier codes already added to the supplier query, so each code appears there once.
        Dim 선택2 As ArrayList = New ArrayList()
        ' One connection serves every query of the load and is closed after pricing.
        Dim cn As OleDbConnection = New OleDbConnection(config.ConnStr)
        cn.Open()
        Try
        ' Must run before the loop: it loads the tables, the stock figures and the f_print and
        ' fps단가금액 sheets that F발주율적용 reads.
        ds사원정비(cn)
        ' Indexes of expanded rows, removed after the loop; reused later for merged duplicates.
        Dim 선택건들 As ArrayList = New ArrayList()
        Dim i As Integer
        ' Passed as the level argument to PriceConv and make금액부가세; set to 4 just before pricing.
        Dim 발주단가환율감안센타 As Integer

        ' The upper bound is evaluated once when the loop starts, so part rows appended inside it
        ' are not visited: they are neither expanded again nor given the stock subtraction of the
        ' Else branch.
        For i = 0 To fps.RowCount - 1
            Dim 품번 As Integer
            Dim 수량, 수정2, 수정3, 비율 As Decimal
            Dim 수정1 As Integer
            Dim ROW As Integer
            Dim Qty입고 As Decimal

            품번 = fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84718), True, True)).Text
            수량 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84738), True, True)).Text, True)
            ' A flag of 1 or 5 marks a row to expand into its parts; the row itself is removed
            ' afterwards and only its parts remain.
            Dim bunju_flag As Integer = fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84748), True, True)).Text
            If bunju_flag = 1 Or bunju_flag = 5 Then
                선택건들.Add(i)
                ' Fills f_print's first sheet with this item's parts tree, which the inner loop
                ' then copies.
                F발주율적용(cn, 품번)
                ' Tree rows with flag 1 are skipped because their own parts appear as separate
                ' tree rows; rows with flag 5 are copied and get one cell locked.
                For i2 As Integer = 0 To f_print.fpS.RowCount - 1
                    bunju_flag = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84764), True)).Text
                    수정1 = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84780), True)).Text
                    수정2 = util.drVAL(f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84804), True)).Text, True)
                    수정3 = util.drVAL(f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84814), True)).Text, True)
                    비율 = util.drVAL(f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84824), True)).Text, True)      '*!t
                    If bunju_flag <> 1 Then
                        fps.RowCount += 1
                        ' New part rows are added at the end of the grid, after all original rows.
                        ROW = fps.RowCount - 1

                        ' Descriptive columns are copied as text from the matching f_print
                        ' columns.
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84832), True, True)).Text = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84840), True)).Text  '레벨
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84848), True, True)).Text = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84856), True)).Text
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84864), True, True)).Text = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84872), True)).Text
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84880), True, True)).Text = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84892), True)).Text  '규격
                        ' Need is the listed quantity times the two tree factors. For example
                        ' quantity 10, factor 2 and ratio 1.5 give 30; with 12 in stock the
                        ' difference written two lines below is 18, and it may be negative when
                        ' stock exceeds need.
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84900), True, True)).Text = util.TRA(수량 * 수정2 * 비율, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84910), -1, -1)
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84916), True, True)).Text = util.TRA(수정3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84926), -1, -1)
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84932), True, True)).Text = util.TRA(수량 * 수정2 * 비율 - 수정3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84942), -1, -1)
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84948), True, True)).Text = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84968), True)).Text
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84980), True, True)).Text = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(84996), True)).Text
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85012), True, True)).Text = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85036), True)).Text
                        fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85060), True, True)).Text = f_print.fpS.Cells(i2, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85078), True)).Text
                        If bunju_flag = 5 Then fps.Cells(ROW, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85096), True, True)).Locked = True
                    End If
                Next
            Else

                ' Rows that are not expanded get head-office stock subtracted from their listed
                ' quantity; the difference may be negative.
                Qty입고 = C본사재고.F본사현재고(품번)
                fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85104), True, True)).Text = util.TRA(Qty입고, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85114), -1, -1)   '입고
                fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85120), True, True)).Text = util.TRA(수량 - Qty입고, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85130), -1, -1)
            End If

        Next

        ' Removing from the last row upward keeps the indexes still to be checked valid, since
        ' each removal shifts only the rows below it.
        For i = fps.RowCount - 1 To 0 Step -1
            If 선택건들.IndexOf(i) > -1 Then
                fps.RemoveRows(i, 1)
            End If
        Next
        Dim _tb거래처 As DataTable
        Dim da거래처 As OleDbDataAdapter
        Dim 검색2 As String

        검색2 = ""
        ' Collects distinct positive supplier codes into a separated list; a code of 0 or blank
        ' means no supplier and is skipped.
        For i = 0 To fps.RowCount - 1
            Dim 견적거래처 As Integer
            견적거래처 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85136), True, True)).Text, True)
            If 견적거래처 > 0 Then
                If 선택2.IndexOf(견적거래처) = -1 Then
                    선택2.Add(견적거래처)
                    검색2 &= 견적거래처 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85160)
                End If
            End If
        Next

        ' The trailing separator is cut off and the list wrapped in the query text; with no
        ' supplier at all a different fixed query is used, so the fill below always has a
        ' statement.
        If 검색2.Length > 0 Then
            검색2 = util.SUBS(검색2, 1, 검색2.Length - 1)
            검색2 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85166) & 검색2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85262)
        ElseIf 검색2.Length = 0 Then
            검색2 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85268)
        End If
        _tb거래처 = New DataTable
        da거래처 = New OleDbDataAdapter(검색2, cn)
        da거래처.Fill(_tb거래처)
        ' Sorting the view is what lets DefaultView.Find look suppliers up by code below.
        _tb거래처.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85346)
        ' Lookup pass: item details from 견적서Table, category text from config.a품목구분 and supplier
        ' details from _tb거래처; a row whose item or supplier is not found keeps those cells
        ' unchanged.
        For i = 0 To fps.RowCount - 1
            Dim 품번 As Integer
            Dim 품목구분코드 As Integer
            Dim INDEX As Integer
            Dim 거래처 As Integer

            품번 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85358), True, True)).Text, True)
            품목구분코드 = fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85378), True, True)).Text
            fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85394), True, True)).Text = 품번
            INDEX = 견적서Table.DefaultView.Find(품번)
            If INDEX > -1 Then
                fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85410), True, True)).Text = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85418))
                fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85430), True, True)).Text = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85438))
                fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85448), True, True)).Text = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85456))
            End If
            ' The category code indexes config.a품목구분; codes outside 0 to Length minus 1 leave the
            ' cell as it was.
            If 품목구분코드 >= 0 And 품목구분코드 <= config.a품목구분.Length - 1 Then
                fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85470), True, True)).Text = config.a품목구분(품목구분코드)
            End If
            거래처 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85478), True, True)).Text, True)
            ' Supplier 0 or blank has nothing to look up and is skipped.
            If 거래처 > 0 Then
                INDEX = _tb거래처.DefaultView.Find(거래처)
                If INDEX > -1 Then
                    fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85502), True, True)).Text = _tb거래처.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85522))
                    fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85532), True, True)).Text = _tb거래처.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85542))
                End If
            End If
        Next


        '수량0처리
        선택건들 = New ArrayList
        ' Merge pass: rows with the same item and supplier are folded into the first one. For
        ' example rows 2 and 5 both for item 1234 and supplier 7 with 3 and 4 become row 2 with 7,
        ' and row 5 is marked for removal.
        For i = 0 To fps.RowCount - 1
            ' Rows already folded into an earlier row are skipped, so a group of three is summed
            ' once, by its first row.
            If 선택건들.IndexOf(i) = -1 Then

                Dim 품번 As Integer
                Dim 거래처 As Integer
                Dim 금액, 수량 As Decimal
                Dim 이동량 As Decimal
                Dim 이동량합 As Decimal
                Dim j As Integer

                품번 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85554), True, True)).Text, True)
                거래처 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85574), True, True)).Text, True)
                이동량 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85598), True, True)).Text, True)
                금액 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85608), True, True)).Text, True)
                이동량합 = 이동량

                ' Only later rows are scanned, since every earlier row has already absorbed its
                ' matches.
                For j = i + 1 To fps.RowCount - 1
                    Dim 품번2, 거래처2 As Integer
                    Dim 이동량2 As Decimal
                    품번2 = util.drVAL(fps.Cells(j, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85618), True, True)).Text, True)
                    거래처2 = util.drVAL(fps.Cells(j, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85638), True, True)).Text, True)
                    이동량2 = util.drVAL(fps.Cells(j, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85662), True, True)).Text, True)
                    If 품번 = 품번2 And 거래처 = 거래처2 Then
                        이동량합 += 이동량2
                        선택건들.Add(j)
                    End If
                Next
                ' Writes the summed quantity, then the sum minus the value read from the other
                ' column into the next one.
                fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85672), True, True)).Text = util.TRA(이동량합, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85682), -1, -1)   '이동량
                fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85688), True, True)).Text = util.TRA(이동량합 - 금액, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85698), -1, -1)
                수량 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85704), True, True)).Text, True)
                ' A negative value in this column is shown as 0.
                If 수량 < 0 Then
                    fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85714), True, True)).Text = util.TRA(0, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85724), -1, -1)
                End If
            End If
        Next
        ' Backward removal again, so pending indexes stay valid.
        For i = fps.RowCount - 1 To 0 Step -1

            If 선택건들.IndexOf(i) > -1 Then
                fps.RemoveRows(i, 1)
            End If
        Next

        ' '단가금액처리
        발주단가환율감안센타 = 4
        ' Pricing pass: with the auto-pricing box checked PriceConv supplies amount and price for
        ' today, otherwise the amount starts at 0; make금액부가세 runs either way, and the values left
        ' in 금액, 부가세 and 단가 are written to the row.
        For i = 0 To fps.RowCount - 1

            Dim 품번 As Integer
            Dim 거래처 As Integer
            Dim 금액, 수량 As Decimal
            Dim 단가 As Decimal
            Dim 비율 As Integer
            Dim 부가세 As Decimal

            Dim 입금건 As Integer

            금액 = 0
            품번 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85730), True, True)).Text, True)
            거래처 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85750), True, True)).Text, True)
            수량 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85774), True, True)).Text, True)
            입금건 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85784), True, True)).Text, True)
            비율 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85804), True, True)).Text, True)
            단가 = 1 / 10
            If ck단가금액자동계산.Checked Then
                ILUTIL.PriceConv(cn, 0, util.DTOC(Today, False, 0), 발주단가환율감안센타, 품번, 거래처, 수량, 금액, 단가, 0, 0, "", True, False, False, Nothing)
            Else
                금액 = 0
            End If
            ILUTIL.make금액부가세(발주단가환율감안센타, 품번, 수량, 금액, 부가세, 단가, 입금건, 비율, False, True, True, 0, False)

            ' Amount, tax and price are formatted with config.xxPICPR, unlike quantities, which
            ' use config.xxPICEA.
            fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85822), True, True)).Text = util.TRA(금액, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85830), -1, -1)
            fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85836), True, True)).Text = util.TRA(부가세, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85844), -1, -1)
            fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85850), True, True)).Text = util.TRA(단가, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85860), -1, -1)

        Next


        ' All queries of the load are done, so the connection is closed before sorting.
        Finally
            cn.Close()
        End Try

        ' Final order by three keys, all ascending, using the default comparer.
        Dim ar() As FarPoint.Win.Spread.SortInfo
        ReDim ar(2)
        ar(0) = New FarPoint.Win.Spread.SortInfo(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85866), True, True), True, Collections.Comparer.Default)
        ar(1) = New FarPoint.Win.Spread.SortInfo(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85876), True, True), True, Collections.Comparer.Default)
        ar(2) = New FarPoint.Win.Spread.SortInfo(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85884), True, True), True, Collections.Comparer.Default)
        fps.SortRows(0, fps.RowCount, ar)

    End Sub
    ''' <summary>
    ''' Recalculates the active row after an edit: reads its values, runs make금액부가세 with level 4 and
    ''' writes quantity, amount, tax and price back. It is called on Enter, on leaving a cell and on
    ''' leaving the grid, so one edit can trigger it more than once.
    ''' </summary>
    Private Sub M_견적금액계산()
        Dim 품번, level, 입금건, 비율 As Integer
        Dim 금액, 수량 As Decimal
        Dim 단가, 부가세 As Decimal
        Dim i As Integer
        i = fps.ActiveRowIndex
        level = 4
        ' Only an active column at or to the right of the named one triggers a recalculation;
        ' columns to its left are ignored.
        If fps.ActiveColumnIndex >= f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85892), True, True) Then
            품번 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85902), True, True)).Text, True)
            수량 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85922), True, True)).Text, True)
            금액 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85932), True, True)).Text, True)
            부가세 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85940), True, True)).Text, True)
            단가 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85948), True, True)).Text, True)
            입금건 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85958), True, True)).Text, True)
            비율 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85978), True, True)).Text, True)
            ' Unless the price column itself is active, the price is reset to 1/10 before the
            ' call, the same starting value Load uses; a price typed into that column is passed on
            ' as entered.
            If fps.ActiveColumnIndex <> f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(85996), True, True) Then
                단가 = 1 / 10
            End If
            ' Same call and level as Load's pricing pass, so an edited row is computed the same
            ' way as a loaded one.
            ILUTIL.make금액부가세(level, 품번, 수량, 금액, 부가세, 단가, 입금건, 비율, False, True, True, 0, False)
            fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86006), True, True)).Text = util.TRA(수량, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86016), -1, -1)
            fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86022), True, True)).Text = util.TRA(금액, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86030), -1, -1)
            fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86036), True, True)).Text = util.TRA(부가세, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86044), -1, -1)
            fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86050), True, True)).Text = util.TRA(단가, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86060), -1, -1)
        End If
    End Sub
    ''' <summary>
    ''' Restores window bounds, column widths and the auto-pricing checkbox from config, falling
    ''' back to xxFORMSTR and xxColumnFORMSTR.
    ''' </summary>
    Private Sub 화면초기치()
        xxREGSTR = util.cfgRead(xxREGKEY, xxFORMSTR, "")
        ' A blank string, or one with nothing from character 19 on, is replaced by the default, so
        ' a saved string without column widths is not used at all.
        If xxREGSTR.Trim = "" Or util.SUBS(xxREGSTR, 19, 10000000) = "" Then
            xxREGSTR = xxFORMSTR
        End If
        ' Top from characters 9 to 13, left 14 to 18, width 5 to 8 and height 1 to 4, the inverse
        ' of the string built in FormClosing.
        MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(xxREGSTR, 9, 5), True), util.drVAL(util.SUBS(xxREGSTR, 14, 5), True),
                            util.drVAL(util.SUBS(xxREGSTR, 5, 4), True), util.drVAL(util.SUBS(xxREGSTR, 1, 4), True), False)
        Dim i_width As Integer
        Dim xxColumnSTR As String
        xxCOL_WIDTH = util.SUBS(xxREGSTR, 19, 10000000)

        ' A column part made only of spaces passes the check above but is replaced here by the
        ' default widths.
        If xxCOL_WIDTH.Trim.Length = 0 Then
            xxCOL_WIDTH = util.SUBS(xxFORMSTR, 19, 10000000)
        End If

        ' Column n reads characters 3n+1 to 3n+3 of the column part; a field reading 45 sets width
        ' 45, and one reading 0, nothing or less gives width 30.
        For COL As Integer = 0 To fps.Columns.Count - 1
            i_width = util.drVAL(util.SUBS(xxCOL_WIDTH, COL * 3 + 1, 3), True)   '*!e (COL* 3 + 5)
            fps.Columns(COL).Width = IIf(i_width <= 0, 30, i_width)
        Next

        xxColumnSTR = util.SUBS(xxCOL_WIDTH, fps.Columns.Count * 3 + 1, 10000000)   '*!e (COL* 3 + 5)

        ' The option string is read under its own key, separately from the layout, and falls back
        ' to the default when empty.
        xxColumnREGSTR = util.cfgRead(xxColumnREGKEY, xxColumnFORMSTR, "")
        If xxColumnREGSTR = "" Then
            xxColumnREGSTR = xxColumnFORMSTR
        End If

        '☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★
        '☆★☆★☆★☆END COLUMN WIDTH☆★☆★☆★☆★☆★☆★☆★☆★☆★
        '☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★☆★
        ck단가금액자동계산.Checked = util.BooIF(util.SUBS(xxColumnREGSTR, 1, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86066), True, False)
    End Sub

    ''' <summary>
    ''' Clicking the header of column 0 sets every unlocked checkbox to the opposite of the first
    ''' unlocked row's value: if that row is checked all unlocked rows become unchecked, otherwise
    ''' all become checked. Locked rows keep their state, and with no unlocked row nothing changes.
    ''' </summary>
    Private Sub fps_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        Dim i As Integer
        Dim bln체크 As Boolean
        If fps.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            For i = 0 To fps.RowCount - 1
                If fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86072), True, True)).Locked = False Then
                    bln체크 = Not fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86080), True, True)).Value
                    Exit For
                End If
            Next
            For i = 0 To fps.RowCount - 1
                If fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86088), True, True)).Locked = False Then
                    fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86096), True, True)).Value = bln체크
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Remembers the entered column for fps_EditModeOn and starts editing at once, so typing goes
    ''' straight into the cell.
    ''' </summary>
    Private Sub fps_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        cellCLICK = e.Column
        Fp.EditMode = True
    End Sub

    ''' <summary>
    ''' Editors of the named column and those to its right are highlighted and select all their
    ''' text, so typing replaces the value; an editor that is not a GeneralEditor, such as a
    ''' checkbox, fails the cast and is left as it is.
    ''' </summary>
    Private Sub fps_EditModeOn(sender As Object, e As EventArgs) Handles Fp.EditModeOn
        If cellCLICK >= f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86104), True, True) Then
            Try
                Dim editCont As CellType.GeneralEditor
                editCont = CType(Fp.EditingControl, CellType.GeneralEditor)
                editCont.BackColor = Color.GreenYellow
                editCont.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.SelectAllText
            Catch ex As Exception

            End Try
        End If
        ' Reset so the highlight applies only to an edit started by entering a cell.
        cellCLICK = 0
    End Sub

    ''' <summary>
    ''' Creates purchase slips: checks the employee, validates and counts checked rows, asks for
    ''' confirmation, sorts, then groups consecutive checked rows with a positive order quantity by
    ''' supplier and writes one slip per group. The form closes afterwards, unless a slip fails.
    ''' </summary>
    Private Sub bt발주전표작성_Click(sender As Object, e As EventArgs) Handles bt발주전표작성.Click
        Dim cn As OleDbConnection
        Dim i, row As Integer
        Dim idx거래처 As Integer
        Dim 발주량 As Decimal
        ' An employee name typed but not confirmed with the button or Enter blocks slip creation.
        If 사원_changed Then
            MsgBox(config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86114)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86122), MsgBoxStyle.Information, config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86146)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86154))
            Exit Sub
        End If

        ' Every checked row needs a nonzero supplier code; the first one without stops everything,
        ' and the message names its row counted from 1.
        For i = 0 To fps.RowCount - 1
            row = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86170), True, True)).Text, True)
            If fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86194), True, True)).Value = True Then
                If row = 0 Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86202), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86226) & i + 1)
                    Exit Sub
                End If
                idx거래처 += 1
            End If

        Next
        ' Nothing checked means nothing to write.
        If idx거래처 = 0 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86240), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86256))
            Exit Sub
        End If

        ' The confirmation caption shows how many rows are checked.
        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86272), MsgBoxStyle.YesNo, idx거래처 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86298)) <> MsgBoxResult.Yes Then Exit Sub

        Dim ar() As FarPoint.Win.Spread.SortInfo
        Dim 거래처 As Integer
        Dim 선택거래처 As New ArrayList

        ' Sorting makes rows of the same supplier adjacent; the grouping below only joins
        ' neighbouring rows, so a supplier whose rows end up apart would get more than one slip.
        ReDim ar(2)
        ar(0) = New FarPoint.Win.Spread.SortInfo(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86310), True, True), True, Collections.Comparer.Default)
        ar(1) = New FarPoint.Win.Spread.SortInfo(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86320), True, True), True, Collections.Comparer.Default)
        ar(2) = New FarPoint.Win.Spread.SortInfo(f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86328), True, True), True, Collections.Comparer.Default)
        fps.SortRows(0, fps.RowCount, ar)
        거래처 = -1
        ' 거래처 is -1 at this point, so the first qualifying row always opens a new group.
        Me.Cursor = Cursors.WaitCursor

        cn = New OleDbConnection(config.ConnStr)
        Try
        cn.Open()
        ' From here idx거래처 counts slips instead of checked rows.
        idx거래처 = 0
        For i = 0 To fps.RowCount - 1
            발주량 = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86336), True, True)).Text, True)
            ' Checked rows with zero or negative order quantity are skipped without a message.
            If 발주량 > 0 Then
                If fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86346), True, True)).Value = True Then
                    row = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86354), True, True)).Text, True)
                    ' A change of supplier flushes the group gathered so far. For example sorted
                    ' checked rows for suppliers 3, 3 and 8 give a slip with two lines for 3 and
                    ' one with one line for 8, and the count shown at the end is 2.
                    If row <> 거래처 Then
                        If 선택거래처.Count > 0 Then
                            If Not F케이블_직전표(cn, 선택거래처) Then Exit Sub
                            idx거래처 += 1
                        End If
                        거래처 = row
                        선택거래처 = New ArrayList
                        선택거래처.Add(i)
                    Else
                        선택거래처.Add(i)
                    End If
                End If
            End If
        Next
        ' The last group is still pending after the loop and is written here.
        If 선택거래처.Count > 0 Then
            If Not F케이블_직전표(cn, 선택거래처) Then Exit Sub
            idx거래처 += 1
        End If
        Finally
            cn.Close()
            Me.Cursor = Cursors.Arrow
        End Try
        MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86378), MsgBoxStyle.Information, idx거래처 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86404))

        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes one slip for the grid rows whose indexes are in 선택: takes a new slip number for the
    ''' picker date, inserts one line per row with a single reused command, then opens the slip
    ''' through TIOSHEET, saves it and applies F전표보호. Every line gets the supplier of the first row.
    ''' Answers False, without saving the slip, when an insert fails.
    ''' </summary>
    Private Function F케이블_직전표(cn As OleDbConnection, ByVal 선택 As ArrayList) As Boolean
        Dim frm As TIOSHEET = New TIOSHEET()
        Dim i As Integer
        Dim cm As OleDbCommand
        ' The slip date comes from dt전표날짜, not from today.
        frm.mDate = util.DTOC(dt전표날짜.Value, False, 0)
        ' A new slip number is taken for that date before any line is inserted, and every line
        ' carries it.
        frm.mJunNo = frm.F신규번호(cn, frm.mDate, "", "", True)
        frm.mCust = util.drVAL(fps.Cells(선택(0), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86420), True, True)).Text, True)
        frm.mSa = 사원코드_sa
        ' Work kind 13 is set on the slip form and written into every line.
        frm.InWorkKind = 13

        ' Parameters are declared once and only their values change per row; OLE DB binds them by
        ' position, so their order here has to match the placeholders in the statement text.
        cm = cn.CreateCommand
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86444), OleDbType.Integer)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86456), OleDbType.Integer)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86474), OleDbType.VarChar, 8)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86490), OleDbType.Integer)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86512), OleDbType.Integer)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86526), OleDbType.Integer)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86540), OleDbType.VarChar, 255)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86554), OleDbType.Decimal)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86570), OleDbType.Decimal)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86580), OleDbType.Decimal)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86592), OleDbType.Decimal)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86604), OleDbType.Integer)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86614), OleDbType.Integer)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86632), OleDbType.Decimal)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86644), OleDbType.VarChar, 255)
        cm.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86660), OleDbType.Integer)

        ' j, the row's position within the group, is written as the line number, starting at 0.
        For j As Integer = 0 To 선택.Count - 1
            i = 선택(j)
            Dim iCust As Integer = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86676), True, True)).Text, True)

            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86696)).Value = frm.mJunNo                'mJunNo
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86708)).Value = j                  'mDansu
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86726)).Value = frm.mDate             'mDate
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86742)).Value = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86764), True, True)).Text, True)            'mItemCode
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86784)).Value = frm.mCust                 'mCust
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86798)).Value = frm.InWorkKind                      '작업구분
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86812)).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86826)                      '의뢰
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86832)).Value = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86848), True, True)).Text, True)  '수량
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86856)).Value = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86866), True, True)).Text, True) '환율적용단가
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86876)).Value = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86888), True, True)).Text, True) '금액
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86896)).Value = util.drVAL(fps.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86908), True, True)).Text, True)   '부가세
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86918)).Value = 사원코드_sa         'mSa
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86928)).Value = 0  'mCode_YSNO
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86946)).Value = 0                      'mCheck
            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86958)).Value = util.TimeStamp()           'mTimeStamp

            cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86974)).Value = 0                      'mGum
            ' The insert runs only when the value held by the parameter tested here is nonzero.
            If cm.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(86990)).Value <> 0 Then

                ' The statement text includes the first two characters of the slip date.
                cm.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87000) & util.drLEFT(frm.mDate, 2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87032) & util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87226), 15) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87234)
                Try
                    cm.ExecuteNonQuery()
                Catch ex As Exception
                    ' On a failed insert the error is shown and the caller is told before the slip
                    ' is loaded and saved; lines inserted earlier in this group remain in the
                    ' database.
                    MsgBox(ex.Message & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87242))
                    frm.Dispose()
                    Return False
                End Try
            End If
        Next

        Dim fr As TIOSHEET
        ' A second TIOSHEET is built on the new slip's date and number; FormLoad, setting mUpdate,
        ' SaveData and F전표보호 run in that order before both forms are disposed.
        fr = New TIOSHEET(frm.mDate, frm.mJunNo)
        fr.FormLoad()
        fr.mUpdate = True
        fr.SaveData(False, False)
        fr.F전표보호(cn, True)
        frm.Dispose()
        fr.Dispose()
        Return True

    End Function

    ''' <summary>
    ''' Prepares what the expansion needs: the hidden f_print form and its columns, the off-screen
    ''' fps단가금액 sheet and its columns, the item and parts tables with their sort orders, and the
    ''' head-office stock figures, under a wait cursor.
    ''' </summary>
    Private Sub ds사원정비(ByVal cn As OleDbConnection)
        Me.Cursor = Cursors.WaitCursor

        f_print = New frmPRINT
        ' Registered in config.al독립폼 together with an empty string, as bt인쇄_Click does for its own
        ' print form.
        config.al독립폼.Add(New Object() {f_print, ""})
        f_print.spFIELD = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87262), "", ""}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87270), "", ""}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87278), "", ""}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87286), "", ""}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87294), "", ""}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87300), "", ""}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87308), config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87318)}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87328), config.xxPICPR, ""}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87336), config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87344)}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87354), config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87364)}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87374), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87384)}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87394), config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87404)}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87414), config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87424)}, _
                  {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87434), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87448)}}
        f_print.spEXTEND = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87458), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87470)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87476), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87492)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87498), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87522)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87528), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87546)}}
        ' Column setup of f_print comes after spFIELD and spEXTEND are assigned, as with f in
        ' fp정의.
        f_print.fp정의(False, True)

        ' Created in code and never placed on the form; it only holds the intermediate tree rows.
        Fp단가금액 = New FarPoint.Win.Spread.FpSpread
        fps단가금액 = New FarPoint.Win.Spread.SheetView
        Fp단가금액.Sheets.Add(fps단가금액)
        f단가금액 = New fp유틸(Fp단가금액)
        f단가금액.spFIELD = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87552), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87564)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87570), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87584)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87590), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87602)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87608), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87624)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87630), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87648)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87654), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87674)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87680), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87688)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87694), ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87712), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87722)}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87728), ""}, _
                            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87738), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87750)}}
        ' An empty extension array: the scratch sheet gets no extra pairs.
        f단가금액.spEXTEND = New String(-1, -1) {}
        f단가금액.fp정의(False, True)

        ' Read into 견적서Table and sorted so Find works by item number, as Load, F발주율적용 and F소요량전개
        ' use it.
        da사원코드 = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87756), cn)
        견적서Table = New DataTable
        da사원코드.Fill(견적서Table)
        견적서Table.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87916)
        ' Parts links; F소요량전개 later replaces this view's RowFilter and Sort for each parent it
        ' expands.
        da사원코드 = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(87928), cn)
        본사발주Table = New DataTable
        da사원코드.Fill(본사발주Table)
        본사발주Table.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88030)

        본사재고table = New DataTable
        ' Stock figures are computed once here, on the open connection, and every later F본사현재고
        ' call in this form asks C본사재고.
        C본사재고 = New C본사재고(본사재고table)
        C본사재고.F본사현재고산출(cn)

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Expands one listed item into f_print's first sheet: reads the item's parent number, stock
    ''' and supplier, builds the parts tree in fps단가금액 through F소요량전개, then copies each tree row
    ''' into f_print with names and figures from 견적서Table.
    ''' </summary>
    Private Sub F발주율적용(ByVal cn As OleDbConnection, ByVal 품번 As Integer)
        Dim cm As OleDbCommand
        Dim dr As OleDbDataReader
        Dim INDEX As Integer
        Dim 모품번, 거래처 As Integer
        Dim 모재고 As Decimal
        Dim i, ROW As Integer
        Dim 부품번, 품목구분, 거래처코드, 최소량 As Integer
        Dim 단가, 현재고 As Decimal
        Dim 품목코드 As String
        Dim 레벨, 다음레벨, 상위번호, 조달구분 As Integer
        Dim 말단 As Boolean
        Dim 소요량, 발주율, 필요량, 발주량 As Decimal
        Dim 정렬키 As String

        cm = cn.CreateCommand
        ' The item number is appended to the query text.
        cm.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88050) & 품번
        dr = cm.ExecuteReader
        ' Every returned row must refer to an item in 견적서Table; if one does not, the reader is
        ' closed and the method returns before any expansion. With several rows the last one's
        ' values win; with none, 모품번 stays 0.
        While dr.Read
            INDEX = 견적서Table.DefaultView.Find(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88204)))
            If INDEX > -1 Then
                모품번 = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88216))
                모재고 = C본사재고.F본사현재고(dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88228)))
                거래처 = dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88240))
            Else
                dr.Close()
                f_print.fp.Sheets(0).RowCount = 0
                Exit Sub
            End If
        End While
        dr.Close()

        With f_print.fp.Sheets(0)
            ' Fills fps단가금액 with the tree, already sorted into parent-before-children order.
            F소요량전개(모품번, 모재고, 거래처)
            ' Cleared so the sheet holds only this item's tree.
            .RowCount = 0
            For i = 0 To fps단가금액.RowCount - 1
                .RowCount += 1
                ROW = .RowCount - 1
                부품번 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88256), True, True)).Value
                ' No Find check is needed: F소요량전개 only adds parts that are found in 견적서Table.
                INDEX = 견적서Table.DefaultView.Find(부품번)
                품목명 = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88268))
                품목구분 = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88280))
                거래처코드 = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88296))
                최소량 = Convert.ToInt32(util.NullToNum(견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88306))))
                규격 = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88330))
                단위 = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88340))
                단가 = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88354))
                현재고 = C본사재고.F본사현재고(부품번)
                품목코드 = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88366))
                레벨 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88380), True, True)).Value
                다음레벨 = 레벨
                말단 = True
                ' A row is a leaf unless the next row is one level deeper. For levels 1, 2, 2, 1
                ' the first row is not a leaf and the other three are; the last row is always a
                ' leaf.
                If i < fps단가금액.RowCount - 1 Then
                    다음레벨 = fps단가금액.Cells(i + 1, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88394), True, True)).Value
                End If
                If 레벨 < 다음레벨 Then
                    말단 = False
                End If
                상위번호 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88408), True, True)).Text
                조달구분 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88416), True, True)).Value
                소요량 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88426), True, True)).Value
                정렬키 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88438), True, True)).Value
                발주율 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88448), True, True)).Value
                필요량 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88464), True, True)).Value
                발주량 = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88482), True, True)).Value

                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88502), True)).Text = 부품번
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88514), True)).Text = 품목구분
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88530), True)).Text = 최소량
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88554), True)).Text = 거래처코드
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88572), True)).Text = 품목코드
                ' Up to level 9 the name is indented by level minus one repetitions of a fixed
                ' string and the level is written as one digit padded to nine places; deeper
                ' levels use a two-digit level instead.
                If 레벨 <= 9 Then
                    .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88580), True)).Text = util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88588), 레벨 - 1) & 품목명
                    ' One of two texts, depending on whether the part's flag is 1 or 5.
                    .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88594), True)).Text = util.StrIF(조달구분 = 1 Or 조달구분 = 5, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88600), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88608))
                    .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88614), True)).Text = util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88622), 레벨 - 1) & util.drSTR(레벨, 1) & util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88628), 9 - 레벨)
                Else
                    .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88634), True)).Text = util.drSTR(레벨, 2) & util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88642), 6) & 품목명
                    .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88648), True)).Text = util.StrIF(조달구분 = 1 Or 조달구분 = 5, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88654), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88662))
                    .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88668), True)).Text = util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88676), 7) & util.drSTR(레벨, 2)
                End If
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88682), True)).Text = 규격
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88690), True)).Text = 단위
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88698), True)).Text = util.TRA(소요량, config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88708), -1, -1)
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88714), True)).Text = util.TRA(단가, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88722), -1, -1)
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88728), True)).Text = util.TRA(발주율, config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88736), -1, -1)
                ' Shows quantity times order ratio; for 4 per unit and ratio 1.25 this gives 5.
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88742), True)).Text = util.TRA(소요량 * 발주율, config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88752), -1, -1)
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88758), True)).Text = util.TRA(현재고, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88768), -1, -1)
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88774), True)).Text = util.TRA(필요량, config.xxPIC부품, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88784), -1, -1)
                .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88790), True)).Text = util.TRA(발주량, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88800), -1, -1)
                ' Only leaves get an amount, order quantity times unit price, so parent rows carry
                ' none and amounts are not counted twice.
                If 말단 Then
                    .Cells(ROW, f_print.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88806), True)).Text = util.TRA(발주량 * 단가, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88820), -1, -1)
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Builds the parts tree of 모품번 in fps단가금액 one level at a time, then sorts it by the key column
    ''' into an order where each part follows its parent.
    ''' </summary>
    Private Sub F소요량전개(ByVal 모품번 As Integer, ByVal 모재고 As Decimal, ByVal 거래처 As Integer)
        Dim i, lv As Integer
        Dim 배수 As Decimal = 1
        Dim 상위발주량, 상위배수, 상위소요 As Decimal
        Dim 정렬키 As String
        Dim ROW, INDEX As Integer
        Dim ar() As FarPoint.Win.Spread.SortInfo
        Dim 부족량 As Decimal
        Dim 부품번 As Integer
        Dim 비고 As String
        Dim 소요량 As Decimal
        Dim 상위품번 As Integer

        본사발주Table.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88826) & 모품번
        본사발주Table.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88848)
        ' The scratch sheet is cleared, so it only ever holds one tree.
        fps단가금액.RowCount = 0
        ' Level 1: each direct part found in 견적서Table gets a row with multiplier 1; parts missing
        ' from it are dropped together with their whole subtree.
        For i = 0 To 본사발주Table.DefaultView.Count - 1
            부품번 = 본사발주Table.DefaultView(i).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88880))
            소요량 = 본사발주Table.DefaultView(i).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88886))
            비고 = 본사발주Table.DefaultView(i).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88892))
            INDEX = 견적서Table.DefaultView.Find(부품번)
            If INDEX > -1 Then
                fps단가금액.RowCount += 1
                ROW = fps단가금액.RowCount - 1
                부족량 = 배수 * 소요량 - C본사재고.F본사현재고(부품번)
                ' The shortfall written below is the needed quantity less head-office stock, shown
                ' as 0 when stock covers it: quantity 5 with 2 in stock gives 3, with 8 in stock
                ' gives 0.
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88902), True, True)).Text = 부품번
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88914), True, True)).Text = 소요량
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88926), True, True)).Text = 1
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88940), True, True)).Text = 거래처
                ' Sort key: the part's position in the filtered view in five characters followed
                ' by its number in eight.
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88948), True, True)).Text = util.drSTR(i, 5) & util.drSTR(부품번, 8)
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88966), True, True)).Text = 배수
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(88982), True, True)).Text = 배수
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89000), True, True)).Text = util.DecIF(부족량 > 0, 부족량, 0)
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89020), True, True)).Text = 거래처
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89030), True, True)).Text = 비고
            End If
        Next

        ' Levels 2 to trVIEW_MAX_LEVEL: F레벨찾기 returns a row of the previous level flagged 1 or 5
        ' that is still to be expanded, and its parts are appended at this level; the loop ends
        ' early at the first level with nothing to expand.
        For lv = 2 To trVIEW_MAX_LEVEL
            ROW = F레벨찾기(lv)
            If ROW = -1 Then Exit For
            ' The Do loop repeats the search until none remains, so the next search has to pass
            ' over the parent just expanded, which the cell zeroed below is relied on to achieve.
            Do
                상위품번 = fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89040), True, True)).Value
                정렬키 = fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89052), True, True)).Value
                상위소요 = fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89070), True, True)).Value * fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89086), True, True)).Value
                상위발주량 = fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89098), True, True)).Value
                상위배수 = fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89116), True, True)).Value
                ' 상위소요 is the product of two of the parent's cells and is stored on each child;
                ' 상위배수 is the multiplier used for the children's shortfall.
                fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89136), True, True)).Text = 0
                본사발주Table.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89144) & 상위품번
                For i = 0 To 본사발주Table.DefaultView.Count - 1
                    부품번 = 본사발주Table.DefaultView(i).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89166))
                    소요량 = 본사발주Table.DefaultView(i).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89172))
                    비고 = 본사발주Table.DefaultView(i).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89178))
                    INDEX = 견적서Table.DefaultView.Find(부품번)
                    If INDEX > -1 Then
                        ' Children's shortfall uses the parent's multiplier: with multiplier 2, 3
                        ' per parent and 1 in stock the shortfall is 5.
                        fps단가금액.RowCount += 1
                        ROW = fps단가금액.RowCount - 1
                        부족량 = 상위배수 * 소요량 - C본사재고.F본사현재고(부품번)
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89188), True, True)).Text = 부품번
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89200), True, True)).Text = 소요량
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89212), True, True)).Text = lv
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89226), True, True)).Text = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89234))
                        ' A child's key is its parent's key followed by its own thirteen
                        ' characters, so after the final sort each child follows its parent and
                        ' siblings keep the view's order; a level-2 key has 26 characters, level 3
                        ' has 39.
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89250), True, True)).Text = 정렬키 & util.drSTR(i, 5) & util.drSTR(부품번, 8)
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89268), True, True)).Text = 상위소요
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89284), True, True)).Text = 상위배수
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89302), True, True)).Text = util.DecIF(부족량 > 0, 부족량, 0)
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89322), True, True)).Text = 견적서Table.DefaultView(INDEX).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89332))
                        fps단가금액.Cells(ROW, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89348), True, True)).Text = 비고
                    End If
                Next
                ROW = F레벨찾기(lv)
            Loop While ROW <> -1
        Next

        ReDim ar(0)
        ' One ascending sort on the key column produces the tree order that F발주율적용's leaf test
        ' depends on.
        ar(0) = New FarPoint.Win.Spread.SortInfo(f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89358), True, True), True, Collections.Comparer.Default)
        fps단가금액.SortRows(0, fps단가금액.RowCount, ar)
    End Sub

    ''' <summary>
    ''' Returns the first row of fps단가금액 whose flag is 1 or 5 and whose level equals IL minus 1, or
    ''' -1 when there is none; every call scans from the top row.
    ''' </summary>
    Public Function F레벨찾기(IL As Integer) As Integer
        Dim i As Integer
        Dim trLV, unbun As Integer

        For i = 0 To fps단가금액.RowCount - 1
            trLV = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89376), True, True)).Text
            unbun = fps단가금액.Cells(i, f단가금액.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(89384), True, True)).Text
            If (trLV = 1 Or trLV = 5) And unbun = IL - 1 Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' An IME process key ends edit mode instead of recalculating; of all other keys only Enter
    ''' runs M_견적금액계산.
    ''' </summary>
    Private Sub fps_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyUp
        Dim ROW As Integer
        ROW = fps.ActiveRowIndex
        If e.KeyCode = Keys.ProcessKey Then
            Fp.EditMode = False
            Exit Sub
        End If

        If e.KeyCode <> Keys.Return Then Exit Sub '엔터키가 아니면 함수 빠져나가


        M_견적금액계산()

    End Sub

    ''' <summary>
    ''' Leaving a cell by tabbing, clicking or arrow keys also recalculates the active row.
    ''' </summary>
    Private Sub Fp_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp.LeaveCell
        M_견적금액계산()
    End Sub

    ''' <summary>
    ''' Leaving the whole grid recalculates as well, which covers clicking a button right after an
    ''' edit.
    ''' </summary>
    Private Sub fps_단가금액_Leave(sender As Object, e As EventArgs) Handles Fp.Leave
        M_견적금액계산()
    End Sub

    ''' <summary>
    ''' Looks the employee up from the typed text through MAINUT3.S_EDIT; a positive first element
    ''' is taken as the code with the name in the second, anything else clears both.
    ''' </summary>
    Private Sub bt사원_Click(sender As Object, e As EventArgs) Handles bt사원.Click
        Dim aa() As String
        aa = MAINUT3.S_EDIT(0, tb사원.Text, False, False)
        If aa(0) > 0 Then

            사원코드_sa = aa(0)
            ' Setting the text raises TextChanged and sets 사원_changed again; it is cleared only at
            ' the end of this method, so a finished lookup always leaves it False.
            tb사원.Text = aa(1)
        Else
            사원코드_sa = 0
            tb사원.Text = ""

        End If
        사원_changed = False
    End Sub

    ''' <summary>
    ''' Input mode follows config.cfgFHAN_ON1: 1 selects Hangul, 2 alphanumeric, any other value
    ''' leaves it unchanged.
    ''' </summary>
    Private Sub tb사원_GotFocus(sender As Object, e As EventArgs) Handles tb사원.GotFocus
        Select Case config.cfgFHAN_ON1
            Case 1
                tb사원.ImeMode = System.Windows.Forms.ImeMode.Hangul
            Case 2
                tb사원.ImeMode = System.Windows.Forms.ImeMode.Alpha
        End Select
    End Sub

    Private Sub tb사원_KeyUp(sender As Object, e As KeyEventArgs) Handles tb사원.KeyUp
        ' Enter runs the same lookup as the button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bt사원_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Any typing marks the employee as unconfirmed until the next lookup.
    ''' </summary>
    Private Sub tb사원_TextChanged(sender As Object, e As EventArgs) Handles tb사원.TextChanged
        사원_changed = True
    End Sub

    ''' <summary>
    ''' Opens a separate print form holding a text copy of the grid with the same column
    ''' definitions; the local f_print here shadows the hidden field of the same name.
    ''' </summary>
    Private Sub bt인쇄_Click(sender As Object, e As EventArgs) Handles bt인쇄.Click
        If fps.RowCount = 0 Then Exit Sub
        Dim row, col As Integer
        Dim f_print = New frmPRINT
        config.al독립폼.Add(New Object() {f_print, ""})
        ' Same column definitions as the grid, so the copied columns line up with the print
        ' form's.
        f_print.spFIELD = f.spFIELD
        f_print.spEXTEND = f.spEXTEND
        f_print.Text = Me.Text
        f_print.Title = f_print.Text

        f_print.fp정의(True, True)
        f_print.fpS.RowCount = fps.RowCount

        For row = 0 To fps.RowCount - 1
            ' Only columns 0 to spFIELD's upper bound are copied, cell by cell as text, so
            ' formatting comes from the print form's own definitions.
            For col = 0 To f.spFIELD.GetUpperBound(0)
                f_print.fpS.Cells(row, col).Text = fps.Cells(row, col).Text
            Next
        Next
        ' Shown without blocking, so this form stays usable while the print form is open.
        f_print.Show()

    End Sub

End Class
