Option Strict Off
Imports FarPoint.Win.Spread
Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.ServiceProcess
Imports Microsoft.Office.Interop.Excel
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing
Imports FarPoint.Win
Imports System.Drawing
Imports System.Net.Json
Imports System.Text

Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

#Region "DB연결"

    ''' <summary>
    ''' Builds a SQL Server login (user and password) connection string with "DR-" put in front of
    ''' the server name. Omitted arguments take their defaults, so GetConnectionString("Master")
    ''' gives server DR-Master with catalog master.
    ''' </summary>
    Private Function GetConnectionString(ByVal serverName As String, Optional ByVal catalog As String = "master", Optional ByVal userId As String = "sa", Optional ByVal password As String = "YOUR_DB_PASSWORD") As Object
        ' Names of three characters or fewer get "-HOME" appended, so "A1" becomes server
        ' DR-A1-HOME while "Clinic" stays DR-Clinic.
        If serverName.Length <= 3 Then
            serverName = serverName & "-HOME"
        End If

        Dim connParts As String()
        ' The parts are joined as they are, in the order server, catalog, user, password; none of
        ' them is escaped here.
        connParts = New String() {"server=DR-", serverName, ";Initial Catalog=", catalog, ";User ID=", userId, ";Password=", password}
        Return String.Concat(connParts)
    End Function

    ''' <summary>
    ''' Uses the same "DR-" server prefix as GetConnectionString, but with Windows authentication.
    ''' Short names get no "-HOME" suffix, and the catalog must always be passed.
    ''' </summary>
    Private Function GetTrustedConnectionString(ByVal serverName As String, ByVal catalog As String) As String
        Dim strs As String() = New String(4) {}
        strs(0) = "server=DR-"
        strs(1) = serverName
        strs(2) = ";Initial Catalog="
        strs(3) = catalog
        strs(4) = ";Integrated Security=True"
        Return String.Concat(strs)
    End Function

    ''' <summary>
    ''' Doubles closing brackets so a name can sit inside [ ] in T-SQL; once the caller adds the
    ''' brackets, "a]b" becomes [a]]b].
    ''' </summary>
    Private Function EscapeIdentifier(ByVal name As String) As String
        Return Replace(name, "]", "]]")
    End Function

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside '...' as a T-SQL string literal; O'Neil
    ''' becomes 'O''Neil'.
    ''' </summary>
    Private Function EscapeLiteral(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' The name is escaped in two ways because it appears both as the bracketed database name and
    ''' inside the quoted logical and file names.
    ''' </summary>
    Private Function GetCreateDatabaseSql(ByVal dbName As String) As String
        Dim idName As String = EscapeIdentifier(dbName)
        Dim litName As String = EscapeLiteral(dbName)
        ' For "clinic" this creates C:\dr_db\clinic_Data.MDF (20 MB at the start) and
        ' C:\dr_db\clinic_Log.LDF (5 MB at the start), each capped at 1000 MB and growing by 15%.
        ' The paths refer to the disk of the server machine.
        Return String.Concat(New String() {"CREATE DATABASE [", idName, "] ON PRIMARY (NAME='", litName, "_Data',FILENAME='C:\dr_db\", litName, "_Data.MDF' ,SIZE=20mb,MAXSIZE=1000mb,FILEGROWTH=15%) LOG ON (NAME='", litName, "_Log', FILENAME='C:\dr_db\", litName, "_Log.LDF',SIZE=5mb,MAXSIZE=1000mb,FILEGROWTH=15%) "})
    End Function

    ''' <summary>
    ''' backupPath is joined directly to the file name, so it must end with a backslash. With the
    ''' defaults, "clinic" is backed up to 'C:\FTP\DrBackup\clinic.BAK'.
    ''' </summary>
    Private Function GetBackupSql(ByVal dbName As String, Optional ByVal backupPath As String = "C:\FTP\DrBackup\", Optional ByVal fileName As String = "") As String
        Dim lirdir As String
        lirdir = "backup database [" & EscapeIdentifier(dbName) & "] to disk = '" & EscapeLiteral(backupPath)
        ' Here only an exactly empty fileName falls back to <dbName>.BAK; a value made only of
        ' spaces is used as given, unlike in GetBackupAndShrinkSql, which trims first.
        If fileName = "" Then
            lirdir = lirdir & EscapeLiteral(dbName) & ".BAK'"
        Else
            lirdir = lirdir & EscapeLiteral(fileName) & "'"
        End If
        Return lirdir
    End Function

    ''' <summary>
    ''' Produces one batch that backs up first and then shrinks, so the backup holds the database as
    ''' it was before its recovery model and file sizes change.
    ''' </summary>
    Private Function GetBackupAndShrinkSql(ByVal dbName As String, Optional ByVal backupPath As String = "C:\FTP\DrBackup\", Optional ByVal fileName As String = "", Optional ByVal shrinkName As String = "") As String
        Dim lirdir As String
        lirdir = "backup database [" & EscapeIdentifier(dbName) & "] to disk = '" & EscapeLiteral(backupPath)
        ' Because of the trim, a fileName made only of spaces also falls back to <dbName>.BAK.
        If fileName.Trim = "" Then
            lirdir = lirdir & EscapeLiteral(dbName) & ".BAK'"
        Else
            lirdir = lirdir & EscapeLiteral(fileName) & "'"
        End If
        ' The steps run in this order. The database switches to SIMPLE recovery so the log can be
        ' truncated. A NOTRUNCATE shrink then moves data pages toward the start of the file,
        ' aiming at 10 percent free space. A TRUNCATEONLY shrink releases the freed tail to the
        ' operating system. Finally the database returns to FULL recovery.
        If shrinkName = "" Then
            lirdir = lirdir & " ; -- 이걸로 실행해주세요
alter database [" & EscapeIdentifier(dbName) & "] set recovery simple with no_wait ; -- 로그 초기화 
dbcc shrinkdatabase ([" & EscapeIdentifier(dbName) & "], 10, notruncate) ; -- data 용량 줄이기
dbcc shrinkdatabase ([" & EscapeIdentifier(dbName) & "], 10, truncateonly) ; -- 물리적인 하드 용량에 적용되게 한다
alter database [" & EscapeIdentifier(dbName) & "] set recovery full with no_wait ; -- 초기화시킨 로그 full 로 돌리기 
"
        Else
            ' When shrinkName is given, the SIMPLE switch and the TRUNCATEONLY shrink act on
            ' shrinkName, while the NOTRUNCATE shrink and the FULL switch still act on dbName.
            lirdir = lirdir & " ; -- 이걸로 실행해주세요
alter database [" & EscapeIdentifier(shrinkName) & "] set recovery simple with no_wait ; -- 로그 초기화 
dbcc shrinkdatabase ([" & EscapeIdentifier(dbName) & "], 10, notruncate) ; -- data 용량 줄이기
dbcc shrinkdatabase ([" & EscapeIdentifier(shrinkName) & "], 10, truncateonly) ; -- 물리적인 하드 용량에 적용되게 한다
alter database [" & EscapeIdentifier(dbName) & "] set recovery full with no_wait ; -- 초기화시킨 로그 full 로 돌리기 
"
        End If
        Return lirdir
    End Function

    ''' <summary>
    ''' Switches to master first because a session cannot restore the database it is using.
    ''' SINGLE_USER WITH ROLLBACK IMMEDIATE rolls back and disconnects other sessions, so RESTORE
    ''' gets the exclusive access it needs.
    ''' </summary>
    Private Function GetRestoreSql(ByVal dbName As String, ByVal backupFile As String) As String
        Dim lirdir As String
        lirdir = "use [master] ; 
            alter database [" & EscapeIdentifier(dbName) & "] set single_user with rollback immediate ; 
            RESTORE DATABASE [" & EscapeIdentifier(dbName) & "] from disk = '" & EscapeLiteral(backupFile) & "';"
        Return lirdir
    End Function

