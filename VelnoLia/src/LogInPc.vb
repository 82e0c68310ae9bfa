Option Explicit On

Public Class LogInPc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by EditChange and cleared by F저장 after its update loop; while it is False, F저장
    ''' returns at once, so leaving the grid or closing the form without edits touches no database
    ''' and does not reload.
    ''' </summary>
    Private m_bLStatus As Boolean = False '로그정보가 변경됐는지 체크
    ''' <summary>
    ''' Column of the cell just entered; EditModeOn reads it once and then resets it to 0, so only
    ''' the first edit session after entering a cell gets the highlighted editor.
    ''' </summary>
    Private m_nCol As Integer
    ''' <summary>
    ''' Writes any flagged rows before the form goes away; True also re-reads the grid, even though
    ''' the form is closing.
    ''' </summary>
    Private Sub LogIn_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        F저장(True)
    End Sub

    Private Sub LogIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            '버튼칼라
            util.F버튼색상처리(Me.BackColor, Me.bt개별삭제, Me.bt로그아웃, Me.bt일괄삭제, Me.bt일괄선택, Me.bt일괄취소, Me.bt전체삭제, Me.bt취소, Me.bt확인)
        End If

        ' Column 0 is the checkbox that shows "대기" when ticked; F읽기 ticks it for rows whose
        ' logdate starts with "PC", and 확인 and 일괄삭제 act on its value.
        Dim cbTX As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        cbTX.ThreeState = False
        cbTX.TextTrue = "대기"
        cbTX.TextFalse = ""
        Me.lstItem.Columns(0).CellType = cbTX

        Me.lstItem.Columns(1, lstItem.ColumnCount - 1).CellType = util_Farpoint.TxtCell

        ' Columns 1, 2 and 4 are the only editable ones, matching the cases in EditChange and
        ' EditModeOn, so only edits there mark a row for F저장.
        Me.lstItem.Columns(1).Locked = False
        Me.lstItem.Columns(2).Locked = False
        Me.lstItem.Columns(3).Locked = True
        Me.lstItem.Columns(4).Locked = False

        Me.lstItem.Columns(1, lstItem.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        lstItem.Rows.Default.Resizable = False
        Me.FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        Dim i As Integer
        ' Columns 5 to 7 are hidden, and the other columns from 1 on are shown and sortable from
        ' their header.
        For i = 1 To lstItem.ColumnCount - 1
            Dim is표시 As Boolean = i < 5 Or i > 7
            Me.lstItem.SetColumnVisible(i, is표시)
            lstItem.Columns(i).AllowAutoSort = is표시
        Next
        F읽기()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid from the database; the buttons, F저장 and Load all call it to show the
    ''' current state after a change.
    ''' </summary>
    Public Sub F읽기()
        Dim connRead As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        connRead.Open()

        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim sql As String
        Dim pos As String
        Dim id As String
        Dim i As Integer
        Dim j As Integer
        Dim nCount As Integer = 0

        sql = "select * from t_homebbs"
        da = New System.Data.OleDb.OleDbDataAdapter(sql, connRead)
        Dim dt1 As New DataTable
        Try
            da.Fill(dt1)

            ' Sorting the view by bc_phone makes DefaultView.Find below search the bc_phone column, so
            ' a staff row counts as in the office when its sf_id equals some bc_phone in t_homebbs.
            dt1.DefaultView.Sort = "bc_phone desc"

            sql = "select * from t_staff where sf_display = 9 order by sf_display desc, sf_delcase "
            da = New System.Data.OleDb.OleDbDataAdapter(sql, connRead)
            dt = New DataTable
            da.Fill(dt)
        Finally
            connRead.Close()
        End Try

        ' Emptying the sheet first drops old cell contents, including any "변경" marks in column 5,
        ' so a reload discards unsaved row flags.
        lstItem.RowCount = 0

        lstItem.RowCount = dt.Rows.Count
        For i = 0 To dt.Rows.Count - 1
            id = util.NullToStr(dt.Rows(i).Item("sf_id"))
            pos = util.NullToStr(dt.Rows(i).Item("logdate"))

            ' Column 1 shows logdate after util.SUBS, column 2 sf_id, column 4 bc_phone; hidden
            ' columns 6 and 7 keep sf_delcase and the full logdate as loaded, which F저장 uses to
            ' find the record again.
            lstItem.Cells(i, 1).Text = util.SUBS(pos, 3, 10000000)
            lstItem.Cells(i, 2).Text = id
            lstItem.Cells(i, 3).Text = ""
            lstItem.Cells(i, 4).Text = util.NullToStr(dt.Rows(i).Item("bc_phone"))
            lstItem.Cells(i, 5).Text = ""
            lstItem.Cells(i, 6).Text = util.NullToStr(dt.Rows(i).Item("sf_delcase"))
            lstItem.Cells(i, 7).Text = util.NullToStr(dt.Rows(i).Item("logdate"))

            j = dt1.DefaultView.Find(id)
            ' A blank sf_id never counts as in the office, even if t_homebbs holds a blank
            ' bc_phone.
            If id.Trim() <> "" And j > -1 Then
                lstItem.Cells(i, 3).Text = "사무실"
                nCount = nCount + 1
            End If

            If util.drLEFT(pos, 2) = "PC" Then lstItem.Cells(i, 0).Value = True

        Next i

        ' Replaces the SQL order with an ascending sort on column 1 using the default comparer on
        ' the cell values.
        Dim aSI(0) As FarPoint.Win.Spread.SortInfo
        aSI(0) = New FarPoint.Win.Spread.SortInfo(1, True, System.Collections.Comparer.Default)
        lstItem.SortRows(0, lstItem.RowCount, aSI)
        ' With two office matches the title reads "로그인정보2(명)대기중인 작업자가 있습니다.".
        Me.Text = "로그인정보" & nCount & "(명)대기중인 작업자가 있습니다."

    End Sub

    Private Sub lstItem_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpItem.EnterCell
        m_nCol = e.Column
        ' Turning edit mode on raises EditModeOn, which depends on m_nCol having been set on the
        ' line above.
        FpItem.EditMode = True
    End Sub

    Private Sub lstItem_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpItem.LeaveCell
        ' After any flagged edit, leaving a cell saves and reloads, so the grid is rebuilt and
        ' re-sorted after each edited cell.
        F저장()
    End Sub

    Private Sub lstItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.Leave
        F저장()
    End Sub
    Private Sub lstItem_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.EditModeOn
        Select Case m_nCol
            Case 1, 2, 4
                Dim generalEditor1 As FarPoint.Win.Spread.CellType.GeneralEditor = CType(FpItem.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                generalEditor1.BackColor = Color.GreenYellow
                generalEditor1.EditModeCursorPosition = 4
        End Select
        m_nCol = 0
    End Sub
    Private Sub lstItem_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.EditChange

        ' The whole row is flagged, not the single cell, so F저장 later writes all of that row's
        ' editable values together.
        Dim nRow As Integer = lstItem.ActiveRowIndex
        Dim col As Integer = lstItem.ActiveColumnIndex
        Select Case col
            Case 1, 2, 4
                lstItem.Cells(nRow, 5).Text = "변경"
                m_bLStatus = True
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Writes every row marked "변경" back to t_staff in one connection; bLF읽기 controls whether the
    ''' grid is re-read afterwards.
    ''' </summary>
    Private Sub F저장(Optional ByVal bLF읽기 As Boolean = True)
        If m_bLStatus = False Then Exit Sub

        Dim connPage As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim i As Integer
        Dim sID As String = ""
        Dim strdata As String

        connPage.Open()
        Try
            Dim cmd As System.Data.OleDb.OleDbCommand = connPage.CreateCommand()

            Dim id, name, tel, ban As String
            For i = 0 To lstItem.RowCount - 1
                If lstItem.Cells(i, 5).Text = "변경" Then
                    id = lstItem.Cells(i, 6).Text
                    tel = lstItem.Cells(i, 7).Text
                    ' The new logdate is util.drLEFT of the old stored logdate with 2, followed by the
                    ' edited column 1 text.
                    ban = util.drLEFT(tel, 2) & lstItem.Cells(i, 1).Text
                    name = lstItem.Cells(i, 2).Text
                    strdata = lstItem.Cells(i, 4).Text

                    ' OleDb binds ? markers by position and ignores the names, so the AddWithValue
                    ' calls must stay in this order; the WHERE uses the loaded values from columns 6
                    ' and 7, not the edited ones.
                    cmd.CommandText = "update t_staff set logdate = ?, sf_id = ?, bc_phone = ? where sf_delcase = ? and logdate = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@logdate", ban)
                    cmd.Parameters.AddWithValue("@sf_id", name)
                    cmd.Parameters.AddWithValue("@bc_phone", strdata)
                    cmd.Parameters.AddWithValue("@sf_delcase", id)
                    cmd.Parameters.AddWithValue("@old_logdate", tel)
                    cmd.ExecuteNonQuery()
                End If
            Next i
            ' Reached only when every update succeeded; an exception leaves the flag set, so the next
            ' call tries all marked rows again.
            m_bLStatus = False
        Finally
            connPage.Close()
        End Try
        If bLF읽기 Then
            F읽기()
        End If
    End Sub
    '일괄선택
    Private Sub bt일괄선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄선택.Click
        Dim i As Integer
        For i = 0 To Me.lstItem.RowCount - 1
            ' Only changes the grid; nothing is stored until 확인 is pressed.
            lstItem.Cells(i, 0).Value = True
        Next i
    End Sub
    ' 일괄취소
    Private Sub bt일괄취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄취소.Click
        Dim i As Integer
        For i = 0 To Me.lstItem.RowCount - 1
            lstItem.Cells(i, 0).Value = False
        Next i
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim connPage As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        connPage.Open()
        Dim cmd As System.Data.OleDb.OleDbCommand = connPage.CreateCommand()
        Dim sz As String = Nothing
        Dim szid As String = Nothing
        Try
            Dim i As Integer
            For i = 0 To Me.lstItem.RowCount - 1
                sz = lstItem.Cells(i, 6).Text
                szid = lstItem.Cells(i, 2).Text
                ' Ticked rows get sf_display 3 and so drop out of F읽기's sf_display = 9 list;
                ' unticked rows get 9 and stay listed.
                If lstItem.Cells(i, 0).Value = True Then
                    cmd.CommandText = "update t_staff set sf_display = 3 where sf_id = ? and sf_delcase = ?"
                Else
                    cmd.CommandText = "update t_staff set sf_display = 9 where sf_id = ? and sf_delcase = ?"
                End If
                cmd.Parameters.Clear()
                ' sf_id is matched to column 2 text and sf_delcase to column 6 text, in the order
                ' of the ? markers.
                cmd.Parameters.AddWithValue("@sf_id", szid)
                cmd.Parameters.AddWithValue("@sf_delcase", sz)
                cmd.ExecuteNonQuery()
            Next i
        Catch ex As Exception
            ' The first failing row ends the loop, leaving later rows unchanged, but the log below
            ' is still written and the form still closes.
            MsgBox(ex.Message)
        End Try
        ' Only the last row processed is recorded, not every row changed.
        MainUt.F작업로그기록(connPage, szid & " , " & sz, "로그인정보 일괄선택", False)
        connPage.Close()
        ' Closing raises FormClosing, which runs F저장 for any pending edits.
        Me.Close()
    End Sub

    Private Sub bt일괄삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt일괄삭제.Click
        Dim s1 As MsgBoxResult
        s1 = MsgBox("선택한 로그정보를" & vbCrLf & "모두 일괄삭제 하시겠습니까?", MsgBoxStyle.YesNo, "로그인정보 [일괄삭제] 완료")
        ' Only "No" cancels; the dialog offers just Yes and No.
        If s1 = MsgBoxResult.No Then Exit Sub

        Dim connPage As New System.Data.OleDb.OleDbConnection(config.ConnStr)

        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim sz As String = ""

        connPage.Open()
        cmd = connPage.CreateCommand

        Try
            Dim i As Integer
            For i = 0 To Me.lstItem.RowCount - 1
                ' Read before the tick test, so after the loop sz holds the last grid row's value
                ' even when that row was not ticked; that value is what gets logged.
                sz = lstItem.Cells(i, 6).Text
                If lstItem.Cells(i, 0).Value = True Then
                    ' Removes every t_staff row with this sf_delcase, not only the listed one.
                    cmd.CommandText = "delete from t_staff where sf_delcase = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@sf_delcase", sz)
                    cmd.ExecuteNonQuery()
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        MainUt.F작업로그기록(connPage, sz, "로그인정보 [일괄삭제]", False)
        connPage.Close()
        F읽기()
    End Sub

    Private Sub bt로그아웃_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt로그아웃.Click
        ' With no rows there is no active row to act on, so the click is ignored.
        If lstItem.RowCount = 0 Then Exit Sub
        Dim n As Integer = lstItem.ActiveRowIndex
        Dim s1 As MsgBoxResult
        s1 = MsgBox(lstItem.Cells(n, 1).Text, MsgBoxStyle.YesNo, "해당 아이디 [로그인]정보 지우기 ")
        If s1 <> MsgBoxResult.Yes Then Exit Sub

        Dim connPage As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        connPage.Open()
        Dim cmd As System.Data.OleDb.OleDbCommand = connPage.CreateCommand()

        ' Sets sf_display back to 9, the value F읽기 lists, so the row stays visible after the
        ' reload; no work log is written here.
        cmd.CommandText = "update t_staff set sf_display = 9 where sf_delcase = ?"
        cmd.Parameters.AddWithValue("@sf_delcase", lstItem.Cells(n, 2).Text)
        cmd.ExecuteNonQuery()

        connPage.Close()

        F읽기()

    End Sub

    Private Sub bt개별삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt개별삭제.Click
        If lstItem.RowCount = 0 Then Exit Sub
        Dim s1 As String = ""
        Dim n As Integer = lstItem.ActiveRowIndex
        If MsgBox(lstItem.Cells(n, 1).Text, MsgBoxStyle.YesNo, "해당 로그정보 삭제 하시겠습니까?") <> MsgBoxResult.Yes Then Exit Sub

        Dim connPage As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        connPage.Open()
        Try
            Dim cmd As System.Data.OleDb.OleDbCommand = connPage.CreateCommand()

            ' Column 6 holds the value loaded from sf_delcase, used here as the key.
            s1 = lstItem.Cells(n, 6).Text
            cmd.CommandText = "delete from t_staff where sf_delcase = ?"
            cmd.Parameters.AddWithValue("@sf_delcase", s1)
            cmd.ExecuteNonQuery()

            ' Logged on the same connection before it is closed.
            MainUt.F작업로그기록(connPage, s1, "로그인정보 [로그인정보 삭제]", False)
        Finally
            connPage.Close()
        End Try

        F읽기()
    End Sub

    Private Sub bt전체삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전체삭제.Click
        Dim s1 As MsgBoxResult
        s1 = MsgBox("로그인정보를 모두 삭제 하시겠습니까?", MsgBoxStyle.YesNo, "로그인정보 전체삭제")
        If s1 = MsgBoxResult.No Then Exit Sub

        Dim connPage As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim sz As String = ""

        connPage.Open()
        cmd = connPage.CreateCommand

        Try
            Dim i As Integer
            ' Every listed row is deleted whatever its checkbox; an empty grid runs no delete and
            ' logs an empty value.
            For i = 0 To Me.lstItem.RowCount - 1
                sz = lstItem.Cells(i, 6).Text
                cmd.CommandText = "delete from t_staff where sf_delcase = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@sf_delcase", sz)
                cmd.ExecuteNonQuery()
            Next

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        ' Records only the last row's value, not each deleted row.
        MainUt.F작업로그기록(connPage, sz, "로그인정보 [전체삭제]", False)
        connPage.Close()
        F읽기()
    End Sub

End Class
