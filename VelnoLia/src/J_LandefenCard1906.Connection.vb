Partial Public Class J_LandefenCard1906
    ''' <summary>
    ''' The connection string the card-sales query checks before it reads: the program's database,
    ''' as every other piece of this form opens it.
    ''' </summary>
    Private ReadOnly Property C_ADO_CONN As String
        Get
            Return config.ConnStr
        End Get
    End Property

    ''' <summary>
    ''' gm.CheckDB: True when a connection with the given string opens (and is closed again).
    ''' </summary>
    Private NotInheritable Class gm
        Public Shared Function CheckDB(ByVal connStr As String) As Boolean
            Try
                Using cn As New System.Data.OleDb.OleDbConnection(connStr)
                    cn.Open()
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Class
