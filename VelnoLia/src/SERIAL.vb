Public Class SERIAL
    ''' <summary>
    ''' True only between bt추가_Click and a save; bt저장_Click reads it to choose between appending a
    ''' new grid row and overwriting the active row.
    ''' </summary>
    Private aV_신규중 As Boolean
    ''' <summary>
    ''' Settings section name built from the form caption in SERIAL_Load; the same section is read
    ''' for column widths at load and written by cfgsaveLOC.
    ''' </summary>
    Private aV_cfgsec1 As String
    ''' <summary>
    ''' Width string read at load, three characters per column; cfgsaveLOC keeps whatever lies past
    ''' the current columns' part of it.
    ''' </summary>
    Private aV_현제열배열 As String
    Private aV_prev_value()
    ''' <summary>
    ''' Both arrays get the widths applied at load; cfgsaveLOC compares the live widths against
    ''' aV_열넓이배열 to decide whether anything must be written.
    ''' </summary>
    Private aV_열위치배열() As Integer, aV_열넓이배열() As Integer
    Private aV_위치자동조정하기 As Boolean
    ''' <summary>
    ''' Stays False until the columns exist, so the SelectedIndexChanged raised by binding cb정렬's
    ''' DataSource cannot sort through an uninitialised aV_fp유틸.
    ''' </summary>
    Private aV_정렬가능한화면 As Boolean
    ''' <summary>
    ''' When True the next search starts at row 0; typing in tb검색 and a failed search set it, and a
    ''' successful hit clears it.
    ''' </summary>
    Private aV_검색문자다음열은 As Boolean
    Private aV_마지막eos As Integer
    Private aV_추가된행번호 As Boolean
    ''' <summary>
    ''' eos keys of rows queued for deletion; cmd_SAVE issues one delete per entry and cmd_READ
    ''' resets it to empty.
    ''' </summary>
    Private aV_삭제할row() As Integer
    Private aV_fp유틸 As fp유틸

    Private Sub SERIAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see key events before its child controls do.
        Me.KeyPreview = True
        '겸색어 설정 
        cb정렬.DataSource = New String() {"No", "거래일자", "거래번호", "구분", "품목", "거래처", "거래처2", "금액"}
        ' display and bt저장_Click map the 구분 code to this list by an offset of one, so the order of
        ' KARR fixes which code each item means.
        cb구분.DataSource = KARR
        '초기갑설정 

        F폼조정_독립(Me, Me.Top, Me.Left, Me.Width, Me.Height, False)

        ' The helper is bound to fp here; spFIELD and spEXTEND must both be set before fp정의 builds
        ' the columns from them.
        aV_fp유틸 = New fp유틸(fp)
        '필드정의 
        aV_fp유틸.spFIELD = New String(,) _
            {{"NO", "", ""}, _
             {"거래일자", "", ""}, _
             {"구분", "", ""}, _
             {"거래번호", "", ""}, _
             {"품목", "", ""}, _
             {"거래처", config.xxPICPR, ""}, _
             {"거래처2", "", ""}, _
             {"금액", "", ""}}
        ' Extra columns: the "입금" column carries the 종류 code and the "출금" column carries the
        ' remark text, as cmd_READ, display and bt저장_Click use them.
        aV_fp유틸.spEXTEND = New String(,) _
            {{"입금", ""}, _
             {"출금", ""}, _
             {"", ""}}

        aV_fp유틸.fp정의(False, True)

        Me.fpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect

        Me.fpS.Rows.Default.Resizable = False

        If (config.cfgFCOLOR = 0) Then
            Me.fpS.ActiveSkin = BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.fpS.ActiveSkin = YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            Call F버튼색상처리(Me.BackColor, New Button() {bt, bt거래처, bt검색, bt삭제, bt수정, bt저장, bt종료, bt추가})
        End If

        Dim eii As Integer
        For eii = 0 To Me.fpS.ColumnCount - 1
            Me.fpS.Columns(eii).AllowAutoSort = True
        Next
        ' Hides every column from "eos" to the last; eos holds the record key that updates and
        ' deletes are keyed on.
        Me.fpS.Columns(aV_fp유틸.pos("eos", True, True), Me.fpS.Columns.Count - 1).Visible = False

        Dim eki As Integer, eos As Integer
        Dim lv_w As Integer
        Dim EaName As String
        EaName = "DimensionX"

        ' The caption passed through STRT three times gives the settings section name, so changing
        ' Me.Text moves the saved widths to a different section.
        aV_cfgsec1 = "cfg" + STRT(Me.Text, "옵션", "")
        aV_cfgsec1 = STRT(aV_cfgsec1, "_열위치조정", "")
        aV_cfgsec1 = STRT(aV_cfgsec1, "_erp", "")
        aV_현제열배열 = cfgRead(aV_cfgsec1, EaName, "")
        ReDim aV_열위치배열(Me.fpS.ColumnCount - 1)
        ReDim aV_열넓이배열(Me.fpS.ColumnCount - 1)
        ' eos is never assigned, so it stays 0 and this addresses the first sheet. Column eki
        ' reads characters eki*3+1 to eki*3+3, e.g. column 2 reads characters 7 to 9; a value of
        ' zero or less falls back to width 30.
        For eki = 0 To Me.fp.Sheets(eos).ColumnCount - 1
            lv_w = drVAL(SUBS(aV_현제열배열, eki * 3 + 1, 3), True)
            If lv_w <= 0 Then
                lv_w = 30
            End If
            aV_열위치배열(eki) = lv_w
            aV_열넓이배열(eki) = lv_w
            Me.fp.Sheets(eos).Columns.Get(eki).Width = lv_w
        Next
        ' From here on, changes to cb정렬 sort the grid; the next line therefore sorts by the first
        ' listed field.
        aV_정렬가능한화면 = True

        cb정렬.SelectedIndex = 0
        ' cmd_READ uses this open connection and leaves it open, so the caller closes it
        ' afterwards.
        Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Try
            conn.Open()
            Call cmd_READ(conn)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the whole SERIAL table into the grid, row for row in the order the adapter returns. It
    ''' then resets the delete queue and puts the buttons back into browse mode, so it doubles as
    ''' the end step of every save.
    ''' </summary>
    Private Sub cmd_READ(ByVal conn As System.Data.OleDb.OleDbConnection)
        Dim Sql_s As String
        Sql_s = "select * from SERIAL"
        Dim da As New System.Data.OleDb.OleDbDataAdapter(Sql_s, conn)
        Dim dt As New System.Data.DataTable()
        da.Fill(dt)
        Dim ei As Integer, dr As System.Data.DataRow
        ' Setting the count to 0 first drops every old cell before the grid is resized to the new
        ' row count.
        Me.fpS.RowCount = 0
        Me.fpS.RowCount = dt.Rows.Count
        For ei = 0 To dt.Rows.Count - 1
            dr = dt.Rows(ei)
            fpS.Cells(ei, aV_fp유틸.pos("NO", True, True)).Text = NullToStr(dr("SrNumber"))
            fpS.Cells(ei, aV_fp유틸.pos("거래일자", True, True)).Text = NullToStr(dr("일자"))
            fpS.Cells(ei, aV_fp유틸.pos("구분", True, True)).Text = NullToStr(dr("종류"))
            fpS.Cells(ei, aV_fp유틸.pos("거래번호", True, True)).Text = NullToStr(dr("SrName"))
            fpS.Cells(ei, aV_fp유틸.pos("품목", True, True)).Text = NullToStr(dr("품목"))
            fpS.Cells(ei, aV_fp유틸.pos("금액", True, True)).Text = TRG(NullToNum(dr("가격")), xxPICPR, "")
            ' Stores the 종류 code in the 입금 column; display reads it back as a number to pick the
            ' cb구분 item.
            fpS.Cells(ei, aV_fp유틸.pos("입금", True, True)).Text = KSTR2(CInt(NullToNum(dr("종류"))), 0)
            fpS.Cells(ei, aV_fp유틸.pos("거래처", True, True)).Text = NullToStr(dr("거래처"))
            fpS.Cells(ei, aV_fp유틸.pos("거래처2", True, True)).Text = NullToStr(dr("거래처2"))
            fpS.Cells(ei, aV_fp유틸.pos("eos", True, True)).Value = NullToNum(dr("eos"))
            fpS.Cells(ei, aV_fp유틸.pos("출금", True, True)).Text = ""
            dr = Nothing
        Next
        ' A bound of -1 gives a zero-length array, so the delete loop in cmd_SAVE does nothing
        ' until bt삭제_Click queues a key.
        ReDim aV_삭제할row(-1)
        '버튼 
        Me.bt추가.Enabled = True
        ' Browse mode: the list and the search box are usable, while input and saving are locked
        ' until add or edit is chosen.
        Me.bt수정.Enabled = True
        Me.bt삭제.Enabled = True
        Me.gb검색.Enabled = True
        Me.gb입력.Enabled = False
        Me.bt저장.Enabled = False
        Me.bt종료.Text = "종료"
        Me.fp.Enabled = True

    End Sub

    ''' <summary>
    ''' Searches forward from the row after the active one, restarting at the top when asked to.
    ''' With 10 rows and the active row at 4 the search starts at 5; with the active row at 9, 10
    ''' exceeds 9 and it starts at 0.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        If Me.cb정렬.SelectedIndex < 0 Then Exit Sub

        Dim ei As Integer = -1, eos As Integer = -1
        eos = -1
        Dim row As Integer = fpS.ActiveRow.Index + 1
        If aV_검색문자다음열은 Or row > fpS.RowCount - 1 Then
            row = 0
        End If
        Dim txt As String
        txt = cb정렬.Items(cb정렬.SelectedIndex)
        ' eos becomes the grid column of the field named by the selected cb정렬 item.
        eos = aV_fp유틸.pos(txt, True, True)

        '입력한 열로 검색한다 
        If (Me.cb정렬.Text = "No") Then
            Dim eki As Integer
            ' The "No" choice compares numerically via drVAL, row by row, against the value in
            ' tb검색.
            For eki = row To Me.fpS.RowCount - 1
                If drVAL(Me.fpS.Cells(eki, aV_fp유틸.pos("NO", True, True)).Text, True) = drVAL(Me.tb검색.Text, True) Then
                    ei = eki
                    Exit For
                End If
            Next
        Else
            ' Searches sheet 0 within the single column eos, from row to the last row; the hit's
            ' row and column come back through ei and eos, which stay -1 when nothing matches.
            Me.fp.Search(0, tb검색.Text, False, True, True, True, row, eos, Me.fpS.RowCount - 1, eos, ei, eos)
        End If
        '있으면 
        If ei > -1 And eos > -1 Then
            ' Clears all selections, then selects and activates just the found cell and scrolls it
            ' to the middle of the view.
            Call fpS.RemoveSelection(0, 0, fpS.RowCount, fpS.ColumnCount)
            fpS.SetActiveCell(ei, eos)
            fpS.AddSelection(ei, eos, 1, 1)
            fp.ShowRow(0, ei, FarPoint.Win.Spread.VerticalPosition.Center)
            aV_검색문자다음열은 = False
        Else
            SIGN("검색어 없음", 2, "", True, False, True)
            aV_검색문자다음열은 = True
        End If
        fp.Focus()
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Any key in the box sets the flag, so edited search text always starts again from the
        ' first row; Enter (13) also runs the search.
        aV_검색문자다음열은 = True
        If e.KeyValue = Keys.Enter Then
            bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' bt종료 doubles as cancel: add and edit set its caption to "취소". Cancelling restores browse
        ' mode, discards the typed values and leaves the grid untouched.
        If Me.bt종료.Text = "취소" Then
            Me.bt추가.Enabled = True
            Me.bt수정.Enabled = True
            Me.bt삭제.Enabled = True
            Me.gb검색.Enabled = True
            Me.gb입력.Enabled = False
            Me.bt저장.Enabled = False
            Me.bt종료.Text = "종료"
            Me.fp.Enabled = True
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes one three-character drSTR value per column, and only when some width differs from the
    ''' one loaded. With 8 columns the new text is 24 characters long, and the old string from
    ''' character 25 onward is appended unchanged.
    ''' </summary>
    Private Sub cfgsaveLOC()
        Dim txt As String
        Dim change열위치 As Boolean
        txt = ""
        Dim eki As Integer
        For eki = 0 To Me.fpS.ColumnCount - 1
            txt = txt + drSTR(Me.fpS.Columns.Get(eki).Width, 3)
            If aV_열넓이배열(eki) <> Me.fpS.Columns.Get(eki).Width Then
                change열위치 = True
            End If
        Next
        If change열위치 Then
            txt = txt + SUBS(aV_현제열배열, txt.Length + 1, 10000000)
            Call cfg(aV_cfgsec1, txt)
        End If
    End Sub

    ''' <summary>
    ''' Sorts all rows ascending on the chosen field's column with the default comparer; changes
    ''' raised before setup ends are ignored.
    ''' </summary>
    Private Sub cb정렬_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb정렬.SelectedIndexChanged
        If (Not aV_정렬가능한화면) Then Exit Sub
        If Me.cb정렬.SelectedIndex < 0 Then Exit Sub
        Dim ai(0) As FarPoint.Win.Spread.SortInfo
        ai(0) = New FarPoint.Win.Spread.SortInfo(aV_fp유틸.pos(Me.cb정렬.Text, True, True), True, System.Collections.Comparer.Default)
        Me.fpS.SortRows(0, Me.fpS.RowCount, ai)
    End Sub

    Private Sub fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        Dim row As Integer = fpS.ActiveRowIndex
    End Sub

    ''' <summary>
    ''' Each selection change copies the active row into the input fields.
    ''' </summary>
    Private Sub fp_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp.SelectionChanged
        Call display()
    End Sub

    ''' <summary>
    ''' Copies the active grid row into the input controls. The stored code minus one is the combo
    ''' index, e.g. code 2 selects item 1, while code 0 gives -1, which leaves no item selected.
    ''' </summary>
    Private Sub display()
        Dim row As Integer = fpS.ActiveRowIndex
        dt거래일자.Value = CTOD(fpS.Cells(row, aV_fp유틸.pos("거래일자", True, True)).Text)
        tb번호.Text = fpS.Cells(row, aV_fp유틸.pos("거래번호", True, True)).Text
        tb품목.Text = fpS.Cells(row, aV_fp유틸.pos("품목", True, True)).Text
        tb거래처.Text = fpS.Cells(row, aV_fp유틸.pos("거래처", True, True)).Text
        tb거래처2.Text = fpS.Cells(row, aV_fp유틸.pos("거래처2", True, True)).Text
        tb가격.Text = fpS.Cells(row, aV_fp유틸.pos("금액", True, True)).Text
        Dim kubun As Integer
        kubun = fpS.Cells(row, aV_fp유틸.pos("입금", True, True)).Value
        cb구분.SelectedIndex = kubun - 1
        tb비고.Text = fpS.Cells(row, aV_fp유틸.pos("출금", True, True)).Text
    End Sub

    ''' <summary>
    ''' After the demo-capacity check, switches to input mode and locks the grid; only tb번호 is
    ''' cleared, so the other fields keep the values of the last displayed row.
    ''' </summary>
    Private Sub bt추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt추가.Click
        If Not is데모용량범위내("추가시", "") Then Exit Sub

        aV_신규중 = True
        Me.bt추가.Enabled = False
        Me.bt수정.Enabled = False
        Me.bt삭제.Enabled = False
        Me.bt저장.Enabled = True
        Me.bt종료.Text = "취소"
        Me.gb입력.Enabled = True
        Me.gb검색.Enabled = False
        Me.fp.Enabled = False

        tb번호.Text = ""

    End Sub

    Private Sub bt수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정.Click
        ' Edit mode overwrites the active row on save, so the inputs are refreshed from that row
        ' first.
        aV_신규중 = False
        Me.bt추가.Enabled = False
        Me.bt수정.Enabled = False
        Me.bt삭제.Enabled = False
        Me.bt저장.Enabled = True
        Me.bt종료.Text = "취소"
        Me.gb입력.Enabled = True
        Me.gb검색.Enabled = False
        Me.fp.Enabled = False
        display()
        tb번호.Focus()
    End Sub

    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim row As Integer = fpS.ActiveRowIndex
        ' Requires column 0 of the active row to be selected. Only rows with a positive eos are
        ' queued; cmd_SAVE then deletes them, rewrites the remaining rows and reloads.
        If Not Me.fpS.IsSelected(row, 0) Then
            SIGN("선택되지 않았습니다 ", 2, "1행을 선택하거나 마우스로 클릭하십시오", True, False, True)
            Exit Sub
        End If
        If MsgBox("번호를 삭제합니다", MsgBoxStyle.YesNo, "선택된" + Me.fpS.Cells(row, aV_fp유틸.pos("거래번호", True, True)).Text) = MsgBoxResult.No Then Exit Sub
        If Me.fpS.Cells(row, aV_fp유틸.pos("eos", True, True)).Value > 0 Then
            AADD(aV_삭제할row, CInt(Me.fpS.Cells(row, aV_fp유틸.pos("eos", True, True)).Text))
        End If
        Call cmd_SAVE()
    End Sub

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' An empty number blocks the save and keeps input mode open.
        If (Me.tb번호.Text.Trim = "") Then
            MsgBox("관리번호는 생략하면 안됩니다")
            Me.tb번호.Focus()
            Exit Sub
        End If
        Dim row As Integer
        If aV_신규중 Then
            Me.fpS.RowCount += 1
            row = Me.fpS.RowCount - 1
        Else
            row = Me.fpS.ActiveRowIndex
        End If

        Me.fpS.Cells(row, aV_fp유틸.pos("거래번호", True, True)).Text = tb번호.Text
        Me.fpS.Cells(row, aV_fp유틸.pos("거래일자", True, True)).Text = DTOC4(dt거래일자.Value, False)
        ' Writes the combo index plus one as the 구분 code, the inverse of the mapping in display.
        Me.fpS.Cells(row, aV_fp유틸.pos("구분", True, True)).Text = KSTR2(cb구분.SelectedIndex + 1, 0)
        Me.fpS.Cells(row, aV_fp유틸.pos("품목", True, True)).Text = tb품목.Text
        Me.fpS.Cells(row, aV_fp유틸.pos("거래처", True, True)).Text = tb거래처.Text
        Me.fpS.Cells(row, aV_fp유틸.pos("거래처2", True, True)).Text = tb거래처2.Text
        Me.fpS.Cells(row, aV_fp유틸.pos("금액", True, True)).Text = TRG(drVAL(tb가격.Text, True), xxPICPR, "")
        Me.fpS.Cells(row, aV_fp유틸.pos("출금", True, True)).Text = tb비고.Text
        Me.fpS.Cells(row, aV_fp유틸.pos("입금", True, True)).Text = "0"
        ' The NO cell receives the code as well; cmd_SAVE sends this cell as the SRNAME parameter.
        Me.fpS.Cells(row, aV_fp유틸.pos("NO", True, True)).Text = cb구분.SelectedIndex + 1

        Call cmd_SAVE()

    End Sub
    ''' <summary>
    ''' Runs the queued deletes first, then writes every grid row whose 거래번호 is not empty. A row
    ''' with a positive eos is updated in place, and any other row is inserted. One command is
    ''' reused, with its parameters bound again for each row. A failing row only shows its message,
    ''' and the loop goes on to the next row. The closing reload gives new rows their eos values.
    ''' </summary>
    Private Sub cmd_SAVE()
        Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Try
        conn.Open()
        Dim cmd1 As System.Data.OleDb.OleDbCommand = conn.CreateCommand()
        '삭제할 것이 있으면  
        Dim eki As Integer
        For eki = 0 To aV_삭제할row.Length - 1
            cmd1.CommandText = "delete from SERIAL where eos=" & aV_삭제할row(eki)
            cmd1.ExecuteNonQuery()
        Next
        ' OLE DB binds ? placeholders by position, so the order in which these parameters are
        ' added must match the column order in both SQL texts below.
        cmd1.Parameters.Add("거래번호", Data.OleDb.OleDbType.VarChar, 24)
        cmd1.Parameters.Add("거래일자", Data.OleDb.OleDbType.VarChar, 40)
        cmd1.Parameters.Add("종류", Data.OleDb.OleDbType.Decimal)
        cmd1.Parameters.Add("품목", Data.OleDb.OleDbType.VarChar, 40)
        cmd1.Parameters.Add("거래처", Data.OleDb.OleDbType.Integer)
        cmd1.Parameters.Add("거래처2", Data.OleDb.OleDbType.VarChar, 40)
        cmd1.Parameters.Add("SR.", Data.OleDb.OleDbType.VarChar, 255)
        cmd1.Parameters.Add("SRNAME", Data.OleDb.OleDbType.VarChar, 10)
        For eki = 0 To Me.fpS.RowCount - 1
            If Me.fpS.Cells(eki, aV_fp유틸.pos("거래번호", True, True)).Text <> "" Then '내역이 없으면 추가하지 말아라 
                cmd1.Parameters("거래번호").Value = Me.fpS.Cells(eki, aV_fp유틸.pos("거래번호", True, True)).Text
                cmd1.Parameters("거래일자").Value = Me.fpS.Cells(eki, aV_fp유틸.pos("거래일자", True, True)).Text()
                cmd1.Parameters("종류").Value = drVAL(Me.fpS.Cells(eki, aV_fp유틸.pos("구분", True, True)).Text, True)
                cmd1.Parameters("품목").Value = Me.fpS.Cells(eki, aV_fp유틸.pos("품목", True, True)).Text
                cmd1.Parameters("거래처").Value = Me.fpS.Cells(eki, aV_fp유틸.pos("거래처", True, True)).Value
                cmd1.Parameters("거래처2").Value = Me.fpS.Cells(eki, aV_fp유틸.pos("거래처2", True, True)).Text
                cmd1.Parameters("SR.").Value = Me.fpS.Cells(eki, aV_fp유틸.pos("출금", True, True)).Text
                cmd1.Parameters("SRNAME").Value = Me.fpS.Cells(eki, aV_fp유틸.pos("NO", True, True)).Text
                If Me.fpS.Cells(eki, aV_fp유틸.pos("eos", True, True)).Value > 0 Then
                    cmd1.CommandText = "update SERIAL set 거래번호=?,거래일자=?,종류=?,품목=?,거래처=?,거래처2=?,SR.=?,SRNAME=? " & _
                        " where eos=" & CLng(Me.fpS.Cells(eki, aV_fp유틸.pos("eos", True, True)).Value)
                Else
                    cmd1.CommandText = "insert into SERIAL(거래번호,거래일자,종류,품목,거래처,거래처2,SR.,SRNAME )" + _
                    "  values(?,?,?,?,?,?,?,?)"
                End If
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Next
        ' Reloading re-reads the table and returns the form to browse mode.
        Call cmd_READ(conn)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        ' Escape in the grid closes the form, which goes through the save prompt when input mode
        ' is open.
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub SERIAL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' bt저장 is enabled only in input mode. Yes saves first, and Cancel keeps the form open
        ' without saving widths. If that save stops on an empty number, the close still goes
        ' ahead.
        If Me.bt저장.Enabled Then
            Select Case MsgBox("변경된 내역을 저장 하시겠습니까", MsgBoxStyle.YesNoCancel, "저장하시겠습니까")
                Case MsgBoxResult.Yes
                    bt저장_Click(sender, e)
                Case MsgBoxResult.No
                Case Else
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        ' Column widths are stored on every close that is not cancelled.
        Call cfgsaveLOC()
    End Sub

    Private Sub SERIAL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Escape anywhere on the form closes it, as in the grid handler.
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
End Class
