Imports System.Data.OleDb

Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form

#Region "전역변수선언"
    '멀티선택체크-중단포인트:체크박스가 다중체크됨

    ''' <summary>
    ''' While a handler resizes every row, it clears this gate. The RowHeightChanged events raised
    ''' by its own change then return at once instead of re-entering. The sort-link handlers also
    ''' check the gate.
    ''' </summary>
    Private is이벤트허용 As Boolean
    Private is조회전용 As Boolean
    Private fp품목 As fp유틸
    ''' <summary>
    ''' arrSelRow and arrSelCnt are parallel lists: entry i of arrSelRow is an item code and entry i
    ''' of arrSelCnt is its quantity. Barcode printing hands both lists over as the code and
    ''' quantity lists, so they must always grow and shrink together.
    ''' </summary>
    Private arrSelRow As ArrayList
    Private arrSelCnt As ArrayList
    Private i대분류검색위치 As Integer

#End Region

    ''' <summary>
    ''' After refreshing the selection mode, the popup handler enables "clear" only when something
    ''' is multi-selected. Its label shows the entry count and the summed quantities: counts 3 and 1
    ''' give "[2건 4개]".
    ''' </summary>
    Private Sub WS_ITEM_MenuStrip_BeforePopup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        Dim i, j As Integer
        선택모드셋팅()

        If arrSelRow.Count = 0 Then
            ctm다중선택비우기.Enabled = False
        Else
            ctm다중선택비우기.Enabled = True
        End If

        For i = 0 To arrSelRow.Count - 1
            j = j + arrSelCnt.Item(i)
        Next i

        ctm다중선택비우기.Text = "다중선택 비우기 [" & arrSelRow.Count & "건 " & j & "개]"
    End Sub

    Private Sub WS_ITEM_SKU출력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목처리법.Click
        F독립폼관리(New GitaSuper(5), "", False, False)
    End Sub

    Private Sub WS_ITEM_출력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm바코드인쇄.Click
        ' The handler reads the code from the "코드" column of the active row. With an empty list it
        ' exits silently, and with a code of 0 it warns instead.
        If lstItem.RowCount = 0 Then Exit Sub

        Dim i As Integer
        Dim fm As BARCODE

        i = lstItem.ActiveRowIndex
        Now품목코드 = lstItem.Cells(i, fp품목.pos("코드", True, True)).Value
        If Now품목코드 = 0 Then MsgBox("품목을 선택하세요") : Exit Sub
        fm = New BARCODE

        ' With no multi-selection, the active item is printed with quantity 1. Otherwise the
        ' BARCODE form is given the multi-select lists in place of a one-item list.
        If arrSelRow.Count = 0 Then
            fm.al품목코드기억.Add(Now품목코드)
            fm.al품목수량기억.Add(1)
        Else
            fm.al품목코드기억 = arrSelRow
            fm.al품목수량기억 = arrSelCnt
        End If

        fm.ShowDialog()

    End Sub

    Private Sub WS_ITEM_multisel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다중선택모드.Click
        ' The handler clears the multi-selection before flipping the mode, so switching in either
        ' direction starts with empty code and quantity lists.
        ctm다중선택비우기_Click(sender, e)
        ctm다중선택모드.Checked = Not ctm다중선택모드.Checked
        is멀티체크 = ctm다중선택모드.Checked
        멀티체크후항목지우기()
        품목그리드자료불러오기(False)
    End Sub
    Private Sub WS_ITEM_내역서입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm지점재고조회.Click
        lstItemEnterCB()
        If Now품목코드 = 0 Then MsgBox("품목을 선택하세요") : Exit Sub

        Cursor.Current = Cursors.WaitCursor
        Dim fm As New ITEMGT2
        fm.pWORK = "구매단가계산표"
        fm.p품목코드 = Now품목코드
        fm.c품명 = Now품명
        fm.c규격 = Now규격
        fm.pYY = TodayYY()
        '본사재고기반영
        fm.p본사재고 = C본사재고.F본사재고(False, Now품목코드, Now대분류코드, False)(1)
        fm.ShowDialog()
        Cursor.Current = Cursors.Arrow
    End Sub
    Private Sub WS_ITEM_폰트설정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm폰트대분류.Click
        If FontDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            '선택한 폰트로 목록의 폰트를 변경한다.
            lstPart.Columns(1).Font = FontDlg.Font
        End If
    End Sub

    Private Sub WS_ITEM_폰트설정2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm폰트.Click
        If FontDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            '선택한 폰트로 목록의 폰트를 변경한다.
            lstItem.DefaultStyle.Font = FontDlg.Font
        End If

    End Sub

    Private Sub WS_ITEM_HELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim fm As New QNAhelp
        fm.url = UtilWebService.url_Help(79)
        fm.Show()
    End Sub


    Private Sub WS_ITEM_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        '창관리변수 감소
        x모달창카운트 -= 1
    End Sub


    Private Sub WS_ITEM_재고_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목연간거래현황.Click
        If lstItem.RowCount > 0 Then Now품목코드 = CInt(lstItem.Cells(lstItem.ActiveRowIndex, fpu품목.pos("품목코드", True, True)).Value) Else Now품목코드 = 0
        If Now품목코드 = 0 Then MsgBox("품목을 선택하세요") : Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim fm As New ItemGt4
        ' Now품목코드 is read from the active row before it is passed.
        fm.c코드 = Now품목코드
        fm.ShowDialog()

        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub WS_ITEM_KeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt위로.Click
        Dim i As Integer

        i = lstItem.ActiveRowIndex

        ' This moves the active cell one row up and selects it, then centres it in viewport 0.
        ' From row 5 it goes to row 4; at row 0 nothing happens.
        If lstItem.RowCount > 0 And i - 1 >= 0 Then
            lstItem.SetActiveCell(i - 1, 0)
            lstItem.AddSelection(i - 1, 0, 1, 1)
            FpItem.ShowRow(0, i - 1, FarPoint.Win.Spread.VerticalPosition.Center)
        End If

    End Sub
    Private Sub WS_ITEM_Keydown_down(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt아래로.Click
        Dim i As Integer
        i = lstItem.ActiveRowIndex
        ' This is the downward counterpart of the move above. It stops at the last row, so when
        ' the active row is RowCount - 1 nothing moves.
        If lstItem.RowCount > 0 And i + 1 < lstItem.RowCount Then
            lstItem.SetActiveCell(i + 1, 0)
            lstItem.AddSelection(i + 1, 0, 1, 1)
            FpItem.ShowRow(0, i + 1, FarPoint.Win.Spread.VerticalPosition.Center)
        End If
    End Sub

    Private Sub WS_ITEM_인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm대분류명인쇄ToolStripMenuItem.Click
        Dim F As frmPRINT = New frmPRINT()
        ' The print form is registered in config.al독립폼 with an empty tag before it is shown.
        config.al독립폼.Add(New Object() {F, ""})

        F.Text = "품번관리프린트"
        F.Title = F.Text
        F.c환경폭디폴트 = "0,100,0,900"
        F.c환경폰트디폴트 = "굴림체;8;0;0"
        ' The default sheet is removed first so that the clone of lstPart becomes sheet 0, which
        ' the column removal on the next step relies on. Dropping column 0 prints the list from
        ' column 1 on.
        F.fp.Sheets.Remove(F.fpS)
        F.fp.Sheets.Add(fpClone(Me.lstPart))
        F.fp.Sheets(0).Columns(0).Remove()
        F.ShowDialog()

    End Sub

    Private Sub ctm대분류제외복구_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm대분류제외복구ToolStripMenuItem.Click
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim is제외 As Boolean

        lstPartCB(True)
        ' Category code 99 is refused with an error box before anything is read or written.
        If Now대분류코드 = 99 Then
            MsgBox("", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If MsgBox(Now대분류명 & "", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then Exit Sub

        conn = New OleDbConnection(ConnStr)
        conn.Open()
        cmd = conn.CreateCommand()
        cmd.CommandText = "" & Now대분류코드
        ' The command reads one row for the current category. If no row comes back, is제외 stays
        ' False and the second branch runs.
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        ' AndAlso keeps the column from being read when Read finds no row.
        If dr.Read() AndAlso NullToStr(dr("")) = "" Then
            is제외 = True
        End If
        ' The reader must be closed before ExecuteNonQuery reuses the same command. An OleDb
        ' connection cannot run another command while a reader is open on it.
        dr.Close()

        ' Each branch runs two statements on the same open connection and then writes a job-log
        ' entry on that connection. The category list is refreshed afterwards either way.
        If is제외 Then
            cmd.CommandText = "" & Now대분류코드
            cmd.ExecuteNonQuery()
            cmd.CommandText = "" & Now대분류코드
            cmd.ExecuteNonQuery()
            MainUt.F작업로그기록(conn, Now대분류코드 & "" & Now대분류명, "", False, "", 0, "")
        Else
            cmd.CommandText = "" & Now대분류코드
            cmd.ExecuteNonQuery()
            cmd.CommandText = "" & Now대분류코드
            cmd.ExecuteNonQuery()
            MainUt.F작업로그기록(conn, Now대분류코드 & "" & Now대분류명, "", False, "", 0, "")
        End If
        conn.Close()
        부품그리드자료불러오기()
    End Sub

    ''' <summary>
    ''' This follows the same read-then-toggle pattern as the exclusion handler, with one statement
    ''' per branch. There is no code-99 check and no confirmation prompt.
    ''' </summary>
    Private Sub ctm대분류온라인주문제외복구_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm대분류온라인주문제외복구ToolStripMenuItem.Click
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim is제외 As Boolean

        lstPartCB(True)
        conn = New OleDbConnection(ConnStr)
        conn.Open()
        cmd = conn.CreateCommand()
        cmd.CommandText = "" & Now대분류코드
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        If dr.Read() AndAlso NullToStr(dr("")) = "" Then
            is제외 = True
        End If
        dr.Close()

        If is제외 Then
            cmd.CommandText = "" & Now대분류코드
            cmd.ExecuteNonQuery()
            MainUt.F작업로그기록(conn, Now대분류코드 & "" & Now대분류명, "", False, "", 0, "")
        Else
            cmd.CommandText = "" & Now대분류코드
            cmd.ExecuteNonQuery()
            MainUt.F작업로그기록(conn, Now대분류코드 & "" & Now대분류명, "", False, "", 0, "")
        End If
        conn.Close()
        부품그리드자료불러오기()
    End Sub

    Private Sub ctm재료별제품소속현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm재료별제품소속현황.Click
        If lstItem.RowCount > 0 Then Now품목코드 = CInt(lstItem.Cells(lstItem.ActiveRowIndex, fpu품목.pos("품목코드", True, True)).Value) Else Now품목코드 = 0
        If Now품목코드 = 0 Then MsgBox("품목을 선택하세요") : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim fm As New SOYO("1", Now품목코드, 7)
        fm.ShowDialog()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm품목복사본만들기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목복사본만들기.Click
        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim conn As OleDbConnection
        Dim fm As Object
        Dim dt복사, dt원본 As DataTable
        Dim i As Integer
        Dim iRow As Integer = lstItem.ActiveRowIndex

        ' Copying is blocked in read-only mode, on an empty list, when the edit button is
        ' disabled, or when the demo capacity check fails.
        If is조회전용 Or lstItem.RowCount = 0 Or Not bt품목수정.Enabled Then Exit Sub
        If Not is데모용량범위내("", "") Then Exit Sub

        Now품목코드 = lstItem.Cells(iRow, fp품목.pos("", True, True)).Value
        ' Codes listed in x특수목적품목코드 cannot be the source of a copy.
        If Array.IndexOf(x특수목적품목코드, Now품목코드) > -1 Then
            MsgBox("", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If Now품목코드 = 0 Then MsgBox("") : Exit Sub

        Cursor.Current = Cursors.WaitCursor
        conn = New OleDbConnection(ConnStr)
        da = New OleDbDataAdapter("" & Now품목코드, conn)
        dt원본 = New DataTable
        da.Fill(dt원본)

        fm = New ItemGet("", 0, 1, False)
        ' From here Now품목코드 holds the target picked in ItemGet, not the source. A value of 0 or
        ' less means nothing was picked, and nothing is written.
        Me.Now품목코드 = fm.F품목선택("", "")
        If Now품목코드 > 0 Then
            da = New OleDbDataAdapter("" & Now품목코드, conn)
            ' The command builder lets da.Update write the edited target row back through the same
            ' select.
            cb = New OleDbCommandBuilder(da)
            dt복사 = New DataTable
            da.Fill(dt복사)
            ' Copying starts at index 1, so column 0 keeps the target's value, and the column
            ' whose lowercase name matches the tested name is skipped. With 10 columns, columns 1
            ' to 9 are copied except that one. Both tables must contain a row 0.
            For i = 1 To dt원본.Columns.Count - 1
                If dt원본.Columns(i).ColumnName.ToLower <> "" Then
                    dt복사.Rows(0)(i) = dt원본.Rows(0)(i)
                End If
            Next
            dt복사.Rows(0)("") = ""
            da.Update(dt복사)

            ' After saving, the target item opens in a non-modal item screen and the list is
            ' refreshed.
            fm = MainUt.F품목화면("", Now품목코드, is포스)
            fm.is모달폼 = False
            fm.Show()
            품목그리드자료불러오기(True)
        End If
        FpItem.Focus()
        Cursor.Current = Cursors.Arrow
    End Sub

    Private Sub FpPart_RowHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles FpPart.RowHeightChanged
        If Not is이벤트허용 Then Exit Sub
        is이벤트허용 = False
        ' The first changed row sets the height for every row in the list. Any further rows in
        ' e.RowList are ignored.
        Dim iRow As Integer = e.RowList(0).Row
        lstPart.Rows(0, lstPart.RowCount - 1).Height = lstPart.Rows(iRow).Height
        is이벤트허용 = True
    End Sub

    Private Sub FpItem_RowHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles FpItem.RowHeightChanged
        If Not is이벤트허용 Then Exit Sub
        is이벤트허용 = False
        Dim iRow As Integer = e.RowList(0).Row
        lstItem.Rows(0, lstItem.RowCount - 1).Height = lstItem.Rows(iRow).Height
        is이벤트허용 = True
    End Sub

    Private Sub ctm발주현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm발주현황.Click
        lstItemEnterCB()
        If Now품목코드 = 0 Then MsgBox("") : Exit Sub

        Cursor.Current = Cursors.WaitCursor
        ' The purchase-order and sales-order lookups open the same XORDER form modally. They
        ' differ only in the first argument, "1" or "2".
        Dim fm As New XORDER("1", Now품목코드)
        fm.is모달폼 = True
        fm.MinimizeBox = False
        fm.ShowDialog()
        Cursor.Current = Cursors.Arrow
    End Sub

    Private Sub ctm수주현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm수주현황.Click
        lstItemEnterCB()
        If Now품목코드 = 0 Then MsgBox("") : Exit Sub

        Cursor.Current = Cursors.WaitCursor
        Dim fm As New XORDER("2", Now품목코드)
        fm.is모달폼 = True
        fm.MinimizeBox = False
        fm.ShowDialog()
        Cursor.Current = Cursors.Arrow
    End Sub

    Private Sub ctmLOT조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmLOT조회.Click
        lstItemEnterCB()
        If Now품목코드 = 0 Then MsgBox("") : Exit Sub

        Dim fm As New LOT_seek
        fm.pitemcode = Now품목코드
        fm.ShowDialog()
    End Sub

    Private Sub ctm출력대분류선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm출력대분류선택.Click
        MainUt.PARTSEL(True)
    End Sub

    Private Sub ck정렬연동_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck정렬연동.CheckedChanged
        If Not is이벤트허용 Then Exit Sub
        정렬연동실행(sender, e)
    End Sub

    Private Sub cb검색_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb검색.SelectedIndexChanged
        If Not is이벤트허용 Then Exit Sub
        ' A change of search choice reapplies the linked sort only while ck정렬연동 is checked.
        If ck정렬연동.Checked Then
            정렬연동실행(sender, e)
        End If
    End Sub

    Private Sub tb대분류명추가_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb대분류명추가.TextChanged
        ' Any edit of the category search text resets the stored search position to -1.
        i대분류검색위치 = -1
    End Sub

    Private Sub ctm품목코드합병_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목코드합병.Click
        If lstItem.RowCount = 0 Then Exit Sub
        ' Merging requires ChkPass to succeed with level 8.
        If Not ChkPass("", 8, "") Then MsgBox("") : Exit Sub

        Dim fm As ITEMMOVE
        Dim iRow As Integer = lstItem.ActiveRowIndex
        Now품목코드 = lstItem.Cells(iRow, fp품목.pos("", True, True)).Value
        Now품명 = lstItem.Cells(iRow, fp품목.pos("", True, True)).Value
        Now규격 = lstItem.Cells(iRow, fp품목.pos("", True, True)).Value
        fm = New ITEMMOVE
        ' The code, name and spec of the active row are handed over as a three-element array in
        ' that order.
        fm.p외부호출정보 = New Object() {Now품목코드, Now품명, Now규격}
        fm.ShowDialog()
    End Sub

    Private Sub ctm대분류별할인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm대분류별할인.Click
        lstPartCB(True)
        Dim fm As New Vertical
        fm.대분류코드 = Now대분류코드
        ' An OK result from the Vertical form triggers no further action here.
        If fm.ShowDialog() = DialogResult.OK Then
        End If
    End Sub
End Class
