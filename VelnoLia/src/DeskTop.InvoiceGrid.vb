Imports System.Data.OleDb

Partial Public Class DeskTop

    ''' <summary>
    ''' Called at load for the administrator after createFp거래처S, which lays out every grid
    ''' including the invoice grid: fills Fp계산서S with the invoices of the customer in m선택거래처명
    ''' (J계산서 leaves the sheet alone while no customer is chosen).
    ''' </summary>
    Private Sub createFp계산서S(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim DBC As New OleDbConnection(config.ConnStr)
        Try
            J계산서(DBC)
        Finally
            DBC.Close()
        End Try
    End Sub

End Class
