Imports System.Data.OleDb

Partial Public Class frm최근거래가격표

    ''' <summary>
    ''' Fallback price source of the recent-price lookup when no price was found; no setting of it is
    ''' in the sources, so it stays 0 and no fallback is taken.
    ''' </summary>
    Private 미입력출고처리 As Integer

    ''' <summary>
    ''' The employee's last prices for several items without a prepared table, and the clean-up of a
    ''' close without a choice: no body of them is in the sources.
    ''' </summary>
    Private Function ruu(ByVal conn As OleDbConnection) As Boolean
        Return False
    End Function
    Private Sub ruv()
    End Sub

End Class
