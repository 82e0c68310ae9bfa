Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Management
Imports System.ServiceProcess

Partial Public Class JEGOINQR
	Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

	''' <summary>
	''' Started just before every DataLoad and F품목목록채우기 pair in this class.
	''' </summary>
	Private swt As Stopwatch
	Private m_sa유통구조 As Integer
	''' <summary>
	''' Scratch holder for the code of the active row; most menu handlers overwrite it before use,
	''' so its value depends on the last handler that ran.
	''' </summary>
	Private m_sa코드 As Integer
	''' <summary>
	''' Keeps the code returned by ItemGet during a copy, so the reload after the item screen can be
	''' given that code.
	''' </summary>
	Private m_sa새코드 As Integer
	Private sa한글명, sa규격 As String
	''' <summary>
	''' Guard for the option and row-height handlers, which return at once while it is False;
	''' FpItem_RowHeightChanged also clears it briefly to stop itself from re-entering.
	''' </summary>
	Private is로드완료 As Boolean
	''' <summary>
	''' True while tb품명 or tb규격 has focus; the copy command returns at once while it is set.
	''' </summary>
	Private is입력창포커스 As Boolean
	''' <summary>
	''' When set, the next Activated event skips the stock reload; every activation then clears it,
	''' so it skips only once.
	''' </summary>
	Private is활성화건너뜀 As Boolean
	Private fpu As fp유틸
	''' <summary>
	''' Parallel lists: the quantity at index i belongs to the code at index i, so both are always
	''' added, removed and cleared together.
	''' </summary>
	Private al품목수량기억 As ArrayList
	''' <summary>
	''' Bold copy of the list font, rebuilt whenever the font is changed.
	''' </summary>
	Private FontDef As System.Drawing.Font

#End Region

	Private Sub FpItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyDown
		Select Case e.KeyCode
			Case Keys.Delete And Not is입력창포커스
				' Marking the key handled stops the grid from also acting on it.
				e.Handled = True
				bt삭제_Click(sender, e)
			Case Keys.Insert And Not is입력창포커스
				e.Handled = True
				bt품목추가_Click(sender, e)
			Case Keys.Space And Not is입력창포커스
				e.Handled = True
				' Selecting the whole text lets the next keystrokes replace the previous search
				' term.
				tb품명.Focus()
				tb품명.SelectAll()
			Case Keys.Enter And Not is입력창포커스
				e.Handled = True
				F확인실행()
		End Select
	End Sub

	Private Sub tb품명_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp, tb품명.KeyUp
		' Return in either the name box or the spec box runs the search, since this handler serves
		' both.
		If e.KeyCode = Keys.Return Then
			bt검색_Click(sender, e)
		End If
	End Sub

	Private Sub tb품명_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb규격.GotFocus, tb품명.GotFocus
		is입력창포커스 = True
		' Only tb품명 gets its IME mode set, even when focus went to tb규격: 1 switches to Hangul, 2
		' to Alpha, and any other value leaves the mode unchanged.
		Select Case config.cfgFHAN_ON2
			Case 1
				tb품명.ImeMode = ImeMode.Hangul
			Case 2
				tb품명.ImeMode = ImeMode.Alpha
		End Select
	End Sub

	Private Sub tb규격_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb규격.GotFocus
		is입력창포커스 = True
	End Sub

	Private Sub tb품명_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb규격.LostFocus, tb품명.LostFocus
		is입력창포커스 = False
	End Sub

	''' <summary>
	''' One-shot start-up step: it disables itself after hiding the dummy button and focusing the
	''' grid; when the window came from the main menu, focus then moves on to the name box.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		bt더미.Visible = False
		FpItem.Focus()
		Timer1.Enabled = False
		If is메인메뉴 Then
			tb품명.Focus()
		End If
	End Sub

	Private Sub ctm중간문자검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm중간문자검색.Click
		' Each option item flips its own check mark and then rebuilds the list through 다시표시.
		ctm중간문자검색.Checked = Not ctm중간문자검색.Checked
		다시표시()
	End Sub

	Private Sub ctm특수코드보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm특수코드보기.Click
		ctm특수코드보기.Checked = Not ctm특수코드보기.Checked
		다시표시()
	End Sub

	Private Sub ctm제외품목보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm제외품목보기.Click
		ctm제외품목보기.Checked = Not ctm제외품목보기.Checked
		다시표시()
	End Sub

	Private Sub ctm공란보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm공란보기.Click
		ctm공란보기.Checked = Not ctm공란보기.Checked
		다시표시()
	End Sub

	''' <summary>
	''' Rebuilds the list without rereading stock and tries to keep the same row active. For
	''' example, if row 12 was active and the list now has 8 rows, row 7 becomes active; an empty
	''' list leaves nothing selected.
	''' </summary>
	Private Sub 다시표시()
		If Not is로드완료 Then
			Exit Sub
		End If
		' The row is taken before the reload because DataLoad and F품목목록채우기 rebuild the sheet.
		Dim row As Integer = lstItem.ActiveRowIndex
		swt.Start()
		DataLoad(False, False, 0)
		F품목목록채우기(False)
		If row <= lstItem.RowCount - 1 Then
			lstItem.SetActiveCell(row, 0)
			lstItem.AddSelection(row, 0, 1, 1)
			FpItem.ShowRow(0, row, VerticalPosition.Center)
		ElseIf lstItem.RowCount > 0 Then
			lstItem.SetActiveCell(lstItem.RowCount - 1, 0)
			lstItem.AddSelection(lstItem.RowCount - 1, 0, 1, 1)
			FpItem.ShowRow(0, lstItem.RowCount - 1, VerticalPosition.Center)
		End If
	End Sub

	Private Sub ctm최근판매현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근판매현황.Click
		If lstItem.RowCount = 0 Then
			Exit Sub
		End If
		Dim row As Integer = lstItem.ActiveRowIndex
		m_sa코드 = CInt(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		' A zero code shows a message and stops before the sales window opens.
		If m_sa코드 = 0 Then
			MsgBox("", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		ItemUT.F품목최근판매현황(m_sa코드)
	End Sub

	''' <summary>
	''' Rereads stock for the listed codes and redisplays only when MainUt.JEGOCHECK returns True;
	''' it restores the active row the same way 다시표시 does.
	''' </summary>
	Private Sub bt다시읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt다시읽기.Click
		Me.Cursor = Cursors.WaitCursor
		Dim al코드 As ArrayList
		Dim i As Integer
		Dim row As Integer = lstItem.ActiveRowIndex
		If lstItem.RowCount = 0 Then
			m_sa코드 = 0
		Else
			m_sa코드 = CInt(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		End If
		al코드 = New ArrayList
		If Not (sql검색 = "" And is메인메뉴) Then
			For i = 0 To dt_pub.Rows.Count - 1
				al코드.Add(dt_pub.Rows(i)(""))
			Next
		End If
		swt.Start()
		If MainUt.JEGOCHECK(al코드, Nothing) Then
			DataLoad(False, True, 0)
			F품목목록채우기(True)
			If row <= lstItem.RowCount - 1 Then
				lstItem.SetActiveCell(row, 0)
				lstItem.AddSelection(row, 0, 1, 1)
				FpItem.ShowRow(0, row, VerticalPosition.Center)
			ElseIf lstItem.RowCount > 0 Then
				lstItem.SetActiveCell(lstItem.RowCount - 1, 0)
				lstItem.AddSelection(lstItem.RowCount - 1, 0, 1, 1)
				FpItem.ShowRow(0, lstItem.RowCount - 1, VerticalPosition.Center)
			End If
		End If
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub JEGOINQR_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		' With config.svFINEJEGO set to 1, stock is reloaded each time the window is activated,
		' unless a skip was requested.
		If Not is활성화건너뜀 AndAlso config.svFINEJEGO = 1 Then
			bt다시읽기_Click(sender, e)
		End If
		is활성화건너뜀 = False
	End Sub

	Private Sub ctm품목처리법_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목처리법.Click
		util.F독립폼관리(New GitaSuper(5), "", False, False)
	End Sub

	Private Sub ctm다중선택비우기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다중선택비우기.Click
		Dim i As Integer
		' Column 1 holds each row's check mark; clearing it on every row and emptying both lists
		' leaves no selection on screen or in memory.
		For i = 0 To lstItem.RowCount - 1
			lstItem.Cells(i, 1).Value = False
		Next
		al품목코드기억.Clear()
		al품목수량기억.Clear()
	End Sub

	Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
		Dim i, 수량합 As Integer
		다중선택기억()
		If al품목코드기억.Count = 0 Then
			ctm다중선택비우기.Enabled = False
		Else
			ctm다중선택비우기.Enabled = True
		End If
		For i = 0 To al품목코드기억.Count - 1
			수량합 += al품목수량기억(i)
		Next
		ctm다중선택비우기.Text = "" & al품목코드기억.Count & "" & 수량합 & ""
	End Sub

	''' <summary>
	''' Merges the check marks (column 1) and quantities (column 2) of the visible rows into the
	''' remembered lists. A remembered code that is still ticked gets its quantity updated, one that
	''' is unticked is removed, and newly ticked rows are appended in row order. Codes not in the
	''' current list are left untouched, so selections survive a new search.
	''' </summary>
	Private Sub 다중선택기억()
		Dim code, i, idx As Integer
		For i = 0 To lstItem.RowCount - 1
			code = CInt(lstItem.Cells(i, fpu.pos("", True, True)).Value)
			idx = al품목코드기억.IndexOf(code)
			If idx > -1 Then
				If lstItem.Cells(i, 1).Value = True Then
					al품목수량기억(idx) = lstItem.Cells(i, 2).Value
				Else
					al품목코드기억.RemoveAt(idx)
					al품목수량기억.RemoveAt(idx)
				End If
			ElseIf lstItem.Cells(i, 1).Value = True Then
				al품목코드기억.Add(code)
				al품목수량기억.Add(lstItem.Cells(i, 2).Value)
			End If
		Next
	End Sub

	Private Sub ctm바코드인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm바코드인쇄.Click
		If lstItem.RowCount = 0 Then
			Exit Sub
		End If
		Dim frm As BARCODE
		Dim row As Integer = lstItem.ActiveRowIndex
		m_sa코드 = CInt(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		If m_sa코드 = 0 Then
			MsgBox("", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		frm = New BARCODE
		' With nothing remembered, only the active item is sent, with quantity 1; otherwise the
		' remembered lists are passed, and the active item is only checked for a zero code.
		If al품목코드기억.Count = 0 Then
			frm.al품목코드기억.Add(m_sa코드)
			frm.al품목수량기억.Add(1)
		Else
			frm.al품목코드기억 = al품목코드기억
			frm.al품목수량기억 = al품목수량기억
		End If
		frm.ShowDialog()
	End Sub

	Private Sub ctm다중선택모드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다중선택모드.Click
		' The selection is cleared before the mode flips, then the list is reloaded.
		ctm다중선택비우기_Click(sender, e)
		ctm다중선택모드.Checked = Not ctm다중선택모드.Checked
		is멀티체크 = ctm다중선택모드.Checked
		swt.Start()
		DataLoad(False, False, 0)
		F품목목록채우기(False)
	End Sub

	Private Sub ctm지점재고조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm지점재고조회.Click
		If lstItem.RowCount = 0 Then
			Exit Sub
		End If
		Dim frm As ITEMGT2
		Dim row As Integer = lstItem.ActiveRowIndex
		m_sa코드 = CInt(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		sa한글명 = CStr(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		sa규격 = CStr(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		' The name and spec are read before the zero-code check, which only decides whether the
		' window opens.
		If m_sa코드 = 0 Then
			MsgBox("", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		Cursor.Current = Cursors.WaitCursor
		frm = New ITEMGT2
		frm.pWORK = ""
		frm.p품목코드 = m_sa코드
		frm.c품명 = sa한글명
		frm.c규격 = sa규격
		frm.pYY = util.TodayYY()
		' Element 1 of F본사재고's result is passed as the head-office stock.
		frm.p본사재고 = C본사재고.F본사재고(False, m_sa코드, m_sa유통구조, False)(1)
		frm.ShowDialog()
		Cursor.Current = Cursors.Arrow
	End Sub

	Private Sub ctm폰트_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm폰트.Click
		If FontDlg.ShowDialog() <> DialogResult.Cancel Then
			With lstItem.DefaultStyle
				lstItem.DefaultStyle.Font = FontDlg.Font
				' Inside the With block, .Font is already the newly chosen font, so FontDef
				' becomes its bold form at the same point size.
				FontDef = New System.Drawing.Font(.Font.Name, .Font.SizeInPoints, FontStyle.Bold, GraphicsUnit.Point)
			End With
		End If
	End Sub

	Private Sub bt도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
		Dim frm As New QNAhelp
		frm.url = UtilWebService.url_Help(79)
		' Show rather than ShowDialog leaves the list usable while help is open.
		frm.Show()
	End Sub

	Private Sub bt검색법도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색법도움말.Click
		Dim frm As New QNAhelp
		frm.url = UtilWebService.url_Help(1723)
		frm.Show()
	End Sub

	Private Sub JEGOINQR_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
		' Undoes this window's share of the shared modal-window count.
		config.x모달창카운트 -= 1
	End Sub

	Private Sub ctm품목연간거래현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목연간거래현황.Click
		If lstItem.RowCount = 0 Then
			Exit Sub
		End If
		Dim row As Integer = lstItem.ActiveRowIndex
		m_sa코드 = CInt(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		Me.Cursor = Cursors.WaitCursor
		Dim frm As New ItemGt4
		' Uses the code of the active row, read just above.
		frm.c코드 = m_sa코드
		frm.ShowDialog()
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub bt위로_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt위로.Click
		Dim row As Integer = lstItem.ActiveRowIndex
		' Moves the active row by one and stops at the first row rather than wrapping; bt아래로 stops
		' at the last row in the same way.
		If lstItem.RowCount > 0 And row - 1 >= 0 Then
			lstItem.SetActiveCell(row - 1, 0)
			lstItem.AddSelection(row - 1, 0, 1, 1)
			FpItem.ShowRow(0, row - 1, VerticalPosition.Center)
		End If
	End Sub

	Private Sub bt아래로_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt아래로.Click
		Dim row As Integer = lstItem.ActiveRowIndex
		If lstItem.RowCount > 0 And row + 1 < lstItem.RowCount Then
			lstItem.SetActiveCell(row + 1, 0)
			lstItem.AddSelection(row + 1, 0, 1, 1)
			FpItem.ShowRow(0, row + 1, VerticalPosition.Center)
		End If
	End Sub

	''' <summary>
	''' Copies the active item into a new code. It refuses while a text box has focus, when the list
	''' is empty, when item editing is disabled, outside the demo capacity, for special-purpose
	''' codes and for a zero code.
	''' </summary>
	Private Sub ctm품목복사본만들기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm품목복사본만들기.Click
		Dim da As OleDbDataAdapter
		Dim cb As OleDbCommandBuilder
		Dim conn As OleDbConnection
		Dim frm As Object
		Dim dt새품목, dt원본 As DataTable
		Dim i As Integer
		Dim row As Integer = lstItem.ActiveRowIndex
		If is입력창포커스 Or lstItem.RowCount = 0 Or Not bt품목수정.Enabled Then
			Exit Sub
		End If
		If Not util.is데모용량범위내("", "") Then
			Exit Sub
		End If
		m_sa코드 = CInt(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		If Array.IndexOf(config.x특수목적품목코드, m_sa코드) > -1 Then
			MsgBox("", MsgBoxStyle.Critical, "")
			Exit Sub
		End If
		If m_sa코드 = 0 Then
			MsgBox("", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		Cursor.Current = Cursors.WaitCursor
		conn = New OleDbConnection(config.ConnStr)
		da = New OleDbDataAdapter("" & m_sa코드, conn)
		dt원본 = New DataTable
		da.Fill(dt원본)
		frm = New ItemGet("", 0, 1, False)
		' From here on m_sa코드 holds the new code from ItemGet; a zero or negative result ends the
		' copy without writing anything.
		m_sa코드 = CInt(CallByName(frm, "", CallType.Get, "", ""))
		m_sa새코드 = m_sa코드
		If m_sa코드 > 0 Then
			da = New OleDbDataAdapter("" & m_sa코드, conn)
			cb = New OleDbCommandBuilder(da)
			dt새품목 = New DataTable
			' The new code must already have a row, because Rows(0) is used without a count check.
			da.Fill(dt새품목)
			' Columns are copied by position, starting after column 0 and skipping one column by
			' name, so both queries must return the same columns in the same order.
			For i = 1 To dt원본.Columns.Count - 1
				If dt원본.Columns(i).ColumnName.ToLower() <> "" Then
					dt새품목.Rows(0)(i) = dt원본.Rows(0)(i)
				End If
			Next
			dt새품목.Rows(0)("") = ""
			' Update writes the changed row through the command that OleDbCommandBuilder derived
			' from the select.
			da.Update(dt새품목)
			frm = MainUt.F품목화면("", m_sa코드, is포스)
			CallByName(frm, "", CallType.Set, False)
			CallByName(frm, "", CallType.Method)
			' Only when the item screen returns OK is the list reloaded and the new item located.
			If CallByName(frm, "", CallType.Get) = DialogResult.OK Then
				CallByName(frm, "", CallType.Method)
				swt.Start()
				DataLoad(False, False, m_sa새코드)
				F품목목록채우기(False)
				F품목행선택(m_sa코드)
			End If
		End If
		FpItem.Focus()
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub ck거래품목만보기_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck거래품목만보기.CheckedChanged
		' Button visibility is updated even before loading completes; only the "trade items only"
		' choice is saved through util.cfg.
		bt거래품목제외.Visible = p거래처코드 > 0 AndAlso (ck거래품목굵게표시.Checked Or ck거래품목만보기.Checked)
		If Not is로드완료 Then
			Exit Sub
		End If
		util.cfg("", util.StrIF(ck거래품목만보기.Checked, "", ""))
		swt.Start()
		DataLoad(False, False, 0)
		F품목목록채우기(False)
	End Sub

	Private Sub ck거래품목굵게표시_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck거래품목굵게표시.CheckedChanged
		bt거래품목제외.Visible = p거래처코드 > 0 AndAlso (ck거래품목굵게표시.Checked Or ck거래품목만보기.Checked)
		If Not is로드완료 Then
			Exit Sub
		End If
		swt.Start()
		DataLoad(False, False, 0)
		F품목목록채우기(False)
	End Sub

	Private Sub ctm다중선택시순서기억_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다중선택시순서기억.Click
		ctm다중선택시순서기억.Checked = Not ctm다중선택시순서기억.Checked
	End Sub

	Private Sub FpItem_RowHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles FpItem.RowHeightChanged
		If Not is로드완료 Then
			Exit Sub
		End If
		is로드완료 = False
		' Resizing one row sets every row to its height, and the guard stays cleared meanwhile so
		' those changes don't re-enter this handler.
		Dim row As Integer = CInt(CallByName(e.RowList(0), "", CallType.Get))
		lstItem.Rows(0, lstItem.RowCount - 1).Height = lstItem.Rows(row).Height
		is로드완료 = True
	End Sub

	Private Sub ctm발주현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm발주현황.Click
		If lstItem.RowCount = 0 Then
			Exit Sub
		End If
		Dim frm As XORDER
		Dim row As Integer = lstItem.ActiveRowIndex
		m_sa코드 = CInt(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		Cursor.Current = Cursors.WaitCursor
		' Opens the order window modally for the active item; the received-order handler below
		' does the same with the other mode argument, and neither checks for a zero code.
		frm = New XORDER(CStr(1), m_sa코드)
		frm.is모달폼 = True
		frm.MinimizeBox = False
		frm.ShowDialog()
		Cursor.Current = Cursors.Arrow
	End Sub

	Private Sub ctm수주현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm수주현황.Click
		If lstItem.RowCount = 0 Then
			Exit Sub
		End If
		Dim frm As XORDER
		Dim row As Integer = lstItem.ActiveRowIndex
		m_sa코드 = CInt(lstItem.Cells(row, fpu.pos("", True, True)).Value)
		Cursor.Current = Cursors.WaitCursor
		frm = New XORDER(CStr(2), m_sa코드)
		frm.is모달폼 = True
		frm.MinimizeBox = False
		frm.ShowDialog()
		Cursor.Current = Cursors.Arrow
	End Sub

End Class
