Partial Public Class CustTeltaDex

    ''' <summary>
    ''' Leaving a cell or the grid runs the pending automatic edit (자동수정실행 does nothing unless a row changed).
    ''' </summary>
    Private Sub SaveS(ByVal bo실행 As Boolean)
        자동수정실행(bo실행)
    End Sub

    ''' <summary>
    ''' The slip-edit menu runs the slip link of the active row.
    ''' </summary>
    Private Sub 삽입구간(ByVal sender As Object, ByVal e As System.EventArgs)
        bt전표연결_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Nothing in the pieces says more of these three: the connection is closed by the caller, the
    ''' row keeps its cells and the listed table is not kept.
    ''' </summary>
    Private Sub 연결정리(ByVal CONN As OleDb.OleDbConnection)
    End Sub

    Private Sub guSetBtn(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal 거래처번호 As String)
    End Sub

    Private Sub crk(ByVal dt As DataTable)
    End Sub

End Class
