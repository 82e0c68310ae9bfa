Option Explicit On

Imports FarPoint.Win.Spread
''' <summary>
''' Shows the movement history of one stock item as a grid. The rows come from yearly transaction
''' tables, read newest year first until a row cap is reached, and a left-hand list shows the items
''' met in that history. F재고이력 is the single loader: form load, entering a cell in the left list,
''' the filter and colour menu items and a row double-click all re-enter it. It hands off to F건별합산표시
''' when per-document totals are on. Window bounds, column widths, the left panel width and two
''' display toggles are packed into two fixed-position setting strings, which Form_Load reads and
''' Form_Closing writes back only when changed.
''' </summary>
Public Class ITEM_HIS
    ''' <summary>
    ''' When not empty, every yearly query is limited to this LOT through bound parameters, and the
    ''' date lower bound is dropped.
    ''' </summary>
    Public LOT As String
    ''' <summary>
    ''' Item code the form reports on; it feeds the query filters, the on-hand stock figure and the
    ''' two title lookups.
    ''' </summary>
    Dim miACTIVE As Integer
    Dim miSELECT As Integer

    Public Sub New(ByVal ai품목코드 As Integer)
        InitializeComponent()
        miACTIVE = ai품목코드
    End Sub


    ''' <summary>
    ''' Set at the very end of Form_Load; until then the per-document totals menu handler returns
    ''' without toggling or reloading.
    ''' </summary>
    Dim mbLOAD完 As Boolean
    Dim ms환경화일 As String
    Dim ms환경초기 As String
    ''' <summary>
    ''' Saved layout string: height (4 characters), width (4), top (5), left (5), then 3 characters
    ''' per column width, with LstPart columns first and LstItem columns after.
    ''' </summary>
    Dim ms환경변수 As String
    Dim ms환경예비 As String
    Dim ms환경화일2 As String
    Dim ms환경초기2 As String
    ''' <summary>
    ''' Second saved string: left panel width in 3 characters, then the colour flag and the
    ''' per-document totals flag, one character each.
    ''' </summary>
    Dim ms환경변수2 As String

    ''' <summary>
    ''' Collects the rows of all yearly queries; each Fill appends to it, so its row count is what
    ''' the per-year TOP limit is reduced by.
    ''' </summary>
    Dim mdt창고이력 As DataTable
    ''' <summary>
    ''' Column layout helper for FpItem; pos looks up a column index by header name, so grid cells
    ''' are addressed by name throughout.
    ''' </summary>
    Dim mfpUTIL As fp유틸

    ''' <summary>
    ''' When is지점고정 is set, al거래처코드 holds the codes that a history row must match, by customer or by
    ''' warehouse, to be shown.
    ''' </summary>
    Dim mLIKE As C지점고정
    Dim mErrLog As Cilutil
    ''' <summary>
    ''' mErrLog is built on this sheet, and after each F단위컬럼레코드 call the unit text is read back from
    ''' its first row; its 창고번호 header also supplies the grid's 창고 label.
    ''' </summary>
    Dim mSHEET As TIOSHEET

    Dim msvFONT As Font
    ''' <summary>
    ''' False means the next load rebuilds the item list on the left; the filter menu items clear
    ''' it, and each completed per-row load sets it.
    ''' </summary>
    Dim mbloaded As Boolean
    ''' <summary>
    ''' Set after a failed search so that the next search starts from the top row instead of below
    ''' the active row.
    ''' </summary>
    Dim mbNotFoundA As Boolean

    ''' <summary>
    ''' Restoring the normal window state first makes the stored height, width, top and left those
    ''' of the normal window rather than of a maximized or minimized one.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal

        Dim i As Integer
        Dim ms환경변수000 As String = ""
        ' The readers in Form_Load and F환경변수읽기 take each field from a fixed position, so any
        ' change to a width or to the order here needs the same change there.
        ms환경변수000 = ms환경변수000 + util.drSTR(Me.Height, 4)
        ms환경변수000 = ms환경변수000 + util.drSTR(Me.Width, 4)
        ms환경변수000 = ms환경변수000 + util.drSTR(Me.Top, 5)
        ms환경변수000 = ms환경변수000 + util.drSTR(Me.Left, 5)
        For i = 0 To LstPart.Columns.Count - 1
            ms환경변수000 = ms환경변수000 + util.drSTR(LstPart.Columns(i).Width, 3)
        Next
        For i = 0 To LstItem.Columns.Count - 1
            ms환경변수000 = ms환경변수000 + util.drSTR(LstItem.Columns(i).Width, 3)
        Next
        ' Written only when it differs from what was loaded, so an unchanged layout causes no
        ' write.
        If ms환경변수 <> ms환경변수000 Then
            util.cfg(ms환경화일, ms환경변수000)
        End If

        ' Both flags are written as Y or N; the reader treats anything but N as colour on, and
        ' only Y as totals on.
        ms환경변수000 = util.drSTR(pn대분류.Width, 3)
        ms환경변수000 = ms환경변수000 + util.StrIF(ctm계정색상표시.Checked, "Y", "N")
        ms환경변수000 = ms환경변수000 + util.StrIF(ctm건별합산표시.Checked, "Y", "N")
        If ms환경변수2 <> ms환경변수000 Then
            util.cfg(ms환경화일2, ms환경변수000)
        End If
    End Sub

    ''' <summary>
    ''' Counts this window in the shared modal-window counter; Form_Closed takes it back off, so the
    ''' two must stay paired.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        config.x모달창카운트 = config.x모달창카운트 + 1

        ' Each context menu item is enabled only when the user holds the permission codes it
        ' needs; the ledger and slip items each need two grants.
        ctm거래처수정.Enabled = config.ChkPass("GUR_RECVIEW", 2, "")
        ctm거래처조회.Enabled = config.ChkPass("GUR_READ", 4, "")
        ctm거래처최근거래.Enabled = config.ChkPass("ITEM_HIS4", 9, "")
        ctm거래처원장.Enabled = config.ChkPass("GURMAN", 1, "") And config.ChkPass("GUR_RECVIEW", 2, "")
        ctm전표수정.Enabled = config.ChkPass("GUN_E", 2, "") And config.ChkPass("SIN_E", 26, "")

        FpPart.VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        FpPart.HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded

        Me.FpPart.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        FpItem.VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        FpItem.HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        Me.FpItem.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

        ' The left list starts with one fixed blue row, 전 체, which stands for the full history;
        ' column 2 is hidden and later holds the name that the item sort uses.
        With LstPart
            .RowHeader.Visible = False
            .Rows.Default.Resizable = False
            .Protect = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            .DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
            .DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Left
            .OperationMode = OperationMode.SingleSelect
            .RowCount = 1
            .Cells(0, 0).Text = "전 체"
            .Cells(0, 0).ForeColor = Color.Blue
            .Columns(2).Visible = False
        End With

        mfpUTIL = New fp유틸(FpItem)

        ' Fifteen column definitions, each a cell type with an optional number picture; fp정의
        ' builds the grid's columns from this table.
        With mfpUTIL
            .spFIELD = New String(,) {{util_Farpoint.DTP, "", ""}, {util_Farpoint.VATNO, "", ""}, _
                                      {util_Farpoint.DATEXTBOX, "", ""}, {util_Farpoint.PR1, "", ""}, _
                                      {util_Farpoint.NAME, config.xxPICEA, ""}, {util_Farpoint.CODE, "", ""}, _
                                      {util_Farpoint.NUMBER, config.xxPICEA, ""}, {util_Farpoint.NUMBER, config.xxPICPR, ""}, _
                                      {util_Farpoint.NUMBER, config.xxPICGUM, ""}, {util_Farpoint.NUMBER, config.xxPICGUM, ""}, _
                                      {util_Farpoint.NAME, "", ""}, {util_Farpoint.NAME, "", ""}, _
                                      {util_Farpoint.NAME, "", ""}, {util_Farpoint.NAME, "", ""}, _
                                      {util_Farpoint.DATEXTBOX, "", ""}}
            .spEXTEND = New String(,) {}
            .fp정의(False, True)
        End With
        ' The cost column is shown, and filled by F재고이력, only when cfgFJUNINP5 is 5.
        If config.cfgFJUNINP5 <> 5 Then
            LstItem.Columns(mfpUTIL.pos("수량(원가)", True, True)).Visible = False
        End If

        LstItem.Columns(mfpUTIL.pos("포장", True, True)).Visible = MainUt.F특수업종(14)

        LstItem.Rows.Default.Resizable = False
        LstItem.OperationMode = OperationMode.SingleSelect

        ' cfgFCOLOR 0 gives the dark skin and the system background; any other value gives the
        ' yellow skin and the configured menu background.
        If config.cfgFCOLOR = 0 Then
            LstPart.ActiveSkin = util_Farpoint.BlackSkin
            LstItem.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else '---백그라운드 색깔
            LstPart.ActiveSkin = util_Farpoint.YellowSkin
            LstItem.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg메뉴바탕색
        End If

        ' A blank stored string falls back to its initial default, so every later fixed-position
        ' read has input.
        ms환경변수 = util.cfgRead(ms환경화일, ms환경초기, "")
        If ms환경변수.Trim = "" Then ms환경변수 = ms환경초기
        ms환경변수2 = util.cfgRead(ms환경화일2, ms환경초기2, "")
        If ms환경변수2.Trim = "" Then ms환경변수2 = ms환경초기2
        ' The arguments are cut from the first string: top from characters 9–13, left from 14–18,
        ' width from 5–8 and height from 1–4.
        MainUt.F폼조정_독립(Me, _
                            CInt(util.drVAL(util.SUBS(ms환경변수, 9, 5), True)), _
                            CInt(util.drVAL(util.SUBS(ms환경변수, 14, 5), True)), _
                            CInt(util.drVAL(util.SUBS(ms환경변수, 5, 4), True)), _
                            CInt(util.drVAL(util.SUBS(ms환경변수, 1, 4), True)), False)
        ' Column widths start at character 19, right after the 18 characters of window bounds.
        F환경변수읽기(util.SUBS(ms환경변수, 19, 10000000))

        ' mSHEET and mErrLog must exist before the first F재고이력 call, which uses them for the unit
        ' column, and before the 창고 header is copied below.
        mSHEET = New TIOSHEET
        mSHEET.fp정의()
        mErrLog = New Cilutil(mSHEET)
        mErrLog.F단위컬럼양식읽기()

        LstItem.ColumnHeader.Cells(0, mfpUTIL.pos("창고", True, True)).Text = mSHEET.fpS.ColumnHeader.Cells(0, mSHEET.f.pos("창고번호", True, True)).Text
        LstItem.ColumnHeader.Cells(0, mfpUTIL.pos("창고", True, True)).Font = Me.msvFONT
        LstItem.ColumnHeader.Cells(0, mfpUTIL.pos("창고", True, True)).HorizontalAlignment = CellHorizontalAlignment.Left

        LstItem.Columns(mfpUTIL.pos("창고", True, True)).Font = Me.msvFONT

        ' Initial load of the full history; it also builds the left list, because mbloaded is
        ' still false.
        F재고이력(0)
        ' Selects 전 체 so that the left list matches what was just loaded.
        LstPart.AddSelection(0, 0, 1, 1)
        LstPart.SetActiveCell(0, 0)
        Me.Cursor = Cursors.Arrow
        mbLOAD完 = True
    End Sub

    ''' <summary>
    ''' Reads column widths from the substring that follows the window bounds. LstPart column i sits
    ''' at characters i*3+1 to i*3+3, and LstItem columns are offset by the LstPart column count:
    ''' with LstPart's 3 columns, LstItem column 0 is at characters 10–12.
    ''' </summary>
    Private Sub F환경변수읽기(ByVal as환경변수 As String)

        Dim i As Integer
        Dim f As Integer
        Dim w As Integer

        For i = 0 To LstPart.Columns.Count - 1
            f = CInt(util.drVAL(util.SUBS(as환경변수, i * 3 + 1, 3), True))
            ' A stored 0, as in a layout that was never saved, becomes a width of 50.
            LstPart.Columns(i).Width = IIf(f = 0, 50, f) '--00는 초기값임
            LstPart.Columns(i).AllowAutoSort = True
        Next
        For i = 0 To LstItem.Columns.Count - 1
            f = CInt(util.drVAL(util.SUBS(as환경변수, (i + LstPart.Columns.Count) * 3 + 1, 3), True))
            LstItem.Columns(i).Width = IIf(f = 0, 50, f) '--00는 초기값임
            LstItem.Columns(i).AllowAutoSort = True
        Next

        ' The panel width comes from the second string; here too, 0 means 50.
        w = CInt(util.drVAL(util.SUBS(ms환경변수2, 1, 3), True))
        If w = 0 Then '--00는 초기값임
            Me.pn대분류.Width = 50
        Else
            Me.pn대분류.Width = w
        End If
        ' Colour display is on unless character 4 is N, so a missing flag leaves it on. Totals
        ' display needs an explicit Y in character 5, so a missing flag leaves it off.
        ctm계정색상표시.Checked = util.BooIF(util.SUBS(ms환경변수2, 4, 1) <> "N", True, False)
        ctm건별합산표시.Checked = util.BooIF(util.SUBS(ms환경변수2, 5, 1) = "Y", True, False)


    End Sub

    ''' <summary>
    ''' Loads the history grid. A positive 선택품명 narrows the query by that value in the 품명 column,
    ''' while 0 reads the history by 품번. The steps run in this order: date bound from permissions,
    ''' in/out restriction, year range, capped per-year queries, title, then either per-document
    ''' totals or one grid row per movement.
    ''' </summary>
    Private Sub F재고이력(Optional ByVal 선택품명 As Integer = 0)
        Me.Cursor = Cursors.WaitCursor
        Dim as품명 As String
        Dim li창고 As Integer
        Dim li거래처 As Integer
        Dim li코드 As Integer
        Dim ll지점자료 As Boolean
        Dim i As Integer
        Dim lirow As Integer
        Dim li항목행 As Integer
        Dim li품목행 As Integer
        Dim li지정이력개수 As Integer

        Dim lnMOVE As Integer


        ' The row cap counts in thousands: a stored COUNT of 0 gives 1000 rows, and 2 gives 3000.
        li지정이력개수 = CInt((util.cfg숫자("ITEM_HIS1", "COUNT", "") + 1) * 1000)

        Dim ll입고제한 As Boolean
        ' These two flags together decide the in/out restriction below.
        ll입고제한 = config.ChkPass("SIN_LISTVIEW", 71, "")
        Dim ll출고제한 As Boolean
        ll출고제한 = config.ChkPass("SIN_LISTVIEW", 72, "")

        Dim ls일시 As String

        ls일시 = ""
        ' The first granted permission among 50 to 59 sets the lower date bound, and 50 means no
        ' bound. If none is granted, the grid is emptied and loading stops after a notice.
        If config.ChkPass("ITEM_HIS2", 50, "") Then
            ls일시 = ""
        ElseIf config.ChkPass("ITEM_HIS2", 51, "") Then
            ls일시 = util.drLEFT(util.DTOC(config.x서버시계.AddYears(-1), False, 0), 2) + "0101"
        ElseIf config.ChkPass("ITEM_HIS2", 52, "") Then
            ls일시 = util.drLEFT(util.DTOC(config.x서버시계.AddMonths(-1), False, 0), 2) + "0101"
        ElseIf config.ChkPass("ITEM_HIS2", 53, "") Then
            ls일시 = util.drLEFT(util.DTOC(config.x서버시계.AddMonths(-1), False, 0), 5) + "0101"
        ElseIf config.ChkPass("ITEM_HIS2", 54, "") Then
            ls일시 = util.DTOC(config.x서버시계.AddDays(-31), False, 0)
        ElseIf config.ChkPass("ITEM_HIS2", 55, "") Then
            ls일시 = util.drLEFT(util.DTOC(config.x서버시계, False, 0), 5) + "0101"
        ElseIf config.ChkPass("ITEM_HIS2", 56, "") Then
            ls일시 = util.DTOC(config.x서버시계.AddDays(-7), False, 0)
        ElseIf config.ChkPass("ITEM_HIS2", 57, "") Then
            ls일시 = util.DTOC(config.x서버시계.AddDays(-3), False, 0)
        ElseIf config.ChkPass("ITEM_HIS2", 58, "") Then
            ls일시 = util.DTOC(config.x서버시계.AddDays(-1), False, 0)
        ElseIf config.ChkPass("ITEM_HIS2", 59, "") Then
            ls일시 = util.DTOC(config.x서버시계, False, 0)
        Else
            util.SIGN("20", 3, "조회기간을 지정하지않았습니다.", True, False, True)
            LstItem.RowCount = 0
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The bound is appended to every yearly query.
        If ls일시 <> "" Then
            ls일시 = " AND 일자>=" & ls일시
        End If

        ' A set LOT replaces the date bound with a LOT placeholder. Together with the placeholder
        ' added inside the loop, each query then has two, matched by the two parameters added
        ' before Fill.
        If LOT <> "" Then
            ls일시 = " AND LOT=?"
        End If

        Dim ls원장 As String

        ' Both grants mean no restriction; only 71 keeps 출고입고=2 rows; only 72 keeps 출고입고=1 rows;
        ' neither gives a notice and an empty grid without any query.
        If ll입고제한 And ll출고제한 Then
            ls원장 = ""
        ElseIf ll입고제한 Then
            ls원장 = " AND 출고입고=2 " '--입고만
        ElseIf ll출고제한 Then
            ls원장 = " AND 출고입고=1 " '--출고만
        Else
            util.SIGN("19", 2, "창고입고의 조회기능을 사용할수 없습니다.", True, False, True)
            LstItem.RowCount = 0
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        Dim cn창고이력 As OleDb.OleDbConnection
        Dim da창고이력 As OleDb.OleDbDataAdapter
        ' One connection serves every yearly query and both title lookups; it is closed before the
        ' grid is filled, and also on a query error.
        cn창고이력 = New OleDb.OleDbConnection(config.ConnStr)
        Dim lnc As String

        lnc = ""
        cn창고이력.Open()

        ' The branch restriction list is fetched once per load, on this connection, before the
        ' rows are filtered by it.
        If mLIKE.is지점고정 Then
            mLIKE.F사원_거래처검색(cn창고이력, New Integer() {config.x지점고정}, False)
        End If

        Dim rsYY As Integer

        '-----------------조회년도 루프
        Dim 시둘 As Integer
        Dim li조회년수 As Integer

        ' Years run from the current year down to svSTARTYEAR. A TRA_LISTVIEW COUNT above 0
        ' narrows this to that many recent years, never earlier than svSTARTYEAR: with COUNT 3 and
        ' current year Y, tables Y, Y-1 and Y-2 are read.
        rsYY = config.x서버시계.Year
        시둘 = config.svSTARTYEAR
        li조회년수 = CInt(util.cfg숫자("TRA_LISTVIEW", "COUNT", ""))
        If li조회년수 > 0 Then
            시둘 = config.x서버시계.Year - li조회년수 + 1
            If 시둘 < config.svSTARTYEAR Then 시둘 = config.svSTARTYEAR
        End If

        ' If a table for the following year is listed in x전체테이블, the loop starts at that year so
        ' that table is read as well.
        If util.StrASCAN(config.x전체테이블, "TRA" + util.cYY(rsYY + 1)) > -1 Then
            rsYY = rsYY + 1
        End If

        mdt창고이력 = New DataTable
        For i = rsYY To 시둘 Step -1

            as품명 = "SELECT *  FROM  TRA" + util.cYY(i) + "  WHERE  창고="
            ' Each query asks only for the rows still missing under the cap: a cap of 1000 with
            ' 700 rows already loaded gives TOP 300.
            as품명 = "SELECT TOP " & CStr(li지정이력개수 - mdt창고이력.Rows.Count) & " * FROM (" + as품명

            If 선택품명 > 0 Then
                as품명 = as품명 & CStr(miACTIVE) & ls원장 & " AND (품명=" & CStr(선택품명) & ")"
            Else
                as품명 = as품명 & CStr(miACTIVE) & ls원장 & " AND (품번=" & CStr(miACTIVE) & ")"
            End If
            ' Only one document filter applies, since the menu handlers keep exactly one item
            ' checked. The sales group is KIND 1, 3, 19 and 22 and the purchase group is 2, 4 and
            ' 23, the same groups used for the red and blue colouring below.
            If ctm수주만보기.Checked Then
                as품명 = as품명 + " AND KIND=" & CStr(config.xKIND.수주) '--수주만
            ElseIf ctm발주만보기.Checked Then
                as품명 = as품명 + " AND KIND=" & CStr(config.xKIND.발주) '--발주만
            ElseIf ctm견적만보기.Checked Then
                as품명 = as품명 + " AND KIND=" & CStr(config.xKIND.견적) '--견적만
            ElseIf ctm매출만보기.Checked Then
                as품명 = as품명 + " AND (KIND=1 OR KIND=3 OR KIND=19 OR KIND=22)"
            ElseIf ctm매입만보기.Checked Then
                as품명 = as품명 + " AND (KIND=2 OR KIND=4 OR KIND=23)"
            End If

            ' The staff restriction applies only when a staff code is fixed and the GURMAN
            ' organisation setting is 0.
            If config.x사원고정 <> 0 And util.cfg숫자("GURMAN", "조직고정", "") = 0 Then
                as품명 = as품명 + " AND 사원고정=" & CStr(config.x사원고정)
            End If

            If LOT <> "" Then
                as품명 = as품명 + " AND LOT=?"
            End If

            as품명 = as품명 + ls일시
            as품명 = as품명 + ")"

            ' A failing query closes the connection, restores the cursor, shows the error text and
            ' abandons the load, leaving the grid as it was.
            Try
                da창고이력 = New OleDb.OleDbDataAdapter(as품명, cn창고이력)
                If LOT <> "" Then
                    da창고이력.SelectCommand.Parameters.AddWithValue("?", LOT)
                    da창고이력.SelectCommand.Parameters.AddWithValue("?", LOT)
                End If
                da창고이력.Fill(mdt창고이력)
            Catch Err As Exception
                cn창고이력.Close()
                Me.Cursor = Cursors.Arrow
                MsgBox(Err.Message)
                Exit Sub
            End Try

            ' Older years stop being read once the cap is met, so the oldest movements are the
            ' ones dropped.
            If mdt창고이력.Rows.Count >= li지정이력개수 Then
                Exit For
            End If
        Next

        Dim l창고 As Decimal
        ' Element 1 of the returned stock array is shown as the on-hand quantity in the title.
        l창고 = C본사재고.F본사재고(False, miACTIVE, -1, False)(1)

        ' The title format is [name / code] quantity. The print preview splits this text on [ and
        ' ] for its subtitles, so both must change together.
        Text = "["
        Text = Text & ItemUT.ItemReadFast(cn창고이력, "품명", miACTIVE, True, False)
        Text = Text & " / "
        Text = Text & ItemUT.ItemReadFast(cn창고이력, "품번", miACTIVE, False, False)
        Text = Text & "] "
        Text = Text & util.TRA(l창고, config.xxPICEA, "", -1, -1)

        cn창고이력.Close()

        ' On a rebuild, the left list is cut back to its 전 체 row before new items are added.
        If mbloaded = False Then LstPart.RowCount = 1

        LstItem.RowCount = 0

        ' In both display modes, rows are read through the default view sorted by 일자.
        mdt창고이력.DefaultView.Sort = "일자"
        ' Totals mode replaces the per-row listing entirely and returns here, so in that mode the
        ' left list is not rebuilt and mbloaded is not set.
        If ctm건별합산표시.Checked Then
            F건별합산표시(mdt창고이력)
            Exit Sub
        Else
            For lirow = 0 To mdt창고이력.DefaultView.Count - 1
                With mdt창고이력.DefaultView.Item(lirow)
                    li코드 = CInt(.Item("KIND"))
                    lnMOVE = CInt(.Item("SUIBYUN"))
                    li거래처 = CInt(.Item("거래처코드"))
                    li창고 = CInt(.Item("창고"))
                    as품명 = CStr(.Item("입출처"))

                    ' A row is shown unless branch restriction is on and neither its customer code
                    ' nor its warehouse is in the allowed list.
                    ll지점자료 = True
                    '--지점고정
                    If mLIKE.is지점고정 Then
                        If mLIKE.al거래처코드.IndexOf(li거래처) > -1 Or _
                           mLIKE.al거래처코드.IndexOf(li창고) > -1 Then
                            '--지정된거래처
                        Else
                            ll지점자료 = False
                        End If
                    End If
                    If ll지점자료 Then
                        LstItem.RowCount = LstItem.RowCount + 1
                        li항목행 = LstItem.RowCount - 1

                        LstItem.Cells(li항목행, mfpUTIL.pos("년월일", True, True)).Text = CStr(.Item("일자"))
                        LstItem.Cells(li항목행, mfpUTIL.pos("구분", True, True)).Text = CStr(.Item("번호"))
                        LstItem.Cells(li항목행, mfpUTIL.pos("수량", True, True)).Text = MainUt.KSTR2(CInt(.Item("KIND")), CDec(.Item("SUIBYUN")))
                        ' With colour display on, xKindColor supplies the 구분 background and the 수량
                        ' foreground, and a negative SUIBYUN turns the cost, amount, movement and
                        ' packing cells red. With it off, only kinds 3 and 4 with a negative
                        ' movement redden the packing cell, and the 구분 text is red for the sales
                        ' group and blue for the purchase group.
                        If ctm계정색상표시.Checked Then
                            LstItem.Cells(li항목행, mfpUTIL.pos("구분", True, True)).BackColor = MainUt.xKindColor(li코드)(0)
                            LstItem.Cells(li항목행, mfpUTIL.pos("수량", True, True)).ForeColor = MainUt.xKindColor(li코드)(1)
                            If .Item("SUIBYUN") < 0 Then
                                LstItem.Cells(li항목행, mfpUTIL.pos("수량(원가)", True, True)).ForeColor = Color.Red
                                LstItem.Cells(li항목행, mfpUTIL.pos("금액", True, True)).ForeColor = Color.Red
                                LstItem.Cells(li항목행, mfpUTIL.pos("이동", True, True)).ForeColor = Color.Red
                                LstItem.Cells(li항목행, mfpUTIL.pos("포장", True, True)).ForeColor = Color.Red
                            End If
                        Else
                            LstItem.Cells(li항목행, mfpUTIL.pos("구분", True, True)).BackColor = Color.White
                            LstItem.Cells(li항목행, mfpUTIL.pos("수량", True, True)).ForeColor = Color.Black
                            If (.Item("KIND") = 3 Or .Item("KIND") = 4) And .Item("SUIBYUN") < 0 Then
                                LstItem.Cells(li항목행, mfpUTIL.pos("포장", True, True)).ForeColor = Color.Red
                            End If
                            If li코드 = 1 Or li코드 = 3 Or li코드 = 19 Or li코드 = 22 Then
                                LstItem.Cells(li항목행, mfpUTIL.pos("구분", True, True)).ForeColor = Color.Red
                            ElseIf li코드 = 2 Or li코드 = 4 Or li코드 = 23 Then
                                LstItem.Cells(li항목행, mfpUTIL.pos("구분", True, True)).ForeColor = Color.Blue
                            End If
                        End If
                        ' When 출전화 has text, the date and 이동전화 cells each combine two fields
                        ' with a space; otherwise each takes a single field.
                        If util.NullToStr(.Item("출전화")).Trim.Length > 0 Then
                            LstItem.Cells(li항목행, mfpUTIL.pos("년월일", True, True)).Text = util.NullToStr(.Item("출하일")) + " " + util.NullToStr(.Item("출전화"))
                            LstItem.Cells(li항목행, mfpUTIL.pos("수량", True, True)).Text = CStr(.Item("출전화및차번"))
                            LstItem.Cells(li항목행, mfpUTIL.pos("이동전화", True, True)).Text = util.NullToStr(.Item("이동전화")) + " " + util.NullToStr(.Item("이동전주소1"))
                        Else
                            LstItem.Cells(li항목행, mfpUTIL.pos("년월일", True, True)).Text = util.NullToStr(.Item("출하일")) '--노전표
                            LstItem.Cells(li항목행, mfpUTIL.pos("수량", True, True)).Text = CStr(.Item("출전화및차번"))
                            LstItem.Cells(li항목행, mfpUTIL.pos("이동전화", True, True)).Text = util.NullToStr(.Item("이동전화")) '--노전표
                        End If

                        ' The movement uses the quantity picture and the balance the price
                        ' picture, while the two amounts go through TRG with a fixed format.
                        LstItem.Cells(li항목행, mfpUTIL.pos("이동", True, True)).Text = util.TRA(CDec(.Item("SUIBYUN")), config.xxPICEA, "", -1, -1)
                        If config.cfgFJUNINP5 = 5 Then
                            LstItem.Cells(li항목행, mfpUTIL.pos("수량(원가)", True, True)).Text = util.TRA(CDec(.Item("원가금액")), config.xxPICEA, "", -1, -1)
                        End If
                        LstItem.Cells(li항목행, mfpUTIL.pos("잔고", True, True)).Text = util.TRA(CDec(.Item("잔고")), config.xxPICPR, "", -1, -1)
                        LstItem.Cells(li항목행, mfpUTIL.pos("부가된금액(잔고)", True, True)).Text = util.TRG(MainUt.PANVAT(CDec(.Item("잔고분금액")), CDec(.Item("잔고분부가가치"))), "%%%%%%30%%%%%%", "%30%")
                        LstItem.Cells(li항목행, mfpUTIL.pos("금액", True, True)).Text = util.TRG(CDec(.Item("금액")), "%%%%%%30%%%%%%", "%30%")
                        LstItem.Cells(li항목행, mfpUTIL.pos("적요", True, True)).Text = CStr(.Item("적요"))
                        LstItem.Cells(li항목행, mfpUTIL.pos("번호", True, True)).Text = util.NullToStr(.Item("번호"))
                        LstItem.Cells(li항목행, mfpUTIL.pos("KIND", True, True)).Text = CStr(li코드)

                        ' The unit cell that follows is filled by letting mErrLog process this
                        ' view row, then copying the 단위 text from mSHEET's first row, starting at
                        ' its second character.
                        LstItem.Cells(li항목행, mfpUTIL.pos("제품코드", True, True)).Text = util.NullToStr(.Item("제품코드"))

                        '단위처리
                        mErrLog.F단위컬럼레코드(0, mdt창고이력.DefaultView.Item(lirow), Nothing)

                        '단위처리영역
                        LstItem.Cells(li항목행, mfpUTIL.pos("단위", True, True)).Text = util.SUBS(mSHEET.fpS.Cells(0, mSHEET.f.pos("단위", True, True)).Text, 2, 10000000)

                        Dim _
                            ll있다 As Boolean

                        ll있다 = False

                        ' On a rebuild, each distinct 품번 met in the history is added once to the
                        ' left list, with its 대분류, its code and a name from F순상호; the list is
                        ' searched linearly for every history row.
                        If Not mbloaded Then
                            For i = 0 To LstPart.RowCount - 1

                                If util.drVAL(LstPart.Cells(i, 1).Text, True) = .Item("품번") Then

                                    ll있다 = True

                                End If

                            Next i

                            If Not ll있다 Then

                                LstPart.RowCount = LstPart.RowCount + 1
                                li품목행 = LstPart.RowCount - 1

                                LstPart.Cells(li품목행, 0).Text = util.NullToStr(.Item("대분류"))

                                LstPart.Cells(li품목행, 1).Text = CStr(.Item("품번"))

                                LstPart.Cells(li품목행, 2).Text = MainUt.F순상호(util.NullToStr(.Item("품명")))

                            End If

                        End If
                    End If
                End With
            Next lirow
        End If

        ' The first grid cell is selected. On a rebuild, the item rows are sorted by the hidden
        ' name column starting at row 1, so 전 체 stays on top.
        If LstItem.RowCount > 0 Then

            LstItem.AddSelection(0, 0, 1, 1)
            LstItem.SetActiveCell(0, 0)
            If mbloaded = False Then
                Dim s1(0) As SortInfo

                s1(0) = New SortInfo(2, True, System.Collections.Comparer.Default)

                LstPart.SortRows(1, LstPart.RowCount - 1, s1)
            End If
        End If
        mbloaded = True
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub LstPart_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        F품목선택()
    End Sub

    ''' <summary>
    ''' Reloads the grid for the code in column 1 of the active left-list row; an empty list does
    ''' nothing.
    ''' </summary>
    Sub F품목선택()
        Dim _
            liActive As Integer

        liActive = LstPart.ActiveRowIndex
        If LstPart.RowCount = 0 Then Exit Sub

        F재고이력(CInt(util.drVAL(LstPart.Cells(liActive, 1).Text, True)))
    End Sub

    ''' <summary>
    ''' Runs once, 10 ms after start: it hides bt더미, focuses the grid and stops itself, and only
    ''' then turns on key preview.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        bt더미.Visible = False
        FpItem.Focus()
        Me.Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub

    Private Sub FpItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Enter or Escape on either grid closes the form.
    ''' </summary>
    Private Sub FpItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub FpPart_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpPart.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub FpItem_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        Dim RowIndex As Integer

        If LstItem.RowCount = 0 Then Exit Sub

        RowIndex = e.Row

        ' A right click first moves the active cell and the selection to the clicked row, so the
        ' context menu items act on that row.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            LstItem.SetActiveCell(RowIndex, 0)
            LstItem.AddSelection(RowIndex, 0, 1, 1)
        End If
    End Sub

    Private Sub FpItem_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellDoubleClick
        Call F선택행실행(e.Row, False)
    End Sub

    ''' <summary>
    ''' Acts on the product code in the given row; a zero code or an empty grid does nothing. With
    ''' auto전표로 set, the code opens GUR_HIS modally. Otherwise it toggles: if a specific item is
    ''' active on the left, the full history is reloaded and 전 체 selected; if 전 체 is active, the
    ''' left row with the matching code is selected, centred and its history loaded, and nothing
    ''' happens when no row matches.
    ''' </summary>
    Private Sub F선택행실행(ByVal _row As Integer, Optional ByVal auto전표로 As Boolean = False)
        Dim li품번 As Integer
        Dim i As Integer
        Dim liACTIVE As Integer

        li품번 = CInt(util.drVAL(LstItem.Cells(_row, mfpUTIL.pos("제품코드", True, True)).Text, True))
        If li품번 = 0 Or LstItem.RowCount = 0 Then Exit Sub

        If auto전표로 Then
            Dim myFORM As New GUR_HIS(li품번, 0)

            myFORM.MinimizeBox = False
            myFORM.ShowDialog()
        Else
            If LstPart.ActiveRowIndex > 0 Then
                F재고이력(0)
                LstPart.SetActiveCell(0, 0)
                LstPart.AddSelection(0, 0, 1, 1)
                FpPart.ShowRow(0, 0, VerticalPosition.Center)
            Else
                liACTIVE = -1
                For i = 0 To LstPart.RowCount - 1
                    If util.drVAL(LstPart.Cells(i, 1).Text, True) = li품번 Then
                        liACTIVE = i
                        Exit For
                    End If
                Next
                If liACTIVE > -1 Then
                    LstPart.SetActiveCell(liACTIVE, 0)
                    LstPart.AddSelection(liACTIVE, 0, 1, 1)
                    FpPart.ShowRow(0, liACTIVE, VerticalPosition.Center)
                    F재고이력(li품번)
                End If
            End If
        End If
    End Sub

    Private Sub Form_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        config.x모달창카운트 = config.x모달창카운트 - 1
    End Sub

    ''' <summary>
    ''' The whole-number value of the active row's 금액 cell is passed to the ledger as its customer;
    ''' a zero or negative value shows a notice instead.
    ''' </summary>
    Private Sub ctm거래처원장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처원장.Click
        Dim li = LstItem.ActiveRowIndex
        Dim lic = CInt(util.drVAL(LstItem.Cells(li, mfpUTIL.pos("금액", True, True)).Text, True))

        If lic > 0 Then
            Dim frm As GURMAN
            frm = New GURMAN()
            frm.mCust = lic
            frm.is모달폼 = True
            frm.MinimizeBox = False
            frm.ShowDialog()
        Else
            util.SIGN("31", 2, "거래처가 선택되지 않았습니다.", True, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Works like a double-click, except that it always opens GUR_HIS.
    ''' </summary>
    Private Sub ctm거래처최근거래_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처최근거래.Click
        Call F선택행실행(LstItem.ActiveRowIndex, True)
    End Sub

    ''' <summary>
    ''' Opens the customer screen for the active row's product code; the ctm거래처조회 handler below does
    ''' the same using the 거래처 column.
    ''' </summary>
    Private Sub ctm거래처수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처수정.Click
        Dim li = LstItem.ActiveRowIndex
        Dim lic = CInt(util.drVAL(LstItem.Cells(li, mfpUTIL.pos("제품코드", True, True)).Text, True))

        If lic = 0 Then
            MsgBox("제품이 선택되지 않았습니다.")
            Exit Sub
        End If
        Dim frm = MainUt.F거래처화면("거래처조회", lic, 0, 0)
        frm.MinimizeBox = False
        frm.ShowDialog()

    End Sub

    Private Sub ctm거래처조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처조회.Click
        Dim li = LstItem.ActiveRowIndex
        Dim lic = CInt(util.drVAL(LstItem.Cells(li, mfpUTIL.pos("거래처", True, True)).Text, True))


        If lic = 0 Then
            MsgBox("제품이 선택되지 않았습니다.")
            Exit Sub
        End If
        Dim frm = MainUt.F거래처화면("거래처조회", lic, 0, 0)
        frm.MinimizeBox = False
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the slip for the active row without blocking, keyed by its 번호 text and KIND value; an
    ''' empty grid or a KIND of 0 shows a notice instead.
    ''' </summary>
    Private Sub ctm전표수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전표수정.Click
        If LstItem.RowCount = 0 Then
            util.SIGN("42", 2, "전표가 선택되지 않았습니다.현재전표가 없습니다.", True, False, True)
            Exit Sub
        End If

        Dim li번호 As Integer
        Dim ls구분 As String
        Dim li원장 As Integer
        Dim fm거래명세서 As TIOSHEET

        li번호 = LstItem.ActiveRowIndex
        ls구분 = LstItem.Cells(li번호, mfpUTIL.pos("번호", True, True)).Text

        li원장 = CInt(util.drVAL(LstItem.Cells(li번호, mfpUTIL.pos("KIND", True, True)).Text, True))
        If li원장 = 0 Then
            util.SIGN("50", 2, "전표가 사열되지 않았습니다. 전표들 클릭후 다시..", True, False, True)
            Exit Sub
        End If

        fm거래명세서 = New TIOSHEET(ls구분, li원장)
        ' With the GUN_E 배경색 setting at 0, the slip becomes an MDI child of the main form;
        ' otherwise it opens as a free window.
        If util.cfg숫자("GUN_E", "배경색", "") = 0 Then
            fm거래명세서.MdiParent = config.n메인폼

        End If
        fm거래명세서.WindowState = FormWindowState.Normal
        fm거래명세서.Show()
        fm거래명세서.Focus()
    End Sub


    ''' <summary>
    ''' The six filter items act as one radio group: each handler checks itself, clears the others,
    ''' forces a left-list rebuild and reloads the full history.
    ''' </summary>
    Private Sub ctm전체보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전체보기.Click
        ctm전체보기.Checked = True
        ctm매출만보기.Checked = False
        ctm매입만보기.Checked = False
        ctm견적만보기.Checked = False
        ctm수주만보기.Checked = False
        ctm발주만보기.Checked = False


        mbloaded = False
        F재고이력(0)
    End Sub



    Private Sub ctm매출만보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm매출만보기.Click
        ctm전체보기.Checked = False
        ctm매출만보기.Checked = True
        ctm매입만보기.Checked = False
        ctm견적만보기.Checked = False
        ctm수주만보기.Checked = False
        ctm발주만보기.Checked = False


        mbloaded = False
        F재고이력(0)
    End Sub


    Private Sub ctm매입만보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm매입만보기.Click
        ctm전체보기.Checked = False
        ctm매출만보기.Checked = False
        ctm매입만보기.Checked = True
        ctm견적만보기.Checked = False
        ctm수주만보기.Checked = False
        ctm발주만보기.Checked = False


        mbloaded = False
        F재고이력(0)
    End Sub


    Private Sub ctm견적만보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm견적만보기.Click
        ctm전체보기.Checked = False
        ctm매출만보기.Checked = False
        ctm매입만보기.Checked = False
        ctm견적만보기.Checked = True
        ctm수주만보기.Checked = False
        ctm발주만보기.Checked = False


        mbloaded = False
        F재고이력(0)
    End Sub

    Private Sub ctm수주만보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm수주만보기.Click
        ctm전체보기.Checked = False
        ctm매출만보기.Checked = False
        ctm매입만보기.Checked = False
        ctm견적만보기.Checked = False
        ctm수주만보기.Checked = True
        ctm발주만보기.Checked = False


        mbloaded = False
        F재고이력(0)
    End Sub


    Private Sub ctm발주만보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm발주만보기.Click
        ctm전체보기.Checked = False
        ctm매출만보기.Checked = False
        ctm매입만보기.Checked = False
        ctm견적만보기.Checked = False
        ctm수주만보기.Checked = False
        ctm발주만보기.Checked = True


        mbloaded = False
        F재고이력(0)
    End Sub

    ''' <summary>
    ''' Toggles colour display and reloads for the item active in the left list; that list is not
    ''' rebuilt, so its selection stays.
    ''' </summary>
    Private Sub ctm계정색상표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm계정색상표시.Click
        Me.ctm계정색상표시.Checked = Not Me.ctm계정색상표시.Checked
        Dim liActive As Integer
        liActive = LstPart.ActiveRowIndex
        If LstPart.RowCount = 0 Then Exit Sub

        F재고이력(CInt(util.drVAL(LstPart.Cells(liActive, 1).Text, True)))

    End Sub

    ''' <summary>
    ''' Modal print preview whose own sheet is swapped for a copy of the grid made by fpClone; the
    ''' preview is registered in al독립폼 before it is shown.
    ''' </summary>
    Private Sub ctm인쇄엑셀_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm인쇄엑셀.Click
        Dim fr출력 As New frmPRINT()
        config.al독립폼.Add(New Object() {fr출력, ""})
        fr출력.Text = "출력미리보기"
        fr출력.Title = fr출력.Text
        ' The subtitles are cut from this form's title by splitting on [ and ], so they depend on
        ' the title format set in F재고이력.
        fr출력.SubTitle = New String() {util.STRT(util.drSPLIT(Me.Text, "[", 2, 1000)(0), "", ""), util.drSPLIT(Me.Text, "]", 2, 1000)(1)}
        fr출력.c환경폭디폴트 = "제목bbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbb"
        fr출력.c환경폰트디폴트 = "1turtle buildings"
        fr출력.fp.Sheets.Remove(fr출력.fpS)
        fr출력.fp.Sheets.Add(fpUTIL.fpClone(LstItem))
        fr출력.ShowDialog()

    End Sub

    ''' <summary>
    ''' Ignored until Form_Load finishes; otherwise it toggles per-document totals and reloads the
    ''' full history.
    ''' </summary>
    Private Sub ctm건별합산표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm건별합산표시.Click
        If mbLOAD完 = False Then Exit Sub
        Me.ctm건별합산표시.Checked = Not Me.ctm건별합산표시.Checked
        F재고이력(0)
    End Sub


    ''' <summary>
    ''' Collapses the loaded rows into one grid row per key, made of 번호 followed by 단가. Each group
    ''' slot holds: 0 the key, 1 the display kind, 2 the index of its first view row, 6 accumulated
    ''' text, 8 summed SUIBYUN, 9 summed 금액, 10 the row count. Groups keep the order in which their
    ''' keys first appear in the date-sorted view.
    ''' </summary>
    Private Sub F건별합산표시(ByVal _dt As DataTable)
        Dim _ary(,) As Object
        Dim _str As String
        Dim _Rindex As Integer
        Dim _window As Decimal
        Dim _lot As Decimal
        Dim _won As Decimal
        Dim i As Integer
        Dim _NewIndex As Integer
        Dim _index As Integer
        Dim _kindCode As Integer
        Dim _kindGroup As Integer
        Dim _sign As String

        Dim num1 As Decimal
        Dim mysale As Decimal
        Dim myBYE As Decimal
        Dim mysalewon As Decimal
        Dim myByewon As Decimal
        Dim mysale금액 As Decimal
        Dim myBYE금액 As Decimal
        Dim mysalewon금액 As Decimal
        Dim myByewon금액 As Decimal

        ' Starts with no groups; the upper bound of dimension 1 is -1, so the first key search
        ' does not run.
        _ary = New Object(-1, -1) {}

        _sign = "☆"

        For _Rindex = 0 To _dt.DefaultView.Count - 1
            With _dt.DefaultView.Item(_Rindex)
                _kindCode = CInt(.Item("KIND"))
                _window = CDec(.Item("SUIBYUN"))
                _lot = CDec(.Item("금액"))
                _won = CDec(.Item(""))

                Select Case _kindCode
                    Case 1, 3, 19, 22
                        mysale = mysale + ILUTIL.BUHO(_sign, _lot)
                        mysalewon = mysalewon + ILUTIL.BUHO(_sign, _won)
                        If _window < 0 Then
                            mysale금액 = mysale금액 + ILUTIL.BUHO(_sign, _lot) * -1
                            mysalewon금액 = mysalewon금액 + ILUTIL.BUHO(_sign, _won) * -1
                        End If
                    Case 2, 4, 23
                        myBYE = myBYE + ILUTIL.BUHO(_sign, _lot)
                        myByewon = myByewon + ILUTIL.BUHO(_sign, _won)
                        If _window < 0 Then
                            myBYE금액 = myBYE금액 + ILUTIL.BUHO(_sign, _lot) * -1
                            myByewon금액 = myByewon금액 + ILUTIL.BUHO(_sign, _won) * -1
                        End If
                End Select

                ' Linear search over the existing keys; rows with the same key need not be
                ' adjacent.
                _index = -1
                For i = 0 To _ary.GetUpperBound(1)
                    If _ary(0, i) = .Item("번호") & .Item("단가") Then
                        _index = i
                        Exit For
                    End If
                Next
                If _index = -1 Then

                    ' Grows the slot array by one group column while keeping the earlier groups.
                    ReDim Preserve _ary(10, _NewIndex)

                    _index = _NewIndex

                    _ary(0, _index) = .Item("번호") & .Item("단가")

                    ' Kind 99 is shown as 본조, and kind 98 as 협이 for a positive 단가 or 협조 otherwise;
                    ' every other kind is shown as itself.
                    Select Case _kindCode
                        Case 99
                            _ary(1, _index) = config.xKIND.본조
                        Case 98
                            If .Item("단가") > 0 Then
                                _ary(1, _index) = config.xKIND.협이
                            Else
                                _ary(1, _index) = config.xKIND.협조
                            End If
                        Case Else
                            _ary(1, _index) = .Item("KIND")
                    End Select

                    _ary(2, _index) = _Rindex
                    _ary(6, _index) = .Item("출하전화")
                    _ary(8, _index) = 0
                    _ary(9, _index) = 0
                    _ary(10, _index) = 0

                    _NewIndex = _NewIndex + 1
                End If
                _kindGroup = CInt(_ary(1, _index))
                ' Rows whose KIND equals _kindGroup add their movement and amount to the group.
                ' Other rows instead append a kind label, the formatted amount and 출전화 to the
                ' slot-6 text, separated by commas.
                If .Item("KIND") = _kindGroup Then '//동일KIND에서만 합산
                    _ary(8, _index) = _ary(8, _index) + .Item("SUIBYUN")
                    _ary(9, _index) = _ary(9, _index) + .Item("금액")
                Else
                    _ary(6, _index) = util.TRIM(CStr(_ary(6, _index))) + "," + MainUt.KSTR2(CInt(.Item("KIND")), 0) + _
                                      util.TRA(CDec(.Item("금액")), config.xxPICGUM, "", -1, -1).Trim + .Item("출전화")
                End If
                ' Every row counts toward the group, whether or not it was summed.
                _ary(10, _index) = _ary(10, _index) + 1

            End With
        Next

        LstItem.RowCount = 0

        For i = 0 To _ary.GetUpperBound(1)
            LstItem.RowCount = LstItem.RowCount + 1

            _Rindex = LstItem.RowCount - 1
            ' The key is split after 8 characters: the first 8 go to 년월일, and the rest is read as
            ' an integer for 구분.
            _NewIndex = CInt(util.SUBS(CStr(_ary(0, i)), 9, 10000000))

            LstItem.Cells(_Rindex, mfpUTIL.pos("년월일", True, True)).Value = util.drLEFT(CStr(_ary(0, i)), 8)
            LstItem.Cells(_Rindex, mfpUTIL.pos("구분", True, True)).Value = _NewIndex
            LstItem.Cells(_Rindex, mfpUTIL.pos("수량", True, True)).Text = MainUt.KSTR2(CInt(_ary(1, i)), 0)

            If Me.ctm계정색상표시.Checked Then
                LstItem.Cells(_Rindex, mfpUTIL.pos("구분", True, True)).BackColor = MainUt.xKindColor(CInt(_ary(1, i)))(0)
                LstItem.Cells(_Rindex, mfpUTIL.pos("구분", True, True)).ForeColor = MainUt.xKindColor(CInt(_ary(1, i)))(1)
            Else
                LstItem.Cells(_Rindex, mfpUTIL.pos("구분", True, True)).BackColor = Color.White
                LstItem.Cells(_Rindex, mfpUTIL.pos("구분", True, True)).ForeColor = Color.Black
            End If

            _index = CInt(_ary(2, i))

            ' The text fields come from the group's first row.
            With _dt.DefaultView.Item(_index).Row

                _kindCode = System.Convert.ToInt32(util.NullToNum(.Item("KIND")))
                num1 = util.NullToNum(.Item("수량"))

                LstItem.Cells(_Rindex, mfpUTIL.pos("입출처", True, True)).Text = util.NullToStr(.Item("입출처"))

                If util.NullToStr(.Item("차량번호")).Trim.Length > 0 Then
                    LstItem.Cells(_Rindex, mfpUTIL.pos("출전화및차번", True, True)).Text = util.NullToStr(.Item("차량번호")) + " " + util.NullToStr(.Item("출전화"))
                    LstItem.Cells(_Rindex, mfpUTIL.pos("이동전화", True, True)).Text = CStr(.Item("이동전화"))
                    LstItem.Cells(_Rindex, mfpUTIL.pos("이동전화", True, True)).Text = util.NullToStr(.Item("도착전화")) + " " + util.NullToStr(.Item("도착전주소1"))
                Else
                    LstItem.Cells(_Rindex, mfpUTIL.pos("출전화및차번", True, True)).Text = util.NullToStr(.Item("차량번호"))
                    LstItem.Cells(_Rindex, mfpUTIL.pos("이동전화", True, True)).Text = CStr(.Item("이동전화"))
                    LstItem.Cells(_Rindex, mfpUTIL.pos("이동전화", True, True)).Text = util.NullToStr(.Item("도착전화"))
                End If

                ' Kinds 7 and 8 prefix the product code cell with BISTR of the 수량 value.
                If _kindCode = 8 Or _kindCode = 7 Then
                    _str = MainUt.BISTR(System.Convert.ToInt32(num1), 5, 0, "").Trim
                Else
                    _str = ""
                End If
            End With

            ' A group of three rows reads "2건 합산" after that prefix, counting the rows beyond the
            ' first.
            If _ary(10, i) > 1 Then
                LstItem.Cells(_Rindex, mfpUTIL.pos("제품코드", True, True)).Text = _str + " " + _
                                       util.PSTR(CDec(_ary(10, i) - 1)) + "건 합산"
            Else
                LstItem.Cells(_Rindex, mfpUTIL.pos("제품코드", True, True)).Text = _str


            End If

            LstItem.Cells(_Rindex, mfpUTIL.pos("년월일", True, True)).Text = CStr(_ary(6, i))
            LstItem.Cells(_Rindex, mfpUTIL.pos("적요", True, True)).Text = util.NullToStr(_dt.DefaultView.Item(_index).Row.Item("품명"))
            LstItem.Cells(_Rindex, mfpUTIL.pos("금액", True, True)).Text = util.TRG(CDec(_ary(9, i)), "%%%%%%30%%%%%%", "%30%")
            ' The cost cell shows the summed movement plus the summed amount.
            LstItem.Cells(_Rindex, mfpUTIL.pos("수량(원가)", True, True)).Text = util.TRG(CDec(_ary(8, i) + _ary(9, i)), "%%%%%%30%%%%%%", "%30%")
        Next

        If LstItem.RowCount > 0 Then
            LstItem.AddSelection(0, 0, 1, 1)
            LstItem.SetActiveCell(0, 0)
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Enter (key value 13) in the search box runs the search.
        If e.KeyValue <> 13 Then Return
        bt검색_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Searches sheet 0 of FpItem for the box text, starting at the row after the active one, or at
    ''' the top after a miss. A hit becomes the only selection and is centred on screen; a miss
    ''' shows a notice and makes the next search restart at row 0.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Dim liSelect검색 As Integer = 0
        Dim rowIndex As Integer
        Dim columnIndex As Integer
        rowIndex = -1
        columnIndex = -1
        Dim row As Integer
        With LstItem
            row = .ActiveRow.Index + 1
            If mbNotFoundA Then row = 0

            Me.FpItem.Search(liSelect검색, tb검색.Text _
            , False, True _
            , False, True, row, 0 _
            , .RowCount - 1, .ColumnCount - 1, rowIndex, columnIndex)
        End With
        If rowIndex > -1 And columnIndex > -1 Then
            With LstItem
                .RemoveSelection(0, 0, LstItem.RowCount, LstItem.ColumnCount)
                .SetActiveCell(rowIndex, columnIndex)
                .AddSelection(rowIndex, columnIndex, 1, 1)
            End With
            Me.FpItem.ActiveSheetIndex = liSelect검색
            Me.FpItem.ShowRow(0, rowIndex, VerticalPosition.Center)
            mbNotFoundA = False
            Me.FpItem.Focus()
            Return
        End If
        row = 0

        util.SIGN("찾을수 없습니다.", 2, tb검색.Text, True, False, True)
        mbNotFoundA = True
    End Sub


    ''' <summary>
    ''' Works the same as double-clicking the active row.
    ''' </summary>
    Private Sub ctm거래처품목최근거래_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처품목최근거래.Click
        F선택행실행(LstItem.ActiveRowIndex, False)
    End Sub


End Class
