Partial Public Class GURMULTI

    ''' <summary>
    ''' Called after the search's formatting pass with the search's sender and arguments. Nothing says what it
    ''' set (listed in the sweepC report as a guess); it keeps the caller's contract and does nothing more.
    ''' </summary>
    Private Sub KEYSET(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
