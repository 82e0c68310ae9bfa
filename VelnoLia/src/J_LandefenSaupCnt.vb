Option Strict Off
Option Explicit On

''' <summary>
''' Shows company statistics in two grids: fp2, in the upper split panel, lists one row per company
''' for the dt1 to dt2 range (or for all data) plus a totals row, and fp1, in the lower panel, lists
''' the detail rows for whichever fp2 row is active. The 조회 button, the 새로고침 button and the
''' all-records link fill fp2 through F_FP상세표시 and empty fp1. A selection change in fp2 then calls
''' fp1_Refresh, which queries again using the active row's text and the shared bAllData flag.
''' Window geometry and column widths for both grids are kept in two fixed-width config strings,
''' read at load and written back on closing.
''' </summary>
Public Class J_LandefenSaupCnt
    ''' <summary>
    ''' fp상단 wraps fp1, the lower detail grid, and fp하단 wraps fp2, the upper company grid, so each
    ''' name is the reverse of where its grid sits on screen.
    ''' </summary>
    Dim fp상단 As fp유틸
    Dim fp하단 As fp유틸
    Dim fp상세 As fp유틸

    ''' <summary>
    ''' The pwSize pair holds fp1's saved layout and the pwSize2 pair holds fp2's. Each string is
    ''' Height(4) Width(4) Top(5) Left(5), followed by 3 characters per column width starting at
    ''' character 19.
    ''' </summary>
    Dim pwID As String
    Dim pwSize_def As String
    Dim pwSize_cfg As String
    Dim pwSize As String
    Dim pwSize2_def As String
    Dim pwSize2_cfg As String
    Dim pwSize2 As String
    Dim CheckCellType As FarPoint.Win.Spread.CellType.CheckBoxCellType
    Dim comboCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim txtCellType As FarPoint.Win.Spread.CellType.TextCellType
    Dim fp셀_뱅크컬럼 As Integer
    ''' <summary>
    ''' fp셀색 paints the active row. fp셀색2 marks fp2's totals row, which the EnterCell handlers leave
    ''' unrepainted.
    ''' </summary>
    Dim fp셀색 As Color
    Dim fp셀색2 As Color
    Dim fp셀폰트 As Font
    ''' <summary>
    ''' True after the all-records link and False after 조회 or 새로고침. fp1_Refresh reads it to decide
    ''' whether the detail query is limited to the date range.
    ''' </summary>
    Dim bAllData As Boolean

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fp상단 = New fp유틸(fp1)
        With fp상단
            .spFIELD = New String(,) { _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}}
        End With
        ' The loops below start at column 1, so column 0 is left out of the header cell type and
        ' auto-sort.
        fp상단.fp정의(False, True)
        fp1.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fp1_Sheet1.Rows.Default.Resizable = False
        fp1_Sheet1.DefaultStyle.CellType = util_Farpoint.TxtCell
        fp1_Sheet1.ColumnHeader.Columns(1, fp1_Sheet1.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        fp1_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        For i As Integer = 1 To fp1_Sheet1.ColumnCount - 1
            fp1_Sheet1.Columns(i).AllowAutoSort = True
        Next
        fp1_Sheet1.Columns(fp상단.pos("", True, True)).Visible = False
        fp1.FocusRenderer = Nothing
        ' Both grids start empty and are only filled by a query.
        fp1_Sheet1.RowCount = 0
        '------------------------------------------------------------------
        fp하단 = New fp유틸(fp2)
        With fp하단
            .spFIELD = New String(,) { _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}}
        End With
        fp하단.fp정의(False, True)
        fp2.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fp2_Sheet1.Rows.Default.Resizable = False
        fp2_Sheet1.DefaultStyle.CellType = util_Farpoint.TxtCell
        fp2_Sheet1.ColumnHeader.Columns(1, fp2_Sheet1.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        fp2_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        For i As Integer = 1 To fp2_Sheet1.ColumnCount - 1
            fp2_Sheet1.Columns(i).AllowAutoSort = True
        Next
        fp2.FocusRenderer = Nothing
        fp2_Sheet1.RowCount = 0
        '------
        F_FP환경읽기()
    End Sub
    '환경 읽기
    Private Sub F_FP환경읽기()
        ' An empty config value falls back to the default, so a first run still gets a usable
        ' layout.
        pwSize = util.cfgRead(pwSize_cfg, pwSize_def, "")
        If pwSize.Trim = "" Then pwSize = pwSize_def
        ' Fields are cut at the save offsets and passed as Top (9,5), Left (14,5), Width (5,4) and
        ' Height (1,4). Only fp1's string sets the window geometry.
        MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(pwSize, 9, 5), True), util.drVAL(util.SUBS(pwSize, 14, 5), True), util.drVAL(util.SUBS(pwSize, 5, 4), True), util.drVAL(util.SUBS(pwSize, 1, 4), True), False)

        ' Column widths follow the 18 geometry characters. Column i reads characters i*3+1 to
        ' i*3+3, so column 2 reads characters 7 to 9.
        pwID = util.SUBS(pwSize, 19, 10000000)
        If pwID.Trim.Length = 0 Then pwID = util.SUBS(pwSize_def, 19, 10000000)
        Dim nW As Integer
        For i As Integer = 0 To fp1_Sheet1.Columns.Count - 1
            nW = util.drVAL(util.SUBS(pwID, i * 3 + 1, 3), True)
            ' A missing or zero width becomes 30, so a short or damaged string never produces
            ' hidden columns.
            fp1_Sheet1.Columns(i).Width = IIf(nW <= 0, 30, nW)
        Next
        Dim vVisble1 As String
        vVisble1 = util.SUBS(pwID, fp1_Sheet1.Columns.Count * 3 + 1, 10000000)
        '-----------------------------------------------------------------------------------
        pwSize2 = util.cfgRead(pwSize2_cfg, pwSize2_def, "")
        If pwSize2.Trim = "" Then pwSize2 = pwSize2_def
        ' For fp2 only the column part of the string is used, and its geometry characters are
        ' ignored.
        Dim pwID2 As String = util.SUBS(pwSize2, 19, 10000000)
        If pwID2.Trim.Length = 0 Then pwID2 = util.SUBS(pwSize2_def, 19, 10000000)
        For i As Integer = 0 To fp2_Sheet1.Columns.Count - 1
            nW = util.drVAL(util.SUBS(pwID2, i * 3 + 1, 3), True)
            fp2_Sheet1.Columns(i).Width = IIf(nW <= 0, 30, nW)
        Next
    End Sub

    '닫을 때 화면 크기와 컬럼 너비 저장
    Private Sub Form_Unload(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restoring Normal first means the saved Height, Width, Top and Left are normal-window
        ' bounds rather than maximized or minimized ones.
        Me.WindowState = FormWindowState.Normal
        Dim sNowSize As String = ""
        ' The field widths (4, 4, 5, 5, then 3 per column) must match the offsets F_FP환경읽기 reads.
        ' Changing one side without the other shifts every field.
        sNowSize = sNowSize & util.drSTR(Me.Height, 4) : sNowSize = sNowSize & util.drSTR(Me.Width, 4) : sNowSize = sNowSize & util.drSTR(Me.Top, 5) : sNowSize = sNowSize & util.drSTR(Me.Left, 5)
        For i As Integer = 0 To fp1_Sheet1.Columns.Count - 1
            sNowSize = sNowSize & util.drSTR(fp1_Sheet1.Columns(i).Width, 3)
        Next
        ' The config is written only when the layout differs from what was read at load.
        If pwSize <> sNowSize Then Call util.cfg(pwSize_cfg, sNowSize)
        sNowSize = ""
        ' Both strings get the same window geometry, followed by each grid's own column widths.
        sNowSize = sNowSize & util.drSTR(Me.Height, 4) : sNowSize = sNowSize & util.drSTR(Me.Width, 4) : sNowSize = sNowSize & util.drSTR(Me.Top, 5) : sNowSize = sNowSize & util.drSTR(Me.Left, 5)
        For i As Integer = 0 To fp2_Sheet1.Columns.Count - 1
            sNowSize = sNowSize & util.drSTR(fp2_Sheet1.Columns(i).Width, 3)
        Next
        If pwSize2 <> sNowSize Then Call util.cfg(pwSize2_cfg, sNowSize)
    End Sub

    ''' <summary>
    ''' Fills the upper fp2 grid from sSql. Because it also clears fp1, a detail list can never stay
    ''' on screen for a company list it no longer matches.
    ''' </summary>
    Private Sub F_FP상세표시(ByVal sSql As String)
        Dim oAdapter As New OleDb.OleDbDataAdapter
        Dim ocb As OleDb.OleDbCommandBuilder
        Dim oConnect As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)
        oAdapter = New OleDb.OleDbDataAdapter(sSql, oConnect)
        ocb = New OleDb.OleDbCommandBuilder(oAdapter)
        Dim mDRow As DataRowView

        Dim oDS As New DataTable
        oAdapter.Fill(oDS)

        fp2_Sheet1.RowCount = 0
        fp1_Sheet1.RowCount = 0

        If oDS.Rows.Count > 0 Then
            ' One extra row is added for the totals line. With no result rows, no totals row is
            ' added and fp2 stays empty.
            fp2_Sheet1.RowCount = oDS.Rows.Count + 1 '하단의 합계를위해 한줄을더 생성시킴.
            ' This freezes the totals row at the bottom of fp2.
            fp2_Sheet1.FrozenTrailingRowCount = 1   ''첫번째 열 고정!! (합계부분)
        Else
            fp2_Sheet1.RowCount = oDS.Rows.Count
        End If

        If oDS.DefaultView.Count > 0 Then
            For ix As Integer = 0 To oDS.DefaultView.Count - 1
                mDRow = oDS.DefaultView.Item(ix)
                ' Sets this row's alignment before its values are written.
                Call F_FP상세색표시(ix)
                fp2_Sheet1.Cells(ix, fp하단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                fp2_Sheet1.Cells(ix, fp하단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                fp2_Sheet1.Cells(ix, fp하단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                fp2_Sheet1.Cells(ix, fp하단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))

                ' The totals row is written only once, right after the last data row.
                If ix = oDS.DefaultView.Count - 1 Then  '마지막건일때  합계출력
                    ' RowCount minus one is the number of data rows, so 5 result rows give
                    ' RowCount 6 and a totals row at index 5 that shows 5.
                    fp2_Sheet1.Cells(ix + 1, fp하단.pos("", True, True)).Value = "" + util.drVAL(CType(fp2_Sheet1.RowCount - 1, String), True).ToString
                    fp2_Sheet1.AddSpanCell(ix + 1, fp하단.pos("", True, True), 1, fp2_Sheet1.ColumnCount - fp하단.pos("", True, True))

                    ' The totals row gets fp셀색2 in every column. fp2_EnterCell compares against
                    ' this colour to skip the row.
                    For l As Integer = 0 To fp2_Sheet1.ColumnCount - 1
                        fp2_Sheet1.Cells(ix + 1, l).BackColor = fp셀색2
                    Next
                End If
                mDRow = Nothing
            Next ix
        End If
    End Sub

    ''' <summary>
    ''' Refresh runs the same date-range query as 조회, so it also sets bAllData back to False.
    ''' </summary>
    Private Sub btn새로고침_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn새로고침.Click
        fp1_표시(sender, e)
    End Sub

    '상단 데이타 출력
    Private Sub fp1_표시(ByVal sender As Object, ByVal e As EventArgs) Handles btn조회.Click
        '-------------------------------------------------------------------
        bAllData = False
        Dim strSQL As String
        Dim strSysDates1 As String = J_config.J_DTOC(dt1.Value, False, 0)
        ' The upper bound is the day after dt2, so a range ending on the 10th sends the 11th.
        Dim strSysDates2 As String = J_config.J_DTOC(dt2.Value.AddDays(1), False, 0)
        strSQL = "" & strSysDates1 & "" & strSysDates2 & ""
        Call F_FP상세표시(strSQL)
    End Sub
    '그리드 행색깔변경
    Private Sub fp2_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp2.EnterCell
        Dim nRow As Integer
        Dim nCol As Integer
        Dim Color As Color
        nRow = fp2_Sheet1.ActiveRowIndex
        nCol = fp2_Sheet1.ActiveColumnIndex
        '전부
        For i As Integer = 0 To fp2_Sheet1.ColumnCount - 1
            For k As Integer = 0 To fp2_Sheet1.RowCount - 1
                If fp2_Sheet1.Cells(k, i).BackColor <> fp셀색2 Then fp2_Sheet1.Cells(k, i).BackColor = Color
            Next
        Next
        For i As Integer = 0 To fp2_Sheet1.ColumnCount - 1
            If fp2_Sheet1.Cells(nRow, i).BackColor <> fp셀색2 Then fp2_Sheet1.Cells(nRow, i).BackColor = fp셀색
        Next
        ' The active cell itself is overridden after its row is painted, unless it sits in the
        ' totals row.
        If fp2_Sheet1.Cells(nRow, nCol).BackColor <> fp셀색2 Then fp2_Sheet1.Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromHtml("")
    End Sub
    ''' <summary>
    ''' Every selection change in fp2 runs a new database query for fp1.
    ''' </summary>
    Private Sub fp2_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp2.SelectionChanged
        Call fp1_Refresh()
    End Sub
    '하단 데이타 출력
    Private Sub fp1_Refresh()
        Dim strSysDates1 As String = J_config.J_DTOC(dt1.Value, False, 0)
        Dim strSysDates2 As String = J_config.J_DTOC(dt2.Value.AddDays(1), False, 0)
        ' Returns before any query when fp2 is empty, which is the case after a search with no
        ' results.
        If (fp2_Sheet1.RowCount = 0) Then Exit Sub
        Dim RowID As Integer = fp2_Sheet1.ActiveRowIndex
        Dim oAdapter As New OleDb.OleDbDataAdapter
        Dim ocb As OleDb.OleDbCommandBuilder
        Dim oConnect As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)
        Dim mDRow As DataRowView
        Dim sSql As String
        If bAllData = False Then
            ' Single quotes in the active row's text are doubled so that the text stays inside a
            ' quoted SQL literal. In this branch the query is also limited to the dt1 to dt2+1
            ' range.
            sSql = "" + Replace(fp2_Sheet1.Cells(RowID, fp하단.pos("", True, True)).Text, "'", "''") + "" + strSysDates1 + "" + strSysDates2 + ""
        Else
            ' In all-data mode only the company text is sent and the dates are ignored.
            sSql = "" + Replace(fp2_Sheet1.Cells(RowID, fp하단.pos("", True, True)).Text, "'", "''") + ""
        End If
        oAdapter = New OleDb.OleDbDataAdapter(sSql, oConnect)
        ocb = New OleDb.OleDbCommandBuilder(oAdapter)
        Dim oDS As New DataTable
        oAdapter.Fill(oDS)

        ' Setting RowCount to zero first discards the previous company's rows before the grid is
        ' resized for the new result.
        fp1_Sheet1.RowCount = 0
        fp1_Sheet1.RowCount = oDS.Rows.Count
        If oDS.DefaultView.Count > 0 Then

            For ix As Integer = 0 To oDS.DefaultView.Count - 1
                mDRow = oDS.DefaultView.Item(ix)
                Call F_FP상단색표시(ix)
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Text = util.NullToStr(mDRow.Item(""))
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))
                ' This column is filled through NullToNum, while the other columns are filled
                ' through NullToStr.
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Value = util.NullToNum(mDRow.Item(""))
                fp1_Sheet1.Cells(ix, fp상단.pos("", True, True)).Value = util.NullToStr(mDRow.Item(""))

                mDRow = Nothing
            Next ix
        End If
    End Sub

    'view에서 안내려갈때 정렬세팅!(순서와숫자,글자)
    Private Sub F_FP상단색표시(ByVal nRow As Integer)
        ' Called once per row before its values are written, to centre two of fp1's columns.
        fp1_Sheet1.Cells(nRow, fp상단.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fp1_Sheet1.Cells(nRow, fp상단.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    End Sub
    'view에서 안내려갈때 정렬세팅!(순서와숫자,글자)
    Private Sub F_FP상세색표시(ByVal nRow As Integer)
        fp2_Sheet1.Cells(nRow, fp하단.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    End Sub
    Private Sub btn모든내역_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btn모든내역.LinkClicked
        ' The flag stays True until 조회 or 새로고침 is used, so every fp2 selection in the meantime
        ' loads details without a date limit.
        bAllData = True
        Dim strSQL As String = ""
        Call F_FP상세표시(strSQL)
    End Sub

    ''' <summary>
    ''' Unlike fp2_EnterCell, this handler has no totals row to protect and repaints every cell.
    ''' </summary>
    Private Sub fp1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp1.EnterCell
        Dim nRow As Integer
        Dim nCol As Integer
        Dim Color As Color
        nRow = fp1_Sheet1.ActiveRowIndex
        nCol = fp1_Sheet1.ActiveColumnIndex
        ' Each cell entry touches every cell in the grid, so the cost grows with rows times
        ' columns.
        For i As Integer = 0 To fp1_Sheet1.ColumnCount - 1
            For k As Integer = 0 To fp1_Sheet1.RowCount - 1
                fp1_Sheet1.Cells(k, i).BackColor = Color
            Next
        Next

        For i As Integer = 0 To fp1_Sheet1.ColumnCount - 1
            fp1_Sheet1.Cells(nRow, i).BackColor = fp셀색
        Next
        ' The active cell is coloured last so that it stands out from the highlighted row.
        fp1_Sheet1.Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromHtml("")
    End Sub
End Class
