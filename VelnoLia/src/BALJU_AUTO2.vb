''' <summary>
''' Loads store orders from the query the caller puts in 모측sql and shows one spread row per distinct
''' key within each group, with head-office stock, summed quantity, unit price, and supply amount
''' and VAT from ILUTIL.make금액부가세. The caller must set mDate and 모측sql before the form loads,
''' because Load reads both. When the slip button is pressed, ticked rows with a positive supply
''' amount are sorted and cut into runs that share one 거래처 value. INSERT전표_발주 turns each run into
''' one slip: it inserts the detail rows, then reloads, saves and protects the slip through
''' TIOSHEET. Window bounds and column widths are read from config in initset and written back on
''' closing, and printing copies the cell text into a separate frmPRINT.
''' </summary>
Public Class BALJU_AUTO2
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' mFileName is also the fallback layout string in initset, so it is parsed with the same fixed
    ''' offsets as a saved value: 4 characters each for height and width, 5 each for top and left,
    ''' then 3 per column width.
    ''' </summary>
    Dim mFileName As String = ed("89398") '서식저장-파일명
    Dim mSection As String = ed("89546") '서식저장-섹션명    mFileName & mSection 키임
    ''' <summary>
    ''' The layout string as read at load. FormClosing compares the new string with it and skips the
    ''' config write when nothing changed.
    ''' </summary>
    Dim mSavedValue As String = "" '서식이 저장된 값
    ''' <summary>
    ''' The column-width part of the layout, starting at character 19.
    ''' </summary>
    Dim mSavedValue1 As String
    Dim mSavedValue2 As String
    '변수명의 끝이S대문자면 자체에 포맷있는 값(콤마 등), 끝이s 소문자면 계산용
    '변수명의 끝이$$대문자면 테이블 칼럼명, $$소문자면 테이블Alias
    '변수명의 사이에$s가 있으면 테이블Alias
    '변수명의 사이에$S가 있으면 테이블 칼럼명

    Private fp유틸 As fp유틸
    Private da As System.Data.OleDb.OleDbDataAdapter
    Private dt As DataTable
    Private dt_SH As DataTable
    Private dt_mat As DataTable
    ''' <summary>
    ''' Built in Load while the connection is open. The per-row stock lookups in Load run after that
    ''' connection is closed.
    ''' </summary>
    Private CS본사재고 As C본사재고

    Dim aPrint01 As frmPRINT
    Dim fp2 As FarPoint.Win.Spread.FpSpread
    Dim fps2 As FarPoint.Win.Spread.SheetView
    Dim fp유틸2 As fp유틸

    ''' <summary>
    ''' Both are read in Load, so they must be set before the form is shown.
    ''' </summary>
    Public mDate As String
    Public 모측sql As String

    Dim m준비 As String
    Dim m찾음 As String
    Dim m발주 As String
    Dim m출고계획 As String
    Dim m확정구분 As String
    Dim m확정일자 As String
    Dim msec As Integer = 20
    ''' <summary>
    ''' Passed from EnterCell to EditModeOn. It is reset to 0 after each use, so only the edit that
    ''' starts right after entering a cell sees the entered column.
    ''' </summary>
    Dim mEnteredCol As Integer
    Dim m사번 As Integer

    Dim mChangeF As Boolean

    Dim mFileName2 As String = ed("89570")
    Dim mFileName3 As String = ed("89596")
    Private Sub BALJU_AUTO2_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim mValue As String
        Dim c As Integer

        ' Restoring Normal first means Height, Width, Top and Left below are the normal bounds,
        ' not the maximized ones.
        WindowState = FormWindowState.Normal

        mValue = ""
        ' The fixed widths 4+4+5+5 fill characters 1 to 18. The column widths therefore start at
        ' character 19, which is the offset initset reads them from.
        mValue = mValue & util.drSTR(Height, 4)
        mValue = mValue & util.drSTR(Width, 4)
        mValue = mValue & util.drSTR(Top, 5)
        mValue = mValue & util.drSTR(Left, 5)
        For c = 0 To fps.Columns.Count - 1
            ' Each column width takes 3 characters, in column order, matching the c*3+1 offsets in
            ' initset.
            mValue = mValue & util.drSTR(fps.Columns(c).Width, 3)
        Next
        ' Written only when the string differs from the one loaded, so closing without changes
        ' leaves the config alone.
        If mSavedValue <> mValue Then
            util.cfg(mSection, mValue)
        End If

        mValue = ""
        If mSavedValue2 <> mValue Then
            util.cfg(mFileName2, mValue)
        End If

    End Sub
    Private Sub BALJU_AUTO2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' MinDate is set before Value. If mDate falls before this minimum, assigning Value throws
        ' an ArgumentOutOfRangeException.
        dt전표날짜.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) + ed("90484"))
        dt전표날짜.Value = util.CTOD(mDate)



        ' spinit must come first: initset loops over fps.Columns.Count, and Load locates cells
        ' through fp유틸, which spinit creates.
        Call spinit()

        Call initset()


        ' A single connection serves the three reads and is closed once the order query is filled.
        Dim cn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim dt주문 As New DataTable
        Dim i As Integer
        cn.Open()
        Try

        da = New System.Data.OleDb.OleDbDataAdapter(ed("90500"), cn)
        dt = New DataTable
        da.Fill(dt)
        dt.DefaultView.Sort = ed("90660")

        dt_mat = New DataTable
        CS본사재고 = New C본사재고(dt_mat)
        CS본사재고.F본사현재고산출(cn)

        ' 모측sql comes from the caller, so its column set must include every field named below.
        da = New System.Data.OleDb.OleDbDataAdapter(모측sql, cn)
        da.Fill(dt주문)
        Finally
            cn.Close()
        End Try

        '------------------------------------
        'sort을 위해 구분을 ArrayList에 담는다
        '------------------------------------
        Dim aGu As System.Collections.ArrayList
        Dim aSu As System.Collections.ArrayList
        Dim c As Integer
        aGu = New System.Collections.ArrayList
        ' Collects the distinct group values in first-seen order. Each group is then shown as a
        ' block of rows.
        For i = 0 To dt주문.Rows.Count - 1
            c = aGu.IndexOf(dt주문.Rows(i)(ed("90672")))
            If c = -1 Then
                aGu.Add(dt주문.Rows(i)(ed("90696")))
            End If
        Next

        Dim mExit As Integer = 4
        '--------------------------------------------------------------------
        'fp에 출력하자
        '--------------------------------------------------------------------
        fps.RowCount = 0
        aSu = New System.Collections.ArrayList
        Dim aCust As New System.Collections.ArrayList
        Dim aAmt As New System.Collections.ArrayList
        Dim rt, row As Integer, m As Integer
        For rt = 0 To aGu.Count - 1
            ' Filters the view to one group. Row indexes inside the loop below are positions in
            ' this filtered view.
            dt주문.DefaultView.RowFilter = ed("90720") & aGu(rt)

            aSu = New System.Collections.ArrayList
            aCust = New System.Collections.ArrayList
            aAmt = New System.Collections.ArrayList
            ' Inside a group, aSu holds the distinct keys, aCust the view index of each key's
            ' first row, and aAmt its running total. Keys A,B,A with quantities 2,4,3 give aSu
            ' [A,B], aCust [0,1], aAmt [5,4].
            For row = 0 To dt주문.DefaultView.Count - 1
                With dt주문.DefaultView.Item(row)
                    c = aSu.IndexOf(.Item(ed("90746")))
                    If c = -1 Then
                        aSu.Add(.Item(ed("90766")))
                        aCust.Add(row)
                        aAmt.Add(.Item(ed("90786")))
                    Else
                        aAmt(c) += .Item(ed("90796"))
                    End If
                End With
            Next

            ' One sheet row per distinct key. Every column except the summed quantity comes from
            ' the key's first row.
            For row = 0 To aSu.Count - 1
                m = aCust(row)
                fps.RowCount += 1
                Dim irow As Integer = fps.RowCount - 1
                With dt주문.DefaultView.Item(m)
                    Dim mat_id As Integer = CInt(util.NullToNum(.Item(ed("90806"))))
                    Dim Co_id As Integer = CInt(util.NullToNum(.Item(ed("90826"))))
                    Dim UnitQty As Integer = CInt(util.NullToNum(.Item(ed("90846"))))
                    Dim item As Integer = CInt(util.NullToNum(.Item(ed("90864"))))
                    ' The bounds check keeps an out-of-range code from indexing a품목구분. That cell
                    ' is left empty instead.
                    If item >= 0 And item <= config.a품목구분.Length - 1 Then
                        fps.Cells(irow, fp유틸.pos(ed("90880"), True, True)).Text = config.a품목구분(item)
                    End If


                    ' Every loaded row starts ticked, so creating slips right away includes them
                    ' all.
                    fps.Cells(irow, fp유틸.pos(ed("90888"), True, True)).Value = True
                    fps.Cells(irow, fp유틸.pos(ed("90896"), True, True)).Text = .Item(ed("90906"))
                    fps.Cells(irow, fp유틸.pos(ed("90916"), True, True)).Text = .Item(ed("90924"))
                    fps.Cells(irow, fp유틸.pos(ed("90936"), True, True)).Text = .Item(ed("90944"))
                    fps.Cells(irow, fp유틸.pos(ed("90954"), True, True)).Text = .Item(ed("90962"))
                    fps.Cells(irow, fp유틸.pos(ed("90976"), True, True)).Text = .Item(ed("90988"))
                    Dim stk As Decimal = CS본사재고.F본사현재고(mat_id)
                    fps.Cells(irow, fp유틸.pos(ed("91002"), True, True)).Text = util.TRA(stk, config.xxPICEA, ed("91012"), -1, -1)
                    fps.Cells(irow, fp유틸.pos(ed("91018"), True, True)).Text = util.TRA(CDec(aAmt(row)), config.xxPICEA, ed("91028"), -1, -1)
                    fps.Cells(irow, fp유틸.pos(ed("91034"), True, True)).Text = util.TRA(CDec(.Item(ed("91042"))), config.xxPICPR, ed("91054"), -1, -1)
                    ' The supply amount and VAT start at zero and are written out after the call,
                    ' so the sheet shows whatever make금액부가세 leaves in them.
                    Dim 발주금액 As Decimal = CDec(aAmt(row))
                    Dim 원가 As Decimal = CDec(.Item(ed("91060")))
                    Dim 공급가 As Decimal
                    Dim 부가세 As Decimal
                    ILUTIL.make금액부가세(mExit, mat_id, 발주금액, 원가, 공급가, 부가세, Co_id, UnitQty, False, True, True, 0, False)
                    fps.Cells(irow, fp유틸.pos(ed("91072"), True, True)).Text = util.TRA(공급가, config.xxPICPR, ed("91080"), -1, -1)
                    fps.Cells(irow, fp유틸.pos(ed("91086"), True, True)).Text = util.TRA(부가세, config.xxPICPR, ed("91096"), -1, -1)

                    fps.Cells(irow, fp유틸.pos(ed("91102"), True, True)).Text = .Item(ed("91122"))
                    fps.Cells(irow, fp유틸.pos(ed("91142"), True, True)).Text = .Item(ed("91158"))
                    fps.Cells(irow, fp유틸.pos(ed("91174"), True, True)).Text = .Item(ed("91198"))
                    fps.Cells(irow, fp유틸.pos(ed("91222"), True, True)).Text = .Item(ed("91240"))

                End With

            Next

        Next

        '--------------------------------------------------------------------
        'sort를 다시 하자
        '--------------------------------------------------------------------
        Dim info(2) As FarPoint.Win.Spread.SortInfo
        ' Filling went group by group, so the rows are sorted again by three ascending keys once
        ' everything is loaded.
        info(0) = New FarPoint.Win.Spread.SortInfo(fp유틸.pos(ed("91258"), True, True), True, System.Collections.Comparer.Default)
        info(1) = New FarPoint.Win.Spread.SortInfo(fp유틸.pos(ed("91268"), True, True), True, System.Collections.Comparer.Default)
        info(2) = New FarPoint.Win.Spread.SortInfo(fp유틸.pos(ed("91276"), True, True), True, System.Collections.Comparer.Default)
        fps.SortRows(0, fps.RowCount, info)

    End Sub
    Private Sub spinit()
        fp유틸 = New fp유틸(Fp) '--fp유틸생성: fp에 관한 것 옮긴다
        With fp유틸
            ' Each entry is a column name, a number format picture (empty for text) and an empty
            ' third field. The format pictures match the ones Load uses when it formats each cell.
            .spFIELD = {
                        {ed("90056"), "", ""},
                        {ed("90064"), "", ""},
                        {ed("90074"), "", ""},
                        {ed("90082"), "", ""},
                        {ed("90090"), "", ""},
                        {ed("90098"), "", ""},
                        {ed("90110"), "", ""},
                        {ed("90118"), config.xxPICEA, ""},
                        {ed("90128"), config.xxPICEA, ""},
                        {ed("90138"), config.xxPICPR, ""},
                        {ed("90146"), config.xxPICGUM, ""},
                        {ed("90154"), config.xxPICGUM, ""},
                        {ed("90164"), "", ""}
                        }

            .spEXTEND = {
                        {ed("90172"), ed("90190")},
                        {ed("90196"), ed("90208")},
                        {ed("90214"), ed("90234")},
                        {ed("90240"), ed("90256")},
                        {ed("90262"), ed("90280")},
                        {ed("90286"), ed("90310")},
                        {ed("90316"), ed("90336")}
                        }
        End With

        fp유틸.fp정의(False, True)

        ' Only a placeholder: Load sets RowCount to 0 before filling.
        fps.RowCount = 10


        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        '------------------------------------------------------------
        Dim cc0 As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        ' Two-state checkbox, so the tick cell is always True or False. The slip button compares
        ' it with True.
        cc0.ThreeState = False
        cc0.TextTrue = ed("90342")
        cc0.TextFalse = ""
        fps.Columns(0).CellType = cc0
        fps.ColumnHeader.Cells(0, 0).Text = ed("90350")
        fps.Rows.Default.Resizable = False
        ' Order matters here. Everything is locked first, and the two highlighted ranges and
        ' column 0 are unlocked afterwards, so those later settings win.
        fps.Columns(0, fps.ColumnCount - 1).Locked = True  '잠금
        fps.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single '1행만선택
        fps.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row '한줄선택
        fps.ColumnHeader.Cells(0, fp유틸.pos(ed("90358"), True, True), 0, fp유틸.pos(ed("90368"), True, True)).ForeColor = Color.Blue
        fps.Columns(fp유틸.pos(ed("90376"), True, True), fp유틸.pos(ed("90386"), True, True)).BackColor = Color.PaleGreen '직매입영역한정
        fps.Columns(fp유틸.pos(ed("90394"), True, True), fp유틸.pos(ed("90404"), True, True)).Locked = False '직매입영역한정
        fps.ColumnHeader.Cells(0, fp유틸.pos(ed("90412"), True, True), 0, fp유틸.pos(ed("90422"), True, True)).ForeColor = Color.Blue
        fps.Columns(fp유틸.pos(ed("90430"), True, True), fp유틸.pos(ed("90440"), True, True)).BackColor = Color.PaleGreen '직매입영역한정
        fps.Columns(fp유틸.pos(ed("90448"), True, True), fp유틸.pos(ed("90458"), True, True)).Locked = False '직매입영역한정
        ' Column 0 must stay unlocked so users can tick rows. The header toggle in fp_CellClick
        ' skips any row whose tick cell is locked.
        fps.Columns(0).Locked = False
        fps.Columns(1, fps.ColumnCount - 1).AllowAutoSort = True
        ' The columns from this one to the end are hidden on screen. Their text is still read when
        ' slips are created and is still copied when printing.
        fps.Columns(fp유틸.pos(ed("90466"), True, True), fps.Columns.Count - 1).Visible = False '감춘것
    End Sub

    Private Sub initset()
        Dim mValue As String
        Dim c As Integer
        Dim mWidth As Integer
        mSavedValue = util.cfgRead(mSection, mFileName, "")
        ' A saved string that is empty, or has nothing after character 18, is replaced by the
        ' whole default, so bounds and widths always come from one source.
        If mSavedValue.Trim = "" Or util.SUBS(mSavedValue, 19, 10000000) = "" Then mSavedValue = mFileName
        ' The saved layout is passed to F폼조정_독립 as top (characters 9 to 13), left (14 to 18),
        ' width (5 to 8) and height (1 to 4).
        Call MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(mSavedValue, 9, 5), True), util.drVAL(util.SUBS(mSavedValue, 14, 5), True), util.drVAL(util.SUBS(mSavedValue, 5, 4), True), util.drVAL(util.SUBS(mSavedValue, 1, 4), True), False)
        mSavedValue1 = util.SUBS(mSavedValue, 19, 10000000)
        If mSavedValue1.Trim.Length = 0 Then mSavedValue1 = util.SUBS(mFileName, 19, 10000000)
        For c = 0 To fps.Columns.Count - 1
            ' Three characters per column. A zero or unparsable width becomes 30, so with "080000"
            ' column 0 gets 80 and column 1 gets 30.
            mWidth = util.drVAL(util.SUBS(mSavedValue1, c * 3 + 1, 3), True)
            fps.Columns(c).Width = IIf(mWidth <= 0, 30, mWidth)
        Next

        mValue = util.SUBS(mSavedValue1, fps.Columns.Count * 3 + 1, 10000000)


        mSavedValue2 = util.cfgRead(mFileName2, mFileName3, "")

        ' When nothing is saved under mFileName2, mSavedValue2 falls back to mFileName3.
        If mSavedValue2 = "" Then mSavedValue2 = mFileName3

    End Sub

    Private Sub fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        Dim row As Integer
        Dim checked As Boolean
        ' Only a click on the header of column 0 toggles the ticks, and only when the sheet has
        ' rows.
        If fps.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            For row = 0 To fps.RowCount - 1
                If fps.Cells(row, fp유틸.pos(ed("91284"), True, True)).Locked Then
                    '무시한다
                Else
                    ' The new state is the opposite of the first unlocked row's tick. If that row
                    ' is ticked, every unlocked row is cleared; if not, every unlocked row is
                    ' ticked.
                    checked = Not fps.Cells(row, fp유틸.pos(ed("91292"), True, True)).Value
                    Exit For
                End If
            Next

            For row = 0 To fps.RowCount - 1
                If fps.Cells(row, fp유틸.pos(ed("91300"), True, True)).Locked Then
                    '무시한다
                Else
                    fps.Cells(row, fp유틸.pos(ed("91308"), True, True)).Value = checked
                End If
            Next
        End If
    End Sub

    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        mEnteredCol = e.Column
        ' Switching to edit mode on entry lets typing replace the value without a double-click.
        ' The flag also raises EditModeOn, which reads mEnteredCol.
        Fp.EditMode = True
    End Sub

    Private Sub fp_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn
        ' The editor is coloured only for columns at or right of this position. The cast fails for
        ' non-text editors such as the checkbox, and the empty Catch ignores that.
        If mEnteredCol >= fp유틸.pos(ed("91316"), True, True) Then
            Try
                With CType(Fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                    .BackColor = Color.GreenYellow
                    .EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
                End With
            Catch ex As Exception
            End Try

        End If
        mEnteredCol = 0
    End Sub
    Private Sub bt발주전표작성_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt발주전표작성.Click
        Dim a발주순번 As ArrayList
        Dim i, 갯수, 체크 As Integer

        체크 = 0
        ' A ticked row whose quantity parses to zero stops the whole run. Its 1-based row number
        ' goes into the message title.
        For i = 0 To fps.RowCount - 1
            갯수 = util.drVAL(fps.Cells(i, fp유틸.pos(ed("91326"), True, True)).Text, True)
            If fps.Cells(i, fp유틸.pos(ed("91350"), True, True)).Value = True Then
                If 갯수 = 0 Then
                    MsgBox(ed("91358"), MsgBoxStyle.Information, ed("91382") & i + 1)
                    Exit Sub
                Else
                    체크 = 체크 + 1

                End If
            End If
        Next
        If 체크 = 0 Then
            MsgBox(ed("91396"), MsgBoxStyle.Information, ed("91412"))
            Exit Sub
        Else
            ' The confirmation shows how many rows passed the check. Anything but Yes cancels
            ' before the database is touched.
            If MsgBox(ed("91428"), MsgBoxStyle.YesNo, 체크 & ed("91454")) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        ' The batching below compares each row only with the previous one, so rows with the same
        ' 거래처 must be next to each other. Unsorted 3,3,7,3 would produce three slips; sorted, they
        ' produce two.
        Dim info(2) As FarPoint.Win.Spread.SortInfo
        info(0) = New FarPoint.Win.Spread.SortInfo(fp유틸.pos(ed("91466"), True, True), True, System.Collections.Comparer.Default)
        info(1) = New FarPoint.Win.Spread.SortInfo(fp유틸.pos(ed("91476"), True, True), True, System.Collections.Comparer.Default)
        info(2) = New FarPoint.Win.Spread.SortInfo(fp유틸.pos(ed("91484"), True, True), True, System.Collections.Comparer.Default)
        Me.fps.SortRows(0, fps.RowCount, info)
        Dim 이전거래처 As Integer = -1
        a발주순번 = New ArrayList

        Me.Cursor = Cursors.WaitCursor
        Dim cn3 As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim cnt As Integer = 0
        Try
        cn3.Open()
        For i = 0 To fps.RowCount - 1
            Dim amt As Decimal = New Decimal(util.drVAL(fps.Cells(i, fp유틸.pos(ed("91492"), True, True)).Text, True))
            ' Ticked rows with a supply amount of zero or less are skipped without a message, even
            ' though the quantity check above passed them.
            If amt > 0 AndAlso fps.Cells(i, fp유틸.pos(ed("91502"), True, True)).Value = True Then '공급가액 <not zero>
                Dim 현재거래처 As Integer = util.drVAL(fps.Cells(i, fp유틸.pos(ed("91510"), True, True)).Text, True)

                ' A change of 거래처 flushes the rows gathered so far as one slip, then starts a new
                ' batch with this row.
                If 현재거래처 <> 이전거래처 Then
                    If a발주순번.Count > 0 Then
                        If Not INSERT전표_발주(cn3, a발주순번) Then Exit Sub
                        cnt += 1
                    End If
                    이전거래처 = 현재거래처
                    a발주순번 = New System.Collections.ArrayList
                    a발주순번.Add(i)
                Else
                    a발주순번.Add(i)
                End If
            End If
        Next
        ' The last batch has no following change to trigger it, so it is flushed after the loop.
        If a발주순번.Count > 0 Then
            If Not INSERT전표_발주(cn3, a발주순번) Then Exit Sub
            cnt += 1
        End If
        Finally
            cn3.Close()
            Me.Cursor = Cursors.Arrow
        End Try


        MsgBox(ed("91534"), MsgBoxStyle.Information, cnt & ed("91560"))
        Me.Close()


    End Sub
    Private Function INSERT전표_발주(ByVal cn As System.Data.OleDb.OleDbConnection, ByVal a발주순번 As System.Collections.ArrayList) As Boolean
        Dim c, LOOP1 As Integer
        Dim cs발주 As TIOSHEET = New TIOSHEET

        '# jun번호가 신규로 추가되어야 합니다.

        cs발주.mDate = util.DTOC(dt전표날짜.Value, False, 0)
        cs발주.mJunNo = cs발주.F신규번호(cn, cs발주.mDate, "", "", True)

        ' Taken from the batch's first row. Every row in a batch shares the same 거래처 by
        ' construction.
        cs발주.mCust = util.drVAL(fps.Cells(a발주순번(0), fp유틸.pos(ed("91576"), True, True)).Text, True)
        cs발주.mSa = m사번
        cs발주.InWorkKind = 13

        '--------------------------------------------------------------------
        'INSERT
        '--------------------------------------------------------------------
        Dim cm As System.Data.OleDb.OleDbCommand
        ' The parameters are created once and reused for every row. OleDb binds them by position,
        ' so the order of these Add calls must match the placeholders in the command text.
        cm = cn.CreateCommand
        cm.Parameters.Add(ed("91600"), OleDb.OleDbType.Integer)
        cm.Parameters.Add(ed("91612"), OleDb.OleDbType.Integer)
        cm.Parameters.Add(ed("91630"), OleDb.OleDbType.VarChar, 8)
        cm.Parameters.Add(ed("91646"), OleDb.OleDbType.Integer)
        cm.Parameters.Add(ed("91668"), OleDb.OleDbType.Integer)
        cm.Parameters.Add(ed("91682"), OleDb.OleDbType.Integer)
        cm.Parameters.Add(ed("91696"), OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add(ed("91710"), OleDb.OleDbType.Decimal)
        cm.Parameters.Add(ed("91726"), OleDb.OleDbType.Decimal)
        cm.Parameters.Add(ed("91736"), OleDb.OleDbType.Decimal)
        cm.Parameters.Add(ed("91748"), OleDb.OleDbType.Decimal)
        cm.Parameters.Add(ed("91760"), OleDb.OleDbType.Integer)
        cm.Parameters.Add(ed("91770"), OleDb.OleDbType.Integer)
        cm.Parameters.Add(ed("91788"), OleDb.OleDbType.Decimal)
        cm.Parameters.Add(ed("91800"), OleDb.OleDbType.VarChar, 255)
        cm.Parameters.Add(ed("91816"), OleDb.OleDbType.Integer)


        For LOOP1 = 0 To a발주순번.Count - 1
            c = a발주순번(LOOP1)

            Dim amt As Integer = util.drVAL(fps.Cells(c, fp유틸.pos(ed("91832"), True, True)).Text, True)

            cm.Parameters(ed("91852")).Value = cs발주.mJunNo
            ' The line sequence is the row's position inside the batch, starting at 0.
            cm.Parameters(ed("91864")).Value = LOOP1
            cm.Parameters(ed("91882")).Value = cs발주.mDate
            cm.Parameters(ed("91898")).Value = util.drVAL(fps.Cells(c, fp유틸.pos(ed("91920"), True, True)).Text, True)
            cm.Parameters(ed("91940")).Value = cs발주.mCust
            cm.Parameters(ed("91954")).Value = cs발주.InWorkKind
            cm.Parameters(ed("91968")).Value = ed("91982")
            cm.Parameters(ed("91988")).Value = util.drVAL(fps.Cells(c, fp유틸.pos(ed("92004"), True, True)).Text, True)
            cm.Parameters(ed("92012")).Value = util.drVAL(fps.Cells(c, fp유틸.pos(ed("92022"), True, True)).Text, True)
            cm.Parameters(ed("92032")).Value = util.drVAL(fps.Cells(c, fp유틸.pos(ed("92044"), True, True)).Text, True)
            cm.Parameters(ed("92052")).Value = util.drVAL(fps.Cells(c, fp유틸.pos(ed("92064"), True, True)).Text, True)
            cm.Parameters(ed("92074")).Value = m사번
            cm.Parameters(ed("92084")).Value = 0
            cm.Parameters(ed("92102")).Value = 0
            cm.Parameters(ed("92114")).Value = util.TimeStamp()
            cm.Parameters(ed("92130")).Value = 0

            ' A row is inserted only when this parameter is nonzero. Otherwise it is skipped
            ' without a message.
            If cm.Parameters(ed("92146")).Value <> 0 Then

                ' The command text is rebuilt for each row and includes the first two characters
                ' of the slip date.
                cm.CommandText = ed("92156") & util.drLEFT(cs발주.mDate, 2) & ed("92188") & util.REPL(ed("92382"), 15) & ed("92390")

                Try
                    cm.ExecuteNonQuery()
                Catch ex As Exception
                    ' On failure the rows of this slip already inserted remain. The remaining rows
                    ' and the reload and save below are skipped, and the caller stops.
                    MsgBox(ex.Message & ed("92398"))
                    cs발주.Dispose()
                    Return False
                End Try
            End If
        Next

        ' Reopens the slip just inserted by its date and number, so its screen logic runs, then
        ' saves it and protects it.
        Dim o전표 As New TIOSHEET(cs발주.mDate, cs발주.mJunNo)
        o전표.FormLoad()  '그 전표로 화면을 구성하고...
        o전표.mUpdate = True
        o전표.SaveData(False, False)
        o전표.F전표보호(cn, True)

        ' Both TIOSHEET instances are disposed here on the success path; the error exit above
        ' disposes cs발주 before it returns.
        cs발주.Dispose()
        o전표.Dispose()
        Return True

    End Function

    Private Sub fp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyUp
        Dim mCurrow As Integer = fps.ActiveRowIndex

        ' A ProcessKey code comes from IME composition, and ending edit mode here stops the cell
        ' editor from taking the composing keys.
        If e.KeyCode = Keys.ProcessKey Then
            Fp.EditMode = False
        End If

    End Sub
    Private Sub fp_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp.LeaveCell
    End Sub

    Private Sub Fp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.Leave
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' With no rows, nothing is opened.
        If fps.RowCount = 0 Then Exit Sub
        Dim r, c As Integer

        Dim aPrint01 As New frmPRINT '--자동설정된다
        ' The print form is added to config.al독립폼 before it is shown.
        config.al독립폼.Add({aPrint01, ""})
        aPrint01.spFIELD = fp유틸.spFIELD
        aPrint01.spEXTEND = fp유틸.spEXTEND
        aPrint01.Text = Me.Text
        aPrint01.Title = aPrint01.Text

        aPrint01.fp정의(True, True)

        '내용복사...
        'fps-->aPrint01.fpS
        aPrint01.fpS.RowCount = fps.RowCount
        For r = 0 To fps.RowCount - 1
            ' Only the Text of each cell is copied, for columns 0 through the last spFIELD entry.
            ' The printout therefore shows the formatted strings as displayed, including the
            ' columns hidden on screen.
            For c = 0 To fp유틸.spFIELD.GetUpperBound(0)
                aPrint01.fpS.Cells(r, c).Text = fps.Cells(r, c).Text
            Next
        Next
        ' The tick checkbox column is left out of the printout.
        aPrint01.fpS.Columns(0).Visible = False

        aPrint01.Show()


    End Sub

End Class
