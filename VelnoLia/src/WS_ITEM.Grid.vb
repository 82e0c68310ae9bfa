Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form

#Region " 폼 초기화 및 마무리 "


    '내 전용변수 ===============

    Private is대분류명변경, is대분류편집중 As Boolean
    Private asou As Integer
    ''' <summary>
    ''' al선택품목코드 and al선택품목수량 are read as parallel lists by index, item codes in al선택품목코드 and quantities in
    ''' al선택품목수량.
    ''' </summary>
    Private al선택품목코드, al선택품목수량 As ArrayList

#End Region

#Region "포트 메뉴 클릭"

    Public Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click

        ' The button can be invoked directly, so the enabled state and an empty grid are checked
        ' here too.
        If bt삭제.Enabled = False Or lstItem.RowCount = 0 Then Return

        ' External callers set Now품목코드 themselves, so lstItemEnterCB is skipped for them.
        If p외부호출작업 = False Then
            Call lstItemEnterCB()

        End If

        ' Codes listed in x특수목적품목코드 are never deleted, whatever their history.
        If Array.IndexOf(x특수목적품목코드, Now품목코드) > -1 Then
            MsgBox("특수목적품목은 삭제할 수 없습니다!", MsgBoxStyle.Critical, "오류")
            Exit Sub

        End If

        If Now품목코드 = 0 Then
            MsgBox("선택된 품목이 없습니다")
            Exit Sub
        End If


        Dim cmd As OleDb.OleDbCommand
        Dim cnn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)


        cnn.Open()
        cmd = cnn.CreateCommand()


        ' Every year from svSTARTYEAR up to the current year of x가상시계 is checked, because the
        ' purchase-source table has one copy per year with cYY(year) in its name; for example,
        ' start 2019 and current 2021 means three year tables are searched.
        If p추가취소 = False Then
            Dim yyyy가장오래된연도, yyyy현재년도, i연도 As Integer
            Dim sql문 As String
            Dim da As OleDb.OleDbDataAdapter
            Dim dt As DataTable
            yyyy가장오래된연도 = svSTARTYEAR
            yyyy현재년도 = x가상시계.Year


            For i연도 = yyyy가장오래된연도 To yyyy현재년도
                sql문 = "SELECT * FROM _7구매처품목" & cYY(i연도) & " where S품목 = " & Now품목코드
                da = New OleDb.OleDbDataAdapter(sql문, cnn)
                dt = New DataTable
                da.Fill(dt)
                ' The first table with a matching row stops the delete: the connection is closed,
                ' a message names the item, and Cancel is returned.
                If dt.Rows.Count > 0 Then
                    cnn.Close()
                    MsgBox(dt.Rows(0).Item("S품목명") & " : 거래처품목이 있습니다. 삭제할 수 없습니다", MsgBoxStyle.OkOnly)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If

                sql문 = "SELECT * FROM _7입고처리품목 where S품목 = " & Now품목코드
                da = New OleDb.OleDbDataAdapter(sql문, cnn)
                dt = New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    cnn.Close()
                    MsgBox(dt.Rows(0).Item("S품목명") & " : 입고처리가 있습니다. 삭제할 수 없습니다", MsgBoxStyle.OkOnly)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If

                sql문 = "SELECT * FROM _7주문품목 where S품목 = " & Now품목코드
                da = New OleDb.OleDbDataAdapter(sql문, cnn)
                dt = New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    cnn.Close()
                    MsgBox(dt.Rows(0).Item("S품목명") & " : 주문서가 있습니다. 삭제할 수 없습니다", MsgBoxStyle.OkOnly)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If

                sql문 = "SELECT * FROM _5상품거래처별입출력내역 where S품목 = " & Now품목코드 & " order by S거래일 desc"
                da = New OleDb.OleDbDataAdapter(sql문, cnn)
                dt = New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    cnn.Close()
                    MsgBox("상품 / 거래처별입고현황 에 거래기록이 있습니다" & dt.Rows(0).Item("S거래일") & vbCrLf & _
                    "삭제가 불가능 합니다. ", MsgBoxStyle.OkOnly)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If

            Next
        End If


        ' MSGNOYES must return True for the delete to go ahead, unless a new add is being undone.
        If p추가취소 OrElse MSGNOYES(Now품명 & vbCrLf & "삭제하시겠습니까?", "품목 삭제") Then
            If p추가취소 = False Then
                ' Purge failures are only shown in a message box; the soft delete below still runs
                ' afterwards.
                Try
                    Dim yyyy가장오래된연도, yyyy현재년도, i연도 As Integer
                    yyyy가장오래된연도 = svSTARTYEAR
                    yyyy현재년도 = x가상시계.Year

                    ' Both year-suffixed tables are purged for the same year range that was
                    ' checked above.
                    For i연도 = yyyy가장오래된연도 To yyyy현재년도
                        cmd.CommandText = "DELETE FROM _7구매처품목" & cYY(i연도) & " where S품목 = " & Now품목코드
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "DELETE FROM _7입고처리품목" & cYY(i연도) & " where S품목 = " & Now품목코드
                        cmd.ExecuteNonQuery()
                    Next

                    cmd.CommandText = "DELETE * FROM _5상품거래처별입출력내역 where S품목 = " & Now품목코드 & _
                    " and S세부항목 = " & Now품목코드
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "DELETE FROM _7품목입고처리내역 where S품목 = " & Now품목코드
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

            ' The item row is kept and only flagged unused; the S사용 <> 0 condition means repeating
            ' the delete leaves S수정 unchanged.
            cmd.CommandText = "update _3품목 set S사용 = 0, S수정 = getdate() where S코드 = " & Now품목코드 & _
            " and S사용 <> 0"
            cmd.ExecuteNonQuery()

            ' Supplier-item rows that were not used by an order form get S사용처리 = 1, and the others
            ' keep their value.
            cmd.CommandText = "update _3거래처별품목 set S사용처리 = case when S주문서사용여부 = 0 then 1 else S사용처리 END where S품목 = " & _
            Now품목코드
            cmd.ExecuteNonQuery()

            ' The log label tells an undone new add apart from a normal delete.
            F작업로그기록(cnn, Now품목코드 & " : " & Now품명, StrIF(p추가취소, "신규품목추가취소", "품목삭제"), False, "", 0, "W_ITEM")
            cnn.Close()

            ' Setting DialogResult closes the form when it was opened as a dialog; otherwise
            ' 품목그리드자료불러오기(False) reloads the list in place.
            If p외부호출작업 Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Call 품목그리드자료불러오기(False)
            End If
        Else
            cnn.Close()
            If p외부호출작업 Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If

    End Sub

    Private Sub bt품목수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목수정.Click

        If bt품목수정.Enabled = False Then Exit Sub

        ' lstItemEnterCB runs before the guards, so the checks below see the current selection.
        Call lstItemEnterCB()

        If Array.IndexOf(x특수목적품목코드, Now품목코드) > -1 Then
            MsgBox("특수목적품목은 수정할 수 없습니다!", MsgBoxStyle.Critical, "오류")
            Exit Sub

        End If
        If Now품목코드 = 0 Then
            MsgBox("선택된 품목이 없습니다")
            Exit Sub
        End If


        Cursor.Current = Cursors.WaitCursor

        Dim nFrm As Form

        nFrm = F품목화면("W_ITEM", Now품목코드, is포스)

        nFrm.MinimizeBox = False
        nFrm.ShowDialog()
        ' The list is reloaded only when the edit window returns OK.
        If (nFrm.DialogResult = Windows.Forms.DialogResult.OK) Then
            nFrm.Dispose()
            품목그리드자료불러오기(False)
        End If

        FpItem.Focus()

        Cursor.Current = Cursors.Arrow

    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click

        Dim rowSel As Integer

        ' 선택품목동기화 is called first, the same call made when the item grid loses a cell or focus.
        Call 선택품목동기화()


        Dim j As Integer = 0
        ' Nothing to return: a placeholder row is stored and the form closes with Cancel.
        If al선택품목코드.Count = 0 And lstItem.RowCount = 0 Then
            retArr = New String(-1, -1) {}
            util.arrObjADD(retArr, 0, "", "")

            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        Dim i As Integer
        ' Only entries with a nonzero quantity are copied, and the arrays grow one slot at a time.
        ' For example, al선택품목수량 = {2, 0, 5} gives selITEM = {al선택품목코드(0), al선택품목코드(2)} and selITEMea = {2, 5},
        ' with j ending at 2.
        For i = 0 To al선택품목코드.Count - 1
            If al선택품목수량(i) <> 0 Then
                ReDim Preserve selITEM(j)
                ReDim Preserve selITEMea(j)
                selITEM(j) = al선택품목코드(i)
                selITEMea(j) = al선택품목수량(i)
                j = j + 1
            End If
        Next i

        rowSel = lstItem.ActiveRowIndex
        'Return arr[0] = 선택된 품목, arr[1] = 수량, arr[2] = 단가
        retArr = New String(-1, -1) {}

        ' With an empty grid only the first code in al선택품목코드 is returned; otherwise the active row's
        ' item, quantity and price are returned, and its 선택코드 is kept in xItem최근선택코드.
        If lstItem.RowCount = 0 Then
            If al선택품목코드.Count > 0 Then
                util.arrObjADD(retArr, al선택품목코드(0), "", "")
            End If
        Else

            util.arrObjADD(retArr, lstItem.Cells(rowSel, fpu품목.pos("품목", True, True)).Value, _
            lstItem.Cells(rowSel, fpu품목.pos("수량", True, True)).Value, _
            lstItem.Cells(rowSel, fpu품목.pos("단가", True, True)).Value)
            xItem최근선택코드 = lstItem.Cells(rowSel, fpu품목.pos("선택코드", True, True)).Value
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub bt품목추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목추가.Click

        If bt품목추가.Enabled = False Then Exit Sub


        ' The add is refused when is데모용량범위내 reports that the item limit is reached.
        If is데모용량범위내("품목", "") = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim nFrm As Object
        Dim rowS As Integer

        rowS = lstPart.ActiveRowIndex
        ' nFrm is declared Object, so ShowItem is resolved at run time. The dialog receives the
        ' current category code and the text in column 2 of the active category row.
        nFrm = New ItemGet("W_ITEM", 0, Now대분류코드, False)
        ' Now품목코드 is overwritten here even when the dialog returns 0, and 0 skips the detail
        ' window.
        Me.Now품목코드 = nFrm.ShowItem("", "", lstPart.Cells(rowS, 2).Text)


        If Now품목코드 > 0 Then

            nFrm = F품목화면("W_ITEM.ADD", Now품목코드, is포스)
            nFrm.MinimizeBox = False
            nFrm.ShowDialog()
            If nFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                nFrm.Dispose()
                ' 품목그리드자료불러오기(True) reloads after an add, where the other paths pass False.
                Call 품목그리드자료불러오기(True)
            End If
        End If

        FpItem.Focus()
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt품목조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목조회.Click

        If bt품목조회.Enabled = False Or lstItem.RowCount = 0 Then Return

        Call lstItemEnterCB()

        If Now품목코드 = 0 Then
            MsgBox("선택된 품목이 없습니다")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim frm As Form = F품목화면("W_ITEM.READ", Now품목코드, False)

        ' From the main menu the view window is modeless, and it becomes an MDI child of n메인폼 only
        ' when 품목조회창설정 is 0; otherwise it opens as a modal dialog.
        If is메인메뉴 Then
            If cfg숫자("품목조회창설정", "0", "") = 0 Then
                frm.MdiParent = n메인폼
            End If

            frm.Show()
        Else
            frm.MinimizeBox = False
            frm.ShowDialog()
        End If
        If cfg숫자("품목조회창설정", "0", "") = 0 Then
            FpItem.Focus()
        End If
        Cursor.Current = Cursors.Arrow


    End Sub

