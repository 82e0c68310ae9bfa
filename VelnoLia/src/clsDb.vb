' Wraps one database, either an Access file reached through OLE DB or a SQL Server database,
' behind a single class whose methods all branch on mXdb. Each method that reaches the database
' opens a fresh connection with Connect, runs one text command built by the caller or from its
' arguments, and closes the connection again on the normal path. Query results are kept in the
' shared fields db and rw: SelectData fills db, Find picks rw from it, and DTselect and Info hand
' them back. Errors are mostly shown in message boxes and turned into False, -1 or an empty result
' instead of being thrown.
Imports System.Text
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports VelnoLia.modCommon

Public Class clsDb
    ''' <summary>
    ''' Survives between calls: SelectData replaces it on every successful connection, and Find,
    ''' SelectDataTable and DTselect read it afterwards.
    ''' </summary>
    Dim db As DataTable ' select문으로 가져온 RecordSet
    ''' <summary>
    ''' Set only by Find, and left unchanged whenever Find returns False.
    ''' </summary>
    Dim rw As DataRow ' Find후에 선택된 Row

    ''' <summary>
    ''' Holds "MDB" or "SQL"; every method branches on these exact values, and any other value makes
    ''' Connect show an error and return False.
    ''' </summary>
    Dim mXdb As String 'DB타입
    Dim mXdbDir As String 'Mdb가 있는 Dir
    Dim mXdbFileName As String 'Mdb파일명
    Dim mXdbSource As String 'SqlServer ip
    Dim mXdbId As String 'SqlServer Id
    Dim mXdbDataBas As String 'SqlServer Database
    Dim mXdbpass As String 'SqlServer Password

    'MdbConnection
    Public MdbConn As OleDbConnection
    'SqlConnection
    Public SqlConn As SqlConnection

    Public Property Xdb() As String
        Get
            Return mXdb
        End Get
        Set(ByVal value As String)
            mXdb = value
        End Set
    End Property

    Public Property XdbDir() As String
        Get
            Return mXdbDir
        End Get
        Set(ByVal value As String)
            mXdbDir = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing until a Find call has succeeded.
    ''' </summary>
    Protected Friend ReadOnly Property Info() As DataRow
        Get
            Return rw
        End Get
    End Property

    ''' <summary>
    ''' Takes every connection setting from config and SetInfo; only the Access case sets a file
    ''' name, so its Data Source becomes directory plus file.
    ''' </summary>
    Protected Friend Sub New()

        Cf.aywu()
        ' The settings name the Access database "Access" (clsSetInfo.eDatabase), which Connect knows as "MDB".
        If config.XDB <> clsSetInfo.eDatabase.Access Then
            mXdb = "SQL"
            mXdbSource = SetInfo.XdbSource
            mXdbId = SetInfo.XdbId
            mXdbDataBas = SetInfo.XdbDataBas
            mXdbpass = SetInfo.Xdbpass

        Else
            mXdb = "MDB"
            mXdbDir = SetInfo.XdbDir
            mXdbFileName = SetInfo.XdbFileName

        End If

    End Sub

    ''' <summary>
    ''' Builds a SQL Server instance from explicit values instead of the stored settings.
    ''' </summary>
    Public Sub New(ByVal XdbSource As String, ByVal XdbDatabas As String, ByVal XdbId As String, ByVal XdbPass As String)

        Cf.aywu()

        mXdb = "SQL"
        mXdbSource = XdbSource
        mXdbId = XdbId
        mXdbDataBas = XdbDatabas
        mXdbpass = XdbPass

    End Sub

    ''' <summary>
    ''' Access variant whose mXdbFileName stays Nothing, so Connect uses XdbDir alone as the Data
    ''' Source and the argument has to be the full path of the database file.
    ''' </summary>
    Public Sub New(ByVal XdbDir As String)

        Cf.aywu()

        mXdb = "MDB"
        mXdbDir = XdbDir

    End Sub

    ''' <summary>
    ''' A probe: True only when a connection opens, and that connection is closed at once; when it
    ''' fails, Connect has already shown its own message.
    ''' </summary>
    Public Function CheckValidDb() As Boolean
        Try
            If Connect() = True Then
                Close()
                Return True
            Else
                Return False

            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs a query expected to return one value, mapping DBNull to 0 and a failed connection or
    ''' any exception to -1. ExecuteScalar gives Nothing when the query returns no rows, and that
    ''' Nothing is returned as is. Example: "select max(code) from T" on an empty table yields one
    ''' DBNull value and so 0.
    ''' </summary>
    Protected Friend Function FindScalar(ByVal QryStr As Object) As Object

        Dim sqlTemp As Object = 0

        Try

            If Connect() Then
                ' Replaces db with an empty table that nothing is loaded into, so DTselect after
                ' this method returns no rows.
                db = New DataTable

                If mXdb = "MDB" Then
                    Dim cmd As New OleDbCommand(CStr(QryStr), MdbConn)
                    cmd.CommandType = CommandType.Text
                    Dim ss = cmd.ExecuteScalar
                    If ss Is DBNull.Value Then
                        sqlTemp = 0
                    Else
                        sqlTemp = ss
                    End If

                ElseIf mXdb = "SQL" Then
                    Dim cmd As New SqlCommand(CStr(QryStr), SqlConn)
                    Dim ss = cmd.ExecuteScalar
                    If ss Is DBNull.Value Then
                        sqlTemp = 0
                    Else
                        sqlTemp = ss
                    End If

                End If

                Close()

                If sqlTemp Is DBNull.Value Then
                    Return 0
                Else
                    Return sqlTemp
                End If

            Else
                MessageBox.Show("프로그램을 다시 실행 해 주세요", "DataBase 접속에 실패하였습니다.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' -1 also comes from the Catch below, so the value alone does not tell a failed
                ' connection from a failed query.
                Return -1

            End If

        Catch ex As Exception
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Deletes by key: Code 5 and TableName "Item" give "Delete From Item where code = 5". Nothing
    ''' runs while cf.AAuu is True, and errors are shown in a message box, not returned.
    ''' </summary>
    Protected Friend Sub DeleteRow(ByVal Code As Integer, ByVal TableName As String)
        If cf.AAuu Then Exit Sub

        Dim QryStr As String = "Delete From " & TableName & " where code = " & Code

        If Connect() Then
            Try

                If mXdb = "MDB" Then
                    Dim cmd As New OleDbCommand(QryStr, MdbConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()


                ElseIf mXdb = "SQL" Then
                    Dim cmd As New SqlCommand(QryStr, SqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()


                End If

            Catch myException As Exception
                MessageBox.Show(myException.Message.ToString(), "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Try

            Close()
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the keyed overload, but runs the caller's complete statement unchanged.
    ''' </summary>
    Protected Friend Sub DeleteRow(ByVal Qry As String)

        If cf.AAuu Then Exit Sub

        If Connect() Then
            Try
                If mXdb = "MDB" Then
                    Dim cmd As New OleDbCommand(Qry, MdbConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                ElseIf mXdb = "SQL" Then
                    Dim cmd As New SqlCommand(Qry, SqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                End If
            Catch myException As Exception
                MessageBox.Show(myException.Message.ToString(), "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Close()
        End If

    End Sub

    ''' <summary>
    ''' insert
    ''' </summary>
    ''' <param name="Qry"></param>
    ''' <remarks></remarks>
    Protected Friend Sub InsertRow(ByVal Qry As String)

        ' Unlike the delete and copy methods, which stop when cf.AAuu is True, this one runs only
        ' when cf.OOuu is True and otherwise returns silently.
        If cf.OOuu Then

            If Connect() Then
                Try
                    If mXdb = "MDB" Then
                        Dim cmd As New OleDbCommand(Qry, MdbConn)
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()

                    ElseIf mXdb = "SQL" Then
                        Dim cmd As New SqlCommand(Qry, SqlConn)
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()

                    End If
                Catch myException As Exception
                    MessageBox.Show(myException.Message.ToString(), "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try

                Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' 인수로 지정된 테이블복사문을 실행한다.
    ''' </summary>
    ''' <param name="SourceTable"></param>
    ''' <param name="TargetTable"></param>
    ''' <remarks></remarks>
    Protected Friend Sub CopyTable(ByVal SourceTable As String, ByVal TargetTable As String, _
                                   Optional ByVal AllCopyData As Boolean = False)

        If cf.AAuu Then Exit Sub

        ' With AllCopyData False, Where 1=2 matches no row, so nothing is inserted; for "A","B"
        ' the text is "Insert  Into B Select * From A Where 1=2". With True every row of A is
        ' appended to B, whose columns must line up with A's by position, and B must already
        ' exist.
        Dim Sql As String = "Insert  Into " & TargetTable & " Select * From " & SourceTable & "" & _
                            IIf(AllCopyData = True, " ", " Where 1=2") & ""

        If Connect() Then
            Try
                If mXdb = "MDB" Then
                    Dim cmd As OleDbCommand
                    cmd = New OleDbCommand(Sql, MdbConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                ElseIf mXdb = "SQL" Then
                    Dim cmd As SqlCommand
                    cmd = New SqlCommand(Sql, SqlConn)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                End If
            Catch myException As Exception
                MessageBox.Show(myException.Message.ToString(), "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Close()
        End If

    End Sub

    ''' <summary>
    ''' True with rw set when exactly one row matches or the user picks one from the list; False for
    ''' no rows, a cancelled list or a failed query, and at once when cf.AAuu is True, since Exit
    ''' Function leaves the default False.
    ''' </summary>
    Protected Friend Function Find(ByVal SelectQryStr As String) As Boolean

        If cf.AAuu Then Exit Function

        If Not SelectData(SelectQryStr) Then Return False

        ' Several matches: the user chooses one in fmList, whose grid is bound to db.
        If db.Rows.Count > 1 Then
            Dim list As New fmList
            list.dgvList.DataSource = db

            If list.ShowDialog() = DialogResult.OK Then
                ' The first cell of the selected grid row is looked up again in db as a Code
                ' value, so the result set needs a Code column, and the lookup finds the intended
                ' row only when that column comes first.
                rw = db.Select(" Code = " & list.dgvList.SelectedRows(0).Cells(0).Value.ToString())(0)
                Return True
            End If
            Return False
        ElseIf db.Rows.Count = 1 Then

            rw = db.Rows(0)

            Return True

        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Returns the table object held in db, from the last SelectData or FindScalar call; Nothing
    ''' before any query.
    ''' </summary>
    Protected Friend Function DTselect() As DataTable

        Return db

    End Function


    ''' <summary>
    ''' Strips every single quote, so "O'Neil" becomes "ONeil".
    ''' </summary>
    Private Function SqlSaftyCheck(ByVal str As String) As String

        Return str.Replace("'", "")

    End Function


    ''' <summary>
    ''' Update
    ''' </summary>
    ''' <param name="Qry"></param>
    ''' <remarks></remarks>
    Public Function Update(ByVal Qry As String) As Boolean

        Dim sb As New StringBuilder(5000)
        ' True only when Connect succeeded and the command ran without throwing; the affected row
        ' count is not checked, so an update matching no rows still returns True.
        Dim RESULENT As Boolean = False

        If Connect() Then
            Try
                If mXdb = "MDB" Then
                    Dim cmd As New OleDbCommand(Qry, MdbConn)
                    cmd.ExecuteNonQuery()
                    RESULENT = True
                ElseIf mXdb = "SQL" Then
                    Dim cmd As New SqlCommand(Qry, SqlConn)
                    cmd.ExecuteNonQuery()
                    RESULENT = True
                Else
                    RESULENT = False
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())
                RESULENT = False
            End Try
            Close()
        Else
            RESULENT = False
        End If


        Return RESULENT

    End Function

    ''' <summary>
    ''' 인수로 지정된 SelectQryStr로 데이타 조회 select문에만 사용
    ''' </summary>
    ''' <param name="SelectQryStr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SelectDataTable(ByVal SelectQryStr As String) As Boolean

        ' True only when the query ran and returned at least one row; an empty result and a failed
        ' query both give False, and db holds whatever was loaded for DTselect.
        If SelectData(SelectQryStr) Then

            If db.Rows.Count <= 0 Then
                Return False
            Else
                Return True
            End If

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' 인수로 지정된 SQL문을 실행한 결과를 데이타세트에 담아서 리턴
    ''' </summary>
    ''' <param name="SelectQryStr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SelectData(ByVal SelectQryStr As String) As Boolean

        Dim resultGoodBad As Boolean

        ' When Connect fails the method returns before db is touched, so db and DTselect still
        ' show the previous result.
        If Connect() Then

            Try

                ' A fresh table on each call, so rows from earlier queries never mix in.
                db = New DataTable

                If mXdb = "MDB" Then
                    Dim myDataReader As OleDbDataReader
                    Dim cmd As New OleDbCommand(SelectQryStr, MdbConn)

                    myDataReader = cmd.ExecuteReader()

                    ' Load reads every row from the reader and builds the table's columns from the
                    ' reader's schema.
                    db.Load(myDataReader)
                    myDataReader.Close()

                ElseIf mXdb = "SQL" Then
                    Dim myDataReader As SqlDataReader
                    Dim cmd As New SqlCommand(SelectQryStr, SqlConn)

                    myDataReader = cmd.ExecuteReader()

                    db.Load(myDataReader)
                    myDataReader.Close()

                End If

                resultGoodBad = True

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString(), "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                resultGoodBad = False

            Finally
                ' Closes the connection on success and failure alike, so each successful Connect
                ' here is matched by a Close.
                Close()
            End Try

        Else
            Return False
        End If

        Return resultGoodBad

    End Function

    Public Function isExistTable(ByVal TableName As String) As Boolean
        ' Looks the name up among the keys built by GetTables; Collection key matching ignores
        ' case, so "Customer" and "CUSTOMER" both match, and a failed connection gives an empty
        ' collection and so False.
        Return GetTables.Contains(TableName.ToUpper)
    End Function

    ''' <summary>
    ''' Connection을 연 다음 XDB에 포함된 모든 테이블명을 Collection객체로 리턴한다.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' Connection을 열어서 작업 後 반드시 Close 해야함
    ''' </remarks>
    Private Function GetTables() As Collection
        ' Each name serves as both item and key; adding a key already present throws, and the
        ' empty Catch then returns whatever was collected before.
        Dim tbls As New Collection

        If Connect() Then

            Try

                If mXdb = "MDB" Then
                    ' The restriction array filters catalog, schema, table name and table type in
                    ' that order, so only rows whose type matches "Table" come back, and column 2
                    ' of each row is TABLE_NAME.
                    Dim sch1 As DataTable = MdbConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, _
                        New Object() {Nothing, Nothing, Nothing, "Table"})

                    For Each row As DataRow In sch1.Rows
                        tbls.Add(Convert.ToString(row(2)), Convert.ToString(row(2)))
                    Next

                ElseIf mXdb = "SQL" Then
                    ' sys.tables lists the user tables of the connected database only; each name
                    ' is uppercased and trimmed before it is stored.
                    Dim SelectQryStr As String = "select name from sys.tables"
                    Dim cmd As New SqlCommand(SelectQryStr, SqlConn)
                    Dim myDataReader As SqlDataReader
                    myDataReader = cmd.ExecuteReader()

                    While myDataReader.Read
                        tbls.Add(Convert.ToString(myDataReader.GetValue(0)).ToUpper.Trim, _
                                Convert.ToString(myDataReader.GetValue(0)).ToUpper.Trim)
                    End While
                    myDataReader.Close()
                End If

            Catch ex As Exception

            Finally
                Close()
            End Try

        End If

        Return tbls
    End Function
    ''' <summary>
    ''' Returns column metadata in two shapes: the Access branch gives the reader's schema table,
    ''' one row per column with ColumnName, DataType and similar fields, while the SQL branch gives
    ''' INFORMATION_SCHEMA.COLUMNS rows with COLUMN_NAME, DATA_TYPE and similar fields. Any failure
    ''' yields an empty table.
    ''' </summary>
    Public Function GetSchema(ByVal Tablename As String) As DataTable
        Dim dt As New DataTable


        If Connect() Then

            Try

                If mXdb = "MDB" Then

                    Dim Sql As OleDbCommand
                    Dim myDataReader As OleDbDataReader
                    Sql = New OleDbCommand(Tablename, MdbConn)
                    ' TableDirect takes the command text as a bare table name, and SchemaOnly
                    ' fetches the column layout without any rows.
                    Sql.CommandType = CommandType.TableDirect
                    myDataReader = Sql.ExecuteReader(CommandBehavior.SchemaOnly)
                    dt = myDataReader.GetSchemaTable()

                ElseIf mXdb = "SQL" Then
                    Dim cmd As SqlCommand
                    Dim myDataReader As SqlDataReader

                    cmd = New SqlCommand()
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS " & _
                                        "WHERE TABLE_NAME = @TableName"
                    ' The name is bound as a parameter and compared with TABLE_NAME, so a table of
                    ' that name in two schemas returns the columns of both.
                    cmd.Parameters.Add("@TableName", SqlDbType.VarChar, 40)
                    cmd.Parameters("@TableName").Value = Tablename
                    cmd.Connection = SqlConn
                    myDataReader = cmd.ExecuteReader()

                    dt = New DataTable("Table_Columns")
                    dt.Load(myDataReader)

                    myDataReader.Close()

                End If

            Catch ex As Exception

            Finally
                Close()
            End Try

        End If

        Return dt

    End Function


    ''' <summary>
    ''' Opens a new connection on every call and stores it in MdbConn or SqlConn, replacing the
    ''' previous object; callers pair each successful Connect with Close. Failures show a message
    ''' box and return False.
    ''' </summary>
    Public Function Connect() As Boolean
        Dim sStr As String

        If mXdb = "MDB" Then
            ' Directory and file name are joined with nothing between them, so XdbDir must end in
            ' a path separator when a file name is set: "Data\" and "Shop.mdb" give Data\Shop.mdb.
            sStr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source=" & mXdbDir & "" & mXdbFileName
            Try
                MdbConn = New OleDbConnection(sStr)
                MdbConn.Open()
                Connect = True

            Catch ex As Exception
                MessageBox.Show("DataBase 접속에 실패 하였습니다. 관리자에게 문의해 주세요." & ex.Message.ToString())
                Connect = False
            End Try
        ElseIf mXdb = "SQL" Then

            Dim pw As String = mXdbId
            Dim bb As String = ""

            ' The User ID written below is pw as it stands after this LOGO2015.ID클라우드 call, which
            ' receives pw, bb and mXdbSource.
            LOGO2015.ID클라우드(pw, bb, mXdbSource)

            sStr = "Data Source=" & mXdbSource & _
                   ";Initial Catalog=" & mXdbDataBas & _
                   ";Persist Security Info=True" & _
                   ";User ID=" & pw & _
                   ";Password=" & mXdbpass

            Try
                SqlConn = New SqlConnection(sStr)
                SqlConn.Open()
                Connect = True


            Catch ex As Exception
                MessageBox.Show("DataBase 접속에 실패 하였습니다. 관리자에게 문의해 주세요." & ex.Message.ToString())
                Connect = False
            End Try

        Else
            ' Reached when mXdb is neither "MDB" nor "SQL"; Connect is never assigned on this
            ' path, so it returns False.
            MessageBox.Show("프로그램을 다시 실행 해 주세요", "DataBase 접속에 실패하였습니다.", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        Return Connect

    End Function

    ''' <summary>
    ''' Closes the connection opened by the last Connect, and any mXdb other than "MDB" goes to
    ''' SqlConn; call it only after a successful Connect, since before the first Connect the chosen
    ''' field is Nothing.
    ''' </summary>
    Public Sub Close()
        If mXdb = "MDB" Then
            MdbConn.Close()
        Else
            SqlConn.Close()
        End If
    End Sub
End Class
