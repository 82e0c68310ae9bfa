''' <summary>
''' Lists waiting orders for the range set by the two date pickers and closes as a dialog. OK means
''' a row is chosen; Cancel means the dialog was dismissed. The caller then reads the row through
''' SelectedNO and SelecteddDate.
''' </summary>
Public Class fmListWait

    ''' <summary>
    ''' Holds the query object for this form's whole life. ReadDgv gives it the range before each
    ''' read.
    ''' </summary>
    Private mDbDr As clsDbDrWait = New clsDbDrWait

    ''' <summary>
    ''' Hides the form while the first load fills the grid. Fills the grid before the form is shown,
    ''' so Shown only has to reveal it.
    ''' </summary>
    Private Sub fmRecall_lvm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = False
        Me.Text = SetInfo.SujuName & " 대기 선택"
        ReadDgv()
    End Sub

    ''' <summary>
    ''' Application.DoEvents lets the form paint before Domisol runs.
    ''' </summary>
    Private Sub fmRecall_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Visible = True
        Application.DoEvents()
        Domisol()
    End Sub

    ''' <summary>
    ''' Works with grid focus too, because the designer sets KeyPreview. Left and Right move the
    ''' one-day range and reload it. F5 is marked handled with no action, so nothing else sees it.
    ''' </summary>
    Private Sub fmRecall_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Call KeySound()
        Select Case e.KeyCode
            Case Keys.F6
                e.Handled = True
                Call F6_enforce()
            Case Keys.F3
                e.Handled = True
                Call ReadDgv()
            Case Keys.F5
                e.Handled = True
            Case Keys.Enter
                e.Handled = True
                Call Select_echo()
                e.Handled = True
                Call Select_echo()
            Case Keys.Escape
                e.Handled = True
                Call EndForm()
            Case Keys.Left
                e.Handled = True
                Call Up_Shift()
            Case Keys.Right
                e.Handled = True
                Call Down_Shift()
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub btBeforeDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btBeforeDate.MouseDown
        Call Up_Shift()
    End Sub

    ''' <summary>
    ''' Makes a one-day range on the day before the From date. From moves first, so the From handler
    ''' never sees From above To. Setting To equal to From then changes nothing in
    ''' dtTo_ValueChanged.
    ''' </summary>
    Sub Down_Shift()
        dtFrom.Value = dtFrom.Value.Date.AddDays(-1)

        dtTo.Value = dtFrom.Value.Date

        ReadDgv()
    End Sub

    ''' <summary>
    ''' Makes a one-day range on the day after the From date. If the range was one day, the From
    ''' handler already raises To to match. For example, with 5/10~5/10, From becomes 5/11, the
    ''' handler sets To to 5/11, and the next line repeats that value.
    ''' </summary>
    Sub Up_Shift()
        dtFrom.Value = dtFrom.Value.Date.AddDays(+1)

        dtTo.Value = dtFrom.Value.Date

        ReadDgv()
    End Sub

    Private Sub btDayAfter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btDayAfter.MouseDown
        Call Down_Shift()
    End Sub

    ''' <summary>
    ''' Uses the virtual clock rather than the machine clock for both bounds.
    ''' </summary>
    Private Sub btToday_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btToday.MouseDown
        dtFrom.Value = config.x가상시계
        dtTo.Value = config.x가상시계

        ReadDgv()
    End Sub

    ''' <summary>
    ''' The four single-bound buttons change one picker only and do not reload; the list changes on
    ''' the next search.
    ''' </summary>
    Private Sub bt1dayBefore_MouseDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt1dayBefore.MouseDown
        dtFrom.Value = dtFrom.Value.Date.AddDays(-1)
    End Sub
    Private Sub bt1dayAfter_MouseDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt1dayAfter.MouseDown
        dtFrom.Value = dtFrom.Value.Date.AddDays(1)
    End Sub
    Private Sub bt2DayBefore_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt2DayBefore.MouseDown
        dtTo.Value = dtTo.Value.Date.AddDays(-1)
    End Sub

    Private Sub bt2DayAfter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt2DayAfter.MouseDown
        dtTo.Value = dtTo.Value.Date.AddDays(1)
    End Sub

    ''' <summary>
    ''' Keeps From no later than To and both in one year. Setting dtTo here raises
    ''' dtTo_ValueChanged, which finds the pair consistent and stops. For example, with To at
    ''' 2024-03-10, a From of 2023-12-30 sets To to 2023-12-31.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFrom.ValueChanged
        If dtFrom.Value > dtTo.Value Then
            '------------------------------------------------------------------
            ' 조건1. From이 더 크면 To를 From Value로 바꾼다.  1일짜리 기간
            '------------------------------------------------------------------
            dtTo.Value = dtFrom.Value
        Else
            '------------------------------------------------------------------
            ' From이 To보다 크지않다.
            '------------------------------------------------------------------
            If dtFrom.Value.Year <> dtTo.Value.Year Then
                '------------------------------------------------------------------
                ' Fix100Y Y값이 변경되었다. 
                '------------------------------------------------------------------
                dtTo.Value = CDate((Format(dtFrom.Value, "yyyy")) & "/12/31")
            End If
        End If
        ' Any From change turns search back on.
        btSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirrors the From rule. If To ends up in another year than From, From becomes January 1 of
    ''' To's year. For example, with From at 2023-11-02, a To of 2024-01-03 sets From to 2024-01-01.
    ''' </summary>
    Private Sub dtTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTo.ValueChanged
        If dtTo.Value < dtFrom.Value Then
            '----------------------------------------------------------------------
            ' To가 From보다 적으면
            '----------------------------------------------------------------------
            dtFrom.Value = dtTo.Value
        Else
            If dtFrom.Value.Year <> dtTo.Value.Year Then
                dtFrom.Value = CDate((Format(dtTo.Value, "yyyy")) & "/01/01")
            End If
        End If
    End Sub

    Private Sub btSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearch.Click
        ReadDgv()
    End Sub

    Private Sub bt견적불러오기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt견적불러오기.Click
        Call F6_enforce()
    End Sub

    ''' <summary>
    ''' Sets both bounds on mDbDr before reading HeaderDt, then rebinds the grid. FgColumn must
    ''' follow the binding, because the columns only exist after it.
    ''' </summary>
    Sub ReadDgv()

        mDbDr.WaitDateFrom = dtFrom.Value

        mDbDr.WaiteDateTo = dtTo.Value

        dgvList.DataSource = mDbDr.HeaderDt

        FgColumn()

        ' The today button is disabled only while From shows the virtual clock's date and To shows
        ' Today. It is enabled again as soon as either bound moves.
        If dtFrom.Value.ToShortDateString = config.x가상시계.ToShortDateString And dtTo.Value.ToShortDateString = Today Then
            btToday.Enabled = False
        Else
            btToday.Enabled = True
        End If

    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        EndForm()
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modal form. Cancel tells the caller not to read a selection.
    ''' </summary>
    Private Sub EndForm()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub F6_enforce()
    End Sub

    ''' <summary>
    ''' Column names are built from SetInfo.SujuName and must match the names in HeaderDt. No, the
    ''' staff column and Date are hidden but keep their values for SelectedNO and SelecteddDate.
    ''' </summary>
    Private Sub FgColumn()

        With dgvList
            .Columns("No").Visible = False
            .Columns(SetInfo.SawonTitleName).Visible = False
            .Columns("Date").Visible = False
            ' If the value is numeric, the custom format pads and splits it into two-digit groups,
            ' so 93015 shows as 09:30:15.
            .Columns(SetInfo.SujuName & "Time").DefaultCellStyle.Format = ("00:00:00")

            .Columns(SetInfo.SujuName & "Time").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(SetInfo.SujuName & "State").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(SetInfo.SujuName & "SortNo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(SetInfo.SujuName & "State").Width = 95
            .Columns(SetInfo.SujuName & "Time").Width = 80
            .Columns(SetInfo.SujuName & "SortNo").Width = 115
            .Columns(SetInfo.SujuName & "ClinicName").Width = 490
            .Columns(SetInfo.SujuName & "SangtaeInfo").Width = 155
        End With

    End Sub

    Private Sub btUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btUp.MouseDown
        Call Up_Select()
    End Sub

    Private Sub btDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btDown.MouseDown
        Call Down_Select()
    End Sub

    ''' <summary>
    ''' Moves the selection one row up. With full-row select, selecting cell 0 selects the whole
    ''' row.
    ''' </summary>
    Private Sub Up_Select()
        If dgvList.Rows.Count <= 0 Then Exit Sub

        Dim currRow As Integer = dgvList.SelectedCells(0).RowIndex

        ' Row 0 is the top, so nothing moves there.
        If currRow > 0 Then
            dgvList.Rows(dgvList.SelectedCells(0).RowIndex - 1).Cells(0).Selected = True
            '-------------------------------------------------------------------------
            ' 첫번째 줄이 아니면 첫줄 스크로을 반이위로 올려준다.
            '-------------------------------------------------------------------------
            If dgvList.FirstDisplayedScrollingRowIndex - dgvList.SelectedCells(0).RowIndex > 0 Then
                ' If the new row is above the first visible row, the grid scrolls so it becomes
                ' the first visible row. For example, with row 5 at the top and row 4 selected,
                ' the top becomes 4.
                dgvList.FirstDisplayedScrollingRowIndex = dgvList.SelectedCells(0).RowIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selection one row down and stops at the last row that GetLastRow returns.
    ''' </summary>
    Private Sub Down_Select()
        If dgvList.Rows.Count <= 0 Then Exit Sub

        Dim currRow As Integer = dgvList.SelectedCells(0).RowIndex

        If currRow <= dgvList.Rows.Count - 1 Then

            If dgvList.SelectedCells(0).RowIndex < dgvList.Rows.GetLastRow(DataGridViewElementStates.None) Then
                dgvList.Rows(dgvList.SelectedCells(0).RowIndex + 1).Cells(0).Selected = True
                ' Keeps the selection at most 16 rows below the top visible row. For example, with
                ' row 0 at the top and row 17 selected, 17 − 0 > 16, so the top becomes row 1.
                If dgvList.SelectedCells(0).RowIndex - dgvList.FirstDisplayedScrollingRowIndex > 16 Then
                    dgvList.FirstDisplayedScrollingRowIndex = dgvList.SelectedCells(0).RowIndex - 16
                End If
            End If
        End If
    End Sub


    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        Call Select_echo()
    End Sub

    ''' <summary>
    ''' An empty grid leaves the dialog open. Otherwise OK closes it, and the caller reads the
    ''' selected row.
    ''' </summary>
    Private Sub Select_echo()
        If dgvList.Rows.Count <= 0 Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Reads the hidden No cell of the first selected row. MultiSelect is off, so there is at most
    ''' one such row, and it exists only after a row has been selected.
    ''' </summary>
    Public ReadOnly Property SelectedNO() As Integer
        Get
            Return CInt(dgvList.SelectedRows.Item(0).Cells("No").Value)
        End Get
    End Property

    ''' <summary>
    ''' Returns the hidden Date cell as text, so its format is whatever the bound value converts to.
    ''' </summary>
    Public ReadOnly Property SelecteddDate() As String
        Get
            Return CStr(dgvList.SelectedRows.Item(0).Cells("Date").Value)
        End Get
    End Property

    Private Sub btSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelect.Click
        Call Select_echo()
    End Sub
End Class
