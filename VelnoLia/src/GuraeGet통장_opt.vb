Imports System.Data.OleDb

Public Class GuraeGet통장_opt
    ''' <summary>
    ''' Read by the caller after the dialog closes; it is set only when a row is confirmed while the
    ''' sheet has at least one row.
    ''' </summary>
    Public send은행명 As String
    ''' <summary>
    ''' Stays False if the dialog closes without a confirm, or if the confirm happens while the
    ''' filter shows no rows.
    ''' </summary>
    Public isSaved As Boolean = False

    ''' <summary>
    ''' Holds the full list for restoring and filtering: 71 slots (0 to 70), one per designer row,
    ''' including the empty last row.
    ''' </summary>
    Dim _은행코드() As String = New String(70) {}   '필터용
    Dim tmplist As ArrayList = New ArrayList()

    Private Sub GuraeGet통장_opt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fp1_sheet1.SetActiveCell(0, 0)
        fp1.FocusRenderer = Nothing
        ' Runs before any typing, so it captures the unfiltered designer rows in order.
        For i As Integer = 0 To fp1.ActiveSheet.RowCount - 1
            _은행코드(i) = fp1.ActiveSheet.Cells(i, 0).Text
        Next
        fp1.EditMode = True
        tb검색.Focus()
        tb검색.Select()
        WriteStatus()
    End Sub

    Private Sub btn확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn확인.Click
        ' Uses whichever row is active, so a filtered list returns the code shown in that row
        ' rather than its original position.
        Dim intX As Object = fp1.ActiveSheet.ActiveRowIndex
        If fp1.ActiveSheet.RowCount > 0 Then
            send은행명 = CStr(fp1_sheet1.Cells(intX, 0).Value)
            isSaved = True
        End If
        ' Closes in every case, so an empty result simply leaves isSaved False.
        Me.Close()
    End Sub

    Private Sub fp1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp1.EnterCell
        WriteStatus()
        tb검색.Focus()
        tb검색.Select()
    End Sub

    ''' <summary>
    ''' Set by a cell click and consumed by the timer, so EditMode is turned back on one tick after
    ''' the click.
    ''' </summary>
    Dim chg As Boolean = False

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If chg Then
            chg = False
            fp1.EditMode = True
        End If
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                btn확인_Click(sender, e)
            Case Keys.Up
                fp1.EditMode = True
            Case Keys.Down
                fp1.EditMode = True
        End Select
    End Sub

    Private Sub tb검색_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb검색.TextChanged
        ' Wipes every visible row before refilling, so no stale values remain when the row count
        ' changes.
        fp1_sheet1.ClearRange(0, 0, fp1_sheet1.RowCount - 1, fp1_sheet1.ColumnCount - 1, True)
        tmplist.Clear()
        If tb검색.Text = "" Then
            fp1_sheet1.RowCount = 71
            For i As Integer = 0 To _은행코드.Length - 1
                fp1.ActiveSheet.Cells(i, 0).Text = _은행코드(i)
            Next
        Else
            SearchItem()
        End If
        WriteStatus()
    End Sub

    Private Sub SearchItem()
        For i As Integer = 0 To _은행코드.Length - 1
            ' Case-sensitive substring match: "C" keeps C, C2, CC, CG, CK, CN, CO and MC, while
            ' "c" keeps none.
            If _은행코드(i).Contains(tb검색.Text) Then
                tmplist.Add(_은행코드(i))
            End If
        Next
        ' Shrinks the sheet to exactly the matches; zero matches leave no rows.
        fp1_sheet1.RowCount = tmplist.Count
        For i As Integer = 0 To tmplist.Count - 1
            fp1_sheet1.Cells(i, 0).Value = tmplist(i)
        Next
    End Sub

    ''' <summary>
    ''' Repaints every row white and then tints the active row with the same colour the sheet uses
    ''' for its selection.
    ''' </summary>
    Private Sub WriteStatus()

        Dim i, j As Integer

        Dim intX As Object = fp1.ActiveSheet.ActiveRowIndex

        If fp1.ActiveSheet.RowCount > 0 Then

            For i = 0 To fp1.ActiveSheet.RowCount - 1

                For j = 0 To fp1_sheet1.ColumnCount - 1

                    fp1.ActiveSheet.Cells(i, j).BackColor = Color.White

                Next

            Next

            For j = 0 To fp1_sheet1.ColumnCount - 1
                fp1.ActiveSheet.Cells(intX, j).BackColor = Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(253, Byte), Integer))
            Next

        End If

    End Sub

    Private Sub fp1_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp1.CellClick
        chg = True
    End Sub

    Private Sub fp1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp1.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                btn확인_Click(sender, e)
            Case Keys.Up
                fp1.EditMode = True
                tb검색.Focus()
                tb검색.Select()
            Case Keys.Down
                fp1.EditMode = True
                tb검색.Focus()
                tb검색.Select()
        End Select
    End Sub

    Private Sub fp1_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp1.CellDoubleClick
        btn확인_Click(sender, e)
    End Sub
End Class
