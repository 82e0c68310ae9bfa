Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class XCARD
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Checked by the close/query button handler. When True, a click that resets the controls
	''' then closes the form immediately.
	''' </summary>
	Dim is바로닫기 As Boolean
	Dim i선택거래처코드 As Integer
	Dim atos As String
	''' <summary>
	''' Name of the partner field read into the card number box after a partner is picked. While
	''' empty, the card number box is left untouched.
	''' </summary>
	Dim atou As String
    ''' <summary>
    ''' Set when the last search found nothing, so the next search restarts from row 0 instead of
    ''' below the active row.
    ''' </summary>
    Dim is검색실패 As Boolean
    ''' <summary>
    ''' While False, changing the sort combo does nothing.
    ''' </summary>
    Dim is정렬허용 As Boolean
    ''' <summary>
    ''' Passed to G_EDIT and then set True, so only the first partner pick passes its initial value.
    ''' </summary>
    Dim atpd As Boolean
    Dim atpg() As Integer
    Dim atph As fp유틸

    ''' <summary>
    ''' Reloads the whole grid from G_CARD, resets the buttons to browse mode and selects a starting
    ''' row. If s검색 is given, the start is the first row whose diXCODE matches it. Otherwise the
    ''' start is the row found by the virtual-clock date scan.
    ''' </summary>
    Private Sub F카드목록읽기(ByVal DB As OleDb.OleDbConnection, Optional ByVal s검색 As String = "")
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim SqlStr As String
        Dim rn As Integer
        Dim da As OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim dr As DataRow
        Dim sGubun As String
        Dim Date2 As String
        Dim iX가상 As Integer

        ' Empty when neither radio button is checked, so both kinds of record load. Otherwise
        ' diGBN1 must start with one of two prefixes for sales or one prefix for purchases.
        sGubun = ""
        If rd매출만.Checked Then
            sGubun = "AND (diGBN1 LIKE '전자%' OR diGBN1 LIKE '신용%')"
        ElseIf rd매입만.Checked Then
            sGubun = "AND diGBN1 LIKE '법인%'"
        End If

        Date2 = DTOC4(dt1.Value, False)

        If mDate <> "" Then
            If mDate < DTOC(dt1.Value, False, 0) Then
                Date2 = YEAR4(mDate)
            End If
        End If

        SqlStr = "SELECT * " & _
                " FROM G_CARD WHERE (diDATE4 >= ?) " & sGubun & _
                "ORDER BY diXCODE, diDATE4, diBALJUN, diGBN2, diTERM DESC"

        da = New OleDb.OleDbDataAdapter(SqlStr, DB)
        ' Binds the single positional OLE DB placeholder to Date2, so only rows on or after that
        ' lower bound are read.
        da.SelectCommand.Parameters.AddWithValue("?", Date2)
        dt = New DataTable
        da.Fill(dt)

        ' Zeroing RowCount first discards the previous load's cell text and colours before the new
        ' row count is set.
        fpS.RowCount = 0
        fpS.RowCount = dt.Rows.Count
        For rn = 0 To dt.Rows.Count - 1
            dr = dt.Rows(rn)

            fpS.Cells(rn, atph.pos("dbKeyId", True, True)).ForeColor = Color.White
            ' diDONG picks the status label and the diGBN3 colour: 0 gives red, 1 blue and 2 pink.
            ' Any other value, or null, which NullToNum makes 0, leaves the status cell blank
            ' unless it is 0.
            If NullToNum(dr("diDONG")) = 0 Then
                fpS.Cells(rn, atph.pos("대차", True, True)).Text = "삭제"
                fpS.Cells(rn, atph.pos("diGBN3", True, True)).BackColor = Color.Red
            ElseIf NullToNum(dr("diDONG")) = 1 Then
                fpS.Cells(rn, atph.pos("대차", True, True)).Text = "미승인"
                fpS.Cells(rn, atph.pos("diGBN3", True, True)).BackColor = Color.Blue
            ElseIf NullToNum(dr("diDONG")) = 2 Then
                fpS.Cells(rn, atph.pos("대차", True, True)).Text = "취소요청"
                fpS.Cells(rn, atph.pos("diGBN3", True, True)).BackColor = Color.Pink
            End If

            ' Overwritten on every qualifying row, so it ends as the last row whose diDATE4 is on
            ' or after the virtual clock date. If no row qualifies, it stays 0, which is the first
            ' row.
            If DTOC4(config.x가상시계, False) <= dr("diDATE4") Then iX가상 = rn

            fpS.Cells(rn, atph.pos("diXCODE", True, True)).Text = NullToStr(dr("diXCODE"))
            fpS.Cells(rn, atph.pos("diNAME", True, True)).Text = NullToStr(dr("diNAME"))

            Dim num As Decimal = NullToNum(dr("diTERM"))

            ' diTERM 1 and 2 get their own labels. Every other value, including a null read as 0,
            ' shows the third label.
            If num = 1 Then
                fpS.Cells(rn, atph.pos("diTERM", True, True)).Text = "신규"
            ElseIf num = 2 Then
                fpS.Cells(rn, atph.pos("diTERM", True, True)).Text = "정기"
            Else
                fpS.Cells(rn, atph.pos("diTERM", True, True)).Text = "연장"
            End If

            ' diTERM2 is used as an index into the combo's items, so it must lie between 0 and the
            ' item count minus one. Otherwise Items throws.
            fpS.Cells(rn, atph.pos("diTERM2", True, True)).Text = cb매입용카드구분.Items(Convert.ToInt32(NullToNum(dr("diTERM2"))))
            fpS.Cells(rn, atph.pos("diREMK", True, True)).Text = NullToStr(dr("diREMK"))
            fpS.Cells(rn, atph.pos("diBANSONG", True, True)).Text = NullToStr(dr("diBANSONG"))
            fpS.Cells(rn, atph.pos("diGBN1", True, True)).Text = NullToStr(dr("diGBN1"))
            fpS.Cells(rn, atph.pos("diGBN2", True, True)).Text = TRG(NullToNum(dr("diGBN2")), xxPICGUM)
            fpS.Cells(rn, atph.pos("diGBN5", True, True)).Text = TRG(NullToNum(dr("diGBN5")), xxPICGUM)
            fpS.Cells(rn, atph.pos("diGBN6", True, True)).Text = TRG(NullToNum(dr("diGBN6")), xxPICGUM)
            fpS.Cells(rn, atph.pos("diGBN7", True, True)).Text = TRG(NullToNum(dr("diGBN7")), xxPICGUM)
            fpS.Cells(rn, atph.pos("diGBN8", True, True)).Text = TRG(NullToNum(dr("diGBN8")), xxPICGUM)
            fpS.Cells(rn, atph.pos("diGBN9", True, True)).Text = NullToStr(dr("diGBN9"))
            fpS.Cells(rn, atph.pos("diGBN3", True, True)).Text = NullToStr(dr("diGBN3"))
            fpS.Cells(rn, atph.pos("diGBN10", True, True)).Text = NullToStr(dr("diGBN10"))
            fpS.Cells(rn, atph.pos("diGBN20", True, True)).Text = NullToStr(dr("diGBN20"))
            fpS.Cells(rn, atph.pos("diGBN4", True, True)).Text = NullToStr(dr("diGBN4"))
            ' Both cells are cut from the one diJUMIN value with SUBS, split at positions 25 and
            ' 26, so the field is spread across two columns.
            fpS.Cells(rn, atph.pos("diJUMIN", True, True)).Text = SUBS(NullToStr(dr("diJUMIN")), 1, 25)
            fpS.Cells(rn, atph.pos("diJUMIN2", True, True)).Text = SUBS(NullToStr(dr("diJUMIN")), 26, 10000000)
            fpS.Cells(rn, atph.pos("diISP01", True, True)).Text = NullToStr(dr("diISP01"))
            fpS.Cells(rn, atph.pos("diISP02", True, True)).Text = NullToStr(dr("diISP02"))
            fpS.Cells(rn, atph.pos("diISP03", True, True)).Text = NullToStr(dr("diISP03"))
            fpS.Cells(rn, atph.pos("diISP05", True, True)).Text = NullToNum(dr("diISP05"))
            fpS.Cells(rn, atph.pos("diISP06", True, True)).Text = NullToNum(dr("diISP06"))
            fpS.Cells(rn, atph.pos("diISP07", True, True)).Text = NullToNum(dr("diISP07"))
            fpS.Cells(rn, atph.pos("diISP08", True, True)).Text = NullToNum(dr("diISP08"))
            fpS.Cells(rn, atph.pos("diIP1", True, True)).Text = NullToStr(dr("diIP1"))
            fpS.Cells(rn, atph.pos("diIP2", True, True)).Text = NullToStr(dr("diIP2"))
            fpS.Cells(rn, atph.pos("diIP3", True, True)).Text = NullToStr(dr("diIP3"))

            fpS.Cells(rn, atph.pos("dbKeyId", True, True)).ForeColor = Color.White
            ' Rows whose diXCODE equals mspint + mspcard get a blue or red marker depending on
            ' that cell's text. All other rows get black.
            If NullToStr(dr("diXCODE")) = (mspint + mspcard) Then
                If fpS.Cells(rn, atph.pos("dbKeypId", True, True)).Text = "수정" Then
                    fpS.Cells(rn, atph.pos("dbKeypId", True, True)).BackColor = Color.Blue
                Else
                    fpS.Cells(rn, atph.pos("dbKeypId", True, True)).BackColor = Color.Red
                End If
            Else
                fpS.Cells(rn, atph.pos("dbKeypId", True, True)).BackColor = Color.Black
            End If
            dr = Nothing
        Next
        ' Empties the integer array each time the grid is reloaded.
        atpg = New Integer() {}

        bt추가.Enabled = True
        bt수정.Enabled = True
        bt삭제.Enabled = True
        gb검색.Enabled = True
        ' The same reset sequence appears in the close/query handler. Here it also sets the
        ' caption back to the close state.
        Call 입력가능설정(False)
        bt저장.Enabled = False
        bt승인및취소요청.Enabled = False
        Call 승인버튼색설정()
        bt종료.Text = "종료"
        fp.Enabled = True

        '초기 검색 수행.
        If fpS.RowCount > 0 Then
            If s검색 <> "" Then
                Dim iX검색 As Integer = FSCAN(fp, s검색, atph.pos("diXCODE", True, True), False, 0)
                If iX검색 > -1 Then
                    fpS.SetActiveCell(iX검색, 0)
                    fpS.AddSelection(iX검색, 0, 1, 1)
                    fp.ShowRow(0, iX검색, FarPoint.Win.Spread.VerticalPosition.Center)
                    Call atpw()
                End If
            Else
                fpS.SetActiveCell(iX가상, 0)
                fpS.AddSelection(iX가상, 0, 1, 1)
                fp.ShowRow(0, iX가상, FarPoint.Win.Spread.VerticalPosition.Center)
                Call atpw()
            End If
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Text = "키퍼스카드 출력"
    End Sub

    Private Sub bt검색_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt검색.Click
        ' Nothing happens without a chosen search column or with an empty grid.
        If cb정렬.SelectedIndex < 0 Or fpS.RowCount = 0 Then Exit Sub

        Dim sKey As String
        Dim i As Integer
        Dim iX, iY As Integer
        iX = -1 : iY = -1
        ' The search starts one row below the active row. For example, with 10 rows and row 9
        ' active, move becomes 10, which is past the last row, so it wraps to 0.
        Dim move As Integer = fpS.ActiveRow.Index + 1
        If is검색실패 = True Or move > fpS.RowCount - 1 Then move = 0
        ' The combo item text is also the column key passed to pos, so each item must name a grid
        ' column.
        sKey = cb정렬.Items(cb정렬.SelectedIndex)

        iY = atph.pos(sKey, True, True)
        ' For this item, both diXCODE and the search text are normalised with drVAL before
        ' comparing, so the first equal row from move onward wins. Other items use the
        ' spreadsheet's own search in that one column.
        If cb정렬.Text = "사업자번호" Then
            For i = move To fpS.RowCount - 1
                If drVAL(fpS.Cells(i, atph.pos("diXCODE", True, True)).Text, True) = drVAL(tb검색.Text, True) Then
                    iX = i
                    Exit For
                End If
            Next

        Else

            fp.Search(0, tb검색.Text, False, True, True, True, move, iY, fpS.RowCount - 1, iY, iX, iY)
        End If

        If iX > -1 And iY > -1 Then
            ' Clears every selection before marking the found cell, so only one hit is
            ' highlighted.
            fpS.RemoveSelection(0, 0, fpS.RowCount, fpS.ColumnCount)
            fpS.SetActiveCell(iX, iY)
            fpS.AddSelection(iX, iY, 1, 1)
            fp.ShowRow(0, iX, VerticalPosition.Center)
            is검색실패 = False
        Else
            ' On failure, the message uses the combo's text, and the flag makes the next attempt
            ' wrap to the top.
            SIGN("원하시는 " & cb정렬.Text & "를(을) 찾을 수 없습니다.", 2, "", True, False, True)
            is검색실패 = True
        End If
        fp.Focus()
    End Sub

    Private Sub tb검색_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' KeyValue 13 is Enter, which runs the same search as the search button.
        Select Case eventArgs.KeyValue
            Case 13
                bt검색_Click(eventSender, eventArgs)
        End Select
    End Sub

    Private Sub bt종료_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt종료.Click
        ' The button caption acts as the state. In the first state, a click restores browse mode
        ' and switches the caption. In the other state, a click closes the form.
        If bt종료.Text <> "종료" Then
            bt추가.Enabled = True
            bt수정.Enabled = True
            bt삭제.Enabled = True
            gb검색.Enabled = True
            Call 입력가능설정(False)
            bt저장.Enabled = False
            bt승인및취소요청.Enabled = False
            Call 승인버튼색설정()
            bt종료.Text = "종료"
            fp.Enabled = True
            If is바로닫기 Then
                Me.Close()
                Return
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cb정렬_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cb정렬.SelectedIndexChanged
        ' Remembers the active row's diXCODE, sorts all rows by the chosen column and then diBSTR,
        ' both ascending, and reselects the first row with that code.
        If is정렬허용 = False Then Exit Sub
        If cb정렬.SelectedIndex < 0 Then Exit Sub
        Dim s검색 As String = ""
        If fpS.RowCount > 0 Then
            s검색 = fpS.Cells(fpS.ActiveRowIndex, atph.pos("diXCODE", True, True)).Text
        End If

        Dim si(1) As SortInfo
        si(0) = New SortInfo(atph.pos(cb정렬.Text, True, True), True, Collections.Comparer.Default)
        si(1) = New SortInfo(atph.pos("diBSTR", True, True), True, Collections.Comparer.Default)
        fpS.SortRows(0, fpS.RowCount, si)

        If s검색 <> "" Then
            Dim iX As Integer = FSCAN(fp, s검색, atph.pos("diXCODE", True, True), False, 0)
            If iX > -1 Then
                fpS.SetActiveCell(iX, 0)
                fpS.AddSelection(iX, 0, 1, 1)
                fp.ShowRow(0, iX, VerticalPosition.Center)
            End If
        End If
    End Sub

    Private Sub tb거래처_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
    End Sub

    Private Sub bt거래처_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt거래처.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        i선택거래처코드 = 0
        ' G_EDIT returns the partner code in element 0 and its name in element 1. CDbl requires
        ' element 0 to be numeric, and a value of 0 or less clears the partner fields.
        Dim returnStrings As String() = G_EDIT(0, "", False, atpd, False, False)
        atpd = True
        If CDbl(returnStrings(0)) > 0 Then
            i선택거래처코드 = CInt(returnStrings(0))
            atos = returnStrings(1)
            tb거래처.Text = returnStrings(1)
            ' The business number, and the card number when a field name is set, are read with the
            ' chosen partner code.
            tb사업번호.Text = DBUtil.GuraeRead("jaNUMB", i선택거래처코드, False, False)
            If atou <> "" Then
                tb카드번호.Text = DBUtil.GuraeRead(atou, i선택거래처코드, False, False)
            End If
        Else
            atos = ""
            tb거래처.Text = ""
            tb사업번호.Text = ""
            If atou <> "" Then
                tb카드번호.Text = ""
            End If
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only a right-click changes the active cell here. It moves to column 0 of the clicked row and
    ''' adds that cell to the current selection without clearing earlier selections.
    ''' </summary>
    Private Sub fp_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If fpS.RowCount = 0 Then Exit Sub
        Dim iX As Integer = eventArgs.Row
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then
            fpS.SetActiveCell(iX, 0)
            fpS.AddSelection(iX, 0, 1, 1)
        End If
    End Sub


End Class
