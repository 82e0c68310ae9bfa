Partial Public Class CustTeltaDex
    Inherits Form

    ''' <summary>
    ''' Company value inserted into every query built below.
    ''' </summary>
    Private coy As String
    Private cpq As TimeSpan
    ''' <summary>
    ''' Selects which control gets focus on the next timer tick; the tick clears it so the focus
    ''' move happens once.
    ''' </summary>
    Private cql As String

    ''' <summary>
    ''' Runs every second: applies a pending focus move, handles a requested start date, then
    ''' refreshes when the countdown has run out.
    ''' </summary>
    Private Sub tm1000ms컨트롤_Tick(sender As Object, e As EventArgs) Handles tm1000ms컨트롤.Tick
        Select Case cql
            Case ""
                bt거래처.Focus()
            Case ""
                tb품명.Focus()
            Case ""
                bt매출.Focus()
        End Select
        cql = ""
        ' A pending start-date request is only handled while pb시디 is hidden.
        If Not pb시디.Visible AndAlso config.OCommMsgBank.계좌시작일자요청 <> "" Then
            ' A requested date that is not earlier than the current start is dropped, because the
            ' loaded range already covers it.
            If config.OCommMsgBank.계좌시작일자요청 >= util.DTOC4(dt1.Value, False) Then
                config.OCommMsgBank.계좌시작일자요청 = ""
            Else
                ' A request later than today is clamped to today; otherwise dt1 moves back to the
                ' requested date, the list reloads at once and this tick skips the countdown.
                If config.OCommMsgBank.계좌시작일자요청 > util.DTOC4(Now, False) Then
                    dt1.Value = Now
                Else
                    dt1.Value = util.CTOD(config.OCommMsgBank.계좌시작일자요청)
                End If
                config.OCommMsgBank.계좌시작일자요청 = ""
                cqu(sender, e)
                Return
            End If
        End If
        cpq = Now.Subtract(cpo)
        ' After 600 idle seconds the clock restarts, but the reload is skipped while pb시디 is
        ' visible.
        If cpq.TotalSeconds > 600 Then
            cpo = Now
            If Not pb시디.Visible Then
                cqu(sender, e)
            End If
        End If
        ' Shows the remaining seconds as a time, e.g. 150 seconds since cpo gives 450 left.
        lb지연시간.Text = util.ToTIME(CLng(600 - cpq.TotalSeconds), False)
    End Sub

    Private Sub bt검색붙여넣기_Click(sender As Object, e As EventArgs) Handles bt검색붙여넣기.Click
        tb검색.Text = Clipboard.GetText()
        btDB검색_Click(sender, e)
    End Sub

    Private Sub tb검색_TextChanged(sender As Object, e As EventArgs) Handles tb검색.TextChanged
        ' Typing restarts the countdown, so the list is not reloaded while a search is being
        ' entered.
        cpo = Now
    End Sub

    Private Sub fp_MouseHover(sender As Object, e As EventArgs) Handles fp.MouseHover, gb출력기간.MouseHover, gb매출전표작성.MouseHover
    End Sub

    Private Sub fp_MouseMove(sender As Object, e As MouseEventArgs) Handles fp.MouseMove, gb출력기간.MouseMove, gb매출전표작성.MouseMove
        ' Mouse movement over the grid or either group box also postpones the automatic refresh.
        cpo = Now
    End Sub

    ''' <summary>
    ''' Writes six split fields of data into a row, so util.drSPLIT must return at least six items.
    ''' </summary>
    Private Sub ctb(sheet As FarPoint.Win.Spread.SheetView, row As Integer, data As String)
        Dim items As String() = util.drSPLIT(data, "", 10, 1000)
        sheet.Cells(row, cpv.pos("", True, True)).Text = items(0)
        sheet.Cells(row, cpv.pos("", True, True)).Text = items(1)
        sheet.Cells(row, cpv.pos("", True, True)).Text = items(2)
        sheet.Cells(row, cpv.pos("", True, True)).Text = items(3)
        sheet.Cells(row, cpv.pos("", True, True)).Text = items(4)
        sheet.Cells(row, cpv.pos("", True, True)).Text = items(5)
        ' Three cells turn OrangeRed when either of the two checked cells is blank; otherwise all
        ' three are reset, so reused rows lose old colouring.
        If sheet.Cells(row, cpv.pos("", True, True)).Text = "" Then
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = Color.OrangeRed
        ElseIf sheet.Cells(row, cpv.pos("", True, True)).Text = "" Then
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = Color.OrangeRed
        Else
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = SystemColors.ControlText
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = SystemColors.ControlText
            sheet.Cells(row, cpv.pos("", True, True)).ForeColor = SystemColors.ControlText
        End If
    End Sub

    Private Sub fp_ColumnWidthChanged(sender As Object, e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged
        ' The column index is read late-bound from the first changed column, so only that column
        ' is synced.
        Dim col As Integer = CInt(CallByName(e.ColumnList(0), "", CallType.Get))
        ' Mirrors the width into fp가수금S by index, which requires both sheets to share the same
        ' column layout.
        fp가수금S.Columns(col).Width = fpS.Columns(col).Width
    End Sub

    Private Sub fp가수금_CellDoubleClick(sender As Object, e As EventArgs) Handles fp가수금.CellDoubleClick
        Dim i As Integer
        Dim 키 As String
        Dim activeRow As Integer = fp가수금S.ActiveRow.Index
        키 = fp가수금S.Cells(activeRow, cpv.pos("", True, True)).Text
        ' Linear scan that stops at the first row with the same key; if no row matches, nothing
        ' changes.
        For i = 0 To fpS.RowCount - 1
            If 키 = fpS.Cells(i, cpv.pos("", True, True)).Text Then
                fpS.SetActiveCell(i, 0)
                fpS.AddSelection(i, 0, 1, 1)
                ' Scrolls so the matched row sits in the vertical centre of the view.
                fp.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)
                Return
            End If
        Next
    End Sub

    Private Sub btDB검색_Click(sender As Object, e As EventArgs) Handles btDB검색.Click
        Dim sql As String = ""
        Dim 조건 As String = ""
        Dim 검색어 As String = MainUt.F순상호(tb검색.Text.Trim())
        ' Quotes are doubled so the search text stays inside its SQL string literal.
        Dim 검색값 As String = 검색어.Replace("'", "''")
        If 검색어 <> "" Then
            ' Text with a positive numeric value gets the wider condition, which repeats the value
            ' seven times instead of five.
            If util.drVAL(검색어, True) > 0 Then
                조건 = "" & 검색값 & "" & 검색값 & "" & 검색값 & "" & 검색값 & "" & 검색값 & "" & 검색값 & "" & 검색값 & ""
            Else
                조건 = "" & 검색값 & "" & 검색값 & "" & 검색값 & "" & 검색값 & "" & 검색값 & ""
            End If
        End If
        ' Index 0 adds no deposit or withdrawal filter; an empty search with index 0 leaves 조건
        ' empty.
        Select Case cb입출금.SelectedIndex
            Case 0
            Case 1
                조건 &= ""
            Case 2
                조건 &= ""
        End Select
        sql = "" & coy & "" & 조건 & ""
        ctg(sql, 검색어)
    End Sub

    ''' <summary>
    ''' Lists saved-account rows for the company, the dt1 to dt2 period and the cqm account, with
    ''' the same type filter.
    ''' </summary>
    Private Sub bt저장된계좌조회_Click(sender As Object, e As EventArgs) Handles bt저장된계좌조회.Click
        Dim sql As String = ""
        Dim 계좌조건, 회사조건, 기간조건, 입출금조건 As String
        입출금조건 = ""
        회사조건 = "" & coy & ""
        기간조건 = "" & Format(dt1.Value, "") & "" & Format(dt2.Value, "") & ""
        계좌조건 = "" & cqm & ""
        Select Case cb입출금.SelectedIndex
            Case 0
            Case 1
                입출금조건 = ""
            Case 2
                입출금조건 = ""
        End Select
        sql = "" & 입출금조건 & 회사조건 & "" & 기간조건 & "" & 계좌조건 & ""
        ' No search word is passed here, unlike btDB검색_Click.
        ctg(sql, "")
    End Sub
End Class
