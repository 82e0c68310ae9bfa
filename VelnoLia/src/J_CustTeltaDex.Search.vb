Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Net.Mail


Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' aacs is appended unquoted after the column named in aaez in the search's WHERE clause, so it
    ''' must already be a valid SQL literal.
    ''' </summary>
    Dim aacs As String

    ''' <summary>
    ''' Replaces the search text with the clipboard text and then runs the same database search as
    ''' the search button.
    ''' </summary>
    Private Sub F붙여넣기검색(ByVal sender As Object, ByVal e As System.EventArgs)
        tb검색.Text = System.Windows.Forms.Clipboard.GetText()
        Call btDB검색_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Any edit to the search box stamps aadj with the current time.
    ''' </summary>
    Private Sub tb검색_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.TextChanged
        aadj = Now
    End Sub
    Private Sub fp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.MouseHover, gb출력기간.MouseHover, gb매출전표작성.MouseHover

    End Sub
    ''' <summary>
    ''' Mouse movement over the grid or either group box also stamps aadj with the current time.
    ''' </summary>
    Private Sub fp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fp.MouseMove, gb출력기간.MouseMove, gb매출전표작성.MouseMove
        aadj = Now

    End Sub
    ''' <summary>
    ''' Fills one row of the sheet from a line of fields separated by Chr(203), then colours the row
    ''' by its transaction type; it does nothing unless the check with 12116 returns true.
    ''' </summary>
    Private Sub F행채우기(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Int32, ByVal line As String)

        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(12116) Then Exit Sub
        ' Parts 0 to 4, 6 and 7 are written to their columns; part 5 is never placed.
        Dim parts As String() = util.drSPLIT(line, Chr(203), 11, 1000)

        ' aaef.pos maps each column key to its column index, so the column order can change
        ' without touching these lines.
        sheet.Cells(row, aaef.pos("dsc", True, True)).Text = parts(0)
        sheet.Cells(row, aaef.pos("enm", True, True)).Text = parts(1)
        sheet.Cells(row, aaef.pos("mny", True, True)).Text = parts(2)
        sheet.Cells(row, aaef.pos("bal", True, True)).Text = parts(3)
        sheet.Cells(row, aaef.pos("bno", True, True)).Text = parts(4)
        sheet.Cells(row, aaef.pos("dpo", True, True)).Text = parts(6)
        sheet.Cells(row, aaef.pos("sta", True, True)).Text = parts(7)
        ' The type test reads the mny cell just written from parts(2), so rows are coloured by the
        ' incoming text.
        If sheet.Cells(row, aaef.pos("mny", True, True)).Text = "출금" Then

            sheet.Cells(row, aaef.pos("mny", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(row, aaef.pos("dsc", True, True)).ForeColor = Color.OrangeRed
            sheet.Cells(row, aaef.pos("enm", True, True)).ForeColor = Color.OrangeRed
        ElseIf sheet.Cells(row, aaef.pos("mny", True, True)).Text = "입금" Then

            sheet.Cells(row, aaef.pos("mny", True, True)).ForeColor = Color.Blue
            sheet.Cells(row, aaef.pos("dsc", True, True)).ForeColor = Color.Blue
            sheet.Cells(row, aaef.pos("enm", True, True)).ForeColor = Color.Blue
        ElseIf sheet.Cells(row, aaef.pos("mjo", True, True)).Text = "매칭" Then
            sheet.Cells(row, aaef.pos("rem", True, True)).ForeColor = Color.Blue
            sheet.Cells(row, aaef.pos("sta", True, True)).ForeColor = Color.Blue
            sheet.Cells(row, aaef.pos("cfm", True, True)).ForeColor = Color.Blue
        Else
            sheet.Cells(row, aaef.pos("mny", True, True)).ForeColor = SystemColors.ControlText
            sheet.Cells(row, aaef.pos("dsc", True, True)).ForeColor = SystemColors.ControlText
            sheet.Cells(row, aaef.pos("enm", True, True)).ForeColor = SystemColors.ControlText
            sheet.Cells(row, aaef.pos("bno", True, True)).ForeColor = SystemColors.ControlText
        End If

    End Sub
    ''' <summary>
    ''' Copies the new width of the first changed column in fpS to the same column in fp가수금S, so
    ''' both grids must share one column layout.
    ''' </summary>
    Private Sub fp_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged

        Dim nCol As Integer = CInt(e.ColumnList(0).FirstColumn)
        fp가수금S.Columns(nCol).Width = fpS.Columns(nCol).Width
    End Sub
    ''' <summary>
    ''' aaez holds the column name that the search compares with aacs.
    ''' </summary>
    Private aaez As String
    ''' <summary>
    ''' Double-clicking a row in fp가수금 jumps fpS to the first row whose name exactly equals that
    ''' row's name; with no match, nothing changes.
    ''' </summary>
    Private Sub fp가수금_CellDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp가수금.CellDoubleClick

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(12120) Then
            Exit Sub
        End If
        Dim i As Integer = fp가수금S.ActiveRow.Index
        Dim 성명 As String = fp가수금S.Cells(i, aaef.pos("enm", True, True)).Text
        ' i is reused as the loop counter once the name has been read.
        For i = 0 To fpS.RowCount - 1
            If 성명 = fpS.Cells(i, aaef.pos("enm", True, True)).Text Then
                fpS.SetActiveCell(i, 0)
                fpS.AddSelection(i, 0, +1, +1)
                fp.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Builds the query on 저장된계좌 from the search text, deposit or withdrawal choice, date range and
    ''' aafg, then hands it with the search text to F저장계좌조회.
    ''' </summary>
    Private Sub btDB검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btDB검색.Click


        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(12124) Then
            If cb은행명.Text = "전체은행" Then
                MsgBox("은행에 대한 선택이 없습니다.")
                Exit Sub
            End If
            Dim sq As String = ""
            Dim q2 As String = ""
            Dim v As String = MainUt.F순상호(tb검색.Text.Trim)
            If v <> "" Then
                ' Single quotes are doubled so the text stays inside the SQL string literals.
                Dim vq As String = Replace(v, "'", "''")
                ' A positive numeric value also matches the amount exactly; for example, "1500"
                ' gives 성명 LIKE '%1500%' OR 적요 LIKE '%1500%' OR 금액 = 1500.
                If util.drVAL(v, True) > 0 Then
                    q2 = " AND  (성명 LIKE '%" & vq & "%' OR 적요 LIKE '%" & vq & "%' OR 금액 = " & Trim(Str(util.drVAL(v, True))) & ") "
                Else
                    q2 = " AND (성명 LIKE '%" & vq & "%' OR 적요 LIKE '%" & vq & "%') "
                End If
            End If
            ' Index 1 keeps only positive amounts and index 2 only negative ones; index 0 adds no
            ' amount filter.
            Select Case cb입출금.SelectedIndex
                Case 0 '전체 
                Case 1
                    q2 = q2 & " AND (금액 >0)"
                Case 2
                    q2 = q2 & " AND (금액 <0)"
            End Select
            Dim d1 As String = J_config.J_DTOC(dt1.Value, True, 0)
            Dim d2 As String = J_config.J_DTOC(dt2.Value, True, 0)



            If aafg = "전체금융사" Then
                sq = q2 & " AND 일자 >= '" & d1 & "'   AND 일자 <= '" & d2 & "' AND 일자 <= '" & d2 & "'"
            ElseIf aafg = "전체거래처" Then
                sq = q2 & " AND 일자 >= '" & d1 & "'   AND 일자 <= '" & d2 & "'"
            Else
                Dim fq As String = Replace(aafg, "'", "''")
                sq = q2 & " AND 일자 >= '" & d1 & "'   AND 일자 <= '" & d2 & "' AND (은행명 LIKE '%" & fq & "%' OR (일자 <= '" & d2 & "' AND  성명  LIKE '%" & fq & "%'))"
            End If
            Dim s0 As String = "SELECT * FROM  저장된계좌 WHERE  " & aaez & "=" & aacs & " " & sq & " "
            Call F저장계좌조회(s0, v)

        End If



    End Sub
    ''' <summary>
    ''' Calls F작업중표시(True), resets the deposit or withdrawal filter to its first entry, and only then
    ''' calls aail, so aail runs with that filter at index 0.
    ''' </summary>
    Private Sub bt저장된계좌조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장된계좌조회.Click


        Call F작업중표시(True)

        cb입출금.SelectedIndex = 0
        Call aail()



    End Sub

End Class
