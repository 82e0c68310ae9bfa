Imports System.Data.OleDb

Partial Public Class WS_ITEM : Inherits System.Windows.Forms.Form
    ' -----설정 -----
    Public retArr As Object(,)
    '-----설정 끝-----

    ''' <summary>
    ''' While True, Item_Enter skips its automatic stock refresh once; Item_Enter always resets it
    ''' to False.
    ''' </summary>
    Dim is신규복구 As Boolean
    ''' <summary>
    ''' True only while tb검색 or tb대분류명추가 has focus; set and cleared by the GotFocus and LostFocus
    ''' handlers below.
    ''' </summary>
    Dim is한글연속입력 As Boolean
    Dim 헤더클릭 As fp유틸
    ''' <summary>
    ''' One-shot flag: when it is 2 at the moment a cell enters edit mode, the editor's cursor
    ''' position is set. FpItem_EditModeOn resets it to 0 on every edit, so it affects at most one
    ''' edit.
    ''' </summary>
    Dim I신규복구 As Integer
    ''' <summary>
    ''' Codes of the ticked item rows. Index i here always pairs with index i in Al체크된수량; every add,
    ''' remove and clear below touches both lists together.
    ''' </summary>
    Dim Al품목코드_제외 As ArrayList
    ''' <summary>
    ''' Quantity from column 2 for each ticked code, kept at the same index as its code in
    ''' Al품목코드_제외.
    ''' </summary>
    Dim Al체크된수량 As ArrayList
    ''' <summary>
    ''' Set True after a category search finds nothing, so the next search restarts from row 0
    ''' instead of the row after the active one.
    ''' </summary>
    Dim 검색결과새로고침 As Boolean
    ''' <summary>
    ''' Row of the first hit of a category search that began at row 0, or -1 when none is
    ''' remembered; used to wrap back once later searches run past the last match.
    ''' </summary>
    Dim prePART탐색행 As Integer
    ''' <summary>
    ''' Search text that produced prePART탐색행; wrapping back happens only if the text box still holds
    ''' exactly this text.
    ''' </summary>
    Dim prePART탐색문자 As String

    '------------------------------------------------------------------------------------------
    Private Sub FpItem_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        With lstItem
            If .RowCount = 0 Then Exit Sub
            Dim F전체선택여부 As Boolean
            Dim I원소순번 As Integer
            Dim I행 As Integer
            I행 = e.Row
            ' The clicked row's code, name and spec are stored before the button or header is
            ' examined, so right-clicks and header clicks update them too.
            Now품목코드 = CInt(.Cells(I행, 헤더클릭.pos("품목코드", True, True)).Value)
            Now품명 = .Cells(I행, 헤더클릭.pos("품명", True, True)).Text
            Now규격 = .Cells(I행, 헤더클릭.pos("규격", True, True)).Text
            ' A right-click makes this row the active, selected cell. Context-menu commands that
            ' read ActiveRowIndex, such as choosing an item or recent sales, then act on the row
            ' under the mouse.
            If e.Button = MouseButtons.Right Then
                .SetActiveCell(I행, 0)
                .AddSelection(I행, 0, 1, 1)
                Exit Sub
            End If
            ' A click on the header of column 1 toggles every row to the opposite of row 0's tick
            ' and resets each quantity to 1. For example, if row 0 is ticked, all rows become
            ' unticked.
            If .RowCount > 0 And e.ColumnHeader = True And e.Column = 1 Then
                F전체선택여부 = Not .Cells(0, 1).Value
                For I원소순번 = 0 To .RowCount - 1
                    .Cells(I원소순번, 1).Value = F전체선택여부
                    .Cells(I원소순번, 2).Value = 1
                Next
                Exit Sub
            End If
        End With
    End Sub
    Private Sub FpItem_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellDoubleClick
        With lstItem
            ' A double-click chooses the active row exactly as the 선택 menu command does.
            Call ctm선택_Click()
            Exit Sub
        End With
    End Sub
    Private Sub FpItem_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.EditModeOn
        If I신규복구 = 2 Then
            Dim c As FarPoint.Win.Spread.CellType.GeneralEditor = FpItem.EditingControl
            ' The cursor position is cast from the number 4 as it stands.
            c.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
        End If
        I신규복구 = 0
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Pressing Enter in the search box runs the same search as the search button.
        If e.KeyCode = Keys.Enter Then 텍스트박스로우검색(sender, e)
    End Sub
    '-----------------------------------------------------------------------------------------------
    Private Sub ctm선택_Click()
        ' In main-menu mode there is no caller to receive a choice, so nothing is returned and the
        ' window stays open.
        If is메인메뉴 = True Then Exit Sub
        If lstItem.RowCount = 0 Then Exit Sub

        Dim I행 As Integer = lstItem.ActiveRowIndex
        ' retArr is reset to an empty two-dimensional array and then receives exactly one row:
        ' name, spec and sale price of the active row.
        retArr = New String(-1, -1) {}
        util.arrObjADD(retArr, New String() {lstItem.Cells(I행, 헤더클릭.pos("품명", True, True)).Value, lstItem.Cells(I행, 헤더클릭.pos("규격", True, True)).Value, lstItem.Cells(I행, 헤더클릭.pos("매출단가", True, True)).Value})
        ' The chosen code is kept in config.xItem최근선택코드, and the OK result tells the opening
        ' screen to read retArr.
        config.xItem최근선택코드 = lstItem.Cells(I행, 헤더클릭.pos("품목코드", True, True)).Value
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ctm제외복구_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm제외복구.Click
        If Not p외부호출작업 Then 선택항목_보충()
        Dim i1 As Integer
        ' If any ticked code is a special-purpose item, the whole operation stops before the
        ' database is opened, so no ticked item is changed.
        For i1 = 0 To Al품목코드_제외.Count - 1
            If Array.IndexOf(config.x특수목적품목코드, Al품목코드_제외(i1)) > -1 Then
                MsgBox("※ 주의 ※ 특수목적품목은 제외복구 할 수 없습니다.", MsgBoxStyle.Critical, "실패!")
                Exit Sub
            End If
        Next
        Dim conn1 As New OleDbConnection(config.ConnStr)
        Dim cmd1 As OleDbCommand
        Dim rs1 As OleDbDataReader
        ' With nothing ticked, only the current item is toggled.
        If Al품목코드_제외.Count = 0 Then
            If Array.IndexOf(config.x특수목적품목코드, Now품목코드) > -1 Then
                MsgBox("※ 주의 ※ 특수목적품목은 제외복구 할 수 없습니다.", MsgBoxStyle.Critical, "실패!")
                Exit Sub
            End If
            ' The special-item check above runs before this empty-selection check.
            If Now품목코드 = Nothing Then MsgBox("품목을 선택하세요") : Exit Sub
            Dim 목록1 As Boolean
            conn1.Open()
            cmd1 = conn1.CreateCommand
            ' 목록1 becomes True only if a row with NULL 제외 exists for this code and its 제외 text
            ' equals "0". Otherwise the else branch runs, which only changes rows whose 제외 is 1.
            cmd1.CommandText = "SELECT * FROM S_ITEM WHERE IsNull(제외) AND 보조코드=" & Now품목코드
            rs1 = cmd1.ExecuteReader()
            If rs1.Read Then
                If util.NullToStr(rs1("제외")) = "0" Then 목록1 = True
            End If
            rs1.Close()
            If 목록1 Then
                cmd1.CommandText = "Update S_ITEM Set 제외=1 WHERE IsNull(제외) AND 보조코드=" & Now품목코드
                cmd1.ExecuteNonQuery()
                Call MainUt.F작업로그기록(conn1, Now품목코드 & " " & Now품명, "[복구]제외된품목복구하기", False, "", 0, "")
            Else
                cmd1.CommandText = "Update S_ITEM Set 제외=NULL WHERE 제외=1" & " AND 보조코드=" & Now품목코드
                cmd1.ExecuteNonQuery()
                Call MainUt.F작업로그기록(conn1, Now품목코드 & " " & Now품명, "제외품목으로만들기", False, "", 0, "")
            End If
            conn1.Close()
        Else
            ' Yes restores every ticked item (제외 from 1 to NULL). No excludes them (제외 from NULL
            ' to 1). Cancel stops. Each item gets its own log entry on the same connection.
            Dim iw As MsgBoxResult = MsgBox($"제외된 {Al품목코드_제외.Count} 항목을 이전상태로 복구하시겠습니까?", MsgBoxStyle.YesNoCancel, "확인")
            If iw = MsgBoxResult.Cancel Then Exit Sub
            Try
                conn1.Open()
                cmd1 = conn1.CreateCommand
                For i1 = 0 To Al품목코드_제외.Count - 1
                    If iw = MsgBoxResult.Yes Then
                        cmd1.CommandText = "UPDATE S_ITEM SET 제외=Null WHERE 제외=1 AND 보조코드=" & Al품목코드_제외(i1)
                        cmd1.ExecuteNonQuery()
                        Call MainUt.F작업로그기록(conn1, Al품목코드_제외(i1) & " 번 품목을 제외복구", "[복구]☆ 선택된 항목 선택(전부)제외복구", False, "", 0, "")
                    Else
                        cmd1.CommandText = "UPDATE S_ITEM SET 제외=1 WHERE IsNull(제외) AND 보조코드=" & Al품목코드_제외(i1)
                        cmd1.ExecuteNonQuery()
                        Call MainUt.F작업로그기록(conn1, Al품목코드_제외(i1) & " 번 품목을 제외", "[제외]☆ 선택된 항목 선택(전부)제외하기", False, "", 0, "")
                    End If
                Next
                conn1.Close()
                ' Only a restore clears the ticks. After an exclusion, the ticked list is kept.
                If iw = MsgBoxResult.Yes Then Call Me.ctm다중선택비우기_Click(sender, e)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' The list is reloaded so the changed 제외 states are shown.
        If Not p외부호출작업 Then 품목그리드자료불러오기(False)
    End Sub

    Private Sub ctm품목원장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목원장.Click
        Call 선택항목_보충()
        If Now품목코드 = Nothing Then MsgBox("품목을 선택하세요") : Exit Sub
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim new폼조회2 As New ITEMWON
        ' The ledger receives either just the current code or the ticked list itself. The same
        ' ArrayList instance is assigned, not a copy.
        If Al품목코드_제외.Count = 0 Then
            new폼조회2.al품목코드기억.Add(Now품목코드)
        Else
            new폼조회2.al품목코드기억 = Al품목코드_제외
        End If
        new폼조회2.is모달폼 = True
        ' From the main menu the window opens non-modally, as an MDI child only when the
        ' "Item원장"/"MDI창" setting is 0. Otherwise it opens as a modal dialog without a minimize
        ' box.
        If is메인메뉴 Then
            If util.cfg숫자("Item원장", "MDI창", "") = 0 Then new폼조회2.MdiParent = config.n메인폼
            new폼조회2.Show()
        Else
            new폼조회2.MinimizeBox = False
            new폼조회2.ShowDialog()
        End If
        Windows.Forms.Cursor.Current = Cursors.Arrow
    End Sub
    Private Sub ctm품목최근거래_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목최근거래.Click, bt최근거래.Click
        Call 선택항목_보충()
        If Now품목코드 = Nothing Then MsgBox("품목을 선택하세요") : Exit Sub
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Same opening rules as the ledger, but only the single current code is passed. The
        ' toolbar button shares this handler.
        Dim new폼조회2 As New ITEM_HIS(Now품목코드)
        If is메인메뉴 Then
            If util.cfg숫자("Item원장", "MDI창", "") = 0 Then new폼조회2.MdiParent = config.n메인폼
            new폼조회2.Show()
        Else
            new폼조회2.MinimizeBox = False
            new폼조회2.ShowDialog()
        End If
    End Sub
    Private Sub ctm품목수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목수정.Click
        bt품목수정_Click(sender, e)
    End Sub
    Private Sub ctm품목추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목추가.Click
        bt품목추가_Click(sender, e)
    End Sub
    Private Sub ctm품목조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목조회.Click
        bt품목조회_Click(sender, e)
    End Sub
    Private Sub ctm품목삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목삭제.Click
        bt삭제_Click(sender, e)
    End Sub
    Private Sub ctm할인행사_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        bt할인행사_Click(sender, e)
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer fires only once, since it disables itself on the first tick.
        Timer1.Enabled = False
        If is메인메뉴 Then tb검색.Focus()
    End Sub
    Private Sub ctm중간문자검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm중간문자검색.Click
        ctm중간문자검색.Checked = Not ctm중간문자검색.Checked
        Call 품목그리드자료불러오기(False)
    End Sub
    Private Sub ctm공란보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm공란보기.Click
        ctm공란보기.Checked = Not ctm공란보기.Checked
        ' Unchecking is tested on ctm특수코드보기 here, not on the option just toggled.
        If ctm특수코드보기.Checked = False Then Call ctm다중선택비우기_Click(sender, e)
        Call 품목그리드자료불러오기(False)
    End Sub
    Private Sub ctm제외품목보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm제외품목보기.Click
        ctm제외품목보기.Checked = Not ctm제외품목보기.Checked
        If ctm제외품목보기.Checked = False Then Call ctm다중선택비우기_Click(sender, e)
        ' This option reloads the whole form rather than just the item list.
        Call 부품그리드자료불러오기()
    End Sub
    Private Sub ctm특수코드보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm특수코드보기.Click
        ctm특수코드보기.Checked = Not ctm특수코드보기.Checked
        If ctm특수코드보기.Checked = False Then Call ctm다중선택비우기_Click(sender, e)
        Call 품목그리드자료불러오기(False)
    End Sub
    Private Sub ctm양식변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm양식변경.Click
        Dim new폼양식변경 As New frm양식변경(35)
        new폼양식변경.MinimizeBox = False
        ' Layout and list are rebuilt only when the layout dialog returns OK.
        If new폼양식변경.ShowDialog = Windows.Forms.DialogResult.OK Then
            Call F초기설정()
            Call 품목그리드자료불러오기(False)
        End If
        new폼양식변경.Dispose()
    End Sub
    '--------------------
    Private Sub pn대분류_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pn대분류.SizeChanged
        ' The panel width minus 91 pixels goes to the category-name column, applied only when more
        ' than 20 remains. For example, a 200-pixel panel gives the column 109 pixels, while a
        ' 100-pixel panel leaves it unchanged.
        Dim I간편대분류적용사이즈 As Integer = pn대분류.Width - 21 - 35 - 1 - 34
        If I간편대분류적용사이즈 > 20 Then lstPart.Columns(1).Width = pn대분류.Width - 21 - 35 - 1 - 34
    End Sub
    Private Sub FpPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub lstPart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpPart.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
            Case Keys.Delete And Not is한글연속입력
                bt품목수정_Click(sender, e)
            Case Keys.Insert And Not is한글연속입력
                bt품목추가_Click(sender, e)
            Case Keys.Space And Not is한글연속입력
                tb검색.Focus()
            Case Keys.F2
                tb검색.Focus()
            Case Keys.F9
        End Select
    End Sub
    '-------------
    Sub tb검색2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb대분류명추가.GotFocus, tb검색.GotFocus
        ' The IME mode is applied only to tb검색, even when tb대분류명추가 gains focus. Setting values
        ' other than 1 or 2 leave it untouched.
        Me.is한글연속입력 = True
        If config.cfgFHAN_ON2 = 1 Then tb검색.ImeMode = ImeMode.Hangul
        If config.cfgFHAN_ON2 = 2 Then tb검색.ImeMode = ImeMode.Alpha
    End Sub
    Sub tb검색2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb대분류명추가.LostFocus, tb검색.LostFocus
        Me.is한글연속입력 = False
    End Sub
    Private Sub tb검색2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb대분류명추가.KeyUp
        If e.KeyCode = Keys.Enter Then ctm대분류명검색_Click(sender, e)
    End Sub
    Private Sub ctm대분류명검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt대분류명검색.Click
        Dim I행 As Integer = -1
        Dim I열 As Integer = -1
        ' Each search resumes after the active category row. It restarts at row 0 after a failed
        ' search or when the active row is the last one.
        Dim I검색시작행 As Integer = lstPart.ActiveRow.Index + 1
        If 검색결과새로고침 Or I검색시작행 > lstPart.RowCount - 1 Then I검색시작행 = 0
        FpPart.Search(0, tb대분류명추가.Text, False, True, False, True, I검색시작행, 1, lstPart.RowCount - 1, 1, I행, I열)
        ' On a hit the row is selected and scrolled to the top. Its code is read from column 2,
        ' and the item list is reloaded for that category.
        If I행 > -1 And I열 > -1 Then
            lstPart.SetActiveCell(I행, 0)
            lstPart.AddSelection(I행, 0, 1, 1)
            FpPart.ShowRow(0, I행, FarPoint.Win.Spread.VerticalPosition.Top)
            Now대분류코드 = CInt(util.drVAL(lstPart.Cells(I행, 2).Text, True))
            Call 품목그리드자료불러오기(False)
            검색결과새로고침 = False
            ' Only a hit from a search begun at row 0 is remembered as the wrap-back target.
            If I검색시작행 = 0 Then
                prePART탐색행 = I행
                prePART탐색문자 = tb대분류명추가.Text
            End If
        ElseIf I검색시작행 = 0 Or prePART탐색행 = -1 Then
            prePART탐색행 = -1
            prePART탐색문자 = ""
            Call util.SIGN("찾으시는 자료가 없습니다.", 2, "", True, False, True)
            검색결과새로고침 = True
        ElseIf prePART탐색행 > -1 AndAlso prePART탐색문자 = Me.tb대분류명추가.Text Then
            lstPart.SetActiveCell(prePART탐색행, 0) : lstPart.AddSelection(prePART탐색행, 0, 1, 1)
            FpPart.ShowRow(0, prePART탐색행, FarPoint.Win.Spread.VerticalPosition.Top)
            Now대분류코드 = CInt(util.drVAL(lstPart.Cells(prePART탐색행, 2).Text, True))
            Call 품목그리드자료불러오기(False)
            검색결과새로고침 = False
        End If
        FpPart.Focus()
    End Sub
    '----------------
    Private Sub ctm최근판매현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근판매현황.Click
        With lstItem
            If .RowCount = 0 Then Exit Sub
            ' Recent sales always use the active row, which a right-click has already moved to the
            ' clicked row.
            Dim I행 As Integer = .ActiveRowIndex
            Now품목코드 = CInt(.Cells(I행, 헤더클릭.pos("품목코드", True, True)).Value)
            If Now품목코드 = Nothing Then MsgBox("품목을 선택하세요") : Exit Sub
            Call ItemUT.F품목최근판매현황(Now품목코드)
        End With
    End Sub
    '----------------
    Private Sub bt다시읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt다시읽기.Click
        Cursor = Cursors.WaitCursor
        Call 선택항목_보충()
        Dim arrRID As New ArrayList
        Dim i1 As Integer
        ' Codes are taken from every row of dt_pub, not only from the rows shown or ticked.
        For i1 = 0 To dt_pub.Rows.Count - 1
            arrRID.Add(dt_pub.Rows(i1)("보조코드"))
        Next
        ' The item list is reloaded with True only when JEGOCHECK reports success; on failure
        ' nothing is redrawn.
        If Not MainUt.JEGOCHECK(arrRID, Nothing) Then
        Else
            Call 품목그리드자료불러오기(True)
        End If
        Cursor = Cursors.Arrow
    End Sub
    '----------------
    Private Sub Item_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When svFINEJEGO is 1, stock is refreshed each time the window is entered, except once
        ' after is신규복구 was set.
        If Not is신규복구 AndAlso config.svFINEJEGO = 1 Then bt다시읽기_Click(sender, e)
        is신규복구 = False
    End Sub
    '----------------
    Private Sub 선택항목_다시읽기()
        Dim i1, I품목코드, i3 As Integer
        ' After a reload, ticks and quantities are restored from the two lists. Rows whose codes
        ' are absent keep whatever the load put there.
        For i1 = 0 To lstItem.RowCount - 1
            I품목코드 = lstItem.Cells(i1, 헤더클릭.pos("품목코드", True, True)).Value
            i3 = Al품목코드_제외.IndexOf(I품목코드)
            If i3 > -1 Then
                lstItem.Cells(i1, 1).Value = True
                lstItem.Cells(i1, 2).Value = Al체크된수량(i3)
            End If
        Next
    End Sub
    '----------------
    Private Sub 선택항목_보충()
        Dim I품목코드, i1, i2 As Integer
        ' Rows not currently displayed are never visited, so their entries survive searches and
        ' category changes.
        For i1 = 0 To lstItem.RowCount - 1
            I품목코드 = lstItem.Cells(i1, 헤더클릭.pos("품목코드", True, True)).Value
            i2 = Al품목코드_제외.IndexOf(I품목코드)
            '해당 제외된 품목이 현재 선택되지않았으면 삭제, 선택되어 있으면 수량입력값 갱신
            If i2 > -1 Then
                If lstItem.Cells(i1, 1).Value = True Then
                    Al체크된수량(i2) = lstItem.Cells(i1, 2).Value
                Else
                    Al품목코드_제외.RemoveAt(i2) : Al체크된수량.RemoveAt(i2)
                End If
            ElseIf lstItem.Cells(i1, 1).Value = True Then
                ' A newly ticked row is appended to both lists with its current quantity.
                Al품목코드_제외.Add(I품목코드)
                Al체크된수량.Add(lstItem.Cells(i1, 2).Value)
            End If
        Next
    End Sub
    '----------------   다중선택 비우기
    Private Sub ctm다중선택비우기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다중선택비우기.Click
        Dim i As Integer
        ' Only the rows currently displayed are unticked, and their quantities are left as they
        ' are. The lists are emptied entirely, including codes that are not on screen.
        For i = 0 To lstItem.RowCount - 1
            lstItem.Cells(i, 1).Value = False
        Next
        Al품목코드_제외.Clear()
        Al체크된수량.Clear()
    End Sub
End Class
