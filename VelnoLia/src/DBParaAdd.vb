' Parameters of an Access (OleDb) insert: the same list DBParaAddsql.SQLParaAdd (ElsaRen's DBParaAddsql.vb, compiled in) gives a SqlCommand.
Imports System.Data.OleDb

Module DBParaAdd
    ''' <summary>
    ''' Appends to Cmd the parameters of table cFILE, in the order and under the names SQLParaAdd
    ''' gives them, with the matching OleDb types. A table SQLParaAdd does not know adds nothing.
    ''' </summary>
    Function MDBParaAdd(ByVal cFILE As String, ByVal Cmd As OleDbCommand) As String
        Dim sqlCmd As New SqlClient.SqlCommand
        DBParaAddsql.SQLParaAdd(cFILE, sqlCmd)
        For Each p As SqlClient.SqlParameter In sqlCmd.Parameters
            Select Case p.SqlDbType
                Case SqlDbType.NVarChar
                    Cmd.Parameters.Add(p.ParameterName, OleDbType.VarWChar, p.Size)
                Case SqlDbType.Binary
                    Cmd.Parameters.Add(p.ParameterName, OleDbType.LongVarBinary)
                Case Else
                    Cmd.Parameters.Add(p.ParameterName, OleDbType.Decimal)
            End Select
        Next
        Return ""
    End Function
End Module
