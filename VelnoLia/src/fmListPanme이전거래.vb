''' <summary>
''' Modal picker over earlier sales. When it closes with OK, the caller reads WhatToDo together with
''' SelectedNO and SelecteddDate to carry out a return or a conversion. Printing, receipt scanning,
''' card cancellation and the entry-time lookup all run here without closing the form.
''' </summary>
Public Class fmListPanme이전거래
    ''' <summary>
    ''' Data access for sale headers and sale lines; it is created in Load before the first Search,
    ''' and every grid query goes through it.
    ''' </summary>
    Private ILPanme As clsDbDrILPanme
    ''' <summary>
    ''' Action chosen by the cashier; 없음 is the default and is what a cancelled close leaves behind.
    ''' </summary>
    Enum eWhatToDo As Byte
        없음
        전체반품
        일부반품
        이전내역으로매출
    End Enum

    ''' <summary>
    ''' Set only by 전체반품, 일부반품 and 이전거래로매출, each just before it closes the form with OK.
    ''' </summary>
    Private mWhatToDo As eWhatToDo = eWhatToDo.없음

    ''' <summary>
    ''' Meaningful only after the form closed with OK; after Esc or 나가기 it stays 없음.
    ''' </summary>
    Public ReadOnly Property WhatToDo() As eWhatToDo
        Get
            Return mWhatToDo
        End Get
    End Property

    Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub
    Private Sub PriorDate_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btBeforeDate.MouseDown
        PriorDate()
    End Sub
    ''' <summary>
    ''' Moves the start back one day, collapses the range to that single day, then searches; for
    ''' example, the 10th to the 12th becomes the 9th to the 9th. The start is set first, so the
    ''' dtFrom handler sees it still before the end and leaves the end alone.
    ''' </summary>
    Private Sub PriorDate()
        dtFrom.Value = dtFrom.Value.Date.AddDays(-1)
        dtTo.Value = dtFrom.Value.Date
        Search()
    End Sub
    ''' <summary>
    ''' Mirror of PriorDate on the end date, so the 10th to the 12th becomes the 13th to the 13th.
    ''' Setting the end first keeps it ahead of the start, so the dtTo handler does not pull the
    ''' start along before the start is assigned.
    ''' </summary>
    Private Sub NextDate()
        dtTo.Value = dtTo.Value.Date.AddDays(1)
        dtFrom.Value = dtTo.Value
        Search()
    End Sub

    Private Sub NextDate_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btDayAfter.MouseDown
        NextDate()
    End Sub
    ''' <summary>
    ''' Sets both bounds to the configured clock value rather than the machine's date, then
    ''' searches.
    ''' </summary>
    Private Sub NowDate_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btToday.MouseDown
        dtFrom.Value = config.x가상시계
        dtTo.Value = config.x가상시계
        Search()
    End Sub
    ''' <summary>
    ''' These four small arrow handlers shift one bound by a day without searching; F5 or 검색 applies
    ''' the new range, and the ValueChanged handlers keep the bounds ordered.
    ''' </summary>
    Private Sub txtCloseSaleT1_DateMinusOneDay(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt1dayBefore.MouseDown
        dtFrom.Value = dtFrom.Value.Date.AddDays(-1)

    End Sub
    Private Sub txtCloseSaleT1_DatePlusDay(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt1dayAfter.MouseDown
        dtFrom.Value = dtFrom.Value.Date.AddDays(1)

    End Sub
    Private Sub txtCloseSaleT2_DataMinusDay(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt2DayBefore.MouseDown
        dtTo.Value = dtTo.Value.Date.AddDays(-1)

    End Sub
    Private Sub txtCloseSaleT2_DatePlusDay(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt2DayAfter.MouseDown
        dtTo.Value = dtTo.Value.Date.AddDays(1)
    End Sub

    ''' <summary>
    ''' Keeps the range ordered and inside one calendar year when the start moves. A start past the
    ''' end drags the end to it. A start in a different year from the end sets the end to December
    ''' 31 of the start's year, via implicit conversion of the formatted string to a date.
    ''' </summary>
    Private Sub dtt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFrom.ValueChanged
        If dtFrom.Value > dtTo.Value Then
            dtTo.Value = dtFrom.Value
        ElseIf CDate(dtFrom.Value).Year <> CDate(dtTo.Value).Year Then
            dtTo.Value = Strings.Format(dtFrom.Value, "yyyy") & "년12월31일"
        End If
    End Sub

    ''' <summary>
    ''' Same rule from the end side. An end before the start pulls the start down to it, and an end
    ''' in a different year moves the start to January 1 of the end's year. For example, with a
    ''' start of December 30 and the end moved to January 5 of the next year, the start becomes that
    ''' January 1.
    ''' </summary>
    Private Sub dtt2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTo.ValueChanged
        If dtTo.Value < dtFrom.Value Then
            dtFrom.Value = dtTo.Value
        ElseIf CDate(dtFrom.Value).Year <> CDate(dtTo.Value).Year Then
            dtFrom.Value = Strings.Format(dtTo.Value, "yyyy") & "년1월1일"
        End If
    End Sub

    Private Sub btCheckDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSearch.Click
        Search()
    End Sub

    ''' <summary>
    ''' Loads sale headers into the grid. A non-empty receipt serial looks up that one sale and
    ''' ignores the date range; otherwise the range is used, across all staff when ck전체사원 is ticked.
    ''' Format runs after every rebind to hide the key columns and size the rest.
    ''' </summary>
    Private Sub Search(Optional ByVal 영수증시리얼 As String = "")
        If NOT_DBCONNECT Then Exit Sub
        If 영수증시리얼 <> "" Then
            dgvList.DataSource = ILPanme.HeaderDt(영수증시리얼)
        Else
            dgvList.DataSource = ILPanme.HeaderDt(dtFrom.Value, dtTo.Value, ck전체사원.Checked)
        End If

        Format()
        ' 당일 is disabled only while the start equals the configured clock date and the end equals
        ' the machine's current date.
        If CDate(dtFrom.Value).ToShortDateString = config.x가상시계.ToShortDateString And CDate(dtTo.Value.ToShortDateString) = Today Then
            btToday.Enabled = False
        Else
            btToday.Enabled = True
        End If
    End Sub

    Private Sub btClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btClose.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' Closing with Cancel leaves mWhatToDo unchanged, so a caller must check DialogResult before
    ''' reading WhatToDo; DoEvents processes pending messages before the dialog result is set.
    ''' </summary>
    Private Sub CloseForm()
        Application.DoEvents()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel


    End Sub
    ''' <summary>
    ''' The form is hidden here and made visible in Shown, after the first search and formatting.
    ''' Card cancellation is enabled only when the 카드승인연결 setting is 1 or more, and the all-staff
    ''' box is shown only when the 직원구분 setting is 0.
    ''' </summary>
    Private Sub fmListPanme_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      
        Me.Visible = False

        ILPanme = New clsDbDrILPanme

        Search()
        If cfg숫자("카드승인연결", "사용여부", "") >= 1 Then
            bt신용승인취소.Enabled = True
        Else
            bt신용승인취소.Enabled = False
        End If

        ck전체사원.Visible = BooIF(cfg숫자("영업조건", "직원구분", "") = 0, True, False)

    End Sub
    ''' <summary>
    ''' Hides the two key columns, pads the staff number to two digits (7 shows as 07), and fixes
    ''' widths and alignment. The staff and sale-name column names come from SetInfo, and the bound
    ''' table must contain every column named here.
    ''' </summary>
    Private Sub Format()
        If NOT_DBCONNECT Then Exit Sub
        With dgvList
            .Columns(conMasterPK).Visible = False
            .Columns(conDetailPK).Visible = False

            .Columns(SetInfo.SawonTitleNo).DefaultCellStyle.Format = "00"

            With dgvList
                .Columns(conDate).Width = 80
                .Columns(conSerial).Width = 70
                .Columns(conNO).Width = 50

                .Columns(conIDs).Width = 120
                .Columns(SetInfo.NamePanmeTitle + conPanme).Width = 470
                .Columns(conHapgye).Width = 95
                .Columns(conCardRate).Width = 25
                .Columns(conSawonRate).Width = 25

                .Columns(SetInfo.SawonTitleName).Width = 70

                .Columns(conNO).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(conSerial).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(SetInfo.SawonTitleNo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(conSawonRate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(conCardRate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(SetInfo.NamePanmeTitle + conPanme).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(conIDs).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(conHapgye).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(SetInfo.SawonTitleName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        End With
    End Sub

    ''' <summary>
    ''' Moves the selection up one row by selecting that row's first cell, which full-row select
    ''' widens to the whole row. It scrolls only when the new row is above the first visible one;
    ''' for example, with row 5 first visible and the selection moving to 4, the view then starts at
    ''' 4.
    ''' </summary>
    Private Sub ControlUp()
        If NOT_DBCONNECT Then Exit Sub
        If dgvList.Rows.Count > 0 Then
            Dim rowIdx As Integer = dgvList.SelectedCells(0).RowIndex
            If rowIdx > 0 Then
                dgvList.Rows(dgvList.SelectedCells(0).RowIndex - 1).Cells(0).Selected = True
                If dgvList.FirstDisplayedScrollingRowIndex - dgvList.SelectedCells(0).RowIndex > 0 Then
                    dgvList.FirstDisplayedScrollingRowIndex = dgvList.SelectedCells(0).RowIndex
                End If
            End If
            dgvList.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Moves down one row unless the selection is already on the last row, then keeps the selection
    ''' within 16 rows of the top of the view. For example, with row 10 first visible and the
    ''' selection moving to 27, 27 - 10 = 17 &gt; 16, so the view then starts at 11.
    ''' </summary>
    Private Sub ControlDown()
        If NOT_DBCONNECT Then Exit Sub
        If dgvList.Rows.Count > 0 Then
            Dim rowIdx As Integer = dgvList.SelectedCells(0).RowIndex
            If rowIdx <= dgvList.Rows.Count - 1 AndAlso dgvList.SelectedCells(0).RowIndex < dgvList.Rows.GetLastRow(DataGridViewElementStates.None) Then
                dgvList.Rows(dgvList.SelectedCells(0).RowIndex + 1).Cells(0).Selected = True
                If dgvList.SelectedCells(0).RowIndex - dgvList.FirstDisplayedScrollingRowIndex > 16 Then
                    dgvList.FirstDisplayedScrollingRowIndex = dgvList.SelectedCells(0).RowIndex - 16
                End If
            End If
            dgvList.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both properties read the first selected row, so the caller must read them only while a row
    ''' is selected.
    ''' </summary>
    Public ReadOnly Property SelectedNO() As Integer
        Get
            Return CInt(dgvList.SelectedRows(0).Cells(conNO).Value)
        End Get
    End Property

    Public ReadOnly Property SelecteddDate() As String
        Get
            Return CStr(dgvList.SelectedRows(0).Cells(conDate).Value)
        End Get
    End Property

    Private Sub btPrintGurae_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrintGurae.Click
        POS거래명세표인쇄()
    End Sub

    ''' <summary>
    ''' Prints the statement for the selected sale, keyed by its date cell and serial, then
    ''' reactivates this form so keys come back here.
    ''' </summary>
    Private Sub POS거래명세표인쇄()
        If dgvList.Rows.Count > 0 Then
            POSutil.POS거래명세표인쇄(CStr(dgvList.SelectedRows(0).Cells(conDate).Value), CInt(dgvList.SelectedRows(0).Cells(conSerial).Value))
            Activate()
        End If
    End Sub

    ''' <summary>
    ''' config.isPOS영수증스캔 is raised only while the scan dialog is open. The shared barcode text is
    ''' cleared first, so an earlier scan cannot be searched again. A non-empty scanned serial
    ''' replaces the date-range results with that single sale.
    ''' </summary>
    Private Sub 영수증스캔()
        Dim fmScan As New POS영수증스캔
        config.isPOS영수증스캔 = True
        config.xSerialBacodeText.Text = ""
        Dim rslt As System.Windows.Forms.DialogResult = fmScan.ShowDialog()
        config.isPOS영수증스캔 = False
        If rslt = Windows.Forms.DialogResult.OK AndAlso config.xSerialBacodeText.Text <> "" Then
            Search(config.xSerialBacodeText.Text)
        End If
    End Sub

    Private Sub bt영수증스캔_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt영수증스캔.Click
        영수증스캔()
    End Sub

    Private Sub btReciept_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btReciept.MouseDown
        POS영수증출력()
    End Sub

    ''' <summary>
    ''' Every path fetches the sale's lines by serial and date. With a mini printer, direct printing
    ''' asks first through fmAskPrtReciept; otherwise the receipt prints through the driver at once.
    ''' Without a mini printer the Windows dialog is used, and the form is reactivated after OK.
    ''' </summary>
    Private Sub POS영수증출력()
        If NOT_DBCONNECT Then Exit Sub
        If dgvList.Rows.Count > 0 Then
            If SetInfo.isSelectedMiniPrt Then
                If SetInfo.PrtDirect Then
                    Dim fmAsk As New fmAskPrtReciept(ILPanme.ILSelectDT(CInt(dgvList.SelectedRows(0).Cells(conSerial).Value), CDate(dgvList.SelectedRows(0).Cells(conDate).Value)))
                    fmAsk.ShowDialog()
                Else
                    pos미니프린터드라이버인쇄(ILPanme.ILSelectDT(CInt(dgvList.SelectedRows(0).Cells(conSerial).Value), CDate(dgvList.SelectedRows(0).Cells(conDate).Value)), 0, 0, clsPayment.ePrintMode.영수증출력)
                End If
            Else
                Dim fmAskWin As New fmAskPrtRecieptWin(ILPanme.ILSelectDT(CInt(dgvList.SelectedRows(0).Cells(conSerial).Value), CDate(dgvList.SelectedRows(0).Cells(conDate).Value)))
                fmAskWin.Text = ""
                fmAskWin.ShowDialog()
                If fmAskWin.DialogResult = Windows.Forms.DialogResult.OK Then
                    Activate()
                End If
            End If
        End If
    End Sub

    Private Sub bt전체반품_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전체반품.Click
        전체반품()
    End Sub
    ''' <summary>
    ''' Requires at least one row; setting DialogResult on this modal form closes it and hands the
    ''' choice to the caller.
    ''' </summary>
    Private Sub 전체반품()
        If dgvList.Rows.Count <= 0 Then Exit Sub
        mWhatToDo = eWhatToDo.전체반품
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub bt이전내역으로매출_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt이전내역으로매출.Click
        이전거래로매출()
    End Sub

    ''' <summary>
    ''' Same pattern as 전체반품, recording a conversion of the selected sale into a new sale.
    ''' </summary>
    Private Sub 이전거래로매출()
        If dgvList.Rows.Count <= 0 Then Exit Sub
        mWhatToDo = eWhatToDo.이전내역으로매출
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Same pattern, recording a partial return; the caller decides which lines.
    ''' </summary>
    Private Sub 일부반품()
        If dgvList.Rows.Count <= 0 Then Exit Sub
        mWhatToDo = eWhatToDo.일부반품
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub bt일부반품_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt일부반품.Click
        일부반품()
    End Sub


    ''' <summary>
    ''' With KeyPreview on, the form gets these keys first. F1 to F9 and Esc match the button
    ''' captions, Up and Down move the selection, and Left and Right jump a day back or forward with
    ''' a new search.
    ''' </summary>
    Private Sub fmListPanme_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If NOT_DBCONNECT Then Exit Sub
        KeySound()
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                ControlUp()
            Case Keys.Down
                e.Handled = True
                ControlDown()
            Case Keys.Escape
                e.Handled = True
                CloseForm()
            Case Keys.F1
                e.Handled = True
                전체반품()
            Case Keys.F2
                e.Handled = True
                일부반품()
            Case Keys.F3
                e.Handled = True
                이전거래로매출()
            Case Keys.F5
                e.Handled = True
                Search()
            Case Keys.F6
                e.Handled = True
                POS영수증출력()
            Case Keys.F7
                e.Handled = True
                POS거래명세표인쇄()
            Case Keys.F8
                e.Handled = True
                영수증스캔()
            Case Keys.F9
                e.Handled = True
                신용승인취소()
            Case Keys.Left
                e.Handled = True
                PriorDate()
            Case Keys.Right
                e.Handled = True
                NextDate()
            Case Else
                e.Handled = False
        End Select

    End Sub

    ''' <summary>
    ''' Reveals the form hidden in Load, lets it paint, then gives the grid focus so arrow and
    ''' function keys act on it at once.
    ''' </summary>
    Private Sub fmListPanme_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Visible = True
        Application.DoEvents()
        dgvList.Focus()
        Domisol()
    End Sub

    ''' <summary>
    ''' Same key mapping as the form handler except Escape, for keys that reach the grid.
    ''' </summary>
    Private Sub dgv상평_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvList.KeyDown
        If NOT_DBCONNECT Then Exit Sub
        KeySound()
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True

                ControlUp()
            Case Keys.Down
                e.Handled = True
                ControlDown()
            Case Keys.Left
                e.Handled = True
                PriorDate()
            Case Keys.Right
                e.Handled = True
                NextDate()
            Case Keys.F1
                e.Handled = True
                전체반품()
            Case Keys.F2
                e.Handled = True
                일부반품()
            Case Keys.F3
                e.Handled = True
                이전거래로매출()
            Case Keys.F5
                e.Handled = True
                Search()
            Case Keys.F6
                e.Handled = True
                POS영수증출력()
            Case Keys.F7
                e.Handled = True
                POS거래명세표인쇄()
            Case Keys.F8
                e.Handled = True
                영수증스캔()
            Case Keys.F9
                e.Handled = True
                신용승인취소()
            Case Else
                e.Handled = False
        End Select
    End Sub

    ''' <summary>
    ''' Enables actions based on the selected sale's conSS value. The first group allows everything;
    ''' the second allows returns and printing but not conversion or card cancellation; any other
    ''' value allows only printing. The first group sets card cancellation from the 카드승인연결
    ''' setting, the second disables it, and any other value leaves it as it was.
    ''' </summary>
    Private Sub dgv상평_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.SelectionChanged
        If NOT_DBCONNECT Then Exit Sub
        If dgvList.SelectedRows.Count <= 0 Then Exit Sub
        Dim selChar As String = dgvList.SelectedRows(0).Cells(conSS).Value
        Select Case selChar
            Case conO, conE, conS
                bt신용승인취소.Enabled = cfg숫자("카드승인연결", "사용여부", "") >= 1
                bt전체반품.Enabled = True
                bt일부반품.Enabled = True
                bt이전내역으로매출.Enabled = True
                btReciept.Enabled = True
                btPrintGurae.Enabled = True
                bt영수증스캔.Enabled = True
            Case conCo, conRE
                bt전체반품.Enabled = True
                bt일부반품.Enabled = True
                bt이전내역으로매출.Enabled = False
                bt신용승인취소.Enabled = False
                btReciept.Enabled = True
                btPrintGurae.Enabled = True
                bt영수증스캔.Enabled = True
            Case Else
                bt전체반품.Enabled = False
                bt일부반품.Enabled = False
                bt이전내역으로매출.Enabled = False
                btReciept.Enabled = True
                btPrintGurae.Enabled = True
                bt영수증스캔.Enabled = False
        End Select
    End Sub

    Private Sub bt신용승인취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt신용승인취소.Click
        신용승인취소()
    End Sub

    ''' <summary>
    ''' The grid itself is passed to the helper, and the list is reloaded only when the helper
    ''' returns True.
    ''' </summary>
    Private Sub 신용승인취소()
        If pos이전거래_신용승인취소(dgvList) Then
            Search()
        End If
    End Sub

    ''' <summary>
    ''' Ticking or clearing the all-staff box re-runs the search at once.
    ''' </summary>
    Private Sub ck전체사원_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck전체사원.CheckedChanged
        Search()
    End Sub

    ''' <summary>
    ''' Shows when the selected sale was entered. OleDb binds ? placeholders by position, so the
    ''' three parameters must stay in this order whatever their names: the first two characters of
    ''' the date cell, then the serial, then the whole date cell. Fill opens and closes the
    ''' connection itself, and when no row matches nothing is shown.
    ''' </summary>
    Private Sub btTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt입력시각.Click
        If NOT_DBCONNECT Then Exit Sub
        If dgvList.SelectedRows.Count <= 0 Then Exit Sub
        Dim conn As New OleDb.OleDbConnection(ConnStr)
        Dim dt As Data.DataTable, da As OleDb.OleDbDataAdapter
        Dim ss As String = dgvList.SelectedRows(0).Cells(conDate).Value
        Dim serial As Integer = dgvList.SelectedRows(0).Cells(conSerial).Value


        Dim sql As String = "select " & _
                            conSQLpublicTime & _
                            " from " & tb_환자접수_created0814 & " " & _
                            "where " & conDate & "=? and " & _
                            conSerial & "=?" & _
                            " and " & conJepsuPanme & "=?"

        da = New OleDb.OleDbDataAdapter(sql, conn)
        da.SelectCommand.Parameters.AddWithValue("@p1", drLEFT(ss, 2))
        da.SelectCommand.Parameters.AddWithValue("@p2", serial)
        da.SelectCommand.Parameters.AddWithValue("@p3", ss)

        dt = New Data.DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            MsgBox(YEAR4(NullToStr(dt.Rows(0)(conSQLpublicTime))), MsgBoxStyle.Information, "입력시각")
        End If
    End Sub

    Private Sub btUp_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btUp.MouseDown
        ControlUp()
    End Sub

    Private Sub btDown_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btDown.MouseDown
        ControlDown()
    End Sub

    Private Sub bt전체반품_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전체반품.Load

    End Sub

    Private Sub bt일부반품_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt일부반품.Load

    End Sub

End Class
