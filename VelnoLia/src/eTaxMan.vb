Public Class eTaxMan
    ''' <summary>
    ''' When True, Load switches cb양식 to its second entry and moves dt1 to a date built from the
    ''' first six characters of the server date plus a fixed suffix, so the form opens in grouped
    ''' mode over that span.
    ''' </summary>
    Dim before검색 As Boolean = False
    ''' <summary>
    ''' Reset to an empty array at the end of every query in 조회.
    ''' </summary>
    Dim before번호 As Integer() = {}
    ''' <summary>
    ''' Stays False until Load has finished building the grid, so that cb양식 changes raised while its
    ''' DataSource is assigned do not start a query against an unbuilt sheet.
    ''' </summary>
    Dim bLOADOK As Boolean = False
    ''' <summary>
    ''' Column helper bound to fp in Load; its pos lookup turns a column name from spFIELD into a
    ''' sheet column index, and every handler finds columns through it rather than by fixed numbers.
    ''' </summary>
    Dim fPX As fp유틸
    Private sCFG양식 As String

    ''' <summary>
    ''' Saved layout string read in Load and compared in FormClosing. Its fixed-width layout is:
    ''' chars 1-4 height, 5-8 width, 9-13 top, 14-18 left, then three chars per column width from
    ''' char 19.
    ''' </summary>
    Dim sHostCfg As String = ""
    Dim sHostKey As String = Ctrl.문(1142998)
    Dim sCfgHostKey As String = Ctrl.문(1143116)
    ''' <summary>
    ''' Pairs of strings filled once by F양식변환 with bInit True; each pair is looked up in either
    ''' direction by that function.
    ''' </summary>
    Dim al양식 As New ArrayList

    ''' <summary>
    ''' Load order matters: al양식 must be filled before any combo list is built through F양식변환; the
    ''' spread must be defined before columns are looked up by name; and bLOADOK is set last.
    ''' </summary>
    Private Sub eTaxMan_Load(sender As Object, e As EventArgs) Handles Me.Load
        dt1.MinDate = util.CTOD(Ctrl.문(1143612))
        dt2.MinDate = util.CTOD(Ctrl.문(1143632))

        dt1.MaxDate = config.x서버시계
        dt2.MaxDate = config.x서버시계

        dt1.Value = config.x서버시계
        dt2.Value = config.x서버시계

        ' Fills al양식 and discards the return value. Any F양식변환 call before this one finds no pairs
        ' and returns the fallback string.
        F양식변환("", True)

        ' Assigning DataSource raises SelectedIndexChanged. Because bLOADOK is still False, the
        ' handler returns without querying.
        cb양식.DataSource = New String() {Ctrl.문(1143652), Ctrl.문(1143660)}

        ' Entries go through F양식변환, so the list shows the mapped form of each field name. 조회 maps
        ' the selected text back again before putting it into SQL.
        cb기간필드.DataSource = New String() {
            F양식변환(Ctrl.문(1143672)),
            F양식변환(Ctrl.문(1143688)),
            F양식변환(Ctrl.문(1143704)),
            F양식변환(Ctrl.문(1143720)),
            F양식변환(Ctrl.문(1143736))}

        ' Selecting an entry fires the change handler, which only recolors bt불러오기 to mark the
        ' results stale.
        cb기간필드.SelectedIndex = 0

        ' The first entry is added unmapped. 조회 treats SelectedIndex 0 as the case with no
        ' specific search field, and every other entry as a field name to filter on.
        cb검색.DataSource = New String() {
            Ctrl.문(1143752),
            F양식변환(Ctrl.문(1143760)),
            F양식변환(Ctrl.문(1143776)),
            F양식변환(Ctrl.문(1143802)),
            F양식변환(Ctrl.문(1143826)),
            F양식변환(Ctrl.문(1143852))}
        cb검색.SelectedIndex = 0
        If before검색 Then
            cb양식.SelectedIndex = 1
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x서버시계, False, 0), 6) & Ctrl.문(1143876))
        End If

        ' Must be created before spFIELD is assigned, because the helper owns that array.
        fPX = New fp유틸(fp)

        ' Row index of this array equals the sheet column index. Loops below use the same ix for
        ' both fpS.Columns and spFIELD(ix, 0), and 조회 reads each row's first element as a result
        ' column name.
        fPX.spFIELD = {
                    {Ctrl.문(1143884), "", ""},
                    {Ctrl.문(1143892), "", ""},
                    {Ctrl.문(1143900), Ctrl.문(1143908), ""},
                    {Ctrl.문(1143924), Ctrl.문(1143934), ""},
                    {Ctrl.문(1143952), Ctrl.문(1143964), ""},
                    {Ctrl.문(1143980), Ctrl.문(1143990), ""},
                    {Ctrl.문(1144006), "", ""},
                    {Ctrl.문(1144020), "", ""},
                    {Ctrl.문(1144030), "", ""},
                    {Ctrl.문(1144046), "", ""},
                    {Ctrl.문(1144062), "", ""},
                    {Ctrl.문(1144078), "", ""},
                    {Ctrl.문(1144094), "", ""},
                    {Ctrl.문(1144110), "", ""},
                    {Ctrl.문(1144126), "", ""},
                    {Ctrl.문(1144142), "", ""},
                    {Ctrl.문(1144166), "", ""},
                    {Ctrl.문(1144184), "", ""},
                    {Ctrl.문(1144208), "", ""},
                    {Ctrl.문(1144232), "", ""},
                    {Ctrl.문(1144246), "", ""},
                    {Ctrl.문(1144266), "", ""},
                    {Ctrl.문(1144286), "", ""},
                    {Ctrl.문(1144310), "", ""},
                    {Ctrl.문(1144332), "", ""},
                    {Ctrl.문(1144354), "", ""},
                    {Ctrl.문(1144376), "", ""},
                    {Ctrl.문(1144400), "", ""},
                    {Ctrl.문(1144424), "", ""},
                    {Ctrl.문(1144448), "", ""},
                    {Ctrl.문(1144472), "", ""},
                    {Ctrl.문(1144494), "", ""},
                    {Ctrl.문(1144520), "", ""},
                    {Ctrl.문(1144548), "", ""},
                    {Ctrl.문(1144574), "", ""},
                    {Ctrl.문(1144600), "", ""},
                    {Ctrl.문(1144626), "", ""},
                    {Ctrl.문(1144656), "", ""},
                    {Ctrl.문(1144684), "", ""},
                    {Ctrl.문(1144718), "", ""},
                    {Ctrl.문(1144746), "", ""},
                    {Ctrl.문(1144776), "", ""},
                    {Ctrl.문(1144806), "", ""},
                    {Ctrl.문(1144830), "", ""},
                    {Ctrl.문(1144852), "", ""},
                    {Ctrl.문(1144878), "", ""},
                    {Ctrl.문(1144906), "", ""},
                    {Ctrl.문(1144932), "", ""},
                    {Ctrl.문(1144958), "", ""},
                    {Ctrl.문(1144984), "", ""},
                    {Ctrl.문(1145014), "", ""},
                    {Ctrl.문(1145042), "", ""},
                    {Ctrl.문(1145076), "", ""},
                    {Ctrl.문(1145104), "", ""},
                    {Ctrl.문(1145134), "", ""},
                    {Ctrl.문(1145162), "", ""},
                    {Ctrl.문(1145192), "", ""},
                    {Ctrl.문(1145220), "", ""},
                    {Ctrl.문(1145248), "", ""},
                    {Ctrl.문(1145276), "", ""},
                    {Ctrl.문(1145304), "", ""},
                    {Ctrl.문(1145336), "", ""}
                }

        ' An empty two-dimensional array means no extension columns are added by fp정의.
        fPX.spEXTEND = New String(-1, -1) {}
        ' Builds the sheet columns from spFIELD. It has to run before any fPX.pos call below,
        ' since those look up the columns it creates.
        fPX.fp정의(False, True)
        ' Two-state checkbox cell that shows a fixed text when checked and nothing when unchecked;
        ' rows are later initialized to False, and header clicks toggle them all.
        Dim sp As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        sp.ThreeState = False
        sp.TextTrue = Ctrl.문(1145356)
        sp.TextFalse = ""
        fpS.Columns(fPX.pos(Ctrl.문(1145364), True, True)).CellType = sp
        ' The sheet is protected and locked by default further down, so this column is explicitly
        ' unlocked to stay editable.
        fpS.Columns(fPX.pos(Ctrl.문(1145372), True, True)).Locked = False

        ' Starts at 1, so column 0, the checkbox column, is never auto-sorted by header click.
        For ix As Integer = 1 To fpS.Columns.Count - 1
            fpS.Columns(ix).AllowAutoSort = True
        Next

        ' Header captions over this column range are translated through F양식변환, while spFIELD keeps
        ' the untranslated names used to read query results.
        For ix As Integer = fPX.pos(Ctrl.문(1145380), True, True) To fPX.pos(Ctrl.문(1145390), True, True)
            fpS.ColumnHeader.Cells(0, ix).Text = F양식변환(fPX.spFIELD(ix, 0))
        Next

        fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        fpS.Rows.Default.Resizable = False

        '칼라 Default
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            BackColor = System.Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            BackColor = config.cfg가변창바탕색
        End If

        ' Together with DefaultStyle.Locked, protection makes every cell read-only except the
        ' column unlocked above. Single row selection keeps ActiveRowIndex meaningful for the
        ' item-detail button.
        fpS.Protect = True
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        ''환경 설정
        sHostCfg = util.cfgRead(sCfgHostKey, sHostKey, "")

        ' Passes top, left, width and height parsed from the saved string in that order; the
        ' slices match the layout FormClosing writes.
        MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(sHostCfg, 9, 5), True), util.drVAL(util.SUBS(sHostCfg, 14, 5), True), util.drVAL(util.SUBS(sHostCfg, 5, 4), True), util.drVAL(util.SUBS(sHostCfg, 1, 4), True), False)

        ' Everything from char 19 on is the per-column width list. The large length just takes the
        ' rest of the string.
        sCOLW = util.SUBS(sHostCfg, 19, 10000000)

        ' Depends on sCOLW, so it must follow the assignment above.
        F폭조정()
        ' The grid stays empty until the first query.
        fpS.RowCount = 0

        bLOADOK = True

    End Sub

    Public Sub F조회환경()
    End Sub

    Dim sCOLW As String

    ''' <summary>
    ''' Column ix reads three characters starting at ix*3+1. For example, column 2 reads chars 7-9,
    ''' and "080" gives width 80. A missing or zero slice, as on a first run with an empty saved
    ''' string, falls back to 50.
    ''' </summary>
    Private Sub F폭조정()
        '칼럼 폭 정리
        Dim w As Integer
        Dim ix As Integer
        Dim jx As Integer

        For ix = 0 To fpS.Columns.Count - 1
            w = util.drVAL(util.SUBS(sCOLW, ix * 3 + 1, 3), True)
            fpS.Columns(ix).Width = IIf(w = 0, 50, w)
        Next
        jx = jx + fpS.Columns.Count * 3

    End Sub

    Private Sub Bt_조회_Click(sender As Object, e As EventArgs) Handles bt불러오기.Click
        조회()
    End Sub

    ''' <summary>
    ''' Builds and runs one SQL query over the chosen date field and range, then fills the sheet
    ''' either row by row (cb양식 index 0) or grouped by code with counts (index 1), enriching both
    ''' from a code table fetched separately.
    ''' </summary>
    Private Sub 조회()
        Dim cnn As System.Data.OleDb.OleDbConnection
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim dt As System.Data.DataTable
        Dim dt코드 As System.Data.DataTable
        Dim Tsql As String
        Dim Tax종류 As String
        Dim Tact As String
        Dim TICKET구분 As String
        Dim Tbzno As String


        Cursor = Cursors.WaitCursor

        ' The connection is never opened here. The data adapter opens it for Fill and closes it
        ' again afterwards.
        cnn = New System.Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)

        Tsql = Ctrl.문(1145410)
        ' The code lookup table comes through UtilWebService.QryHome, not through cnn.
        dt코드 = UtilWebService.QryHome(Tsql, True)

        ' Recomputes one column of every code row from another column through util.STRT, before
        ' the view is sorted and searched.
        For ix As Integer = 0 To dt코드.Rows.Count - 1
            dt코드.Rows(ix)(Ctrl.문(1145600)) = util.STRT(dt코드.Rows(ix)(Ctrl.문(1145612)), Ctrl.문(1145624), "")
        Next
        ' DataView.Find searches only on the Sort key, so this line must come before any Find call
        ' below; without it Find throws.
        dt코드.DefaultView.Sort = Ctrl.문(1145630)

        Dim Tstr1 As String, Tstr2 As String

        ' One period field takes bare date strings. Every other field gets a fixed suffix appended
        ' to both bounds, so the comparison covers the whole end day.
        If cb기간필드.Text = Ctrl.문(1145642) Then
            Tstr1 = util.STRT(util.DTOC4(dt1.Value, False), Ctrl.문(1145654), "")
            Tstr2 = util.STRT(util.DTOC4(dt2.Value, False), Ctrl.문(1145660), "")
        Else
            Tstr1 = util.STRT(util.DTOC4(dt1.Value, False), Ctrl.문(1145666), "") & Ctrl.문(1145672)
            Tstr2 = util.STRT(util.DTOC4(dt2.Value, False), Ctrl.문(1145688), "") & Ctrl.문(1145694)
        End If

        Dim Tsub As String = ""
        ' Index 0 means no specific field. If text was typed, it goes into one fixed condition; if
        ' not, the query has no text filter. Any other index puts the mapped field name and the
        ' text into the Tsub clause instead.
        If cb검색.SelectedIndex = 0 Then
            If tb검색.Text.Trim().Length > 0 Then
                ' Doubling single quotes keeps the typed text inside the quoted SQL literal it is
                ' concatenated into. The period field name is mapped back through F양식변환 before
                ' use.
                Tsql = Ctrl.문(1145710) & F양식변환(cb기간필드.Text) & Ctrl.문(1145790) _
                    & Tstr1 & Ctrl.문(1145800) & F양식변환(cb기간필드.Text) & Ctrl.문(1145816) _
                    & Tstr2 & Ctrl.문(1145826) & tb검색.Text.Trim().Replace("'", "''") & Ctrl.문(1145846) _
                    & F양식변환(cb기간필드.Text) & Ctrl.문(1145872)
            Else
                Tsql = Ctrl.문(1145886) & F양식변환(cb기간필드.Text) & Ctrl.문(1145964) _
                    & Tstr1 & Ctrl.문(1145974) & F양식변환(cb기간필드.Text) & Ctrl.문(1145990) _
                    & Tstr2 & Ctrl.문(1146000) & F양식변환(cb기간필드.Text) & Ctrl.문(1146026)
            End If
        Else
            Tsub = Ctrl.문(1146040) & F양식변환(cb검색.Text) & Ctrl.문(1146054) & tb검색.Text.Trim().Replace("'", "''") & Ctrl.문(1146074)
            Tsql = Ctrl.문(1146082) & F양식변환(cb기간필드.Text) & Ctrl.문(1146160) _
                    & Tstr1 & Ctrl.문(1146170) & F양식변환(cb기간필드.Text) & Ctrl.문(1146186) _
                    & Tstr2 & Ctrl.문(1146196) & Tsub & Ctrl.문(1146202) _
                    & F양식변환(cb기간필드.Text) & Ctrl.문(1146226)

        End If


        da = New System.Data.OleDb.OleDbDataAdapter(Tsql, cnn)

        dt = New System.Data.DataTable
        Try
            ' On failure the message is shown and dt stays an empty table, so the Select below
            ' rebuilds the sheet with zero rows.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Ctrl.문(1146240))
            Cursor = Cursors.Arrow
        End Try

        Select Case cb양식.SelectedIndex

            Case 0 '전체
                ' Setting RowCount to 0 first discards the old cells, so no values from the
                ' previous query survive into the new rows.
                fpS.RowCount = 0
                fpS.RowCount = dt.Rows.Count

                Dim ix As Integer, iy As Integer
                Dim dr As System.Data.DataRow
                Dim SSS As String
                Dim rowfind As Integer

                For ix = 0 To dt.Rows.Count - 1
                    dr = dt.Rows(ix)

                    fpS.Cells(ix, 0).Value = False
                    ' Each column in this range is filled from the result column named by its
                    ' spFIELD entry, so the SQL has to return exactly those column names.
                    For iy = fPX.pos(Ctrl.문(1146258), True, True) To fPX.pos(Ctrl.문(1146268), True, True)
                        fpS.Cells(ix, iy).Text = util.NullToStr(dr.Item(fPX.spFIELD(iy, 0)))
                    Next iy

                    SSS = util.NullToStr(dr.Item(Ctrl.문(1146288)))
                    ' Find returns -1 when the code is absent from the code table; the four
                    ' code-derived cells of that row are then left blank.
                    rowfind = dt코드.DefaultView.Find(SSS)
                    If rowfind > -1 Then
                        Dim drv As DataRowView
                        drv = dt코드.DefaultView.Item(rowfind)
                        fpS.Cells(ix, fPX.pos(Ctrl.문(1146312), True, True)).Text = util.NullToStr(drv.Item(Ctrl.문(1146320)))
                        ' Numeric code fields are formatted with util.TRA, and a null becomes a
                        ' number through NullToNum first.
                        fpS.Cells(ix, fPX.pos(Ctrl.문(1146338), True, True)).Text = util.TRA(util.NullToNum(drv.Item(Ctrl.문(1146350))), Ctrl.문(1146370), Ctrl.문(1146392), -1, -1)
                        fpS.Cells(ix, fPX.pos(Ctrl.문(1146398), True, True)).Text = util.TRA(util.NullToNum(drv.Item(Ctrl.문(1146408))), Ctrl.문(1146430), Ctrl.문(1146452), -1, -1)
                        fpS.Cells(ix, fPX.pos(Ctrl.문(1146458), True, True)).Text = util.NullToStr(drv.Item(Ctrl.문(1146472)))

                        drv = Nothing
                    End If
                    dr = Nothing
                Next
                Text = Ctrl.문(1146484) & CStr(fpS.RowCount) & Ctrl.문(1146502)


            ' Groups rows by code using parallel ArrayLists that share one index. For codes A, B,
            ' A, alCODE becomes {A, B} and alCOUNT becomes {2, 1}. IndexOf is a linear scan, so
            ' the cost grows with the number of rows times the number of distinct codes.
            Case 1 '콤비
                Dim alGWON As New ArrayList
                Dim alBZNO As New ArrayList
                Dim alCODE As New ArrayList
                Dim alTaxCode As New ArrayList
                Dim alCODEid As New ArrayList
                Dim alCOUNT As New ArrayList

                Dim ix As Integer
                Dim rowfind As Integer, dr As System.Data.DataRow
                Dim SSS As String

                Dim idc As Integer

                For ix = 0 To dt.Rows.Count - 1
                    dr = dt.Rows(ix)
                    SSS = util.NullToStr(dr.Item(Ctrl.문(1146510)))
                    idc = alCODE.IndexOf(SSS)
                    ' Only the first occurrence of a code looks it up in the code table. Codes
                    ' absent from the table still get a group, with empty descriptive fields.
                    If idc = -1 Then  '최초
                        rowfind = dt코드.DefaultView.Find(SSS)
                        If rowfind > -1 Then

                            Tact = util.NullToStr(dt코드.DefaultView.Item(rowfind).Item(Ctrl.문(1146534)))
                            ' Numeric values are assigned to String variables here, so they are
                            ' stored as their text form.
                            Tax종류 = util.NullToNum(dt코드.DefaultView.Item(rowfind).Item(Ctrl.문(1146552)))
                            TICKET구분 = util.NullToNum(dt코드.DefaultView.Item(rowfind).Item(Ctrl.문(1146572)))
                        Else
                            Tact = ""
                            Tbzno = ""
                            Tax종류 = ""
                            TICKET구분 = ""
                        End If
                        alGWON.Add(Tact)
                        alCODE.Add(SSS)
                        alCODEid.Add(Tbzno)
                        ' alBZNO receives Tax종류 and alTaxCode receives TICKET구분; the sheet fill
                        ' below reads them in that same pairing.
                        alBZNO.Add(Tax종류)
                        alTaxCode.Add(TICKET구분)
                        alCOUNT.Add(1)
                    Else
                        ' The ArrayList holds boxed Integers; += unboxes, adds and stores a new
                        ' boxed value at the same index.
                        alCOUNT(idc) += 1
                    End If
                    dr = Nothing
                Next

                fpS.RowCount = 0
                fpS.RowCount = alGWON.Count

                For ix = 0 To alGWON.Count - 1

                    fpS.Cells(ix, 0).Value = False

                    fpS.Cells(ix, fPX.pos(Ctrl.문(1146594), True, True)).Text = alGWON.Item(ix)
                    fpS.Cells(ix, fPX.pos(Ctrl.문(1146602), True, True)).Text = util.TRA(CDec(alCOUNT.Item(ix)), Ctrl.문(1146610), Ctrl.문(1146626), -1, -1)
                    fpS.Cells(ix, fPX.pos(Ctrl.문(1146632), True, True)).Text = alCODE.Item(ix)
                    fpS.Cells(ix, fPX.pos(Ctrl.문(1146646), True, True)).Text = alBZNO.Item(ix)
                    fpS.Cells(ix, fPX.pos(Ctrl.문(1146658), True, True)).Text = alTaxCode.Item(ix)

                Next
                Dim SortInfos(0) As FarPoint.Win.Spread.SortInfo
                ' SortInfo with False sorts descending on one column, and the call below applies
                ' it to every row.
                SortInfos(0) = New FarPoint.Win.Spread.SortInfo(fPX.pos(Ctrl.문(1146668), True, True), False, System.Collections.Comparer.Default)
                fpS.SortRows(0, fpS.RowCount, SortInfos)
                Text = Ctrl.문(1146676) & CStr(fpS.RowCount) & Ctrl.문(1146694)
        End Select

        ' Restores the normal colors that the change handlers turn red, marking the shown results
        ' as matching the current inputs.
        bt불러오기.BackColor = System.Drawing.Color.Transparent
        bt불러오기.ForeColor = System.Drawing.Color.Black

        before번호 = {}
        Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Changing any filter input only marks bt불러오기 red and does not requery; the user presses it to
    ''' refresh.
    ''' </summary>
    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.ValueChanged
        bt불러오기.BackColor = System.Drawing.Color.Red
        bt불러오기.ForeColor = System.Drawing.Color.White
    End Sub

    Private Sub dt2_ValueChanged(sender As Object, e As EventArgs) Handles dt2.ValueChanged
        bt불러오기.BackColor = System.Drawing.Color.Red
        bt불러오기.ForeColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Exits on an empty sheet or a No answer. Otherwise it opens and closes a connection on
    ''' config.SMSConnStr, then requeries.
    ''' </summary>
    Private Sub bt저장_Click(sender As Object, e As EventArgs)
        If fpS.RowCount = 0 Then Exit Sub

        Dim ACTROW As Integer
        Dim da As System.Data.OleDb.OleDbCommand

        ACTROW = fpS.ActiveRowIndex

        If MsgBox(Ctrl.문(1146710), MsgBoxStyle.YesNo, Ctrl.문(1146754)) = MsgBoxResult.No Then Exit Sub

        Dim cnn As System.Data.OleDb.OleDbConnection

        cnn = New System.Data.OleDb.OleDbConnection(config.SMSConnStr)

        cnn.Open()

        da = cnn.CreateCommand

        cnn.Close()

        조회()
    End Sub

    Private Sub bt종료_Click(sender As Object, e As EventArgs)
        Me.Close()

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until SMSimg closes, so the requery runs only after the dialog is
    ''' dismissed.
    ''' </summary>
    Private Sub btSMS이미지_Click(sender As Object, e As EventArgs)
        Dim frmS As New SMSimg
        frmS.ShowDialog()
        조회()
    End Sub

    Private Sub bt조회_Click(sender As Object, e As EventArgs)
        If bLOADOK = False Then Exit Sub
        조회()
    End Sub

    Private Sub eTaxMan_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Writes the same fixed-width layout Load parses: height and width in four characters each,
    ''' top and left in five each, then three characters per column width. The config is written
    ''' only when the string differs from what was read at load.
    ''' </summary>
    Private Sub eTaxMan_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim T속성값 As String

        T속성값 = ""

        T속성값 &= util.drSTR(Me.Height, 4)
        T속성값 &= util.drSTR(Me.Width, 4)
        T속성값 &= util.drSTR(Me.Top, 5)
        T속성값 &= util.drSTR(Me.Left, 5)

        For IX = 0 To fpS.Columns.Count - 1
            T속성값 = T속성값 & util.drSTR(fpS.Columns(IX).Width, 3)
        Next

        If sHostCfg <> T속성값 Then util.cfg(sCfgHostKey, T속성값)

    End Sub

    Dim frmP As frmPRINT
    Private Sub bt인쇄_Click(sender As Object, e As EventArgs)

        ' A new print form is created per click and added to config.al독립폼 paired with an empty
        ' string.
        frmP = New frmPRINT
        config.al독립폼.Add({frmP, ""})
        frmP.Text = Ctrl.문(1146770)
        frmP.Title = frmP.Text

        frmP.c환경폭디폴트 = Ctrl.문(1146786)

        ' The print form's own sheet is removed and a clone of fpS is added, so the clone becomes
        ' Sheets(0). Hiding columns below affects only the clone, not this screen.
        frmP.fp.Sheets.Remove(frmP.fpS)
        frmP.fp.Sheets.Add(fpUTIL.fpClone(fpS))

        With frmP.fp.Sheets(0)
            .Columns(fPX.pos(Ctrl.문(1146892), True, True)).Visible = False
            .Columns(fPX.pos(Ctrl.문(1146900), True, True), fPX.pos(Ctrl.문(1146918), True, True)).Visible = False
        End With

        frmP.ShowDialog()


    End Sub

    ''' <summary>
    ''' Fills a one-row, twelve-column sheet with one count per month of dt1's year. Each month is a
    ''' separate query, and it runs only when that year and month is not after the server's current
    ''' one.
    ''' </summary>
    Private Sub bt월별통계_Click(sender As Object, e As EventArgs) Handles bt월별통계.Click
        Dim dt As DataTable

        Dim frmP As New frmPRINT

        config.al독립폼.Add({frmP, ""})
        frmP.c환경폭디폴트 = Ctrl.문(1146926)
        frmP.c환경폰트디폴트 = Ctrl.문(1147044)

        frmP.Text = Ctrl.문(1147094)
        frmP.Title = frmP.Text

        frmP.spFIELD = {
                    {Ctrl.문(1147112), "", ""},
                    {Ctrl.문(1147120), config.xxPICGUM, Ctrl.문(1147128)},
                    {Ctrl.문(1147138), config.xxPICGUM, Ctrl.문(1147146)},
                    {Ctrl.문(1147156), config.xxPICGUM, Ctrl.문(1147164)},
                    {Ctrl.문(1147174), config.xxPICGUM, Ctrl.문(1147182)},
                    {Ctrl.문(1147192), config.xxPICGUM, Ctrl.문(1147200)},
                    {Ctrl.문(1147210), config.xxPICGUM, Ctrl.문(1147218)},
                    {Ctrl.문(1147228), config.xxPICGUM, Ctrl.문(1147236)},
                    {Ctrl.문(1147246), config.xxPICGUM, Ctrl.문(1147254)},
                    {Ctrl.문(1147264), config.xxPICGUM, Ctrl.문(1147272)},
                    {Ctrl.문(1147282), config.xxPICGUM, Ctrl.문(1147292)},
                    {Ctrl.문(1147302), config.xxPICGUM, Ctrl.문(1147312)},
                    {Ctrl.문(1147322), config.xxPICGUM, Ctrl.문(1147332)}}

        frmP.spEXTEND = New String(-1, -1) {}

        frmP.fp정의(False, True)

        ' The subtitle shows the year taken from dt1, the same year every month query uses.
        frmP.SubTitle = {dt1.Value.Year}

        Dim cnn As System.Data.OleDb.OleDbConnection
        Dim da As System.Data.OleDb.OleDbDataAdapter

        Dim Tx서버년월 As String
        Dim tMonth As String
        Dim fFOCUS As Integer

        Dim Tsql As String

        cnn = New System.Data.OleDb.OleDbConnection(config.SMSConnStr)

        frmP.fpS.RowCount = 1

        Try
            dt = New System.Data.DataTable
            For ix = 1 To 12
                ' Both sides are six-digit year-month strings, so the string comparison below
                ' orders them correctly. If the server is in the sixth month of dt1's year, months
                ' 1-6 are queried and 7-12 stay empty; a future year leaves all twelve empty.
                Tx서버년월 = util.drLEFT(util.STRT(util.DTOC4(config.x서버시계, False), Ctrl.문(1147342), ""), 6)
                tMonth = dt1.Value.Year & util.STRZERO(CDec(ix), 2)
                If Tx서버년월 >= tMonth Then
                    Tsql = Ctrl.문(1147348) & dt1.Value.Year & util.STRZERO(CDec(ix), 2) & Ctrl.문(1147408)
                    da = New System.Data.OleDb.OleDbDataAdapter(Tsql, cnn)
                    dt = New System.Data.DataTable
                    da.Fill(dt)
                    ' The count is the first cell of the first result row. The target column is
                    ' found by month number plus a fixed suffix.
                    fFOCUS = dt.Rows(0).Item(0)

                    frmP.fpS.Cells(0, frmP.pos(ix & Ctrl.문(1147458), True)).Text = fFOCUS
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Ctrl.문(1147464))
            Cursor = Cursors.Arrow
        End Try

        Cursor = Cursors.Arrow

        ' When this setting reads 0, the report opens as an MDI child of config.n메인폼; otherwise it
        ' opens as a separate window.
        If util.cfg숫자(Ctrl.문(1147480), Ctrl.문(1147496), "") = 0 Then frmP.MdiParent = config.n메인폼

        frmP.Show()

    End Sub

    ''' <summary>
    ''' Unlike the other inputs, switching cb양식 requeries at once, once Load has finished.
    ''' </summary>
    Private Sub cb양식_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb양식.SelectedIndexChanged
        If bLOADOK = False Then Exit Sub
        조회()
    End Sub

    Private Sub dt2_ValueChanged_2(sender As Object, e As EventArgs)
        조회()
    End Sub

    Private Sub cb기간필드_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb기간필드.SelectedIndexChanged
        bt불러오기.BackColor = System.Drawing.Color.Red
        bt불러오기.ForeColor = System.Drawing.Color.White
    End Sub

    Private Sub cb검색_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb검색.SelectedIndexChanged
        bt불러오기.BackColor = System.Drawing.Color.Red
        bt불러오기.ForeColor = System.Drawing.Color.White
    End Sub

    Private Sub tb검색_TextChanged(sender As Object, e As EventArgs) Handles tb검색.TextChanged
        bt불러오기.BackColor = System.Drawing.Color.Red
        bt불러오기.ForeColor = System.Drawing.Color.White
    End Sub


    ''' <summary>
    ''' Clicking the header of column 0 sets every row's checkbox to the opposite of row 0's value.
    ''' If row 0 is checked, all rows become unchecked, regardless of the other rows' states.
    ''' </summary>
    Private Sub fp_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If fpS.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            Dim BKFLAG As Boolean
            BKFLAG = Not fpS.Cells(0, 0).Value

            For ix = 0 To fpS.RowCount - 1
                fpS.Cells(ix, 0).Value = BKFLAG
            Next
        End If

    End Sub

    ''' <summary>
    ''' Two-way lookup over al양식. When the first character of sText matches the Like pattern, sText
    ''' is matched against each pair's first element and the second is returned; otherwise the
    ''' reverse. No match returns a fixed fallback string. Calling with bInit True again appends
    ''' duplicate pairs, but the first match still wins.
    ''' </summary>
    Private Function F양식변환(sText As String, Optional bInit As Boolean = False) As String
        Dim ix As Integer

        If bInit Then
            al양식.Add(New String() {Ctrl.문(1147502), Ctrl.문(1147512)})
            al양식.Add(New String() {Ctrl.문(1147524), Ctrl.문(1147540)})
            al양식.Add(New String() {Ctrl.문(1147548), Ctrl.문(1147564)})
            al양식.Add(New String() {Ctrl.문(1147576), Ctrl.문(1147592)})
            al양식.Add(New String() {Ctrl.문(1147604), Ctrl.문(1147620)})
            al양식.Add(New String() {Ctrl.문(1147632), Ctrl.문(1147648)})
            al양식.Add(New String() {Ctrl.문(1147666), Ctrl.문(1147682)})
            al양식.Add(New String() {Ctrl.문(1147694), Ctrl.문(1147710)})
            al양식.Add(New String() {Ctrl.문(1147734), Ctrl.문(1147758)})
            al양식.Add(New String() {Ctrl.문(1147770), Ctrl.문(1147788)})
            al양식.Add(New String() {Ctrl.문(1147802), Ctrl.문(1147826)})
            al양식.Add(New String() {Ctrl.문(1147838), Ctrl.문(1147862)})
            al양식.Add(New String() {Ctrl.문(1147874), Ctrl.문(1147888)})
            al양식.Add(New String() {Ctrl.문(1147904), Ctrl.문(1147924)})
            al양식.Add(New String() {Ctrl.문(1147940), Ctrl.문(1147960)})
            al양식.Add(New String() {Ctrl.문(1147976), Ctrl.문(1148000)})
            al양식.Add(New String() {Ctrl.문(1148012), Ctrl.문(1148034)})
            al양식.Add(New String() {Ctrl.문(1148046), Ctrl.문(1148068)})
            al양식.Add(New String() {Ctrl.문(1148080), Ctrl.문(1148102)})
            al양식.Add(New String() {Ctrl.문(1148116), Ctrl.문(1148140)})
            al양식.Add(New String() {Ctrl.문(1148146), Ctrl.문(1148170)})
            al양식.Add(New String() {Ctrl.문(1148176), Ctrl.문(1148200)})
            al양식.Add(New String() {Ctrl.문(1148212), Ctrl.문(1148236)})
            al양식.Add(New String() {Ctrl.문(1148252), Ctrl.문(1148274)})
            al양식.Add(New String() {Ctrl.문(1148286), Ctrl.문(1148312)})
            al양식.Add(New String() {Ctrl.문(1148324), Ctrl.문(1148352)})
            al양식.Add(New String() {Ctrl.문(1148364), Ctrl.문(1148390)})
            al양식.Add(New String() {Ctrl.문(1148402), Ctrl.문(1148428)})
            al양식.Add(New String() {Ctrl.문(1148440), Ctrl.문(1148466)})
            al양식.Add(New String() {Ctrl.문(1148478), Ctrl.문(1148508)})
            al양식.Add(New String() {Ctrl.문(1148520), Ctrl.문(1148548)})
            al양식.Add(New String() {Ctrl.문(1148560), Ctrl.문(1148594)})
            al양식.Add(New String() {Ctrl.문(1148606), Ctrl.문(1148634)})
            al양식.Add(New String() {Ctrl.문(1148646), Ctrl.문(1148676)})
            al양식.Add(New String() {Ctrl.문(1148690), Ctrl.문(1148720)})
            al양식.Add(New String() {Ctrl.문(1148736), Ctrl.문(1148760)})
            al양식.Add(New String() {Ctrl.문(1148776), Ctrl.문(1148798)})
            al양식.Add(New String() {Ctrl.문(1148810), Ctrl.문(1148836)})
            al양식.Add(New String() {Ctrl.문(1148848), Ctrl.문(1148876)})
            al양식.Add(New String() {Ctrl.문(1148888), Ctrl.문(1148914)})
            al양식.Add(New String() {Ctrl.문(1148926), Ctrl.문(1148952)})
            al양식.Add(New String() {Ctrl.문(1148964), Ctrl.문(1148990)})
            al양식.Add(New String() {Ctrl.문(1149002), Ctrl.문(1149032)})
            al양식.Add(New String() {Ctrl.문(1149044), Ctrl.문(1149072)})
            al양식.Add(New String() {Ctrl.문(1149084), Ctrl.문(1149118)})
            al양식.Add(New String() {Ctrl.문(1149130), Ctrl.문(1149158)})
            al양식.Add(New String() {Ctrl.문(1149170), Ctrl.문(1149200)})
            al양식.Add(New String() {Ctrl.문(1149214), Ctrl.문(1149242)})
            al양식.Add(New String() {Ctrl.문(1149250), Ctrl.문(1149280)})
            al양식.Add(New String() {Ctrl.문(1149288), Ctrl.문(1149316)})
            al양식.Add(New String() {Ctrl.문(1149324), Ctrl.문(1149352)})
            al양식.Add(New String() {Ctrl.문(1149360), Ctrl.문(1149388)})
            al양식.Add(New String() {Ctrl.문(1149400), Ctrl.문(1149428)})
            al양식.Add(New String() {Ctrl.문(1149436), Ctrl.문(1149468)})
            al양식.Add(New String() {Ctrl.문(1149480), Ctrl.문(1149500)})
        End If

        If util.drLEFT(sText, 1) Like Ctrl.문(1149508) Then
            For ix = 0 To al양식.Count - 1
                If sText = al양식(ix)(0) Then
                    Return al양식(ix)(1)
                End If
            Next
        Else
            For ix = 0 To al양식.Count - 1
                If sText = al양식(ix)(1) Then
                    Return al양식(ix)(0)
                End If
            Next
        End If
        Return Ctrl.문(1149522)
    End Function

    ''' <summary>
    ''' Uses the active row's code cell. A zero from util.drVAL stops here, as does an empty sheet.
    ''' </summary>
    Private Sub bt품목내역_Click(sender As Object, e As EventArgs) Handles bt품목내역.Click
        If fpS.RowCount = 0 Then Exit Sub

        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim sMSG As String
        Dim dt As System.Data.DataTable
        Dim ix As Integer
        Dim ACTROW As Integer
        Dim i코드 As Integer

        ACTROW = fpS.ActiveRowIndex
        i코드 = util.drVAL(fpS.Cells(ACTROW, fPX.pos(Ctrl.문(1149532), True, True)).Text, True)
        If i코드 = 0 Then Exit Sub

        Dim Tsql As String
        Dim cnn As System.Data.OleDb.OleDbConnection

        cnn = New System.Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)
        ' The code is put into the SQL as a number through CStr, with no quoting needed.
        Tsql = Ctrl.문(1149542) & CStr(i코드) & Ctrl.문(1149638)
        da = New System.Data.OleDb.OleDbDataAdapter(Tsql, cnn)
        dt = New System.Data.DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Ctrl.문(1149678))
            ' On a query failure the handler returns after the error box and shows no item list.
            Exit Sub
        End Try

        sMSG = ""
        ' Builds one text line per item row. The number is padded to three characters, quantity
        ' and amounts are formatted with config display patterns, and fixed separators go between
        ' fields. An empty result shows a box with no lines.
        For ix = 0 To dt.Rows.Count - 1
            Dim dr As System.Data.DataRow
            dr = dt.Rows(ix)
            sMSG = sMSG & util.drSTR(util.NullToNum(dr.Item(Ctrl.문(1149696))), 3) & Ctrl.문(1149716)
            sMSG = sMSG & util.NullToStr(dr.Item(Ctrl.문(1149722))) & Ctrl.문(1149748)
            sMSG = sMSG & util.TRA(util.NullToNum(dr.Item(Ctrl.문(1149754))), config.xxPICEA, Ctrl.문(1149774), -1, -1) & Ctrl.문(1149780)
            sMSG = sMSG & util.TRA(util.NullToNum(dr.Item(Ctrl.문(1149786))), config.xxPICPR, Ctrl.문(1149810), -1, -1) & Ctrl.문(1149816)
            sMSG = sMSG & util.TRA(util.NullToNum(dr.Item(Ctrl.문(1149822))), config.xxPICGUM, Ctrl.문(1149850), -1, -1) & Ctrl.문(1149856)
            sMSG = sMSG & util.TRA(util.NullToNum(dr.Item(Ctrl.문(1149862))), config.xxPICGUM, Ctrl.문(1149890), -1, -1) & Ctrl.문(1149896)
            sMSG = sMSG & util.NullToStr(dr.Item(Ctrl.문(1149902))) & Ctrl.문(1149924)
            sMSG = sMSG & util.NullToStr(dr.Item(Ctrl.문(1149930))) & Ctrl.문(1149952)
            sMSG = sMSG & util.NullToStr(dr.Item(Ctrl.문(1149958))) & Ctrl.문(1149980)
            dr = Nothing
        Next

        MsgBox(sMSG, MsgBoxStyle.Information, Ctrl.문(1149988) & CStr(i코드))
    End Sub
End Class
