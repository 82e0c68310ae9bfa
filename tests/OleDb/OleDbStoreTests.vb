' Checks the SQL forms and data-access behaviour the program's database code relies on, through
' the OleDb classes it uses. The constructor creates a brand-new .mdb file and the table T1, and
' Dispose deletes that file; xUnit builds a new instance for each test, so every test starts with
' an empty T1 whose counter begins at 1. The helpers Exec, Scalar and Fill each open and close
' their own connection per call, so a test sees every earlier call's rows as written. Tests that
' depend on one connection's state open it themselves, such as @@IDENTITY, transactions, open
' readers and typed parameters.
Imports System.Data.OleDb

''' <summary>
''' The rules the database jobs rest on, through the OleDb classes the program uses (stubs/OleDb
''' on SQLite): Access SQL forms, parameters, transactions, adapter updates, schema answers.
''' </summary>
Public Class OleDbStoreTests
    Implements IDisposable

    ''' <summary>
    ''' Path of this instance's database file; the GUID makes it unique, so tests running side by
    ''' side never share a file.
    ''' </summary>
    Private ReadOnly _file As String
    Private ReadOnly _connStr As String

    Public Sub New()
        _file = IO.Path.Combine(IO.Path.GetTempPath(), "oledb_" & Guid.NewGuid.ToString("N") & ".mdb")
        ' Every helper and most tests connect with this string; the path and case tests build
        ' other forms from _file instead.
        _connStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _file & ";Persist Security Info=False"
        Dim cat As New ADOX.CatalogClass
        ' Create makes the empty file. T1 follows at once: an identity key, a name of at most 10
        ' characters, a decimal, a memo and a date, which later tests read back by type and
        ' length.
        CType(cat, ADOX._Catalog).Create(_connStr)
        Exec("CREATE TABLE T1 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,NAME nvarchar(10) NOT NULL,EA decimal(18,4),MEMO1 memo,dDATE datetime)")
    End Sub

    ''' <summary>
    ''' Deletes only the main file; a test that makes a copy, such as the .bak one, deletes that
    ''' copy itself.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(_file)
    End Sub

    Private Function Exec(sql As String, ParamArray values() As Object) As Integer
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            Dim cmd As New OleDbCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@v" & i, values(i))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' The connection closes as the Using block ends, after ExecuteScalar has already produced the
    ''' first column of the first row.
    ''' </summary>
    Private Function Scalar(sql As String) As Object
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            Return New OleDbCommand(sql, conn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The adapter opens and closes its own connection from the string, so no connection outlives
    ''' the call.
    ''' </summary>
    Private Function Fill(sql As String) As DataTable
        Dim dt As New DataTable
        Dim da As New OleDb.OleDbDataAdapter(sql, _connStr)
        da.Fill(dt)
        Return dt
    End Function

    <Fact>
    Public Sub IdentityColumnNumbersRowsFromOne()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        Exec("INSERT INTO T1 (NAME) VALUES ('b')")
        Dim dt = Fill("SELECT AUTOKEY FROM T1 ORDER BY AUTOKEY")
        Assert.Equal(GetType(Integer), dt.Columns(0).DataType)
        Assert.Equal({1, 2}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray)
    End Sub

    <Fact>
    Public Sub MemoKeepsDigitsAsText()
        Exec("INSERT INTO T1 (NAME, MEMO1) VALUES ('a', '00123')")
        Assert.Equal("00123", Scalar("SELECT MEMO1 FROM T1"))
    End Sub

    <Fact>
    Public Sub TextComparesWithoutCaseAsInAccess()
        ' Stored as 'Kim' and searched as 'KIM'; a count of 1 shows text equality ignores case,
        ' which the joined update below also depends on.
        Exec("INSERT INTO T1 (NAME) VALUES ('Kim')")
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM T1 WHERE NAME = 'KIM'")))
    End Sub

    <Fact>
    Public Sub DecimalColumnReadsAsDecimal()
        Exec("INSERT INTO T1 (NAME, EA) VALUES ('a', ?)", 12.5D)
        Assert.Equal(12.5D, Scalar("SELECT EA FROM T1"))
    End Sub

    <Fact>
    Public Sub DateLiteralComparesWithStoredDates()
        ' The date literal is month/day/year, so #3/6/2024# falls between 5 March 10:00 ('a') and
        ' 7 March ('b'), and only 'a' qualifies. The second assertion shows the 10:00 time part
        ' survives storage.
        Exec("INSERT INTO T1 (NAME, dDATE) VALUES ('a', ?)", New DateTime(2024, 3, 5, 10, 0, 0))
        Exec("INSERT INTO T1 (NAME, dDATE) VALUES ('b', ?)", New DateTime(2024, 3, 7))
        Assert.Equal("a", Scalar("SELECT NAME FROM T1 WHERE dDATE < #3/6/2024#"))
        Assert.Equal(New DateTime(2024, 3, 5, 10, 0, 0), Scalar("SELECT dDATE FROM T1 WHERE NAME = 'a'"))
    End Sub

    <Fact>
    Public Sub TopBecomesLimitAlsoInsideSubquery()
        For Each n In {"a", "b", "c"}
            Exec("INSERT INTO T1 (NAME) VALUES (?)", n)
        Next
        ' Of the three rows, TOP 2 returns 2. TOP 100 PERCENT with DISTINCT must be accepted and
        ' return all 3. TOP 1 with a descending key inside IN picks key 3, which is 'c'.
        Assert.Equal(2, Fill("SELECT TOP 2 * FROM T1 ORDER BY NAME DESC").Rows.Count)
        Assert.Equal(3, Fill("SELECT DISTINCT TOP 100 PERCENT NAME FROM T1").Rows.Count)
        Assert.Equal("c", Scalar("SELECT NAME FROM T1 WHERE AUTOKEY IN (SELECT TOP 1 AUTOKEY FROM T1 ORDER BY AUTOKEY DESC)"))
    End Sub

    <Fact>
    Public Sub DeleteStarFromDeletesRows()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        ' The Access form with * is accepted, and the count of 1 comes back as the affected rows.
        Assert.Equal(1, Exec("DELETE * FROM T1"))
    End Sub

    <Fact>
    Public Sub DeleteWithoutFromDeletesRows()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        ' Access also accepts DELETE with neither * nor FROM; the trailing space is part of the
        ' text being tested.
        Assert.Equal(1, Exec("delete T1 "))
    End Sub

    <Fact>
    Public Sub SelectIntoMakesATableOfTheSameColumns()
        Exec("INSERT INTO T1 (NAME, EA) VALUES ('a', 1.5)")
        ' WHERE false copies T1's columns without its rows. The following INSERT…SELECT then fills
        ' T2, and AUTOKEY is still typed Integer with EA holding 1.5 as a Decimal.
        Exec("SELECT * INTO T2 FROM T1 WHERE false")
        Exec("INSERT INTO T2 SELECT * FROM T1")
        Dim dt = Fill("SELECT AUTOKEY, EA FROM T2")
        Assert.Equal(GetType(Integer), dt.Columns(0).DataType)
        Assert.Equal(1.5D, dt.Rows(0)(1))
    End Sub

    <Fact>
    Public Sub UpdateInnerJoinSetsFromTheJoinedRows()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        Exec("INSERT INTO T1 (NAME) VALUES ('b')")
        Exec("CREATE TABLE M (N nvarchar(10), V decimal(18,2))")
        Exec("INSERT INTO M VALUES ('B', 7)")
        ' M holds 'B' while T1 holds 'b', so the join matches only through case-insensitive
        ' comparison. 'a' finds no partner and keeps a null EA, and & turns that null into
        ' nothing, giving "a:".
        Exec("UPDATE T1 S INNER JOIN (SELECT N, V FROM M) X ON S.NAME = X.N SET S.EA=X.V WHERE S.AUTOKEY > 0")
        Assert.Equal({"a:", "b:7"}, Fill("SELECT NAME & ':' & EA FROM T1 ORDER BY NAME").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
    End Sub

    <Fact>
    Public Sub UpdateSetTakesTableQualifiedColumns()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        Exec("UPDATE T1 SET T1.NAME = 'q' WHERE T1.NAME IS NOT NULL")
        Assert.Equal("q", Scalar("SELECT NAME FROM T1"))
    End Sub

    <Fact>
    Public Sub AccessColumnNamesIndexAndDigitFirstWork()
        ' INDEX is a reserved word in many dialects and 1월분 starts with a digit; both must work
        ' unquoted. SUM returns the Decimal 2.
        Exec("CREATE TABLE K (INDEX int, 1월분 int)")
        Exec("INSERT INTO K (INDEX, 1월분) VALUES (1, 2)")
        Assert.Equal(2D, Scalar("SELECT SUM(1월분) FROM K WHERE INDEX = 1"))
    End Sub

    <Fact>
    Public Sub AtAtIdentityGivesTheNewKey()
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            Call New OleDbCommand("INSERT INTO T1 (NAME) VALUES ('a')", conn).ExecuteNonQuery()
            Call New OleDbCommand("INSERT INTO T1 (NAME) VALUES ('b')", conn).ExecuteNonQuery()
            ' @@IDENTITY is read on the connection that did both inserts, so it must give the
            ' second key, 2.
            Assert.Equal(2, CInt(New OleDbCommand("SELECT @@IDENTITY", conn).ExecuteScalar()))
        End Using
    End Sub

    ''' <summary>
    ''' Each row pairs an Access expression with its invariant-culture text result. Val reads the
    ''' leading 12.5, so adding 1 gives 13.5. InStr ignores case and finds 'C' at 3. 7 January 2024
    ''' is a Sunday and begins week 2. CInt rounds '2.5' to 2 and CLng rounds 3.5 to 4, giving 6.
    ''' </summary>
    <Theory>
    <InlineData("SELECT 'a' & 'b' & 1", "ab1")>
    <InlineData("SELECT ""x""", "x")>
    <InlineData("SELECT IIF(2 > 1, 'y', 'n')", "y")>
    <InlineData("SELECT Nz(NULL, 'z')", "z")>
    <InlineData("SELECT Val('12.5kg') + 1", "13.5")>
    <InlineData("SELECT Len('abc')", "3")>
    <InlineData("SELECT Left('abcd', 2) & Right('abcd', 1)", "abd")>
    <InlineData("SELECT Mid('abcdef', 2, 3)", "bcd")>
    <InlineData("SELECT UCase('ab')", "AB")>
    <InlineData("SELECT InStr(1, 'abcabc', 'C')", "3")>
    <InlineData("SELECT Format('2024-03-05 10:20:30', 'YYYYMMDD')", "20240305")>
    <InlineData("SELECT Format(7, '00')", "07")>
    <InlineData("SELECT Year('2024-03-05') * 10000 + Month('2024-03-05') * 100 + Day('2024-03-05')", "20240305")>
    <InlineData("SELECT DatePart('ww', '2024-01-07')", "2")>
    <InlineData("SELECT IIF(IsNull(NULL), 1, 0)", "1")>
    <InlineData("SELECT CInt('2.5') + CLng(3.5)", "6")>
    <InlineData("SELECT CStr(5) & CDbl('1.5')", "51.5")>
    Public Sub AccessExpressionForms(sql As String, expected As String)
        ' Invariant culture keeps the decimal point a '.', whatever the machine's locale.
        Assert.Equal(expected, Convert.ToString(Scalar(sql), Globalization.CultureInfo.InvariantCulture))
    End Sub

    <Fact>
    Public Sub NowAndDateAreToday()
        Assert.Equal(Format(Now, "yyyyMMdd"), Scalar("SELECT Format(NOW, 'YYYYMMDD')"))
        Assert.Equal(Today, CDate(Scalar("SELECT Date()")))
    End Sub

    <Fact>
    Public Sub QuestionMarksBindByPositionNotName()
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            ' The names are swapped on purpose: "first" under @EA lands in NAME and "2.5" under
            ' @NAME lands in EA, because ? binds by position.
            Dim cmd As New OleDbCommand("INSERT INTO T1 (NAME, EA) VALUES (?, ?)", conn)
            cmd.Parameters.Add("@EA", OleDbType.VarChar, 10).Value = "first"
            cmd.Parameters.Add("@NAME", OleDbType.Decimal).Value = "2.5"
            cmd.ExecuteNonQuery()
        End Using
        Assert.Equal("first", Scalar("SELECT NAME FROM T1 WHERE EA = 2.5"))
    End Sub

    <Fact>
    Public Sub NamedPlaceholderUsedTwiceTakesOneValue()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            ' @N appears twice but is added once, and both uses take "x" to give "xx". A statement
            ' with named placeholders therefore binds by name.
            Dim cmd As New OleDbCommand("UPDATE T1 SET NAME = @N & @N WHERE AUTOKEY = @K", conn)
            cmd.Parameters.AddWithValue("@N", "x")
            cmd.Parameters.AddWithValue("@K", 1)
            Assert.Equal(1, cmd.ExecuteNonQuery())
        End Using
        Assert.Equal("xx", Scalar("SELECT NAME FROM T1"))
    End Sub

    <Fact>
    Public Sub TextParameterIsCutToItsSize()
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            Dim cmd As New OleDbCommand("INSERT INTO T1 (NAME) VALUES (?)", conn)
            ' A declared size of 3 truncates "abcdef" to "abc" rather than raising an error.
            cmd.Parameters.Add("@NAME", Data.OleDb.OleDbType.VarChar, 3).Value = "abcdef"
            cmd.ExecuteNonQuery()
        End Using
        Assert.Equal("abc", Scalar("SELECT NAME FROM T1"))
    End Sub

    <Fact>
    Public Sub MissingOrUnsetParameterIsAnOleDbException()
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            Dim cmd As New OleDbCommand("INSERT INTO T1 (NAME) VALUES (?)", conn)
            ' First with no parameter at all, then with one whose Value was never set: both runs
            ' must raise OleDbException rather than inserting a null.
            Assert.Throws(Of OleDbException)(Sub() cmd.ExecuteNonQuery())
            cmd.Parameters.Add("@NAME", OleDbType.VarWChar, 10)
            Assert.Throws(Of OleDbException)(Sub() cmd.ExecuteNonQuery())
        End Using
    End Sub

    <Fact>
    Public Sub SqlErrorAndMissingFileAreOleDbExceptions()
        ' A misspelled keyword and a path with no file behind it must both surface as
        ' OleDbException; Open does not create the missing file.
        Assert.Throws(Of OleDbException)(Sub() Exec("SELEC * FROM T1"))
        Dim conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _file & ".none")
        Assert.Throws(Of OleDbException)(Sub() conn.Open())
    End Sub

    <Fact>
    Public Sub CommitKeepsAndRollbackDropsTheRows()
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            Dim tran As OleDbTransaction = conn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim cmd As New OleDbCommand("INSERT INTO T1 (NAME) VALUES ('kept')", conn, tran)
            cmd.ExecuteNonQuery()
            tran.Commit()
            ' A second transaction on the same connection after the commit; its rollback must
            ' leave only 'kept'.
            tran = conn.BeginTransaction()
            cmd = New OleDbCommand("INSERT INTO T1 (NAME) VALUES ('dropped')", conn, tran)
            cmd.ExecuteNonQuery()
            tran.Rollback()
        End Using
        Assert.Equal({"kept"}, Fill("SELECT NAME FROM T1").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
    End Sub

    <Fact>
    Public Sub AReaderLeftOpenDoesNotStopAWriteElsewhere()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        Using reading As New OleDbConnection(_connStr)
            reading.Open()
            ' The reader stays open on its own connection with a row already read while Exec
            ' writes through another one. The five-second limit catches a write that waits on the
            ' reader.
            Dim rd = New OleDbCommand("SELECT NAME FROM T1", reading).ExecuteReader()
            Assert.True(rd.Read())
            Dim watch = Diagnostics.Stopwatch.StartNew()
            Assert.Equal(1, Exec("INSERT INTO T1 (NAME) VALUES ('b')"))
            Assert.True(watch.Elapsed.TotalSeconds < 5)
            rd.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ACopyOfTheFileHoldsRowsOfClosedConnectionsWhileAnotherIsOpen()
        Dim copy As String = _file & ".bak"
        Using holder As New OleDbConnection(_connStr)
            ' The holder connection stays open throughout; Exec's connection has closed before the
            ' copy, so the copied file must already contain 'a'.
            holder.Open()
            Exec("INSERT INTO T1 (NAME) VALUES ('a')")
            IO.File.Copy(_file, copy, True)
        End Using
        Try
            Using c As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & copy)
                c.Open()
                Assert.Equal("a", New OleDbCommand("SELECT NAME FROM T1", c).ExecuteScalar())
            End Using
        Finally
            IO.File.Delete(copy)
        End Try
    End Sub

    <Fact>
    Public Sub AdapterUpdateWithCommandBuilderWritesInsertsEditsAndDeletes()
        Exec("INSERT INTO T1 (NAME, EA, dDATE) VALUES ('a', 1.1, ?)", New DateTime(2024, 1, 2, 3, 4, 5))
        Exec("INSERT INTO T1 (NAME) VALUES ('b')")
        Using conn As New OleDbConnection(_connStr)
            Dim da As New OleDbDataAdapter("SELECT * FROM T1", conn)
            ' The builder derives insert, update and delete commands from the SELECT. It relies on
            ' T1's primary key, AUTOKEY, to locate edited and deleted rows.
            Dim cb As New OleDbCommandBuilder(da)
            Dim dt As New DataTable
            da.Fill(dt)
            dt.Rows(0)("NAME") = "a2"
            dt.Rows(1).Delete()
            Dim r = dt.NewRow
            r("NAME") = "c"
            r("MEMO1") = "메모"
            dt.Rows.Add(r)
            ' Three changes give a count of 3: one edit ('a' to 'a2'), one delete ('b') and one
            ' insert ('c' with Korean memo text).
            Assert.Equal(3, da.Update(dt))
        End Using
        Dim back = Fill("SELECT NAME, MEMO1 FROM T1 ORDER BY AUTOKEY")
        Assert.Equal({"a2", "c"}, back.Rows.Cast(Of DataRow).Select(Function(x) CStr(x(0))).ToArray)
        Assert.Equal("메모", back.Rows(1)(1))
    End Sub

    <Fact>
    Public Sub FillSchemaGivesTypesAndTextLengths()
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("SELECT * FROM T1", _connStr)
        ' SchemaType.Source reports what the table declares: nvarchar(10) gives String with
        ' MaxLength 10, decimal gives Decimal, and the identity column gives AutoIncrement plus
        ' the single primary key.
        da.FillSchema(dt, SchemaType.Source)
        Assert.Equal(GetType(String), dt.Columns("NAME").DataType)
        Assert.Equal(10, dt.Columns("NAME").MaxLength)
        Assert.Equal(GetType(Decimal), dt.Columns("EA").DataType)
        Assert.True(dt.Columns("AUTOKEY").AutoIncrement)
        Assert.Equal("AUTOKEY", dt.PrimaryKey.Single.ColumnName)
    End Sub

    <Fact>
    Public Sub AlterTableAddsAndChangesColumnsKeepingRows()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        ' Lower-case ALTER statements must widen NAME to 50, add BIGO at 20, and leave the
        ' existing row 'a' intact.
        Exec("alter table T1 add BIGO nvarchar(20)")
        Exec("alter table T1 alter column NAME nvarchar(50)")
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("SELECT * FROM T1", _connStr)
        da.FillSchema(dt, SchemaType.Source)
        Assert.Equal(50, dt.Columns("NAME").MaxLength)
        Assert.Equal(20, dt.Columns("BIGO").MaxLength)
        Assert.Equal("a", Scalar("SELECT NAME FROM T1"))
    End Sub

    <Fact>
    Public Sub TablesSchemaListsUserTablesByNameInColumnTwo()
        Exec("INSERT INTO T1 (NAME) VALUES ('a')")
        ' Access type names (Text(10), Integer) are accepted alongside the nvarchar/int forms used
        ' for T1.
        Exec("CREATE TABLE PrintJun (MDate Text(10),MJunNo Integer,MSTATE Integer)")
        Using conn As New OleDbConnection(_connStr)
            conn.Open()
            Dim dt = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            ' Names come back with their original case in column 2, TABLE_NAME; sorting makes the
            ' comparison independent of listing order.
            Assert.Equal({"PrintJun", "T1"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r.ItemArray(2))).OrderBy(Function(s) s).ToArray)
            Assert.Equal("TABLE_NAME", dt.Columns(2).ColumnName)
            ' With no restriction, only T1 appears, because PrintJun declares no primary key.
            Dim pk = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Primary_Keys, Nothing)
            Assert.Equal({"T1"}, pk.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(2))).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub BackslashPathAndOtherCaseFindTheFile()
        ' Windows separators and an upper-cased file-name prefix must still open the same file,
        ' which the empty T1's count of 0 confirms.
        Dim winPath As String = _file.Replace("/", "\").Replace("oledb_", "OLEDB_")
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & winPath)
            conn.Open()
            Assert.Equal(0L, CLng(New OleDbCommand("SELECT COUNT(*) FROM T1", conn).ExecuteScalar()))
        End Using
    End Sub

    <Fact>
    Public Sub ServerModeDatabaseIsAFileInTheProgramFolder()
        ' A random eight-character suffix keeps runs apart. The test expects the SQLOLEDB catalog
        ' to become a file of that name in the program's base folder, which Finally deletes.
        Dim db As String = "OLEDBTEST" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, db)
        Try
            Using conn As New OleDbConnection("Provider=SQLOLEDB.1;Persist Security Info=True;Data Source=DR01;Initial Catalog=" & db & ";User ID=sa;Password=x")
                conn.Open()
                ' The dbo. owner prefix must be accepted both in CREATE TABLE and in the later
                ' SELECT.
                Call New OleDbCommand("CREATE TABLE dbo.X (A int)", conn).ExecuteNonQuery()
                Assert.Equal(0L, CLng(New OleDbCommand("SELECT COUNT(*) FROM dbo.X", conn).ExecuteScalar()))
            End Using
            Assert.True(IO.File.Exists(path))
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

End Class
