' Stand-in for ADOX (Microsoft ADO Ext. for DDL, COM): Catalog.Create makes the new database, a SQLite file, on the store of stubs/OleDb.
Imports System.IO

Namespace Global.ADOX

    Public Interface _Catalog
        Function Create(ConnectString As String) As Object
    End Interface

    Public Class Catalog
        Implements _Catalog

        ''' <summary>
        ''' Creates the empty database that ConnectString's Data Source names. As with Jet, a file
        ''' that is already there is not overwritten: that is an error.
        ''' </summary>
        Public Function Create(ConnectString As String) As Object Implements _Catalog.Create
            Dim conn As New System.Data.OleDb.OleDbConnection(ConnectString)
            Dim file As String = conn.FilePath()
            If System.IO.File.Exists(file) Then Throw New System.Runtime.InteropServices.COMException("Database already exists.", &H80040E14)
            Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(file))
            If Not Directory.Exists(dir) Then Throw New System.Runtime.InteropServices.COMException("Could not find file '" & conn.DataSource & "'.", &H80004005)
            Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file & ";Version=3")
                c.Open()
                ' Writes the file's header, in the write-ahead mode that stubs/OleDb opens files in.
                Using cmd As New Mono.Data.Sqlite.SqliteCommand("PRAGMA journal_mode = WAL", c)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return Nothing
        End Function
    End Class

    Public Class CatalogClass
        Inherits Catalog
    End Class

End Namespace
