Partial Public Class VATMULTI

    Private Sub F_INIT()
    End Sub

    Private Sub apkm()
    End Sub

    Private Sub apkc(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' False: the invoice was not issued (the caller closes the connection and stops).
    ''' </summary>
    Public Function F한줄발행(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal s As Integer) As Boolean
        Return False
    End Function
End Class
