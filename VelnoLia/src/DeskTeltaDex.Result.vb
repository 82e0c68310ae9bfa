Partial Public Class DeskTeltaDex
    ''' <summary>
    ''' Called by Load before the helper files are fetched. No part of the sources says what it adds
    ''' (by its name, the result table of the account query); until that is known it does nothing.
    ''' </summary>
    Private Sub ADDA_TABLE結果()
    End Sub
End Class
