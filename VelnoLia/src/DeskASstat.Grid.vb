Partial Public Class DeskASstat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' fps_sp_display reads this table only through DefaultView. The view's current sort and filter
    ''' therefore decide the grid row order and which record stands for each group.
    ''' </summary>
    Private 통계표 As System.Data.DataTable
    Private enj As fp유틸
    ''' <summary>
    ''' Group table with 11 slots per group, the groups running along the second dimension. Slot 0
    ''' holds the key, 2 the DefaultView index of the group's first record, 6 a value from that
    ''' record, 8 and 9 are zeroed, and 10 counts the records.
    ''' </summary>
    Private enl(,) As Object


    ''' <summary>
    ''' Returns at once when the e6EgGHlmH(2112) lookup is True. Otherwise it builds enj from a
    ''' saved layout string, then styles fps and Fp직원별S.
    ''' </summary>
    Private Sub set_spread()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(2112) = True Then Return

        ' Row 0 column 0 holds the default layout string, which is also the fallback value for
        ' cfgRead. The other rows are field definitions, picked by the numbers encoded in the
        ' layout.
        Dim ARR As Array = FreeFormUtil.F050_전표찾기()
        Dim a As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588854), ARR(0, 0), "")

        ' The first two characters of the layout give the field count. When they evaluate to 0,
        ' the default layout from ARR(0,0) is used instead.
        If util.drVAL(util.SUBS(a, 1, 2), True) = 0 Then
            a = ARR(0, 0)
        End If
        Dim nF As Integer = util.drVAL(util.SUBS(a, 1, 2), True)
        ' If CHK_FORM rejects the count or layout against ARR's upper bound, nothing further is
        ' configured and enj stays unset.
        If FreeFormUtil.CHK_FORM(nF, ARR.GetUpperBound(0), a, "") = False Then Return

        enj = New fp유틸(Me.Fp)
        ' Row 0 is a fixed first entry and rows 1 to nF are the chosen fields; column 3 is left
        ' unset here.
        ReDim enj.spFIELD(nF, 4)
        enj.spFIELD(0, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588874)
        enj.spFIELD(0, 1) = ""
        enj.spFIELD(0, 2) = ""
        Dim i As Integer, n As Integer
        For i = 1 To nF
            ' Field i's code is read from characters 4i-1 and 4i, so the codes sit at 3-4, 7-8,
            ' 11-12 and so on after the two-character count. A code of 5 takes ARR row 5 and
            ' stores 4 as its zero-based index.
            n = util.drVAL(util.SUBS(a, 4 * i - 1, 2), True)
            enj.spFIELD(i, 0) = ARR(n, 1)
            enj.spFIELD(i, 1) = ARR(n, 2)
            enj.spFIELD(i, 2) = ARR(n, 4)
            enj.spFIELD(i, 4) = n - 1
        Next
        ' Runs after the loop, so it sees every field already placed in spFIELD.
        enj.F항목변경값불러오기(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588882))
        ' Extra entries given as name pairs, most with an empty second item.
        enj.spEXTEND = {
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588902), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588914)},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588920), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588928)},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588934), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588946)},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588952), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588974), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588982)},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588988), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(588996), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589006), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589014), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589022), ""},
                {config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589030)), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589038), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589052), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589064), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589072), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589082), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589090), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589100), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589112), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589120), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589128), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589136), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589148), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589158), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589168), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589178), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589188), ""},
                {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589200), ""}
            }

        enj.fp정의(False, True)
        ' Everything below looks columns up through enj.pos, so these two calls must come first.
        Call set_spread1()

        ' All columns are made visible first; then every column from the looked-up position to the
        ' last one is hidden.
        fps.Columns(0, fps.Columns.Count - 1).Visible = True
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589212), True, True), fps.Columns.Count - 1).Visible = False
        Dim CBT = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        CBT.ThreeState = False
        CBT.TextTrue = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589224)
        CBT.TextFalse = ""
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589232), True, True)).CellType = CBT
        ' Unlocked so the check box can still be toggled once the sheet is protected further down.
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589240), True, True)).Locked = False
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589248), True, True)).Width = 50
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589256), True, True)).Visible = False

        Dim chk As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        chk.ThreeState = False
        chk.TextTrue = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589264)

        chk.TextFalse = ""

        ' Resets every column to black before one column is turned red, so no earlier colour
        ' survives a second call.
        fps.Columns(0, fps.Columns.Count - 1).ForeColor = Color.Black
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589272), True, True)).ForeColor = Color.Red
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589280), True, True)).CellType = chk
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589288), True, True)).Locked = False
        ' Visibility of this column follows config.ChkPass.
        fps.Columns(enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589296), True, True)).Visible = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589304), 78, "")

        Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded

        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fps.Rows.Default.Resizable = True
        fps.RowHeader.Visible = True
        ' Clears any rows; fps_sp_display sets the row count again from the groups.
        fps.RowCount = 0
        fps.Protect = True
        fps.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        ' Together with Protect, only the columns explicitly unlocked above stay editable.
        fps.DefaultStyle.Locked = True
        fps.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fps.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Fp직원별S.Protect = True

        Fp직원별S.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        Fp직원별S.DefaultStyle.Locked = True
        Fp직원별S.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Fp직원별S.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Fp직원별S.Columns(컬럼.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589312), True, True), 컬럼.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589320), True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Fp직원별S.Columns(컬럼.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589330), True, True), 컬럼.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589338), True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Returns unless the e6EgGHlmH(2116) lookup is True. Otherwise it groups the DefaultView
    ''' records by key and writes one grid row per group, taking the values from that group's first
    ''' record.
    ''' </summary>
    Private Sub fps_sp_display()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(2116) = False Then Return

        Dim nR As Integer
        Dim i As Integer, idx As Integer, idx1 As Integer, cnt As Integer

        ' An empty array makes GetUpperBound(1) return -1, so the search loop is skipped for the
        ' first record and cnt, starting at 0, numbers the groups.
        ReDim enl(-1, -1)

        For i = 0 To 통계표.DefaultView.Count - 1
            idx = -1
            ' Linear search of the groups found so far, so the work grows with records times
            ' groups.
            For nR = 0 To enl.GetUpperBound(1)
                If enl(0, nR) = 통계표.DefaultView(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589350)) Then
                    idx = nR
                    Exit For
                End If
            Next
            If idx = -1 Then
                ' ReDim Preserve can only grow the last dimension, which is why groups run along
                ' dimension 1.
                ReDim Preserve enl(10, cnt)
                idx = cnt
                enl(0, idx) = 통계표.DefaultView(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589360))
                enl(2, idx) = i
                enl(6, idx) = 통계표.DefaultView(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589370))
                enl(8, idx) = 0
                enl(9, idx) = 0
                enl(10, idx) = 0
                cnt = cnt + 1
            End If
            ' Counts every record, the first included. Three records with one key end with slot 10
            ' at 3.
            enl(10, idx) += 1
        Next

        ' One grid row per group; this is 0 when the view is empty.
        fps.RowCount = enl.GetUpperBound(1) + 1

        For nR = 0 To enl.GetUpperBound(1)
            idx = nR
            ' idx1 is an Integer, so the stored key is converted to an integer before it is
            ' written to the cell.
            idx1 = enl(0, nR)
            fps.Cells(idx, enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589382), True, True)).Value = idx1
            ' cnt is reused here as the view index of the group's first record.
            cnt = enl(2, nR)
            fps.Cells(idx, enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589390), True, True)).Text = util.NullToStr(통계표.DefaultView(cnt)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589400)))
            ' For a group of 4 records the trimmed text is followed by 3, the number of further
            ' records, between two fixed strings. A single record shows its value untrimmed.
            If enl(10, nR) > 1 Then
                fps.Cells(idx, enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589416), True, True)).Text = util.TRIM(util.NullToStr(통계표.DefaultView(cnt)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589424)))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589436) + util.PSTR(enl(10, nR) - 1) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589444)
            Else
                fps.Cells(idx, enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589450), True, True)).Text = util.NullToStr(통계표.DefaultView(cnt)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589458)))
            End If
            ' Joins the first record's value, a fixed separator and the value saved in slot 6.
            fps.Cells(idx, enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589470), True, True)).Text = util.NullToStr(통계표.DefaultView(cnt)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589478))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589492) & enl(6, nR)
            fps.Cells(idx, enj.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589498), True, True)).Text = enl(6, nR)
            fps.Cells(idx, enj.pos(config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589506)), True, True)).Text = util.NullToStr(통계표.DefaultView(cnt)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(589514)))
        Next
        ' With no rows there is nothing to select or scroll to.
        If fps.RowCount = 0 Then Exit Sub

        ' Makes the last grid row active and selected, then scrolls it to the vertical centre of
        ' Fp.
        fps.SetActiveCell(fps.RowCount - 1, 0)
        fps.AddSelection(fps.RowCount - 1, 0, 1, 1)
        Fp.ShowRow(0, fps.RowCount - 1, FarPoint.Win.Spread.VerticalPosition.Center)

    End Sub
End Class
