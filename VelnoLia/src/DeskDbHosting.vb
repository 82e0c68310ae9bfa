Imports dsnet
Public Class DeskDbHosting

    ''' <summary>
    ''' Customer code to preselect, set by the caller before the form loads; any value above zero
    ''' fills the customer labels, the search box and the user count in DeskDbHosting_Load.
    ''' </summary>
    Public p거래처코드 As Integer

    ''' <summary>
    ''' Term choices bound to cb사용기한; each entry's text is later passed to AddMonths, so entries
    ''' must convert to whole month counts, and DeskDbHosting_Load selects index 5, so at least six
    ''' entries are needed.
    ''' </summary>
    Dim a사용기한() As String
    Dim w예비 As Integer
    ''' <summary>
    ''' Layout string read from config in 폼위치설정; bt종료_Click compares its freshly built string
    ''' against this and writes config only when they differ.
    ''' </summary>
    Dim w폼설정값 As String
    ''' <summary>
    ''' Fallback layout used when the stored setting is missing or blank.
    ''' </summary>
    Dim w폼설정기본값 As String
    Dim w폼설정키 As String
    ''' <summary>
    ''' Tail of the layout string from character 19 on, three characters per grid column width.
    ''' </summary>
    Dim w칼럼폭설정 As String
    ''' <summary>
    ''' Set by Fps_EditChange when an editable cell changes and cleared by Fp업뎃 once the marked rows
    ''' are written, so a leave event with no edit costs nothing.
    ''' </summary>
    Dim b수정됨 As Boolean
    Dim b로드완료 As Boolean
    ''' <summary>
    ''' Passed to MAINUT3.G_EDIT on each customer lookup; becomes True after the first lookup and is
    ''' reset to False when the lookup is started with Enter in the search box.
    ''' </summary>
    Dim b거래처선택 As Boolean
    ''' <summary>
    ''' Column layout helpers for the two grids; fpUtil.pos maps a column key to its index and is
    ''' used for both Fps and Fps2, which only works because both share one field list.
    ''' </summary>
    Dim fpUtil As fp유틸
    Dim fpUtil2 As fp유틸


    ''' <summary>
    ''' Runs on every close, including the one in bt종료_Click, which has already captured Height,
    ''' Width, Top and Left before calling Close.
    ''' </summary>
    Private Sub DeskDbHosting_FormClosing(ByVal 보낸이 As Object, ByVal 받은이 As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal
    End Sub


    Private Sub DeskDbHosting_Load(ByVal 보낸이 As Object, ByVal 받은이 As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' With a preselected customer, the label, name and management code come from three
        ' separate GuraeRead calls on the same code.
        If Me.p거래처코드 > 0 Then
            Me.lb거래처코드.Text = Me.p거래처코드
            Me.lb거래처명.Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628396), Me.p거래처코드, False, False).거래처명
            Me.tb검색.Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628420), Me.p거래처코드, False, False).거래처명
            Me.lb관리코드.Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628444), Me.p거래처코드, False, False).관리코드
            ' The user count is encoded inside the management code: when the marker text is found
            ' at position p, the number is read from two characters after it. For example, a match
            ' at 5 reads from character 7; a tail of "12" gives 12 users, while a tail of "150",
            ' "0" or no marker at all gives 1.
            Dim p As Integer : p = util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628470), Me.lb관리코드.Text, False)
            If p > 0 Then
                Dim v As Integer : v = util.drVAL(util.SUBS(Me.lb관리코드.Text, p + 2, 10000000), True)
                ' Keeping v within 1 to 99 matches the designer's Minimum and Maximum, so the
                ' assignment cannot go out of range before the maximum is lowered below.
                If v > 0 AndAlso v < 100 Then
                    Me.up사용자수.Value = v
                Else
                    Me.up사용자수.Value = 1
                End If
            Else
                Me.up사용자수.Value = 1
            End If
            Me.거래처판별()
        End If

        ' Binding the list can fire SelectedIndexChanged, which recomputes dt2 from dt1 and the
        ' combo text.
        Me.cb사용기한.DataSource = Me.a사용기한

        ' Staff code "001" gets up to 50 users and the delete button, staff name "가가가" gets up to
        ' 10 users and the delete button, and everyone else keeps the designer limit of 99 but
        ' loses delete. Lowering Maximum below the current Value pulls Value down to the new
        ' maximum.
        If config.xJIGWON = "001" Then
            Me.up사용자수.Maximum = 50
        ElseIf config.xJIGWON명 = "가가가" Then
            Me.up사용자수.Maximum = 10
        Else
            Me.bt삭제.Visible = False
        End If

        ' Both sides are compared as DTOC4 date strings; once the server date passes
        ' config.KEYLIMIT, the form is closed before any grid is built or any data is read.
        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628494), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628514))
            Me.Close()
            Return
        End If

        'fp설정
        Me.fpUtil = New fp유틸(Me.Fp)
        ' One row per grid column, 22 in all, each with two blank extra settings; fp정의 builds the
        ' Fps columns from this list.
        Me.fpUtil.spFIELD = { _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628538), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628546), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628558), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628568), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628578), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628586), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628594), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628602), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628610), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628622), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628632), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628644), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628656), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628666), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628676), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628686), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628696), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628708), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628716), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628726), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628738), "", ""}, _
                        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628750), "", ""} _
                      }
        Me.fpUtil.spEXTEND = New String(,) {}
        Me.fpUtil.fp정의(False, True)

        Me.fpUtil2 = New fp유틸(Me.Fp2)
        ' Fps2 reuses the same field list, so the history grid has exactly the main grid's
        ' columns, which is what lets fpUtil.pos address Fps2 cells and lets 폼위치설정 copy widths
        ' column by column.
        Me.fpUtil2.spFIELD = Me.fpUtil.spFIELD
        Me.fpUtil2.spEXTEND = New String(,) {}
        Me.fpUtil2.fp정의(False, True)

        'fp이벤트, option 정의
        Me.Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        ' The main grid is read-only by default and selects a whole single row; only the columns
        ' unlocked below accept typing.
        Me.Fps.Rows.Default.Resizable = False
        Me.Fps.DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.Fps.DefaultStyle.Locked = True
        Me.Fps.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.Fps.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Me.Fp2.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.Fps2.DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.Fps2.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.Fps2.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode

        ' Keeps the first column in view while scrolling horizontally, and every column can be
        ' sorted by clicking its header.
        Me.Fps.FrozenColumnCount = 1

        Me.Fps.Columns(0, Me.Fps.ColumnCount - 1).AllowAutoSort = True

        ' These twelve columns become editable in place; an edit only reaches the database if
        ' Fps_EditChange lists the same column and flags the row, so the two lists must be kept in
        ' step.
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628768), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628776), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628786), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628798), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628810), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628820), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628830), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628842), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628852), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628864), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628874), True, True)).Locked = False
        Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628886), True, True)).Locked = False

        ' cfgFCOLOR 0 selects the black skin with the system background; any other value uses the
        ' yellow skin, the configured form colour, and recolours the buttons to match it.
        If config.cfgFCOLOR = 0 Then
            Me.Fps.ActiveSkin = util_Farpoint.BlackSkin
            Me.Fps2.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.Fps.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fps2.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, Me.bt거래처, Me.bt글검색, Me.bt다시읽기, Me.bt삭제, Me.bt승인, Me.bt승인취소, Me.bt종료)
        End If

        ' Staff other than "001" lose two columns in each grid; the Fps2 lookups use fpUtil
        ' because the layouts are identical.
        If config.xJIGWON <> "001" Then
            Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628900), True, True)).Visible = False
            Me.Fps.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628912), True, True)).Visible = False
            Me.Fps2.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628930), True, True)).Visible = False
            Me.Fps2.Columns(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628942), True, True)).Visible = False
        End If

        'fp폭 설정
        Me.폼위치설정()
        ' Order matters: widths are applied before the rows are loaded, and the term index is set
        ' last so that SelectedIndexChanged computes dt2 from a dt1 that already exists.
        Me.데이터읽기()

        Me.b로드완료 = True

        ' Selecting index 5 fires cb사용기한_SelectedIndexChanged, which sets the default end date.
        Me.cb사용기한.SelectedIndex = 5

    End Sub
    ''' <summary>
    ''' Layout string format: characters 1–4 height, 5–8 width, 9–13 top, 14–18 left, then three
    ''' characters per column width. F폼조정_독립 receives top, left, width and height in that order.
    ''' </summary>
    Private Sub 폼위치설정()
        Me.w폼설정기본값 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(628960)
        Me.w폼설정키 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629126)
        Me.w폼설정값 = util.cfgRead(Me.w폼설정키, Me.w폼설정기본값, "")
        ' A setting that is stored but blank is treated as missing.
        If Me.w폼설정값.Trim = "" Then Me.w폼설정값 = Me.w폼설정기본값
        MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(Me.w폼설정값, 9, 5), True), util.drVAL(util.SUBS(Me.w폼설정값, 14, 5), True), util.drVAL(util.SUBS(Me.w폼설정값, 5, 4), True), util.drVAL(util.SUBS(Me.w폼설정값, 1, 4), True), False) '폼의 위치를 조정한다.
        Me.w칼럼폭설정 = util.SUBS(Me.w폼설정값, 19, 10000000)

        ' Column i's width sits at characters 3i+1 to 3i+3 of the tail, so column 2 is read from
        ' 7–9. A zero, a blank or a missing value, for example when there are more columns than
        ' stored widths, becomes 50. Fps2 gets the same widths.
        Dim i As Integer : For i = 0 To Me.Fps.Columns.Count - 1
            Dim v As Integer : v = util.drVAL(util.SUBS(Me.w칼럼폭설정, i * 3 + 1, 3), True)
            Me.Fps.Columns(i).Width = IIf(v = 0, 50, v)
            Me.Fps2.Columns(i).Width = IIf(v = 0, 50, v)
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the main grid from the service and clears the history grid, so any history shown
    ''' for a previously clicked row is dropped. It is called after every approve, cancel and
    ''' delete, and by the reload button.
    ''' </summary>
    Private Sub 데이터읽기()
        Dim viewArryList As New ArrayList
        Dim hotelGurae As New ArrayList
        Dim ds As System.Data.DataTable


        Dim sql As String = ""
        sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629146)
        ' The blocked-only check box swaps in a different query instead of filtering rows locally.
        If Me.ck차단중only.Checked Then
            sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629242)
        End If


        ' QryHome returns a DataTable directly; both grids are emptied only after the query
        ' returns.
        ds = UtilWebService.QryHome(sql, True)

        Me.Fps.RowCount = 0
        Me.Fps2.RowCount = 0

        ' First pass: collect the customer codes that own at least one row of the three listed
        ' types. Those customers are hidden entirely in the second pass unless show-all is
        ' checked.
        Dim i As Integer : For i = 0 To ds.Rows.Count - 1
            Dim rr As DataRow : rr = ds.Rows(i)

            'viewArryList 를 조사해서 같은 업소번호가 들어 있으면 제외
            Dim w거래처코드, w업소타입 As String
            w거래처코드 = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629384)))
            w업소타입 = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629400)))
            ' A code already in the list is skipped, so each code is stored once.
            If viewArryList.IndexOf(w거래처코드) > -1 Then
            Else
                If ((w업소타입 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629412)) Or (w업소타입 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629422)) Or (w업소타입 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629434))) Then
                    viewArryList.Add(w거래처코드)
                End If
            End If
            rr = Nothing
        Next

        ' Second pass: without show-all, a row is drawn only for the first row of each customer
        ' that is not in the excluded list, so the query's row order decides which record
        ' represents the customer. For example, a customer with rows A then B shows only A; a
        ' customer with rows A then X, where X has a listed type, shows nothing.
        For i = 0 To ds.Rows.Count - 1
            Dim rr As DataRow : rr = ds.Rows(i)
            Dim w거래처코드, w업소타입 As String
            w거래처코드 = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629444)))
            w업소타입 = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629460)))

            Dim processRead As Boolean = False
            processRead = (hotelGurae.IndexOf(w거래처코드) = -1) AndAlso (Not viewArryList.IndexOf(w거래처코드) > -1)

            If (ck전체보기.Checked) OrElse (processRead) Then
                ' Codes are recorded even in show-all mode, although the check is then bypassed,
                ' so every row is drawn.
                hotelGurae.Add(w거래처코드)
                Me.Fps.RowCount += 1
                Dim r As Integer : r = Me.Fps.RowCount - 1
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629472), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629480)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629492), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629500)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629510), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629520)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629530), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629542)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629562), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629574)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629590), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629600)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629616), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629626)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629636), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629646)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629660), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629670)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629682), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629692)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629704), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629716)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629738), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629746)))
                ' These two columns go through NullToNum; the three direct rr.Item assignments
                ' below get no null conversion, unlike the NullToStr cells.
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629756), True, True)).Text = util.NullToNum(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629768)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629776), True, True)).Text = util.NullToNum(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629786)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629800), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629808)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629820), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629832)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629844), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629852)))
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629864), True, True)).Text = rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629876))
                ' This column always starts blank on a fresh load.
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629888), True, True)).Text = ""
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629900), True, True)).Text = rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629918))
                Dim xx As String : xx = rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629936))
                ' A value of exactly 12 characters is replaced by its match in config.aJigwon,
                ' looked up with ASCAN값; values of any other length are shown as stored.
                If xx.Length = 12 Then xx = util.ASCAN값(config.aJigwon, xx, 0, 1)
                Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629948), True, True)).Text = xx
                ' Expiry warnings compare DTOC4 strings, so they rely on that format sorting in
                ' date order. An expiry before today gets one label in white on red; one from
                ' today up to ten days ahead, inclusive, gets the other label in white on blue;
                ' anything later keeps the default style. For example, expiring in 10 days is blue
                ' and in 11 days is plain.
                Select Case util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629958)))
                    Case Is < util.DTOC4(config.x서버시계, False)
                        Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629970), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629978)
                        Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629986), True, True)).ForeColor = System.Drawing.Color.White
                        Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(629994), True, True)).BackColor = System.Drawing.Color.Red
                    Case Is <= util.DTOC4(config.x서버시계.AddDays(10), False)
                        Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630002), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630010)
                        Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630018), True, True)).ForeColor = System.Drawing.Color.White
                        Me.Fps.Cells(r, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630026), True, True)).BackColor = System.Drawing.Color.Blue
                End Select
            End If
            rr = Nothing
        Next

        ' Rows are sorted ascending on two key columns, first key before second, after all rows
        ' are added, so the first row selected below is the first in sorted order.
        Dim tdbBaseSortInfo(1) As FarPoint.Win.Spread.SortInfo
        tdbBaseSortInfo(0) = New FarPoint.Win.Spread.SortInfo(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630034), True, True), True, Collections.Comparer.Default)
        tdbBaseSortInfo(1) = New FarPoint.Win.Spread.SortInfo(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630044), True, True), True, Collections.Comparer.Default)
        Me.Fps.SortRows(0, Me.Fps.RowCount, tdbBaseSortInfo)

        If Me.Fps.RowCount > 0 Then
            Me.Fps.SetActiveCell(0, 0)
            Me.Fps.AddSelection(0, 0, 1, 1)
        End If

        ' Re-evaluates whether approve is allowed, since the customer label may have changed since
        ' the last load.
        Me.거래처판별()

    End Sub

    ''' <summary>
    ''' Doubles single quotes so that a value can sit inside a quoted SQL literal: "it's" becomes
    ''' "it''s". Nothing is returned unchanged and is not turned into an empty string.
    ''' </summary>
    Private Function SQL값(ByVal s As String) As String
        If s Is Nothing Then Return s
        Return s.Replace("'", "''")
    End Function

    Private Sub bt승인_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles bt승인.Click
        Dim w처음시작일, w처음종료일, w마지막종료일, w거래처명, w거래처명2, w기존PWD, w기존DBPATH, w기존DBNAME, w기존BIGO, xPWD, xDBNAME, xDBPATH, xBIGO, x입금액 As String

        ' Val gives 0 for an empty or non-numeric label, which blocks approval with a message even
        ' if the button was somehow enabled.
        Dim w거래처코드 As Integer = Val(Me.lb거래처코드.Text)
        If w거래처코드 = 0 Then
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630052), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630076), True, False, True)
            Exit Sub
        End If

        Dim w사용자수 As Integer = Me.up사용자수.Value
        ' dt0, dt1 and dt2 are sent as DTOC4 strings; dt2 is normally derived from dt1 plus the
        ' selected term.
        w마지막종료일 = util.DTOC4(Me.dt0.Value, False)
        w처음시작일 = util.DTOC4(Me.dt1.Value, False)
        w처음종료일 = util.DTOC4(Me.dt2.Value, False)
        ' The customer's current name, password, path, DB name and note are read from the customer
        ' record and sent with the new values, each with its own GuraeRead call.
        w거래처명 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630088), w거래처코드, False, False)
        w거래처명2 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630100), w거래처코드, False, False)

        w기존PWD = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630110), w거래처코드, False, False)
        w기존DBPATH = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630120), w거래처코드, False, False)
        w기존DBNAME = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630132), w거래처코드, False, False)
        w기존BIGO = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630144), w거래처코드, False, False)

        xDBPATH = Me.tbDB위치.Text.Trim
        ' The DB name is lowercased as well as trimmed, the same as the in-grid edit path in Fp업뎃,
        ' so both routes store the same form.
        xDBNAME = Me.tbDB명.Text.ToLower.Trim
        xPWD = Me.tbPWD.Text.Trim
        xBIGO = Me.tb비고.Text.Trim
        ' The deposit text is reduced to a number by drVAL before it goes into the query unquoted.
        x입금액 = util.drVAL(Me.tb입금.Text, True)

        ' The confirmation shows the DB name, user count and term text, with the customer name as
        ' the title; answering No leaves everything untouched.
        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630156) & xDBNAME & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630182) & w사용자수 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630190) & Me.cb사용기한.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630198) & xDBNAME & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630216), MsgBoxStyle.YesNo, w거래처명) = MsgBoxResult.No Then Exit Sub

        Dim QRY As String

        ' Free text is passed through SQL값 before concatenation; the customer code, amount, user
        ' count and date strings are inserted as they are. The staff name and the formatted
        ' virtual clock are included as well.
        QRY = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630224) & w거래처코드 & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630498) & x입금액 & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630504) & w사용자수 & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630510) & util.DTOC4(config.x서버시계, False) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630518) & Me.SQL값(xDBPATH) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630528) & Me.SQL값(xDBNAME) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630538) & Me.SQL값(xDBNAME) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630548) & Me.SQL값(xPWD) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630558) & Me.SQL값(xBIGO) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630568) & w마지막종료일 & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630578) & w처음시작일 & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630588) & w처음종료일 & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630598) & Me.SQL값(config.xJIGWON명) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630608) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630614)) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630656) & Me.SQL값(w거래처명) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630666) & Me.SQL값(w거래처명2) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630676) & Me.SQL값(w기존PWD) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630686) & Me.SQL값(w기존DBNAME) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630696) & Me.SQL값(w기존DBPATH) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630706) & Me.SQL값(w기존BIGO) & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630716)
        ' The Boolean result is not examined; only an exception counts as failure, and then the
        ' grid is not reloaded, so it still shows the state from before the attempt.
        Try
            Dim bResult As Boolean = UtilWebService.NoneQryHome(QRY, "")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        '- Fp를 다시 처리
        Call Me.데이터읽기()

    End Sub
    ''' <summary>
    ''' Acts on the active row of the main grid; an empty grid exits before any prompt.
    ''' </summary>
    Private Sub bt승인취소_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles bt승인취소.Click
        Dim i As Integer : i = Me.Fps.ActiveRowIndex
        Dim 업소번호 As Integer
        If Me.Fps.RowCount = 0 Then Exit Sub

        ' Two confirmations guard the change and a notice follows; the row number is read between
        ' the prompts and must parse as an Integer.
        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630724), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        업소번호 = CType(Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630746), True, True)).Text, Integer)
        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630764), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630790))

        Dim QRY As String
        ' The update carries the staff name and the formatted virtual clock along with the row
        ' number, which is appended unquoted.
        QRY = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630826) & Me.SQL값(config.xJIGWON명) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630900) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630906)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630948) & 업소번호
        Try
            Dim bResult As Boolean : bResult = UtilWebService.NoneQryHome(QRY, "")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        '- Fp를 다시 처리
        Call Me.데이터읽기()
    End Sub

    ''' <summary>
    ''' Writes layout in the format 폼위치설정 reads: height 4, width 4, top 5 and left 5 characters,
    ''' then 3 per column. The reader takes exactly those lengths, so a piece of any other length
    ''' shifts every field after it. Layout is saved only through this button, not when the form
    ''' closes another way.
    ''' </summary>
    Private Sub bt종료_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles bt종료.Click
        Dim j As Integer

        '폼의 위치정보를 저장한다.
        Dim v As String = ""
        v &= util.drSTR(Me.Height, 4)
        v &= util.drSTR(Me.Width, 4)
        v &= util.drSTR(Me.Top, 5)
        v &= util.drSTR(Me.Left, 5)

        For j = 0 To Me.Fps.Columns.Count - 1
            v &= util.drSTR(Me.Fps.Columns(j).Width, 3)
        Next

        ' Skips the config write when nothing moved or resized since load.
        If Me.w폼설정값 <> v Then
            util.cfg(Me.w폼설정키, v)
        End If

        Me.Close()
    End Sub

    Private Sub bt다시읽기_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles bt다시읽기.Click
        Call Me.데이터읽기()
    End Sub
    ''' <summary>
    ''' Shown only to staff with the delete right, as set in DeskDbHosting_Load. The prompt's title
    ''' is a cell of the active row, and the row is deleted by its number column.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles bt삭제.Click
        Dim i As Integer : i = Me.Fps.ActiveRowIndex
        If Me.Fps.RowCount = 0 Then Exit Sub
        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(630984), MsgBoxStyle.YesNo, Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631006), True, True)).Text) = MsgBoxResult.No Then Exit Sub
        Dim iNo As Integer : iNo = CType(Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631014), True, True)).Text, Integer)
        ' The number is parsed as an Integer, which throws before any query if the cell is not
        ' numeric, and is then appended unquoted.
        Dim QRY As String : QRY = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631032) & iNo
        Try
            Dim iResult As Boolean : iResult = UtilWebService.NoneQryHome(QRY, "")
            If Not iResult Then MsgBox("삭제하지 못했습니다.", MsgBoxStyle.Critical) : Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        '- Fp를 다시 처리
        Call Me.데이터읽기()

    End Sub


    ''' <summary>
    ''' Fires on the spread control but reads the sheet's active cell. A change in one of the
    ''' editable columns writes a flag into the row's marker column and sets b수정됨, which Fp업뎃 looks
    ''' for later.
    ''' </summary>
    Private Sub Fps_EditChange(ByVal 보낸이 As Object, ByVal 받은이 As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange
        Dim nRow As Integer = Me.Fps.ActiveRowIndex
        Dim nCol As Integer = Me.Fps.ActiveColumnIndex

        Select Case nCol
            Case Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631106), True, True), Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631114), True, True), _
                Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631124), True, True), Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631136), True, True), _
                Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631148), True, True), Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631158), True, True), _
                Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631168), True, True), Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631180), True, True), _
                Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631190), True, True), Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631202), True, True), _
                Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631212), True, True), Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631224), True, True)
                Me.Fps.Cells(nRow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631232), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631244)
                b수정됨 = True
        End Select
    End Sub

    ''' <summary>
    ''' Entering any cell starts edit mode immediately, so typing replaces the value without a
    ''' double click; locked columns still refuse edits.
    ''' </summary>
    Private Sub Fps_EnterCell(ByVal 보낸이 As Object, ByVal 받은이 As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        Me.Fp.EditMode = True
    End Sub
    ''' <summary>
    ''' Both leaving a cell and leaving the grid push pending edits, so changes are written without
    ''' a save button.
    ''' </summary>
    Private Sub Fps_LeaveCell(ByVal 보낸이 As Object, ByVal 받은이 As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp.LeaveCell
        Call Me.Fp업뎃()
    End Sub
    Private Sub Fp_Leave(ByVal 보낸이 As Object, ByVal 받은이 As System.EventArgs) Handles Fp.Leave
        Call Me.Fp업뎃()
    End Sub


    'editmodeon 이벤트 발생시 현재 EditingControl을 가져온뒤 cell type을 체크하고
    '캐스팅하여 필드속성을 바꿉니다.
    Private Sub Fp_EditModeOn(ByVal 보낸이 As Object, ByVal 받은이 As System.EventArgs) Handles Fp.EditModeOn
        ' Recolours the active editor while editing so the cell being changed stands out.
        Dim tdb As FarPoint.Win.Spread.CellType.GeneralEditor = CType(Me.Fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)

        '배경색을 변경합니다.
        tdb.BackColor = Color.GreenYellow
        '커서위치를 변경합니다.
        tdb.EditModeCursorPosition = 4
    End Sub
    ''' <summary>
    ''' Writes each flagged row straight to the host database through OleDb instead of the web
    ''' service. Each row is selected by its number, and OleDbCommandBuilder generates the UPDATE
    ''' from that select, so the select must return a key column. The data adapter opens and closes
    ''' the connection itself.
    ''' </summary>
    Private Sub Fp업뎃()
        If Me.b수정됨 = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim conndb As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
        Dim QRY As String = ""
        Dim i As Integer : For i = 0 To Me.Fps.RowCount - 1
            ' Rows are found by the marker text, not by b수정됨 alone. The markers are never reset
            ' here, so every row flagged since the last 데이터읽기 is written again on each later save.
            If Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631256), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631268) Then
                Dim 업소번호 As Integer
                업소번호 = CType(Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631280), True, True)).Text, Integer)
                QRY = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631298) & 업소번호
                Dim da666 As New System.Data.OleDb.OleDbDataAdapter(QRY, conndb)
                Dim cb666 As New System.Data.OleDb.OleDbCommandBuilder(da666)
                Dim ds666 As New DataTable
                da666.Fill(ds666)
                ' A number that no longer matches a database row is skipped without notice.
                If ds666.Rows.Count > 0 Then
                    Dim rw666 As DataRow
                    rw666 = ds666.Rows.Item(0)

                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631376)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631388), True, True)).Text
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631396)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631406), True, True)).Text
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631416)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631436), True, True)).Text
                    ' Lowercased to match what bt승인_Click stores for the DB name.
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631448)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631464), True, True)).Text.ToLower
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631476)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631492), True, True)).Text
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631502)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631512), True, True)).Text
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631522)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631544), True, True)).Text
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631556)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631568), True, True)).Text
                    ' These two cells go through drVAL so that numeric fields get numbers instead
                    ' of text.
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631578)) = util.drVAL(Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631586), True, True)).Text, True)
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631598)) = util.drVAL(Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631612), True, True)).Text, True)
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631622)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631634), True, True)).Text
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631646)) = Me.Fps.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631658), True, True)).Text
                    ' Stamps the row with the staff name, a separator and the formatted virtual
                    ' clock, recording who changed it and when.
                    rw666.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631666)) = config.xJIGWON명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631678) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631684))
                    rw666 = Nothing
                    da666.Update(ds666)
                End If
            End If
        Next
        ' Cleared only after the loop finishes, so an exception part way leaves the flag set and
        ' the next leave event tries again.
        Me.b수정됨 = False
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Escape marks the key handled and closes the form without saving layout; Return leaves the
    ''' method without touching the event.
    ''' </summary>
    Private Sub fp_KeyDown(ByVal 보낸이 As Object, ByVal 받은이 As System.Windows.Forms.KeyEventArgs) Handles fp.KeyDown
        Select Case 받은이.KeyCode
            Case Keys.Return
                Return

            Case Keys.Escape
                받은이.Handled = True
                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' Sorts the whole grid ascending by one column, then searches it from row 0 for the search box
    ''' text; a hit is selected and scrolled to the centre, and a miss shows a message.
    ''' </summary>
    Private Sub btDB명정렬검색_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles btDB명정렬검색.Click
        Dim achar() As FarPoint.Win.Spread.SortInfo
        ReDim achar(0)
        achar(0) = New FarPoint.Win.Spread.SortInfo(Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631726), True, True), True, Collections.Comparer.Default)
        Me.Fps.SortRows(0, Me.Fps.RowCount, achar)

        Dim irow As Integer : irow = util.FSCAN(Me.Fp, Me.tb검색.Text, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631738), True, True), False, 0)
        If irow = -1 Then
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631750), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631776), True, False, True)
        Else
            Me.Fps.SetActiveCell(irow, 0)
            Me.Fps.AddSelection(irow, 0, 1, 1)
            Me.Fp.ShowRow(0, irow, FarPoint.Win.Spread.VerticalPosition.Center)
        End If

    End Sub


    ''' <summary>
    ''' Searches for the next match after the active row: first in one key column and then another
    ''' from the following row, then both again from row 0. Finding a match only on the second round
    ''' flags a wrap-around notice. For example, with row 4 active and the only match in row 2, the
    ''' first two searches fail and the third finds row 2 with the notice shown.
    ''' </summary>
    Private Sub bt다음검색_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles bt글검색.Click
        Dim irow As Integer : irow = Me.Fps.ActiveRowIndex
        Dim iCyclYn As Boolean : iCyclYn = False
        Dim iret As Integer = -1
        ' The bound check applies only to the first search; the second starts at irow + 1 even on
        ' the last row.
        If (irow + 1) <= Me.Fps.RowCount - 1 Then
            iret = util.FSCAN(Me.Fp, Me.tb검색.Text, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631788), True, True), True, irow + 1)
        End If
        If iret = -1 Then
            iret = util.FSCAN(Me.Fp, Me.tb검색.Text, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631796), True, True), True, irow + 1)
        End If
        If iret = -1 Then
            iCyclYn = True
            iret = util.FSCAN(Me.Fp, Me.tb검색.Text, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631808), True, True), True, 0)
        End If
        If iret = -1 Then
            iCyclYn = True
            iret = util.FSCAN(Me.Fp, Me.tb검색.Text, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631816), True, True), True, 0)
        End If
        If iret = -1 Then
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631828), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631854), True, False, True)
        Else
            Me.Fps.SetActiveCell(iret, 0)
            Me.Fps.AddSelection(iret, 0, 1, 1)
            Me.Fp.ShowRow(0, iret, FarPoint.Win.Spread.VerticalPosition.Center)
            If iCyclYn Then
                util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631866), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631900), True, False, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies the clicked row into the edit controls, then loads that database's history into Fps2.
    ''' </summary>
    Private Sub Fps_CellClick(ByVal 보낸이 As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        Dim Arow As Integer : Arow = e.Row
        Dim AdbPath, AdbName, Pass워드, i선수 As String
        Dim iHotelNo, iNo As Integer
        Dim iType, iHotelName, iCheckIn, iCheckOut As String
        AdbPath = Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631912), True, True)).Text
        AdbName = Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631924), True, True)).Text
        ' Both numbers must parse as Integer or the click handler throws before filling anything.
        iHotelNo = CType(Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631936), True, True)).Text, Integer)
        iNo = CType(Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631948), True, True)).Text, Integer)
        iHotelName = Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631966), True, True)).Text
        iType = Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631974), True, True)).Text
        iCheckOut = Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631986), True, True)).Text
        iCheckIn = Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(631998), True, True)).Text
        Pass워드 = Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632008), True, True)).Text
        i선수 = Me.Fps.Cells(Arow, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632018), True, True)).Text

        ' Order matters: setting dt0 fires dt0_ValueChanged, which overwrites dt1 with dt0, so dt1
        ' must be set afterwards; its own change then recomputes dt2 from the term.
        Me.dt0.Value = util.CTOD(iCheckOut)
        Me.dt1.Value = util.CTOD(iCheckIn)
        Me.tbDB위치.Text = AdbPath
        Me.tbDB명.Text = AdbName
        Me.tbPWD.Text = Pass워드
        Me.tb비고.Text = i선수
        Me.lb거래처코드.Text = iHotelNo
        Me.lb거래처명.Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632026), iHotelNo, False, False)
        Me.lb관리코드.Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632038), iHotelNo, False, False)
        ' Enables approve for the clicked row's customer code.
        Me.거래처판별()

        Dim Sql As String = ""
        ' The DB name is escaped with SQL값 and used as the key for the history query.
        Sql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632052) & Me.SQL값(AdbName) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632130)
        Dim ds As System.Data.DataTable
        ds = UtilWebService.QryHome(Sql, True)

        ' Dropping to zero rows first clears the previous history and its colours before sizing to
        ' the new result.
        Me.Fps2.RowCount = 0
        Me.Fps2.RowCount = ds.Rows.Count

        Dim i As Integer : For i = 0 To ds.Rows.Count - 1
            Dim rr As DataRow : rr = ds.Rows(i)
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632174), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632182)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632194), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632202)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632212), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632222)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632232), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632244)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632264), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632276)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632292), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632302)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632318), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632328)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632338), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632348)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632362), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632372)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632384), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632394)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632406), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632418)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632440), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632448)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632458), True, True)).Text = util.NullToNum(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632470)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632478), True, True)).Text = util.NullToNum(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632488)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632502), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632510)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632522), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632534)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632546), True, True)).Text = util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632554)))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632566), True, True)).Text = rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632578))
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632590), True, True)).Text = ""
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632602), True, True)).Text = rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632620))
            Dim xx As String : xx = rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632638))
            If xx.Length = 12 Then xx = util.ASCAN값(config.aJigwon, xx, 0, 1)
            Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632650), True, True)).Text = xx
            ' Same expiry marking as the main grid, but the blue warning window here is 7 days,
            ' not 10: expiring in 7 days is blue, in 8 days plain.
            Select Case util.NullToStr(rr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632660)))
                Case Is < util.DTOC4(config.x서버시계, False)
                    Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632672), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632680)
                    Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632688), True, True)).ForeColor = System.Drawing.Color.White
                    Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632696), True, True)).BackColor = System.Drawing.Color.Red
                Case Is <= util.DTOC4(config.x서버시계.AddDays(7), False)
                    Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632704), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632712)
                    Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632720), True, True)).ForeColor = System.Drawing.Color.White
                    Me.Fps2.Cells(i, Me.fpUtil.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632728), True, True)).BackColor = System.Drawing.Color.Blue
            End Select
            rr = Nothing
        Next

        If Me.Fps2.RowCount > 0 Then
            Me.Fps2.SetActiveCell(0, 0)
            Me.Fps2.AddSelection(0, 0, 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Val gives 0 for a blank or non-numeric label, for example right after a failed lookup, which
    ''' keeps approve disabled.
    ''' </summary>
    Private Sub 거래처판별()
        If Val(Me.lb거래처코드.Text) = 0 Then
            Me.bt승인.Enabled = False
        Else
            Me.bt승인.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Opens the customer lookup seeded with the search text. It returns code, name and management
    ''' code in slots 0 to 2, and a code of zero or less leaves the form unchanged. The user count
    ''' is then parsed from the management code as in DeskDbHosting_Load.
    ''' </summary>
    Private Sub btH거래처선택_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles bt거래처.Click
        Dim dArr() As String
        dArr = CType(MAINUT3.G_EDIT(0, Me.tb검색.Text, False, Me.b거래처선택, False, False), String())
        ' Set after the call, so only the first lookup, or one started with Enter, passes False.
        Me.b거래처선택 = True
        ' CDbl requires slot 0 to be numeric text.
        If CDbl(dArr(0)) <= 0 Then
        Else
            Me.lb거래처코드.Text = dArr(0)
            Me.lb거래처명.Text = dArr(1)
            Me.tb검색.Text = dArr(1)
            Me.lb관리코드.Text = dArr(2)
            Dim p As Integer : p = util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(632736), Me.lb관리코드.Text, False)
            If p > 0 Then
                Dim v As Integer : v = util.drVAL(util.SUBS(Me.lb관리코드.Text, p + 2, 10000000), True)
                If v > 0 AndAlso v < 100 Then
                    Me.up사용자수.Value = Math.Min(CDec(v), Me.up사용자수.Maximum)
                Else
                    Me.up사용자수.Value = 1
                End If
            Else
                Me.up사용자수.Value = 1
            End If
            Me.거래처판별()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the search box resets the lookup flag and runs the same lookup as the button.
    ''' </summary>
    Private Sub tbBLLRNO_KeyUp(ByVal 보낸이 As Object, ByVal 받은이 As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        If 받은이.KeyCode = Keys.Enter Then
            받은이.Handled = True

            Me.b거래처선택 = False
            Call btH거래처선택_Click(보낸이, 받은이)
        End If
    End Sub
    ''' <summary>
    ''' End date = start date + selected months. AddMonths clamps to the last day of a shorter
    ''' month, so the 31st plus one month can land on the 28th to 30th. The combo text must convert
    ''' to a whole number.
    ''' </summary>
    Private Sub cb사용기한_SelectedIndexChanged(ByVal 보낸이 As Object, ByVal 받은이 As System.EventArgs) Handles cb사용기한.SelectedIndexChanged
        dt2.Value = dt1.Value.AddMonths(Me.cb사용기한.Text)
    End Sub

    ''' <summary>
    ''' Keeps dt2 in step when the start date moves, using the current term text.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal 보낸이 As Object, ByVal 받은이 As System.EventArgs) Handles dt1.ValueChanged
        dt2.Value = dt1.Value.AddMonths(Me.cb사용기한.Text)
    End Sub

    ''' <summary>
    ''' Setting dt0 drags dt1 along, which fires dt1_ValueChanged and in turn moves dt2, so one
    ''' change updates all three dates.
    ''' </summary>
    Private Sub dt0_ValueChanged(ByVal 보낸이 As Object, ByVal 받은이 As System.EventArgs) Handles dt0.ValueChanged
        dt1.Value = dt0.Value
    End Sub

    ''' <summary>
    ''' Needs a DB name; a blank or whitespace-only name does nothing. Otherwise the name is handed
    ''' to dbJoinCheck, which is shown modally.
    ''' </summary>
    Private Sub bt최근접속조회_Click(ByVal 보낸이 As System.Object, ByVal 받은이 As System.EventArgs) Handles bt최근접속조회.Click
        If Me.tbDB명.Text.Trim = "" Then Exit Sub
        Dim frm As New dbJoinCheck
        frm.tbDB명.Text = Me.tbDB명.Text
        frm.ShowDialog()
    End Sub
End Class
