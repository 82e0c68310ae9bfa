' Stand-in for System.Data.OleDb.OleDbDataReader, OleDbDataAdapter, OleDbCommandBuilder (Access/Jet engine): rows come from SQLite typed as Access would type them.
Imports System.Collections
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Wraps SQLite's reader. A column's .NET type follows its declared type as Jet's would (int
    ''' is Int32, decimal Decimal, memo/text String, datetime DateTime, image Byte()); a numeric
    ''' expression is Decimal.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _command As OleDbCommand
        Private _inner As SqliteDataReader
        Private ReadOnly _behavior As CommandBehavior
        Private _types() As Type
        Private ReadOnly _sqliteCommand As SqliteCommand

        Friend Sub New(command As OleDbCommand, inner As SqliteDataReader, behavior As CommandBehavior, sqliteCommand As SqliteCommand)
            _command = command
            _inner = inner
            _behavior = behavior
            _sqliteCommand = sqliteCommand
        End Sub

        ''' <summary>The .NET type a declared column type reads as; Nothing when undeclared.</summary>
        Friend Shared Function TypeOfDeclared(decl As String) As Type
            If String.IsNullOrEmpty(decl) Then Return Nothing
            Dim t As String = decl.ToUpperInvariant
            Dim p As Integer = t.IndexOf("("c)
            If p >= 0 Then t = t.Substring(0, p)
            t = t.Trim
            If t.Contains(" ") Then t = t.Substring(0, t.IndexOf(" "c))
            Select Case t
                Case "INTEGER", "INT", "LONG", "COUNTER", "AUTOINCREMENT", "IDENTITY", "MEDIUMINT" : Return GetType(Integer)
                Case "SMALLINT", "SHORT", "INTEGER2" : Return GetType(Short)
                Case "TINYINT", "BYTE", "INTEGER1" : Return GetType(Byte)
                Case "BIGINT" : Return GetType(Long)
                Case "BIT", "YESNO", "LOGICAL", "BOOLEAN", "BOOL", "LOGICAL1" : Return GetType(Boolean)
                Case "DECIMAL", "NUMERIC", "MONEY", "SMALLMONEY", "CURRENCY", "DEC", "NUM" : Return GetType(Decimal)
                Case "DOUBLE", "FLOAT", "FLOAT8", "NUMBER", "REAL" : Return GetType(Double)
                Case "SINGLE", "FLOAT4", "IEEESINGLE" : Return GetType(Single)
                Case "DATETIME", "DATE", "TIME", "SMALLDATETIME", "TIMESTAMP", "DATETIME2" : Return GetType(DateTime)
                Case "IMAGE", "BINARY", "VARBINARY", "LONGBINARY", "OLEOBJECT", "BLOB", "GENERAL" : Return GetType(Byte())
                Case "GUID", "UNIQUEIDENTIFIER" : Return GetType(Guid)
            End Select
            Return GetType(String)
        End Function

        ''' <summary>The declared length of a text column ("nvarchar(50)" -> 50); -1 for long text and other types.</summary>
        Friend Shared Function SizeOfDeclared(decl As String) As Integer
            If String.IsNullOrEmpty(decl) Then Return -1
            Dim p As Integer = decl.IndexOf("("c)
            Dim t As String = decl.ToUpperInvariant
            If TypeOfDeclared(decl) IsNot GetType(String) Then Return -1
            If p < 0 Then Return If(t.StartsWith("TEXT") OrElse t.StartsWith("VARCHAR") OrElse t.StartsWith("NVARCHAR") OrElse t.StartsWith("CHAR") OrElse t.StartsWith("NCHAR"), 255, -1)
            Dim e As Integer = decl.IndexOfAny(New Char() {")"c, ","c}, p)
            Dim n As Integer
            If e > p AndAlso Integer.TryParse(decl.Substring(p + 1, e - p - 1).Trim, n) Then Return n
            Return -1
        End Function

        Private Function Types() As Type()
            If _types Is Nothing Then
                Dim a(_inner.FieldCount - 1) As Type
                For i As Integer = 0 To a.Length - 1
                    Dim decl As String = Nothing
                    Try
                        decl = _inner.GetDataTypeName(i)
                    Catch
                    End Try
                    a(i) = TypeOfDeclared(decl)
                    If a(i) Is Nothing Then
                        ' An expression: SQLite types it by its first value, so a number column is
                        ' Decimal, which holds both 0 and 1.5 of IIF(..., 1.5, 0) and COUNT's whole numbers.
                        Try
                            a(i) = _inner.GetFieldType(i)
                        Catch
                            a(i) = GetType(Object)
                        End Try
                        Select Case Type.GetTypeCode(a(i))
                            Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                                a(i) = GetType(Decimal)
                        End Select
                    End If
                Next
                _types = a
            End If
            Return _types
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return Types()(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Dim raw As Object
            Try
                raw = _inner.GetValue(ordinal)
            Catch ex As FormatException
                ' A text in a date column that is no date: the text itself.
                raw = _inner.GetString(ordinal)
            End Try
            If raw Is Nothing OrElse TypeOf raw Is DBNull Then Return DBNull.Value
            Dim t As Type = Types()(ordinal)
            If t Is raw.GetType OrElse t Is GetType(Object) Then Return raw
            Try
                If t Is GetType(Byte()) Then
                    If TypeOf raw Is String Then Return Text.Encoding.Unicode.GetBytes(CStr(raw))
                    Return raw
                End If
                If t Is GetType(Guid) Then Return New Guid(raw.ToString)
                If t Is GetType(DateTime) AndAlso TypeOf raw Is String Then
                    Dim d As DateTime
                    If JetFunctions.ToDate(raw, d) Then Return d
                    Return raw
                End If
                If t Is GetType(String) AndAlso TypeOf raw Is Double Then Return CDbl(raw).ToString(CultureInfo.InvariantCulture)
                If t Is GetType(String) AndAlso TypeOf raw Is DateTime Then Return JetFunctions.DateText(CDate(raw))
                If TypeOf raw Is String AndAlso CStr(raw).Trim = "" AndAlso t IsNot GetType(String) Then Return DBNull.Value
                If t Is GetType(Boolean) AndAlso TypeOf raw Is String Then Return Convert.ToDouble(raw, CultureInfo.InvariantCulture) <> 0
                Return Convert.ChangeType(raw, t, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return raw
            End Try
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function Read() As Boolean
            Try
                Return _inner.Read()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Overrides Function NextResult() As Boolean
            _types = Nothing
            Return _inner.NextResult()
        End Function

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _inner Is Nothing OrElse _inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _inner.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return CStr(GetValue(ordinal))(0)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Dim b() As Byte = CType(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return b.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, b.Length - dataOffset)))
            Array.Copy(b, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Dim s As String = GetString(ordinal)
            If buffer Is Nothing Then Return s.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, s.Length - dataOffset)))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As DateTime
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            ' Like the other typed getters here, this converts whatever GetValue returns. GetInt32
            ' on a Decimal or text column therefore still gives a number, where System.Data.OleDb
            ' throws InvalidCastException when the column's type differs from the one asked for.
            Return Convert.ToDecimal(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A Null is an InvalidCastException as in OLE DB; another value comes as its text.</summary>
        Public Overrides Function GetString(ordinal As Integer) As String
            Dim v As Object = GetValue(ordinal)
            If TypeOf v Is DBNull Then Throw New InvalidCastException("Specified cast is not valid.")
            ' CStr turns any non-Null value into text here, so a number or date column reads as a
            ' string. System.Data.OleDb throws InvalidCastException for a column that is not text.
            Return CStr(v)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me, (_behavior And CommandBehavior.CloseConnection) = CommandBehavior.CloseConnection)
        End Function

        ''' <summary>SQLite's schema table with DataType, ColumnSize, ProviderType and IsLong as Jet reports them.</summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Dim dt As DataTable = _inner.GetSchemaTable()
            If dt Is Nothing Then Return Nothing
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim row As DataRow = dt.Rows(i)
                Dim decl As String = Nothing
                Try
                    decl = _inner.GetDataTypeName(i)
                Catch
                End Try
                Dim t As Type = Types()(i)
                row("DataType") = t
                Dim size As Integer = SizeOfDeclared(decl)
                If t Is GetType(String) Then
                    row("ColumnSize") = If(size > 0, size, 536870910)
                    If dt.Columns.Contains("IsLong") Then row("IsLong") = size <= 0
                End If
                If dt.Columns.Contains("ProviderType") Then row("ProviderType") = CInt(OleDbTypeOf(t, size))
                If dt.Columns.Contains("NonVersionedProviderType") Then row("NonVersionedProviderType") = CInt(OleDbTypeOf(t, size))
            Next
            Return dt
        End Function

        Friend Shared Function OleDbTypeOf(t As Type, size As Integer) As OleDbType
            If t Is GetType(Integer) Then Return OleDbType.Integer
            If t Is GetType(Short) Then Return OleDbType.SmallInt
            If t Is GetType(Byte) Then Return OleDbType.UnsignedTinyInt
            If t Is GetType(Long) Then Return OleDbType.BigInt
            If t Is GetType(Boolean) Then Return OleDbType.Boolean
            If t Is GetType(Decimal) Then Return OleDbType.Decimal
            If t Is GetType(Double) Then Return OleDbType.Double
            If t Is GetType(Single) Then Return OleDbType.Single
            If t Is GetType(DateTime) Then Return OleDbType.Date
            If t Is GetType(Byte()) Then Return OleDbType.LongVarBinary
            If t Is GetType(Guid) Then Return OleDbType.Guid
            If t Is GetType(String) Then Return If(size > 0, OleDbType.VarWChar, OleDbType.LongVarWChar)
            Return OleDbType.Variant
        End Function

        Public Overrides Sub Close()
            If _inner Is Nothing Then Return
            _inner.Close()
            _inner = Nothing
            _sqliteCommand.Dispose()
            If (_behavior And CommandBehavior.CloseConnection) = CommandBehavior.CloseConnection AndAlso _command.Connection IsNot Nothing Then _command.Connection.Close()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdating As OleDbRowUpdatingEventHandler
        Public Event RowUpdated As OleDbRowUpdatedEventHandler

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            Me.SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        Protected Overrides Function CreateRowUpdatedEvent(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping) As RowUpdatedEventArgs
            Return New OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Function CreateRowUpdatingEvent(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping) As RowUpdatingEventArgs
            Return New OleDbRowUpdatingEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, CType(value, OleDbRowUpdatingEventArgs))
        End Sub

        Protected Overrides Sub OnRowUpdated(value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, CType(value, OleDbRowUpdatedEventArgs))
        End Sub

    End Class

    Public Delegate Sub OleDbRowUpdatingEventHandler(sender As Object, e As OleDbRowUpdatingEventArgs)
    Public Delegate Sub OleDbRowUpdatedEventHandler(sender As Object, e As OleDbRowUpdatedEventArgs)

    Public NotInheritable Class OleDbRowUpdatingEventArgs
        Inherits RowUpdatingEventArgs
        Public Sub New(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub
    End Class

    Public NotInheritable Class OleDbRowUpdatedEventArgs
        Inherits RowUpdatedEventArgs
        Public Sub New(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub
    End Class

    ''' <summary>Builds the INSERT, UPDATE and DELETE of an adapter's one-table SELECT, with "?" placeholders as Jet takes them.</summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub

        Public Sub New(adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        Public Shadows Property DataAdapter As OleDbDataAdapter
            Get
                Return CType(MyBase.DataAdapter, OleDbDataAdapter)
            End Get
            Set(value As OleDbDataAdapter)
                MyBase.DataAdapter = value
            End Set
        End Property

        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, datarow As DataRow, statementType As StatementType, whereClause As Boolean)
            CType(parameter, OleDbParameter).OleDbType = CType(CInt(datarow("ProviderType")), OleDbType)
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal.ToString(CultureInfo.InvariantCulture)
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim a As OleDbDataAdapter = CType(adapter, OleDbDataAdapter)
            ' The base calls this with its current adapter to let go of it, then with the new one.
            If a Is DataAdapter Then
                RemoveHandler a.RowUpdating, AddressOf OnRowUpdating
            Else
                AddHandler a.RowUpdating, AddressOf OnRowUpdating
            End If
        End Sub

        Private Sub OnRowUpdating(sender As Object, e As OleDbRowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub

    End Class

End Namespace
