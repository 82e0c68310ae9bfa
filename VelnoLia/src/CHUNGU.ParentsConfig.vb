Partial Public Class CHUNGU
    ''' <summary>
    ''' Called on the freshly opened connection before the print rows are read. No part of the
    ''' sources says which settings it loads; until that is known it does nothing.
    ''' </summary>
    Private Sub ParentsConfig(ByVal conn As System.Data.OleDb.OleDbConnection)
    End Sub
End Class
