' Stand-in for the COM Jet Replication Objects (JRO) that compacts an Access file; here the store is
' the SQLite file behind the OleDb stand-in, so compacting is SQLite's VACUUM INTO the destination.
Imports System.Data.OleDb

Namespace JRO
    Public Class JetEngine
        ''' <summary>
        ''' Both arguments are OleDb connection strings; the destination's Data Source names the new file,
        ''' which must not exist yet (as with Jet). Options after the Data Source (Engine Type) are ignored.
        ''' </summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal DestConnection As String)
            Dim 대상 As String = DataSourceOf(DestConnection)
            If 대상 = "" Then Throw New ArgumentException("Data Source", "DestConnection")
            If IO.File.Exists(OleDbConnection.FileOf(대상)) Then Throw New IO.IOException("Database already exists: " & 대상)
            Using cn As New OleDbConnection(SourceConnection)
                cn.Open()
                ' The target path is read the way the OleDb stand-in reads a Data Source; the SQL goes to
                ' SQLite itself, since VACUUM is no Jet statement.
                Using cmd As Mono.Data.Sqlite.SqliteCommand = cn.Inner.CreateCommand
                    cmd.CommandText = "VACUUM INTO @file"
                    cmd.Parameters.AddWithValue("@file", OleDbConnection.FileOf(대상))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Private Shared Function DataSourceOf(ByVal 연결 As String) As String
            For Each part As String In 연결.Split(";"c)
                Dim i As Integer = part.IndexOf("="c)
                If i > 0 AndAlso part.Substring(0, i).Trim.Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return part.Substring(i + 1).Trim.Trim(""""c)
                End If
            Next
            Return ""
        End Function
    End Class
End Namespace