#End Region

    ''' <summary>
    ''' Takes the file first and the database second, the reverse of GetRestoreSql. It adds no
    ''' single-user step, so the restore fails while other connections use the database.
    ''' </summary>
    Private Function GetRestoreFromFileSql(ByVal fileName As String, ByVal dbName As String) As String
        Dim lirdir As String
        lirdir = "restore database [" & EscapeIdentifier(dbName) & "] from disk='" & EscapeLiteral(fileName) & "'"
        Return lirdir
    End Function

    ''' <summary>
    ''' Sets the single-user option and clears it again in the same batch, so the database ends in
    ''' multi-user mode.
    ''' </summary>
    Private Function GetResetUserModeSql(ByVal dbName As String) As String
        Dim lirdir As String
        lirdir = "exec sp_dboption N'" & EscapeLiteral(dbName) & "', 'single user', 'true'; 
            exec sp_dboption N'" & EscapeLiteral(dbName) & "', 'single user', 'false'"
        Return lirdir
    End Function

    ''' <summary>
    ''' Runs the detach first and the attach second, both under the same database name and in one
    ''' batch.
    ''' </summary>
    Private Function GetDetachAttachSql(ByVal dbName As String) As String
        Dim lirdir As String
        lirdir = "exec sp_detach_db N'" & EscapeLiteral(dbName) & "' ; 
            exec sp_attach_db N'" & EscapeLiteral(dbName) & "', N'C:\dr_db\" & EscapeLiteral(dbName) & "_Data.MDF', N'C:\dr_db\" & EscapeLiteral(dbName) & "_Log.LDF'"
        Return lirdir
    End Function

    ''' <summary>
    ''' Deletes every row whose drinfo_id matches, not only one; the id is compared as a quoted
    ''' string.
    ''' </summary>
    Private Function GetDeleteDrInfoSql(ByVal tableName As String, ByVal drInfoId As String) As String
        Dim lirdir As String
        lirdir = "delete from [" & EscapeIdentifier(tableName) & "] where drinfo_id = '" & Replace(drInfoId, "'", "''") & "'"
        Return lirdir
    End Function

    ''' <summary>
    ''' xtype picks the kind of object in sysobjects, for example 'U' for user tables and 'P' for
    ''' procedures. objectType is placed unescaped after DROP, so it must be the matching keyword,
    ''' such as TABLE or PROCEDURE.
    ''' </summary>
    Private Function GetDropIfExistsSql(ByVal objectName As String, ByVal xtype As String, ByVal objectType As String) As String
        Dim lirdir As String
        ' The DROP runs only when a matching object exists, so calling this for a missing object
        ' is not an error.
        lirdir = "if exists (select * from sysobjects where name = '" & EscapeLiteral(objectName) & "' and xtype = '" & EscapeLiteral(xtype) & "')" & "BEGIN DROP " & objectType & " [" & EscapeIdentifier(objectName) & "] END"

        Return lirdir
    End Function

    ''' <summary>
    ''' is_published is 1 when the database is a replication publication. If no database has that
    ''' name, the query returns no row.
    ''' </summary>
    Private Function GetIsPublishedSql(ByVal dbName As String) As String
        Dim lirdir As String
        lirdir = "SELECT is_published FROM sys.databases WHERE name ='" & EscapeLiteral(dbName) & "'"

        Return lirdir
    End Function

    ''' <summary>
    ''' Opens a new connection for each call and closes it on both success and failure; any error is
    ''' passed back to the caller.
    ''' </summary>
    Private Sub ExecuteSql(ByVal sql As String, ByVal connectionString As String)
        Dim cn As OleDbConnection = New OleDb.OleDbConnection(connectionString)
        Dim cm As OleDbCommand = New OleDb.OleDbCommand(sql, cn)

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cm.ExecuteNonQuery()
        Catch ex As Exception
            ' Closing in Catch and then checking again in Finally does no harm, because the state
            ' check skips the second close.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Throw ex
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row. With no rows the result is Nothing, and a NULL
    ''' value comes back as DBNull.
    ''' </summary>
    Private Function ExecuteScalarSql(ByVal sql As String, ByVal connectionString As String) As Object
        Dim cn As OleDbConnection = New OleDbConnection(connectionString)
        Dim cm As OleDbCommand = New OleDbCommand(sql, cn)

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ExecuteScalarSql = cm.ExecuteScalar()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Throw ex
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function

    Private Function ExecuteReaderSql(ByVal sql As String, ByVal connectionString As String) As OleDbDataReader
        Dim cn As OleDbConnection = New OleDbConnection(connectionString)
        Dim cm As OleDbCommand = New OleDb.OleDbCommand(sql, cn)

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ExecuteReaderSql = cm.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Throw ex
        Finally
            If ExecuteReaderSql Is Nothing AndAlso cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' The adapter keeps a reference to the connection, which is closed again before this returns.
    ''' A later Fill opens and closes that closed connection by itself.
    ''' </summary>
    Private Function CreateDataAdapter(ByVal sql As String, ByVal connectionString As String) As OleDbDataAdapter
        Dim cn As OleDbConnection = New OleDbConnection(connectionString)
        Dim sh As OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, cn)
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Return sh
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Throw ex
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function
#Region "Database Update"
    ''' <summary>
    ''' Runs a non-query with explicit credentials through GetConnectionString, so the server name
    ''' gets the same "DR-" prefix and short-name suffix.
    ''' </summary>
    Private Sub ExecuteOnServer(ByVal sql As String, ByVal serverName As String, ByVal catalog As String, ByVal userId As String, ByVal password As String)
        Try
            ExecuteSql(sql, GetConnectionString(serverName, catalog, userId, password))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Counts the rows of tableName whose tb_type equals tbType. It always goes through catalog
    ''' master as sa, so the table name must resolve from master.
    ''' </summary>
    Private Function CountByType(ByVal tbType As String, ByVal tableName As String) As Integer
        Dim lirtalk As String
        lirtalk = "select count(*) from [" & EscapeIdentifier(tableName) & "]" & " where tb_type = '" & Replace(tbType, "'", "''") & "'  "
        Try
            ' count(*) always returns one row, so CInt receives a number even for an empty table.
            CountByType = CInt(ExecuteScalarSql(lirtalk, GetConnectionString("", "master", "sa", "YOUR_DB_PASSWORD")))
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' count(tb_doctor) skips rows whose tb_doctor is NULL. The edit_istypistView values 1 and 100
    ''' both count as viewed.
    ''' </summary>
    Private Function CountTypistViewed(ByVal serverName As String, ByVal tableName As String) As Integer
        Dim lirtalk As String
        lirtalk = "select count(tb_doctor) from " & "[" & EscapeIdentifier(tableName) & "]" & "  where   edit_istypistView = 1 " & " or edit_istypistView = 100"
        Try
            CountTypistViewed = CInt(ExecuteScalarSql(lirtalk, GetConnectionString(serverName)))
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Only the value 0 counts as not viewed. Rows whose edit_istypistView is NULL or any value
    ''' other than 0, 1 or 100 appear in neither this count nor CountTypistViewed.
    ''' </summary>
    Private Function CountTypistNotViewed(ByVal serverName As String, ByVal tableName As String) As Integer
        Dim lirtalk As String
        lirtalk = "select count(tb_doctor) from " & "[" & EscapeIdentifier(tableName) & "]" & "  where   edit_istypistView = 0 "
        Try
            CountTypistNotViewed = CInt(ExecuteScalarSql(lirtalk, GetConnectionString(serverName)))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Reads drinfo_tooth from a single row, using the default catalog master and the sa login from
    ''' GetConnectionString.
    ''' </summary>
    Private Function GetLatestTooth(ByVal serverName As String, ByVal tableName As String) As String
        Dim lirtalk As String
        lirtalk = "select top 1 drinfo_tooth from " & "[" & EscapeIdentifier(tableName) & "]"

        Try
            GetLatestTooth = CStr(ExecuteScalarSql(lirtalk, GetConnectionString(serverName)))
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' kind selects the target: "db" passes the database name, and "log" passes that name with
    ''' "_log" appended. The client_log.. prefix runs the procedure in the client_log database
    ''' context.
    ''' </summary>
    Private Sub RunSpaceUsed(ByVal serverName As String, ByVal dbName As String, ByVal kind As String)
        Dim lir1bun As String = ""
        If kind = "db" Then
            ' The name goes in double quotes, with any inner double quotes doubled; dbName
            ' "clinic" with kind "log" gives client_log..sp_spaceused "clinic_log".
            lir1bun = "client_log..sp_spaceused " & Chr(34) & Replace(dbName, Chr(34), Chr(34) & Chr(34)) & Chr(34)
        ElseIf kind = "log" Then
            lir1bun = "client_log..sp_spaceused " & Chr(34) & Replace(dbName, Chr(34), Chr(34) & Chr(34)) & "_log" & Chr(34)
        End If
        Try
            ExecuteSql(lir1bun, GetConnectionString(serverName, "", "sa"))
        Catch ex As Exception
            Throw ex
        End Try
   
    End Sub


    ''' <summary>
    ''' The table name is drinfo_ followed by the number, so tableNo 3 reads drinfo_3, and an
    ''' Integer needs no escaping. The connection goes to server DR-Master, catalog master.
    ''' </summary>
    Private Function GetDrInfoAdapter(ByVal tableNo As Integer) As OleDbDataAdapter
        Dim DB_str = "select * from drinfo_" & tableNo.ToString

        Try
            GetDrInfoAdapter = CreateDataAdapter(DB_str, GetConnectionString("Master"))
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Filters the same numbered table by drinfo_id, with any quotes in the id doubled.
    ''' </summary>
    Private Function GetDrInfoByIdAdapter(ByVal tableNo As Integer, ByVal drInfoId As String) As OleDbDataAdapter
        Dim DB_str = "select * from drinfo_" & tableNo.ToString & " where drinfo_id = '" & Replace(drInfoId, "'", "''") & "'"
        Try
            GetDrInfoByIdAdapter = CreateDataAdapter(DB_str, GetConnectionString("Master"))
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns that patient's rows from the numbered table, with the newest drinfo_indate first.
    ''' </summary>
    Private Function GetDrInfoByPidAdapter(ByVal tableNo As Integer, ByVal pid As String) As OleDbDataAdapter
        Dim DB_str = "select * from drinfo_" & tableNo.ToString & " where drinfo_pid = '" & Replace(pid, "'", "''") & "' order by drinfo_indate desc"
        Try
            GetDrInfoByPidAdapter = CreateDataAdapter(DB_str, GetConnectionString("Master"))
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns every row and column of the bracketed table on the named server.
    ''' </summary>
    Private Function GetTableAdapter(ByVal serverName As String, ByVal tableName As String) As OleDbDataAdapter

        Dim lirtalk As String
        lirtalk = "select * from [" & EscapeIdentifier(tableName) & "]"
        Try
            GetTableAdapter = CreateDataAdapter(lirtalk, GetConnectionString(serverName))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function IsValidEmail(ByVal strIn As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, "^[^@\s]+@[^@\.\s]+\.[^@\s]+$")
    End Function
    ''' <summary>
    ''' Refuses to overwrite: if the remote file already exists, it shows a message box and throws
    ''' IOException before any upload starts.
    ''' </summary>
    Private Sub UploadDbFile(ByVal ftpHost As String, ByVal remoteDir As String, ByVal remoteFile As String, ByVal localFile As String)

        If FtpFileExists(ftpHost, remoteDir, remoteFile) = True Then
            MsgBox("파일명이 같은 파일이 있습니다 FTP서버에서 같은 병원파일을 지워주세요")
            Throw New IOException("File already Exist")
        End If
        Try

            ' FTP_DB등록 is called with the host before ChangeDirectory and UploadFile. remoteFile
            ' is used only for the existence check, while UploadFile receives only localFile.
            Dim lirftp = New k_FTP()
            Call lirftp.FTP_DB등록(ftpHost)
            lirftp.ChangeDirectory(remoteDir)
            lirftp.UploadFile(localFile)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Lists the remote directory on the same FTP as UploadDbFile and tells whether a file of that
    ''' name is already there; a directory that cannot be listed counts as not holding it.
    ''' </summary>
    Private Function FtpFileExists(ByVal ftpHost As String, ByVal remoteDir As String, ByVal remoteFile As String) As Boolean
        Dim lirftp = New k_FTP()
        Call lirftp.FTP_DB등록(ftpHost)
        lirftp.ChangeDirectory(remoteDir)
        Dim files() As String
        Try
            files = lirftp.GetFileList("")
        Catch ex As System.Net.WebException
            Return False
        End Try
        For Each f As String In files
            If String.Compare(IO.Path.GetFileName(f.Trim), remoteFile, True) = 0 Then Return True
        Next
        Return False
    End Function
End Class
