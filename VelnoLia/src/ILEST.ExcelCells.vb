' Writes values into worksheet cells through one shared OleDb command: F셀값바꾸기 rewrites each cell
' of the cached sheet table whose text contains a search key, and vyn then runs a per-cell command
' on cells whose first and last characters match fixed pieces. Each method does nothing when its U
' flag is False.
Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    Private Sub F셀값바꾸기(cmd As System.Data.OleDb.OleDbCommand, table As DataTable, sheetName As String, findText As String, replaceText As String)
        If U(9668) = False Then Exit Sub

        replaceText = STRT(replaceText, U(1814950), "")

        Dim r As Integer
        Dim l As Integer

        ' Every cell is checked, so a key found in several cells is written to each.
        For r = 0 To table.Rows.Count - 1
            For l = 0 To table.Columns.Count - 1
                If drAT(findText, table.Rows(r)(l).ToString, False) > 0 Then
                    cmd.CommandText = U(1814956) & sheetName & U(1814976) & _
                    ToXLS(r, l) & U(1814982) & ToXLS(r, l) & U(1814988) & replaceText & _
                    U(1815012)
                    cmd.ExecuteNonQuery()

                    ' The cached table is updated too, so later searches see the new text rather
                    ' than the old key.
                    table.Rows(r)(l) = replaceText
                End If
            Next
        Next
    End Sub
    Private Sub vyn(cmd As System.Data.OleDb.OleDbCommand, table As DataTable, sheetName As String)
        If U(9672) = False Then Exit Sub

        Dim i As Integer
        Dim k As Integer

        For i = 0 To table.Rows.Count - 1
            For k = 0 To table.Columns.Count - 1
                ' Since vyn runs after all replacements, only cells whose text still has these end
                ' pieces are touched.
                If drLEFT(table.Rows(i)(k).ToString, 1) = U(1815018) AndAlso drRIGHT(table.Rows(i)(k).ToString, 1) = U(1815024) Then
                    cmd.CommandText = U(1815030) & sheetName & U(1815050) & _
                    ToXLS(i, k) & U(1815056) & ToXLS(i, k) & U(1815062)
                    cmd.ExecuteNonQuery()
                End If
            Next
        Next
    End Sub

End Class
