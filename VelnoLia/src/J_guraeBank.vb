Public Class J_guraeBank

    ''' <summary>
    ''' Grid helper built in Load around fp; its pos lookups turn a field name from spFIELD into the
    ''' column index used by every read and write below.
    ''' </summary>
    Dim fp유틸 As fp유틸
    Dim fp코드 As fp유틸
    Dim fp과 As fp유틸
    Dim GrampsName As String = ""
    ''' <summary>
    ''' Key for the stored layout string; S설정읽기 also falls back to it when nothing is stored, so its
    ''' text from character 19 on then supplies the default column widths.
    ''' </summary>
    Dim MyUCFgName As String = nw(2276176)
    Dim MyUCFgSubName As String = nw(2276234)
    ''' <summary>
    ''' Layout string as read at load; FormClosing compares against it and writes only when the new
    ''' layout differs.
    ''' </summary>
    Dim MyUCFgCfgValue As String = ""
    Dim fLoadedFlag As Integer = 0
    Dim F_BASE_FIRST As Integer = 1
    ''' <summary>
    ''' Key of the trading partner whose holders are listed, used in the SELECT and the INSERT; it
    ''' must be set before the form loads, because Load runs the first query.
    ''' </summary>
    Public guraeCode As Integer
    Public cmdbld As System.Data.OleDb.OleDbCommandBuilder
    ''' <summary>
    ''' Shared checkbox cell type for the tick column and its header cell, which drive select-all
    ''' and the delete button.
    ''' </summary>
    Dim chk As New FarPoint.Win.Spread.CellType.CheckBoxCellType()
    Dim cmb As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
    Dim txt As New FarPoint.Win.Spread.CellType.TextCellType()
    ''' <summary>
    ''' Column that was active when editing began, set by fp_EditModeOn.
    ''' </summary>
    Dim currentcol As Integer

    Private Sub b환자접수2_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        fp유틸 = New fp유틸(fp)
        fp유틸.spFIELD = New String(3 - 1, 3 - 1) {{"", "", ""}, {nw(2276712), "", ""}, {nw(2276728), "", ""}}
        fp유틸.fp정의(False, True)
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        fpS.ColumnHeader.Columns(1, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.Columns(fp유틸.pos("", True, True)).CellType = chk
        fpS.Columns(fp유틸.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.ColumnHeader.Columns(0, 0).CellType = chk
        fp.FocusRenderer = Nothing
        fpS.Columns(fp유틸.pos(nw(2276746), True, True)).Visible = False   '코드
        ' Layout runs before the data load so the widths are in place when rows are filled.
        S설정읽기()
        S뱅크자료출력()
    End Sub

    Private Sub S설정읽기()
        MyUCFgCfgValue = util.cfgRead(Me.MyUCFgSubName, Me.MyUCFgName, "")
        If MyUCFgCfgValue.Trim = "" Then MyUCFgCfgValue = MyUCFgName
        ' The string is split by fixed positions: characters 1-4 height, 5-8 width, 9-13 top,
        ' 14-18 left, which is the order FormClosing writes them in.
        MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(MyUCFgCfgValue, 9, 5), True), util.drVAL(util.SUBS(MyUCFgCfgValue, 14, 5), True), util.drVAL(util.SUBS(MyUCFgCfgValue, 5, 4), True), util.drVAL(util.SUBS(MyUCFgCfgValue, 1, 4), True), False)

        Me.GrampsName = util.SUBS(Me.MyUCFgCfgValue, 19, 10000000)
        If Me.GrampsName.Trim.Length = 0 Then Me.GrampsName = util.SUBS(Me.MyUCFgName, 19, 10000000)
        '폭
        Dim I As Integer
        Dim iWID As Integer
        For I = 0 To fpS.Columns.Count - 1
            ' Each column width takes three characters from position 19 onward, so column 2 reads
            ' characters 7-9 of GrampsName; a blank or non-positive value gives width 30.
            iWID = util.drVAL(util.SUBS(Me.GrampsName, (I * 3) + 1, 3), True)
            fpS.Columns(I).Width = IIf(iWID <= 0, 30, iWID)
        Next

        Dim iii As String = util.SUBS(Me.GrampsName, fpS.Columns.Count * 3 + 1, 10000000)

    End Sub

    Private Sub S뱅크자료출력()
        Dim da As New OleDb.OleDbDataAdapter()
        Dim cb As OleDb.OleDbCommandBuilder
        Dim tQuery As String
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        Dim Idx As Integer
        Dim dt As DataTable
        tQuery = "SELECT * from drINFOEXTRA where 가족코드"
        tQuery = tQuery & " = " & guraeCode & ""
        da = New OleDb.OleDbDataAdapter(tQuery, conn)
        cb = New OleDb.OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt)
        ' Dropping to zero rows first clears every cell left from the last load before the grid is
        ' resized to the new result.
        fpS.RowCount = 0
        fpS.RowCount = dt.Rows.Count


        ' Rows are copied in result order, so table row 0 becomes grid row 0; an empty result
        ' leaves the grid with no rows.
        If dt.DefaultView.Count > 0 Then
            For Idx = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView(Idx)
                    fpS.Cells(Idx, fp유틸.pos(nw(2276854), True, True)).Text = util.NullToStr(.Item(nw(2276870)))
                    fpS.Cells(Idx, fp유틸.pos(nw(2276888), True, True)).Text = util.NullToNum(.Item(nw(2276906)))

                End With
            Next
        End If
    End Sub

    Private Sub btn저장_Click(sender As System.Object, e As System.EventArgs) Handles btn저장.Click
        S자료저장()

        ' The active row is saved first, then closing fires FormClosing, which stores the layout.
        Me.Close()
    End Sub

    Private Sub btn추가_Click(sender As System.Object, e As System.EventArgs) Handles btn추가.Click
        ' A blank or all-space name adds nothing and shows no message.
        If tb뱅크예금주.Text.Trim = "" Then Return

        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        Dim cmd As OleDb.OleDbCommand = conn.CreateCommand()

        ' The name goes in as a parameter; the partner key is an Integer joined into the text.
        cmd.CommandText = "insert into drINFOEXTRA(예금주,가족코드) VALUES(?," & guraeCode & ")"
        cmd.Parameters.AddWithValue("?", tb뱅크예금주.Text)
        cmd.ExecuteNonQuery()
        conn.Close()

        tb뱅크예금주.Text = ""

        MessageBox.Show("추가되었습니다.", "확인")
        ' Reloading shows the new row as stored, including the key the update and delete paths
        ' use.
        S뱅크자료출력()
    End Sub

    ''' <summary>
    ''' Together with fp_EnterCell this switches the focus border: entering a cell draws it, and
    ''' editing any column but the one matched below removes it.
    ''' </summary>
    Private Sub fp_EditModeOn(sender As Object, e As System.EventArgs) Handles fp.EditModeOn
        currentcol = fpS.ActiveColumnIndex

        fp.EditMode = True
        fp.EditModeReplace = True

        Dim tb셀 As FarPoint.Win.Spread.CellType.GeneralEditor
        Select Case currentcol
            Case fp유틸.pos(nw(2277092), True, True)
                tb셀 = CType(fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                ' In the matched column the cursor starts at the end of the existing text and the
                ' editor gets its own background colour.
                tb셀.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.MaxPosition
                tb셀.BackColor = ColorTranslator.FromHtml(nw(2277108))
            Case Else
                fp.FocusRenderer = Nothing

        End Select
    End Sub

    ''' <summary>
    ''' Every cell move writes the row back, so edits persist without pressing save.
    ''' </summary>
    Private Sub fpS_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
        S자료저장()
    End Sub

    ''' <summary>
    ''' Shared by cell leave, Enter and the save button; it acts on whichever row is active when
    ''' called.
    ''' </summary>
    Private Sub S자료저장()
        Dim rows As Integer
        Dim cols As Integer
        rows = fpS.ActiveRowIndex
        cols = fpS.ActiveColumnIndex

        If Not (fpS.RowCount = 0) And rows >= 0 Then
            Dim conn As New OleDb.OleDbConnection(config.ConnStr)
            conn.Open()
            Dim cmd As OleDb.OleDbCommand = conn.CreateCommand()
            ' Clearing the cell checked here turns the save into a delete of that record by key,
            ' so the row vanishes from the table even though the grid keeps showing it until the
            ' next reload.
            If Me.fpS.Cells(rows, fp유틸.pos(nw(2277126), True, True)).Text.Trim = "" Then
                cmd.CommandText = "delete * from drINFOEXTRA where 코드 = ?"
                cmd.Parameters.AddWithValue("?", fpS.Cells(rows, fp유틸.pos(nw(2277224), True, True)).Text)
                cmd.ExecuteNonQuery()
                conn.Close()
                Return
            End If

            ' Otherwise both editable columns are written back, matched on the hidden key column.
            cmd.CommandText = "UPDATE drINFOEXTRA set 예금주 = ?, 뱅크명 = ? where 코드 = ?"
            cmd.Parameters.AddWithValue("?", fpS.Cells(rows, fp유틸.pos(nw(2277312), True, True)).Text)
            cmd.Parameters.AddWithValue("?", fpS.Cells(rows, fp유틸.pos(nw(2277368), True, True)).Text)
            cmd.Parameters.AddWithValue("?", fpS.Cells(rows, fp유틸.pos(nw(2277224), True, True)).Text)
            cmd.ExecuteNonQuery()
            conn.Close()
        End If


    End Sub

    Private Sub J_guraeBank_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim currentpoint As Integer
        Dim resizesave As String
        ' Restoring first means the saved bounds are the normal window size, not the maximized or
        ' minimized one.
        WindowState = FormWindowState.Normal '윈도우 폭조정 하기 위해 필요한 줄
        resizesave = ""
        ' Fields are 4, 4, 5, 5 characters, then 3 per column, matching the offsets S설정읽기 reads.
        resizesave = resizesave + util.drSTR(Me.Height, 4)
        resizesave = resizesave + util.drSTR(Me.Width, 4)
        resizesave = resizesave + util.drSTR(Me.Top, 5)
        resizesave = resizesave + util.drSTR(Me.Left, 5)
        For currentpoint = 0 To fpS.Columns.Count - 1
            resizesave = resizesave + util.drSTR(fpS.Columns(currentpoint).Width, 3)
        Next
        If Not MyUCFgCfgValue = resizesave Then
            util.cfg(Me.MyUCFgSubName, resizesave)
        End If
    End Sub

    Private Sub fp_EnterCell(sender As System.Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell

        fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(ColorTranslator.FromHtml(nw(2277386)), 2)

    End Sub


    Private Sub fp_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                S자료저장()
        End Select
    End Sub

    Private Sub btn삭제_Click(sender As Object, e As System.EventArgs) Handles btn삭제.Click
        Dim i As Integer
        If fpS.RowCount = 0 Then Exit Sub
        Dim pos As Integer
        Dim rows As Integer
        Dim cols As Integer
        Dim bCheck As Boolean
        ' First pass only checks that at least one row is ticked; nothing is deleted yet.
        For pos = 0 To fpS.RowCount - 1
            If fpS.Cells(pos, fp유틸.pos("", True, True)).Value = True Then
                bCheck = True
            End If
        Next
        If bCheck = False Then
            MsgBox("선택된 행이 없습니다.")
            Exit Sub
        End If
        Dim response As MsgBoxResult = MsgBox("선택된 행을 삭제하시겠습니까?", MsgBoxStyle.YesNo, "선택행삭제")
        ' Answering No leaves everything unchanged.
        If response = MsgBoxResult.No Then
        Else
            For pos = 0 To fpS.RowCount - 1
                If fpS.Cells(pos, fp유틸.pos("", True, True)).Value = True Then
                    cols = fpS.ActiveRowIndex
                    rows = fpS.ActiveColumnIndex
                    ' A failed delete is skipped silently and not counted, so with three ticked
                    ' rows and one failure the message reports 2.
                    Try
                        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
                        Dim cmd As OleDb.OleDbCommand
                        conn.Open()
                        cmd = conn.CreateCommand()
                        cmd.CommandText = "delete * from drINFOEXTRA where 코드 = ?"
                        cmd.Parameters.AddWithValue("?", fpS.Cells(pos, fp유틸.pos(nw(2277558), True, True)).Text)
                        cmd.ExecuteNonQuery()
                        conn.Close()
                        i += 1
                    Catch ex As Exception
                    End Try
                End If
            Next
            ' The grid is reloaded only when something was deleted, which also clears the ticks.
            If i > 0 Then
                MsgBox(i.ToString & "건이 삭제되었습니다.")
                S뱅크자료출력()
            End If
        End If
    End Sub

    Private Sub fpS_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        ' State is read from the header tick before the click is handled, so the branch below
        ' flips it.
        Dim ischeck As Boolean = If(fpS.ColumnHeader.Cells(0, 0).Value Is Nothing, False, CBool(fpS.ColumnHeader.Cells(0, 0).Value))

        If Not e.Column = 0 Then Exit Sub
        ' Only header clicks in column 0 act here; with the header unticked and four rows, one
        ' click ticks the header and rows 0-3.
        If e.ColumnHeader Then
            If ischeck = True Then
                fpS.ColumnHeader.Cells(0, 0).Value = False
                For row As Integer = 0 To fpS.RowCount - 1
                    fpS.Cells(row, 0).Value = False
                Next
            Else
                fpS.ColumnHeader.Cells(0, 0).Value = True
                For row As Integer = 0 To fpS.RowCount - 1
                    fpS.Cells(row, 0).Value = True
                Next
            End If
        End If

    End Sub
End Class
