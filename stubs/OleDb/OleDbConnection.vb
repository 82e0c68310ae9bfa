' Stand-in for System.Data.OleDb.OleDbConnection, OleDbTransaction, OleDbException, OleDbSchemaGuid (the Access/Jet engine; Mono has none): the database is a SQLite file reached through Mono.Data.Sqlite.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A Jet/ACE connection's Data Source is the SQLite file at that path. A SQLOLEDB/SQLNCLI
    ''' (server-mode) connection's Initial Catalog is a SQLite file of that name in the program's
    ''' folder.
    ''' </summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection
        Implements ICloneable

        Private _connectionString As String = ""
        Private _timeout As Integer = 15
        Friend Inner As SqliteConnection
        Friend ActiveTransaction As OleDbTransaction

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                If State <> ConnectionState.Closed Then Throw New InvalidOperationException("The ConnectionString property cannot be changed while the connection is open.")
                _connectionString = If(value, "")
            End Set
        End Property

        Private Function Part(name As String) As String
            Dim b As New DbConnectionStringBuilder
            Try
                b.ConnectionString = _connectionString
            Catch ex As ArgumentException
                Throw New ArgumentException("Format of the initialization string does not conform to specification.", ex)
            End Try
            Dim v As Object = Nothing
            If b.TryGetValue(name, v) Then Return CStr(v)
            Return ""
        End Function

        Public ReadOnly Property Provider As String
            Get
                Return Part("Provider")
            End Get
        End Property

        ''' <summary>True for the Access engines; False for the SQL Server providers.</summary>
        Friend ReadOnly Property IsJet As Boolean
            Get
                Dim p As String = Provider.ToUpperInvariant
                Return Not (p.StartsWith("SQLOLEDB") OrElse p.StartsWith("SQLNCLI") OrElse p.StartsWith("MSOLEDBSQL"))
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Part("Data Source")
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                If IsJet Then Return ""
                Return Part("Initial Catalog")
            End Get
        End Property

        Public Overrides ReadOnly Property ConnectionTimeout As Integer
            Get
                ' Always 15 in this stub, whatever the connection string says; System.Data.OleDb
                ' takes Connect Timeout from the connection string.
                Return _timeout
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                If Inner Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
                ' Gives SQLite's version string here. System.Data.OleDb instead reports the
                ' version that the Jet or SQL Server provider gives.
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return ConnectionState.Open
            End Get
        End Property

        ''' <summary>The SQLite file this connection string names.</summary>
        Friend Function FilePath() As String
            Dim p As String = Provider.ToUpperInvariant
            If p = "" Then Throw New ArgumentException("An OLE DB Provider was not specified in the ConnectionString.  An example would be, 'Provider=SQLOLEDB;'.")
            If IsJet Then
                If Not (p.StartsWith("MICROSOFT.JET.OLEDB") OrElse p.StartsWith("MICROSOFT.ACE.OLEDB")) Then
                    Throw New InvalidOperationException("The '" & Provider & "' provider is not registered on the local machine.")
                End If
                Return FileOf(DataSource)
            End If
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Part("Initial Catalog"))
        End Function

        ''' <summary>
        ''' A Windows path as a path of this machine, the way Mono's MONO_IOMAP=all reads it (SQLite
        ''' opens files itself, without Mono's mapping): a drive letter is dropped and "\" becomes "/".
        ''' A name that differs only in case finds the file or folder that is there, as on Windows.
        ''' </summary>
        Friend Shared Function FileOf(dataSource As String) As String
            Dim f As String = dataSource.Trim
            If Path.DirectorySeparatorChar <> "/"c Then Return f
            If f.Length >= 2 AndAlso f(1) = ":"c AndAlso Char.IsLetter(f(0)) Then f = f.Substring(2)
            f = f.Replace("\"c, "/"c)
            Dim parts() As String = f.Split("/"c)
            Dim cur As String = If(f.StartsWith("/"), "/", "")
            For i As Integer = 0 To parts.Length - 1
                If parts(i) = "" Then Continue For
                Dim dir As String = If(cur = "", ".", cur)
                Dim found As String = Nothing
                If parts(i) <> "." AndAlso parts(i) <> ".." AndAlso Directory.Exists(dir) Then
                    ' The entries' own names decide: the exact name first, else one that differs only in case (Mono's File.Exists matches the exact name only, MONO_IOMAP or not).
                    For Each e In Directory.GetFileSystemEntries(dir)
                        Dim n As String = Path.GetFileName(e)
                        If n = parts(i) Then found = n : Exit For
                        If found Is Nothing AndAlso String.Equals(n, parts(i), StringComparison.OrdinalIgnoreCase) Then found = n
                    Next
                End If
                If found Is Nothing Then found = parts(i)
                cur = If(cur = "", found, If(cur.EndsWith("/"), cur & found, cur & "/" & found))
            Next
            Return cur
        End Function

        Public Overrides Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim file As String = FilePath()
            ' Jet opens only an existing file; a server-mode database is there once named.
            If IsJet AndAlso Not IO.File.Exists(file) Then
                Throw New OleDbException("Could not find file '" & DataSource & "'.", Nothing)
            End If
            JetFunctions.Register()
            ' Write-ahead logging: as with Jet, a reader left open elsewhere does not stop a write.
            Dim c As New SqliteConnection("Data Source=" & file & ";Version=3;Default Timeout=30;Journal Mode=WAL")
            Try
                SyncLock JetFunctions.RegisterLock
                    c.Open()
                End SyncLock
                Using pragma As New SqliteCommand("PRAGMA busy_timeout = 30000", c)
                    pragma.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                c.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
            Inner = c
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If Inner Is Nothing Then Return
            If ActiveTransaction IsNot Nothing Then
                Try
                    ActiveTransaction.Rollback()
                Catch
                End Try
            End If
            Try
                ' What this connection wrote goes into the file itself, where a copy of the file finds it.
                ' A reader still open on it (Jet closes them with the connection) makes SQLite refuse at once.
                Using cmd As New SqliteCommand("PRAGMA wal_checkpoint(PASSIVE)", Inner)
                    cmd.CommandTimeout = 0
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
            End Try
            Inner.Dispose()
            Inner = Nothing
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(value As String)
            ' Always throws in this stub, so a connection cannot switch to another file or
            ' catalog. System.Data.OleDb asks the provider to change the current database.
            Throw New NotSupportedException()
        End Sub

        Friend Function OpenInner() As SqliteConnection
            If Inner Is Nothing Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
            Return Inner
        End Function

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return BeginTransaction(IsolationLevel.ReadCommitted)
        End Function

        Public Shadows Function BeginTransaction(isolationLevel As IsolationLevel) As OleDbTransaction
            If ActiveTransaction IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            ' The isolation level is only stored and reported back through the transaction's
            ' IsolationLevel. The SQLite transaction is begun without it, whereas
            ' System.Data.OleDb passes the level to the provider.
            Dim t As New OleDbTransaction(Me, OpenInner().BeginTransaction(), isolationLevel)
            ActiveTransaction = t
            Return t
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction(isolationLevel)
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Return New OleDbConnection(_connectionString)
        End Function

        ''' <summary>
        ''' The Tables and Primary_Keys rowsets of the open file, in OLE DB's column order.
        ''' Restrictions are {catalog, schema, table, type} for Tables and {catalog, schema, table}
        ''' for Primary_Keys; Nothing entries do not restrict.
        ''' </summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            Dim c As SqliteConnection = OpenInner()
            Dim r(3) As String
            If restrictions IsNot Nothing Then
                For i As Integer = 0 To Math.Min(restrictions.Length, 4) - 1
                    If restrictions(i) IsNot Nothing AndAlso Not TypeOf restrictions(i) Is DBNull Then r(i) = CStr(restrictions(i))
                Next
            End If
            Dim names As New List(Of String())   ' name, type
            Using cmd As New SqliteCommand("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') ORDER BY name", c)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        names.Add(New String() {rd.GetString(0), rd.GetString(1)})
                    End While
                End Using
            End Using
            If schema = OleDbSchemaGuid.Tables Then
                Dim dt As New DataTable("Tables")
                dt.Columns.Add("TABLE_CATALOG", GetType(String))
                dt.Columns.Add("TABLE_SCHEMA", GetType(String))
                dt.Columns.Add("TABLE_NAME", GetType(String))
                dt.Columns.Add("TABLE_TYPE", GetType(String))
                dt.Columns.Add("TABLE_GUID", GetType(Guid))
                dt.Columns.Add("DESCRIPTION", GetType(String))
                dt.Columns.Add("TABLE_PROPID", GetType(Long))
                dt.Columns.Add("DATE_CREATED", GetType(DateTime))
                dt.Columns.Add("DATE_MODIFIED", GetType(DateTime))
                For Each n In names
                    Dim type As String = If(n(1) = "view", "VIEW", If(n(0).StartsWith("sqlite_", StringComparison.OrdinalIgnoreCase), "SYSTEM TABLE", "TABLE"))
                    ' Only the table-name and type restrictions filter rows; catalog and schema
                    ' restrictions match every table. TABLE_GUID, DESCRIPTION, TABLE_PROPID and
                    ' both date columns stay Null here, where the Jet provider fills DATE_CREATED
                    ' and DATE_MODIFIED.
                    If r(2) IsNot Nothing AndAlso Not String.Equals(r(2), n(0), StringComparison.OrdinalIgnoreCase) Then Continue For
                    If r(3) IsNot Nothing AndAlso Not String.Equals(r(3), type, StringComparison.OrdinalIgnoreCase) Then Continue For
                    dt.Rows.Add(DBNull.Value, DBNull.Value, n(0), type)
                Next
                Return dt
            End If
            If schema = OleDbSchemaGuid.Primary_Keys Then
                Dim dt As New DataTable("Primary_Keys")
                dt.Columns.Add("TABLE_CATALOG", GetType(String))
                dt.Columns.Add("TABLE_SCHEMA", GetType(String))
                dt.Columns.Add("TABLE_NAME", GetType(String))
                dt.Columns.Add("COLUMN_NAME", GetType(String))
                dt.Columns.Add("COLUMN_GUID", GetType(Guid))
                dt.Columns.Add("COLUMN_PROPID", GetType(Long))
                dt.Columns.Add("ORDINAL", GetType(Long))
                dt.Columns.Add("PK_NAME", GetType(String))
                For Each n In names
                    If n(1) <> "table" OrElse n(0).StartsWith("sqlite_", StringComparison.OrdinalIgnoreCase) Then Continue For
                    If r(2) IsNot Nothing AndAlso Not String.Equals(r(2), n(0), StringComparison.OrdinalIgnoreCase) Then Continue For
                    Using cmd As New SqliteCommand("PRAGMA table_info([" & n(0) & "])", c)
                        Using rd = cmd.ExecuteReader()
                            While rd.Read()
                                Dim pk As Long = Convert.ToInt64(rd("pk"))
                                If pk > 0 Then dt.Rows.Add(DBNull.Value, DBNull.Value, n(0), CStr(rd("name")), DBNull.Value, DBNull.Value, pk, "PrimaryKey")
                            End While
                        End Using
                    End Using
                Next
                Return dt
            End If
            ' This stub answers only the Tables and Primary_Keys schemas and throws for any other,
            ' such as Columns or Indexes. System.Data.OleDb passes any schema the provider
            ' supports, and the Jet provider supports those.
            Throw New ArgumentException("The " & schema.ToString & " OleDbSchemaGuid is not a supported schema by the 'Microsoft.Jet.OLEDB.4.0' provider.")
        End Function

        ''' <summary>
        ''' ALTER TABLE t ALTER COLUMN c type: SQLite cannot change a column, so the table is
        ''' built again with the new definition and its rows copied over.
        ''' </summary>
        Friend Sub AlterColumn(st As JetStatement)
            Dim c As SqliteConnection = OpenInner()
            Dim tableSql As String
            Using cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type='table' AND name=@n COLLATE NOCASE", c)
                cmd.Parameters.Add(New SqliteParameter("@n", st.AlterTable))
                tableSql = TryCast(cmd.ExecuteScalar(), String)
            End Using
            If tableSql Is Nothing Then Throw New OleDbException("Cannot find table or constraint.", Nothing)
            Dim newSql As String = JetSql.AlterColumnSql(tableSql, st.AlterColumn, st.AlterType)
            If newSql Is Nothing Then Throw New OleDbException("Cannot find column '" & st.AlterColumn & "'.", Nothing)
            Dim old As String = "[" & st.AlterTable & "__alter]"
            Dim steps() As String = {
                "ALTER TABLE [" & st.AlterTable & "] RENAME TO " & old,
                newSql,
                "INSERT INTO [" & st.AlterTable & "] SELECT * FROM " & old,
                "DROP TABLE " & old}
            Dim own As SqliteTransaction = Nothing
            If ActiveTransaction Is Nothing Then own = c.BeginTransaction()
            Try
                For Each s In steps
                    Using cmd As New SqliteCommand(s, c)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                If own IsNot Nothing Then own.Commit()
            Catch ex As SqliteException
                If own IsNot Nothing Then own.Rollback()
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Sub

    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private _connection As OleDbConnection
        Private _inner As SqliteTransaction
        Private ReadOnly _level As IsolationLevel

        Friend Sub New(connection As OleDbConnection, inner As SqliteTransaction, level As IsolationLevel)
            _connection = connection
            _inner = inner
            _level = level
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _level
            End Get
        End Property

        Private Sub Finish()
            If _connection IsNot Nothing Then _connection.ActiveTransaction = Nothing
            _connection = Nothing
            _inner = Nothing
        End Sub

        Public Overrides Sub Commit()
            If _inner Is Nothing Then Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            Try
                _inner.Commit()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                Finish()
            End Try
        End Sub

        Public Overrides Sub Rollback()
            If _inner Is Nothing Then Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            Try
                _inner.Rollback()
            Finally
                Finish()
            End Try
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _inner IsNot Nothing Then Rollback()
            MyBase.Dispose(disposing)
        End Sub

        Friend ReadOnly Property Inner As SqliteTransaction
            Get
                Return _inner
            End Get
        End Property
    End Class

    <Serializable>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Friend Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
            HResult = &H80004005
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Primary_Keys As New Guid("c8b5224a-5cf3-11ce-ade5-00aa0044773d")
    End Class

End Namespace