#End Region

#Region "품목 LIST KEY UP"

    ' KEY OPERATION [ LIST1 ]
    Private Sub FpPart_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles FpPart.KeyUp

        Dim KeyCode As Windows.Forms.Keys = e.KeyCode

        Select Case KeyCode
            Case Windows.Forms.Keys.Escape

                Me.Close()

            ' The case value is computed from Keys.Space and is대분류편집중, and a match moves focus to the
            ' search box.
            Case CInt(Keys.Space) And (is대분류편집중 = False)

                tb검색.Focus()

            Case System.Windows.Forms.Keys.Enter, _
            System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Left


                ' Focus moves to the item grid only if it has rows to land on.
                If lstItem.RowCount > 0 Then
                    FpItem.Focus()
                End If

            Case System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.End, _
            System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down

                ' Moving through categories by keyboard calls lstPartCB(True) then 품목그리드자료불러오기(False), the
                ' same pair used on cell entry and right-click.
                Call lstPartCB(True)
                Call 품목그리드자료불러오기(False)

            Case System.Windows.Forms.Keys.Delete, System.Windows.Forms.Keys.Insert
                ' Delete and Insert are marked handled, so these keys stop here.
                e.Handled = True

        End Select


    End Sub

    Private Sub FpPart_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpPart.GotFocus

    End Sub

    Private Sub FpPart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpPart.LostFocus


    End Sub

    Private Sub FpPart_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpPart.LeaveCell

    End Sub


    Private Sub FpPart_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell

        Call lstPartCB(True)
        Call 품목그리드자료불러오기(False)

    End Sub


    Private Sub FpPart_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpPart.EditModeOn
        Dim editor1 As FarPoint.Win.Spread.CellType.GeneralEditor
        ' is대분류편집중 stays True until EditModeOff clears it.
        is대분류편집중 = True
        editor1 = CType(FpPart.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)


        editor1.BackColor = Color.GreenYellow
        editor1.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)

    End Sub

    Private Sub FpPart_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpPart.CellDoubleClick

        Call lstPartCB(False)

    End Sub

    Private Sub FpPart_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpPart.EditModeOff

        ' Column 1 is locked again after every edit, so renaming needs a new unlock, which
        ' CellDoubleClick through lstPartCB(False) is the only path shown to give.
        lstPart.Columns(1).Locked = True
        is대분류편집중 = False

        Call lstPartCB(True)


        ' The rename is written only for a selected category and only if EditChange set is대분류명변경; the
        ' name is passed as an OleDb parameter, and Nothing becomes an empty string.
        If Now대분류코드 > 0 Then

            If (is대분류명변경 = True) Then
                Dim cmd As OleDb.OleDbCommand
                Dim cnn As OleDb.OleDbConnection

                cnn = New OleDb.OleDbConnection(ConnStr)
                cnn.Open()
                cmd = cnn.CreateCommand()

                cmd.CommandText = "update _3품목대분류 set S대분류 = ?" & _
                " where S코드 = " & Now대분류코드
                cmd.Parameters.AddWithValue("@S대분류", If(Now대분류명, ""))
                cmd.ExecuteNonQuery()

                F작업로그기록(cnn, Now대분류코드 & " : " & Now대분류명, "대분류명변경", False, "", 0, "W_ITEM")

                cnn.Close()
                ' Clearing is대분류명변경 means a later edit-off without typing does not write again.
                is대분류명변경 = False

            End If
        Else
            MsgBox("선택된 대분류가 없습니다", MsgBoxStyle.OkOnly)

        End If

    End Sub

    Private Sub FpPart_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpPart.EditChange
        is대분류명변경 = True
    End Sub

    Private Sub FpItem_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpItem.LeaveCell
        Call 선택품목동기화()
    End Sub

    Private Sub FpItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.Leave
        Call 선택품목동기화()
    End Sub


    Private Sub FpPart_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpPart.CellClick
        Dim rowS As Integer


        ' A right-click first makes the clicked row active at column 0 and selects it, then
        ' reloads as keyboard navigation does; a left click only calls lstPartCB(True).
        If e.Button = MouseButtons.Right Then
            If lstPart.RowCount = 0 Then Exit Sub
            rowS = e.Row
            lstPart.SetActiveCell(rowS, 0)
            lstPart.AddSelection(rowS, 0, 1, 1)

            Call lstPartCB(True)
            Call 품목그리드자료불러오기(False)

        Else
            Call lstPartCB(True)

        End If

    End Sub

    Private Sub FpItem_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpItem.EnterCell
        ' asou keeps the column last entered in the item grid.
        asou = e.Column
        ' Editing starts as soon as a cell is entered, so typing goes straight into the cell.
        FpItem.EditMode = True

    End Sub

    Private Sub FpItem_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.ButtonClicked
        Dim RowS As Integer
        RowS = lstItem.ActiveRowIndex
        ' A row that is checked in column 1 with quantity 0 in column 2 gets quantity 1. The same
        ' rule runs for F5, and unchecking leaves the quantity as it was.
        If (lstItem.Cells(RowS, 1).Value = True) And (lstItem.Cells(RowS, 2).Value = 0) Then
            lstItem.Cells(RowS, 2).Value = 1
        End If
    End Sub

    ' KEY OPERATION [ LIST1 ]
    Private Sub FpItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyUp

        Dim KeyCode As Windows.Forms.Keys = e.KeyCode
        Dim RowSel As Integer, statuschk As Boolean

        Select Case KeyCode
            Case Windows.Forms.Keys.Escape

                Me.Close()

            Case Keys.F5
                RowSel = lstItem.ActiveRowIndex
                lstItem.SetActiveCell(RowSel, 0)
                lstItem.AddSelection(RowSel, 0, 1, 1)
                ' F5 flips the check in column 1 of the active row after making that row active
                ' and selected.
                statuschk = Not lstItem.Cells(RowSel, 1).Value

                lstItem.Cells(RowSel, 1).Value = statuschk

                If (statuschk = True) And (lstItem.Cells(RowSel, 2).Value = 0) Then
                    lstItem.Cells(RowSel, 2).Value = 1
                End If


            Case CInt(Keys.Space) And (is대분류편집중 = False)

                tb검색.Focus()


            Case System.Windows.Forms.Keys.Enter
                ' Enter in the item grid hands off to ctm선택_Click.
                ctm선택_Click()

        End Select

    End Sub

#End Region


End Class
