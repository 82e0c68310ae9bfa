Imports System.Data.OleDb

Partial Module WS_Util1

    Public Function dt랜읽기(ByVal c상호 As String, ByVal c전화번호 As String, ByVal c사업번호 As String) As DataTable
        c전화번호 = STRT(c전화번호, "-", "")
        c전화번호 = STRT(c전화번호, " ", "")
        c전화번호 = STRT(c전화번호, vbNullChar, "")

        Dim con As OleDbConnection = New OleDbConnection(config.HostConnStr)
        Dim da As OleDbDataAdapter
        Dim dt As DataTable = New DataTable()
        Dim tmpQuery As String = ""

        Try
            ' An empty business number selects a partial phone match; otherwise the business
            ' number must match exactly, and the phone is ignored.
            If c사업번호.Length = 0 Then
                tmpQuery = "Select * from 동우_상담관리 where 상호 like ? and (전화번호 like ?)"
            Else
                tmpQuery = "Select * from 동우_상담관리 where 상호 like ? and (사업번호 = ?)"
            End If

            da = New OleDbDataAdapter(tmpQuery, con)
            ' OleDb binds parameters by position, not name, so they must be added in the same
            ' order as the ? placeholders.
            da.SelectCommand.Parameters.AddWithValue("@상호", "%" & STRT(c상호, "'", "") & "%")
            If c사업번호.Length = 0 Then
                da.SelectCommand.Parameters.AddWithValue("@전화번호", "%" & c전화번호 & "%")
            Else
                da.SelectCommand.Parameters.AddWithValue("@사업번호", c사업번호)
            End If
            ' Fill opens and closes the closed connection itself.
            da.Fill(dt)

        Catch ex As Exception
        End Try

        ' Any failure is swallowed, so callers get an empty table.
        Return dt
    End Function

End Module
