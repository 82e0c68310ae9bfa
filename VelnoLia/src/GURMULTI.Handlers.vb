Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to 0 at the start of every customer lookup and set again only when the dialog returns
    ''' a code above 0.
    ''' </summary>
    Dim 거래처코드 As Integer
    Dim 거래처명 As String
    Dim 사원코드 As Integer
    Dim 사원명 As String
    ''' <summary>
    ''' Set to False only by Enter in either text box, and set to True after each lookup, so a
    ''' button click and an Enter key behave differently.
    ''' </summary>
    Dim bFirst As Boolean
    Dim f기능 As Boolean
    Dim nUYn As Boolean
    Dim nRESULT As Boolean

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        ' Key value 13 is Enter, so other keystrokes never open the lookup.
        If e.KeyValue <> 13 Then Exit Sub
        e.Handled = True
        bFirst = False
        bt거래처_Click(sender, e)
    End Sub

    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        ' When the permission check fails, the handler exits before changing the cursor or any
        ' field.
        If MP_Check(9404) = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        거래처코드 = 0

        ' The code reads TY(0) as the chosen code and TY(1) as its name.
        Dim TY() As String = G_EDIT(0, tb거래처.Text, False, bFirst, False, False)
        bFirst = True

        ' A result of 0 or below keeps the code at 0 and leaves the text and print button
        ' unchanged.
        If TY(0) > 0 Then
            거래처코드 = TY(0)
            거래처명 = TY(1)
            tb거래처.Text = TY(1)
            bt인쇄.Enabled = True
        End If
        bt검색.BackColor = Color.Red
        bt검색.ForeColor = Color.White
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tb사원_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원.KeyUp
        If e.KeyValue <> 13 Then Exit Sub
        bFirst = False
        bt사원_Click(sender, e)
    End Sub

    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click
        If MP_Check(9408) = False Then Exit Sub

        ' A button click after an earlier lookup opens the dialog unfiltered, while Enter passes
        ' the typed text as the filter.
        If bFirst = True Then
            사원명 = ""
        Else
            사원명 = tb사원.Text
        End If
        bFirst = True

        Dim TY() As String = S_EDIT(0, 사원명, False, False)

        사원코드 = TY(0)
        ' A code below 1 exits before the print and search buttons change, but 사원코드 already holds
        ' that value.
        If 사원코드 < 1 Then
            Exit Sub
        Else
            tb사원.Text = TY(1)
            사원명 = TY(1)
        End If
        bt인쇄.Enabled = True

        bt검색.BackColor = Color.Red
        bt검색.ForeColor = Color.White
    End Sub

    Private Sub FpS_COLUMNHEADERCLICK(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        If FpS.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            ' The new state is the opposite of row 0's, so if row 0 is ticked, every row ends
            ' unticked.
            Dim bY As Boolean = Not FpS.Cells(0, 0).Value
            For i As Integer = 0 To FpS.RowCount - 1
                FpS.Cells(i, 0).Value = bY
            Next
        End If
    End Sub

    Private Sub cb출력조건_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb출력조건.SelectedIndexChanged

        If f기능 = False Then Exit Sub
        ' Index 0 to 2 becomes 1 to 3 and clears both flags, while any other index keeps them and
        ' still reruns the search.
        Select Case cb출력조건.SelectedIndex + 1
            Case 1, 3
                nUYn = False
                nRESULT = False
            Case 2
                nUYn = False
                nRESULT = False
        End Select

        bt검색_Click(sender, e)

    End Sub

    Private Sub cb출력조건_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This goes through the same f기능 guard as the selection handler.
        cb출력조건_SelectedIndexChanged(sender, e)
    End Sub

End Class
