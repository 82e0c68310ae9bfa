' Event handlers for the item grid FpItem, whose sheet is lstItem: searching, sorting, clicking,
' keys, confirming a choice, excluding items from search, and context-menu commands that open
' other item windows. A search builds the filter sql검색 through ItemUT.F품목검색문자열, reloads through
' DataLoad and then sets column widths through spread한행씩열폭적용. F확인실행 puts the chosen row into
' retArr and closes the form with a DialogResult. Handlers pass state through fields:
' gn_sort_before from AutoSortingColumn to AutoSortedColumn, int_tmp_clickedCellindex from
' EnterCell to EditModeOn, and the multi-selection in al품목코드기억. Most handlers return at once
' unless is구버전 has the value they need, and the value needed differs between handlers.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Partial Public Class JEGOINQR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F확인실행 fills this through util.arrObjADD with the code, name and spec of the active row. When
    ''' the list is empty, it gets a single entry of 0 and two empty strings.
    ''' </summary>
    Public retArr As Object(,) '리턴 

    Private sw As Stopwatch
    Private int_품목코드 As Integer
    Private msg품목명 As String
    ''' <summary>
    ''' Code of the active row taken just before an automatic sort, so the same item can be found
    ''' again after the rows move.
    ''' </summary>
    Private gn_sort_before As Integer
    ''' <summary>
    ''' Search mode. While it is -1, bt검색 replaces it with config.cfgFITEMCODE, and a 0 there
    ''' becomes 3. cb검색 sets it to the selected index + 1.
    ''' </summary>
    Private gn_cfg_FITEMCODE As Integer
    Private isSearch As Boolean
    Private Fx As fp유틸
    ''' <summary>
    ''' Column recorded by EnterCell; EditModeOn reads it and then resets it to 0.
    ''' </summary>
    Private int_tmp_clickedCellindex As Integer
    ''' <summary>
    ''' Codes remembered from multi-selection; when it is empty, handlers act on the active row
    ''' alone.
    ''' </summary>
    Private al품목코드기억 As ArrayList

    ''' <summary>
    ''' Runs only when is구버전 is True. It excludes items from searches by inserting their codes into
    ''' ITEMNOVIEW, or restores them by deleting those rows, and it logs every change.
    ''' </summary>
    Private Sub ctm제외복구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm제외복구.Click
        If Not is구버전 Then Exit Sub
        Dim Cm As OleDbCommand, cn As OleDbConnection
        Dim int_여기위치 As Integer, i As Integer
        Dim dr As OleDbDataReader

        int_여기위치 = lstItem.ActiveRowIndex
        If lstItem.RowCount = 0 Then Exit Sub


        ' A single special-purpose code among the remembered ones blocks the whole batch before
        ' anything is written.
        For i = 0 To al품목코드기억.Count - 1
            If Array.IndexOf(config.x특수목적품목코드, al품목코드기억(i)) > -1 Then
                MsgBox("[특수목적품목]은 변경할 수 없습니다.", MsgBoxStyle.Critical, "경고!")
                Exit Sub
            End If
        Next

        Dim 처리여부 As Boolean
        cn = New OleDbConnection(config.ConnStr)
        ' With nothing remembered, the handler acts on the active row only.
        If al품목코드기억.Count = 0 Then
            int_품목코드 = lstItem.Cells(int_여기위치, Fx.pos("품목코드", True, True)).Value
            msg품목명 = lstItem.Cells(int_여기위치, Fx.pos("품목명", True, True)).Value


            If Array.IndexOf(config.x특수목적품목코드, int_품목코드) > -1 Then
                MsgBox("[특수목적품목]은 변경할 수 없습니다.", MsgBoxStyle.Critical, "경고!")
                Exit Sub
            End If
            If int_품목코드 = 0 Then
                MsgBox("선택된 품목이 없습니다.")
                Exit Sub
            End If

            ' This path has no Catch, so a database error leaves the handler after Finally closes
            ' the connection, and the reload below is skipped.
            Try
            cn.Open()
            Cm = cn.CreateCommand
            Cm.CommandText = "select itemcode from ITEMNOVIEW where ITEMCODE =" & int_품목코드
            dr = Cm.ExecuteReader
            ' A missing row or an empty itemcode counts as not excluded. For example, if code 120
            ' is absent, 처리여부 becomes True and 120 is inserted (excluded); if it is present, it is
            ' deleted (restored).
            If Not dr.Read OrElse util.NullToStr(dr("itemcode")) = "" Then
                처리여부 = True
            End If
            ' The reader is closed first so the same connection can run the insert or delete.
            dr.Close()
            If 처리여부 Then


                Cm.CommandText = "insert into ITEMNOVIEW ( ITEMCODE) values (" & int_품목코드 & ")"


                Cm.ExecuteNonQuery()
                MainUt.F작업로그기록(cn, int_품목코드 & " : " & msg품목명, "", False, "", 0, "")
            Else
                Cm.CommandText = "delete from ITEMNOVIEW where ITEMCODE = " & int_품목코드

                Cm.ExecuteNonQuery()
                MainUt.F작업로그기록(cn, int_품목코드 & " : " & msg품목명, "", False, "", 0, "")

            End If
            Finally
                If dr IsNot Nothing Then dr.Close()
                cn.Close()
            End Try

        Else

            Dim yn_msg As MsgBoxResult

            yn_msg = MsgBox("선택된" & al품목코드기억.Count & "개의 품목을 한꺼번에 처리합니다." _
            & vbCrLf & "ㅁ 복구하려면 '예',  배제하려면 '아니요', 포기하려면 '취소'를 누르세요.", MsgBoxStyle.YesNoCancel, "일괄처리")
            ' Only Cancel stops here; Yes restores and No excludes every remembered code.
            Select Case yn_msg

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select


            Try

                cn.Open()
                Cm = cn.CreateCommand
                ' Each code gets its own statement and log entry. An exception stops the loop and
                ' shows its message, and codes already processed stay changed.
                For i = 0 To al품목코드기억.Count - 1

                    If yn_msg = MsgBoxResult.Yes Then
                        Cm.CommandText = "delete from ITEMNOVIEW where ITEMCODE = " & al품목코드기억(i)
                        Cm.ExecuteNonQuery()
                        MainUt.F작업로그기록(cn, al품목코드기억(i) & "을 검색에 복원(제외해제)함", "", False, "", 0, "")
                    Else
                        Cm.CommandText = "insert into ITEMNOVIEW ( ITEMCODE) values (" & al품목코드기억(i) & ")"
                        Cm.ExecuteNonQuery()
                        MainUt.F작업로그기록(cn, al품목코드기억(i) & "을 검색에서 배제함", "", False, "", 0, "")

                    End If
                Next


            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                cn.Close()
            End Try

        End If

        ' After either path the list is reloaded, and the former row is made active again when it
        ' still exists. For example, row 5 with 3 rows left makes row 2 active.
        sw.Start()
        DataLoad(False, False, 0)

        Call spread한행씩열폭적용(False)


        If int_여기위치 <= lstItem.RowCount - 1 Then
            lstItem.SetActiveCell(int_여기위치, 0)

            lstItem.AddSelection(int_여기위치, 0, 1, 1)
            FpItem.ShowRow(0, int_여기위치, FarPoint.Win.Spread.VerticalPosition.Top)
        ElseIf lstItem.RowCount > 0 Then
            lstItem.SetActiveCell(lstItem.RowCount - 1, 0)

            lstItem.AddSelection(lstItem.RowCount - 1, 0, 1, 1)
            FpItem.ShowRow(0, lstItem.RowCount - 1, FarPoint.Win.Spread.VerticalPosition.Top)

        End If


    End Sub

    ''' <summary>
    ''' Applies only when the list has rows.
    ''' </summary>
    Private Sub FpItem_AutoSortingColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles FpItem.AutoSortingColumn
        If lstItem.RowCount > 0 Then
            '/2008.10.29 이제 행단역에서 자동정렬하도록 했다.. 코드를 찾아내어 선택해준다.
            Dim int_여기위치 As Integer
            int_여기위치 = lstItem.ActiveRowIndex
            gn_sort_before = lstItem.Cells(int_여기위치, Fx.pos("품목코드", True, True)).Value
        End If
    End Sub

    Private Sub FpItem_AutoSortedColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoSortedColumnEventArgs) Handles FpItem.AutoSortedColumn
        If Not is구버전 Then
            ' When is구버전 is False and this config value is not 1, the remembered code is searched
            ' for row by row and the first match becomes the active row.
            If util.cfg숫자("", "", "") <> 1 Then '//선택한 행의 품목코드로 찾아간다.
                Dim i As Integer
                For i = 0 To lstItem.RowCount - 1
                    If gn_sort_before = lstItem.Cells(i, Fx.pos("품목코드", True, True)).Value Then
                        lstItem.SetActiveCell(i, 0)

                        lstItem.AddSelection(i, 0, 1, 1)
                        FpItem.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Top)
                        Exit For
                    End If
                Next

            End If

        End If
    End Sub


    Private Sub FpItem_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpItem.EnterCell
        ' Recorded so EditModeOn can tell that the edit started in column 2.
        int_tmp_clickedCellindex = e.Column
        FpItem.EditMode = True
    End Sub

    Private Sub FpItem_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.ButtonClicked
        Dim ActiveRowIndex As Integer = lstItem.ActiveRowIndex
        ' Column 1 is the check mark and column 2 the quantity; a ticked row with quantity 0 gets
        ' quantity 1.
        If lstItem.Cells(ActiveRowIndex, 1).Value = True And lstItem.Cells(ActiveRowIndex, 2).Value = 0 Then
            lstItem.Cells(ActiveRowIndex, 2).Value = 1
        End If

    End Sub

    Private Sub FpItem_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        If is구버전 Then Exit Sub

        If lstItem.RowCount = 0 Then Exit Sub

        ' Stored before any branch, so int_품목코드 holds the clicked row's code even for clicks that
        ' do nothing else.
        int_품목코드 = lstItem.Cells(e.Row, Fx.pos("품목코드", True, True)).Value
        If e.Button = MouseButtons.Right Then
            ' A right click makes the clicked row active, so the context menu acts on it.
            lstItem.SetActiveCell(e.Row, 0)
            lstItem.AddSelection(e.Row, 0, 1, 1)


        ElseIf lstItem.RowCount > 0 And e.ColumnHeader And e.Column = 1 Then
            Dim flag선택 As Boolean, i As Integer
            ' Clicking the column-1 header sets every row to the opposite of row 0's mark. For
            ' example, if row 0 is ticked, all rows become unticked. Every row's quantity is set
            ' to 1 either way.
            flag선택 = Not lstItem.Cells(0, 1).Value
            For i = 0 To lstItem.RowCount - 1
                lstItem.Cells(i, 1).Value = flag선택
                lstItem.Cells(i, 2).Value = 1
            Next
        End If

    End Sub

    Private Sub FpItem_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellDoubleClick
        F확인실행()
    End Sub

    Private Sub FpItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyUp
        If is구버전 Then Exit Sub

        Dim tmp기억행, tmp행 As Integer
        Dim blnChecked As Boolean
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Right
            Case Keys.F5
                ' F5 toggles the active row's check mark and gives a newly ticked row with
                ' quantity 0 the quantity 1.
                tmp행 = lstItem.ActiveRowIndex '//2009-07-06 체크 누름현상 수정

                lstItem.SetActiveCell(tmp행, 0)
                lstItem.AddSelection(tmp행, 0, 1, 1)

                blnChecked = Not (lstItem.Cells(tmp행, 1).Value)
                lstItem.Cells(tmp행, 1).Value = blnChecked
                If blnChecked And lstItem.Cells(tmp행, 2).Value = 0 Then
                    lstItem.Cells(tmp행, 2).Value = 1
                End If

            Case Keys.ProcessKey
                ' Re-selects the first cell of the active row.
                tmp기억행 = lstItem.ActiveRowIndex

                lstItem.SetActiveCell(tmp기억행, 0)
                lstItem.AddSelection(tmp기억행, 0, 1, 1)
            Case 32 And Not isSearch
                tb품명.Focus()
        End Select
    End Sub

    Private Sub FpItem_EditModeOn(ByVal sender As Object, ByVal e As EventArgs) Handles FpItem.EditModeOn
        ' Only an edit entered through column 2 sets the editor's cursor position. A failed cast
        ' to GeneralEditor is ignored.
        If int_tmp_clickedCellindex = 2 Then
            '// 커서 마지막 위치
            Try
                Dim editor As FarPoint.Win.Spread.CellType.GeneralEditor = DirectCast(FpItem.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                editor.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
            Catch ex As Exception
            End Try

        End If

        ' The reset makes the column-2 setting apply only to the edit that directly follows
        ' EnterCell.
        int_tmp_clickedCellindex = 0
    End Sub

    Private Sub FpItem_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpItem.LeaveCell
        ' The selection is cleared both when the grid leaves a cell and when the grid loses focus.
        selectionClear()
    End Sub

    Private Sub FpItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.Leave
        selectionClear()
    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        If is구버전 Then Exit Sub

        Dim i As Integer
        ' A non-blank name is added to the recent search terms, with code 0.
        If tb품명.Text.Trim.Length > 0 Then F해당검색어_최근검색어에추가(0, tb품명.Text.Trim)
        Dim str중간문자검색 As String = ""
        If ctm중간문자검색.Checked Then str중간문자검색 = "%"

        If gn_cfg_FITEMCODE = -1 Then gn_cfg_FITEMCODE = config.cfgFITEMCODE

        If gn_cfg_FITEMCODE = 0 Then gn_cfg_FITEMCODE = 3
        sql검색 = ItemUT.F품목검색문자열(gn_cfg_FITEMCODE, tb품명.Text, tb규격.Text)

        If sql검색 <> "" Then

            ' Search within results collects each row's ITEMCODE, for example codes 5 and 9 give
            ' "( 5,9 )". The new filter then requires a code to be both in the new search and in
            ' that list. The box is cleared afterwards, so this applies to one search only.
            If ck결과내재검색.Checked Then
                Dim strin As String = ""
                For i = 0 To lstItem.Rows.Count - 1
                    strin = strin & lstItem.Cells(i, Fx.pos("ITEMCODE", True, True)).Value & ","
                Next
                If strin <> "" Then
                    strin = util.drLEFT(strin, strin.Length - 1)
                    strin = "( " & strin & " )"
                    sql검색 = "ITEMCODE IN " & sql검색 & " AND ITEMCODE IN " & strin
                End If
                ck결과내재검색.Checked = False
            End If
        End If

        sw.Start()
        DataLoad(True, False, 0)

        ' When the search finds nothing and this option is 1, the name text is tried as an order
        ' barcode. Element 0 of the result becomes the filter when it is not blank, and the list
        ' is loaded once more either way.
        If dt_pub.Rows.Count = 0 AndAlso util.cfg숫자("품목검색시 품명에서 item코드를 입력받아 바코드를 찾음", "0000", "") = 1 Then
            Dim val As Object() = ItemUT.F주문바코드(tb품명.Text, util.cfgRead("품명에서 item코드를 입력받아 바코드를 찾음 사용 바코드 마지막글자", "", ""))
            Dim sql_where As String = val(0)
            Dim qty As Decimal = val(1)

            Dim memo As String = val(2)
            If sql_where.TrimEnd <> "" Then
                sql검색 = "(" & sql_where & ")"
            End If


            DataLoad(False, False, 0)

        End If

        Call spread한행씩열폭적용(True)

        FpItem.Focus()


    End Sub

    Private Sub F확인실행()
        ' Acts only when is구버전 is True and the form was not opened from the main menu.
        If is구버전 Then
            If is메인메뉴 = True Then Exit Sub

            ' An empty list still fills retArr with an entry and closes with Cancel.
            If lstItem.RowCount = 0 Then
                retArr = New String(-1, -1) {}
                util.arrObjADD(retArr, 0, "", "")

                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If

            Dim int_여기위치 As Integer = lstItem.ActiveRowIndex
            '' vb에서 multi type array를 리턴타입으로 설정하는 방법은 없다.(비추형식으로 array를 다루는수밖에 없다...)
            retArr = New String(-1, -1) {}
            util.arrObjADD(retArr, lstItem.Cells(int_여기위치, Fx.pos("품목코드", True, True)).Value, lstItem.Cells(int_여기위치, Fx.pos("품목명", True, True)).Value, lstItem.Cells(int_여기위치, Fx.pos("규격", True, True)).Value)
            ' The chosen code is also kept in config as the most recently selected item and is
            ' added to the recent search terms.
            config.xItem최근선택코드 = lstItem.Cells(int_여기위치, Fx.pos("품목코드", True, True)).Value

            F해당검색어_최근검색어에추가(lstItem.Cells(int_여기위치, Fx.pos("품목코드", True, True)).Value, lstItem.Cells(int_여기위치, Fx.pos("품목명", True, True)).Value)
            Me.DialogResult = DialogResult.OK

            Me.Close()
        End If
    End Sub

    Private Sub cb검색_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb검색.SelectedIndexChanged

        ' The selected index + 1 gives the search mode. For example, index 3 gives mode 4, one of
        ' the modes that enable the spec box.
        gn_cfg_FITEMCODE = cb검색.SelectedIndex + 1
        Select Case gn_cfg_FITEMCODE
            Case 4, 11, 17, 19, 21  '//규격검색 활성화
                tb규격.Enabled = True
            Case Else
                tb규격.Enabled = False
        End Select

    End Sub


    ''' <summary>
    ''' Runs only when is구버전 is True. The item ledger gets either the active code alone or this
    ''' form's own remembered list object.
    ''' </summary>
    Private Sub ctm품목원장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm품목원장.Click
        If Not is구버전 Then Exit Sub

        Dim rowIndex As Integer = lstItem.ActiveRowIndex
        int_품목코드 = lstItem.Cells(rowIndex, Fx.pos("품목코드", True, True)).Value

        If int_품목코드 > 0 Then


            Dim fi_item As New ITEMWON
            If al품목코드기억.Count = 0 Then
                fi_item.al품목코드기억.Add(int_품목코드)
            Else
                fi_item.al품목코드기억 = Me.al품목코드기억
            End If

            fi_item.is모달폼 = True
            ' From the main menu it opens modeless, under the main form when this option is 0.
            ' Otherwise it opens as a modal dialog.
            If is메인메뉴 Then
                If util.cfg숫자("품목원장을 메인메뉴로부터 호출하였을때 메인폼 아래에서 열림", "0000", "") = 0 Then fi_item.MdiParent = config.n메인폼
                fi_item.Show()
            Else
                fi_item.MinimizeBox = False
                fi_item.ShowDialog()
            End If

        Else

            util.SIGN("선택된 품목이 없습니다.", 2, "", True, False, True)

        End If

    End Sub

    Private Sub ctm품목추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm품목추가.Click
        bt품목추가_Click(sender, e)
    End Sub

    Private Sub ctm품목조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm품목조회.Click
        bt품목조회_Click(sender, e)
    End Sub

    Private Sub ctm품목삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm품목삭제.Click
        bt삭제_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared by the context-menu item and the button, and runs only when is구버전 is False.
    ''' </summary>
    Private Sub ctm품목원장_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm품목최근거래.Click, bt최근거래.Click

        If is구버전 Then Exit Sub

        If lstItem.RowCount = 0 Then Exit Sub

        Dim fi_item As ITEM_HIS
        Dim rowIndex As Integer = lstItem.ActiveRowIndex

        int_품목코드 = lstItem.Cells(rowIndex, Fx.pos("품목코드", True, True)).Value

        If int_품목코드 = 0 Then
            MsgBox("선택된 품목이 없습니다.")
            Exit Sub
        End If


        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        fi_item = New ITEM_HIS(int_품목코드)

        If is메인메뉴 Then

            If util.cfg숫자("품목서보기를 메인메뉴로부터 호출하였을때 메인폼 아래에서 열림", "0000", "") = 0 Then fi_item.MdiParent = config.n메인폼
            fi_item.Show()
        Else
            fi_item.MinimizeBox = False
            fi_item.ShowDialog()
        End If

    End Sub

    Private Sub ctm품목수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm품목수정.Click
        bt품목수정_Click(sender, e)
    End Sub

    Private Sub ctm양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm양식변경.Click
        ' On OK, the list is reloaded and its column widths and design are reapplied. The dialog
        ' is disposed whatever the result.
        Dim frm As New frm양식변경(18)
        frm.MinimizeBox = False
        If frm.ShowDialog = DialogResult.OK Then
            sw.Start()
            DataLoad(False, False, 0)
            Call spread한행씩열폭적용(False)
            Call spreadDesign()
        End If
        frm.Dispose()
    End Sub

    Private Sub ctm확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm확인.Click
        F확인실행()
    End Sub

    ''' <summary>
    ''' Form-level keys: Escape closes the form and marks the key handled, and F2 moves focus to the
    ''' name box.
    ''' </summary>
    Private Sub JEGOINQR_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True  '//그다음 이벤트 취소
                Me.Close()
            Case Keys.F2
                tb품명.Focus()
            Case Keys.F9
        End Select
    End Sub


End Class
