' Stand-in for System.Data.OleDb.OleDbCommand, OleDbParameter, OleDbParameterCollection, OleDbType (Access/Jet engine): runs the translated SQL on the connection's SQLite file.
Imports System.Collections
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable

        Private _text As String = ""
        Private _timeout As Integer = 30
        Private _type As CommandType = CommandType.Text
        Private _connection As OleDbConnection
        Private _transaction As OleDbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection
        Private _updatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Private _designTimeVisible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            _text = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            _text = cmdText
            _connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            _text = cmdText
            _connection = connection
            _transaction = transaction
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _timeout
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentException("Invalid CommandTimeout value " & value & "; the value must be >= 0.")
                _timeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _type
            End Get
            Set(value As CommandType)
                _type = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return _transaction
            End Get
            Set(value As OleDbTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(value As DbTransaction)
                _transaction = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _updatedRowSource
            End Get
            Set(value As UpdateRowSource)
                _updatedRowSource = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return _designTimeVisible
            End Get
            Set(value As Boolean)
                _designTimeVisible = value
            End Set
        End Property

        ''' <summary>
        ''' Does nothing in this stub, unlike System.Data.OleDb, where Prepare builds a prepared
        ''' version of the command on the provider and throws when the connection is not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>
        ''' Does nothing in this stub, unlike System.Data.OleDb, where Cancel tries to stop a
        ''' command that is running.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        ''' <summary>
        ''' DesignTimeVisible is not copied to the clone here, so the clone always starts as True;
        ''' the System.Data.OleDb clone copies it along with the other command settings.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New OleDbCommand(_text, _connection, _transaction)
            c.CommandType = _type
            c.CommandTimeout = _timeout
            c.UpdatedRowSource = _updatedRowSource
            For Each p As OleDbParameter In _parameters
                c.Parameters.Add(CType(p.Clone(), OleDbParameter))
            Next
            Return c
        End Function

        ''' <summary>The SQLite command for this command's text and parameters.</summary>
        Private Function Prepared(ByRef st As JetStatement) As SqliteCommand
            If _connection Is Nothing Then Throw New InvalidOperationException("ExecuteReader: Connection property has not been initialized.")
            Dim inner As SqliteConnection = _connection.OpenInner()
            If _text.Trim = "" Then Throw New InvalidOperationException("ExecuteReader: CommandText property has not been initialized")
            Dim sql As String = _text
            ' A table name or a stored query name runs as a SELECT of it.
            If _type = CommandType.TableDirect OrElse _type = CommandType.StoredProcedure Then sql = "SELECT * FROM [" & JetSql.Unbracket(_text.Trim) & "]"
            st = JetSql.Translate(sql, _connection.IsJet)
            Dim cmd As New SqliteCommand(st.Text, inner)
            If _connection.ActiveTransaction IsNot Nothing Then cmd.Transaction = _connection.ActiveTransaction.Inner
            cmd.CommandTimeout = _timeout
            ' Jet binds by position: the n-th placeholder takes the n-th parameter, whatever its name.
            For i As Integer = 0 To st.ParamNames.Count - 1
                If i >= _parameters.Count Then Throw New OleDbException("No value given for one or more required parameters.", Nothing)
                cmd.Parameters.Add(New SqliteParameter("@p" & (i + 1), _parameters(i).BoundValue()))
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim st As JetStatement = Nothing
            Dim cmd As SqliteCommand = Prepared(st)
            Try
                If st.AlterTable IsNot Nothing Then
                    _connection.AlterColumn(st)
                    Return 0
                End If
                Dim n As Integer = cmd.ExecuteNonQuery()
                ' Statements other than INSERT, UPDATE and DELETE answer -1.
                If IsDdl(st.Text) Then Return -1
                Return n
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Finally
                cmd.Dispose()
            End Try
        End Function

        Private Shared Function IsDdl(sql As String) As Boolean
            Dim s As String = sql.TrimStart.ToUpperInvariant
            Return s.StartsWith("CREATE") OrElse s.StartsWith("DROP") OrElse s.StartsWith("ALTER")
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = ExecuteReader()
                If r.Read() AndAlso r.FieldCount > 0 Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim st As JetStatement = Nothing
            Dim cmd As SqliteCommand = Prepared(st)
            Try
                Return New OleDbDataReader(Me, cmd.ExecuteReader(behavior), behavior, cmd)
            Catch ex As SqliteException
                cmd.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

    End Class

    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        IDispatch = 9
        [Error] = 10
        [Boolean] = 11
        [Variant] = 12
        IUnknown = 13
        [Decimal] = 14
        TinyInt = 16
        UnsignedTinyInt = 17
        UnsignedSmallInt = 18
        UnsignedInt = 19
        BigInt = 20
        UnsignedBigInt = 21
        Filetime = 64
        Guid = 72
        Binary = 128
        [Char] = 129
        WChar = 130
        Numeric = 131
        DBDate = 133
        DBTime = 134
        DBTimeStamp = 135
        PropVariant = 138
        VarNumeric = 139
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
        LongVarBinary = 205
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        Implements ICloneable

        Private _name As String = ""
        Private _type As OleDbType = OleDbType.VarWChar
        Private _typeSet As Boolean
        Private _direction As ParameterDirection = ParameterDirection.Input
        Private _nullable As Boolean
        Private _size As Integer
        Private _sourceColumn As String = ""
        Private _sourceVersion As DataRowVersion = DataRowVersion.Current
        Private _nullMapping As Boolean
        Private _value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            _name = name
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            _name = name
            OleDbType = dataType
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer)
            Me.New(name, dataType)
            _size = size
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, srcColumn As String)
            Me.New(name, dataType, size)
            _sourceColumn = srcColumn
        End Sub

        Public Property OleDbType As OleDbType
            Get
                If Not _typeSet AndAlso _value IsNot Nothing Then Return TypeOfValue(_value)
                Return _type
            End Get
            Set(value As OleDbType)
                _type = value
                _typeSet = True
            End Set
        End Property

        ''' <summary>
        ''' A DateTime value is inferred as OleDbType.Date here, while System.Data.OleDb infers
        ''' DBTimeStamp for it; code that reads OleDbType after only setting Value sees Date in this
        ''' stub.
        ''' </summary>
        Private Shared Function TypeOfValue(v As Object) As OleDbType
            Select Case Type.GetTypeCode(v.GetType)
                Case TypeCode.Boolean : Return OleDbType.Boolean
                Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
                Case TypeCode.Int16 : Return OleDbType.SmallInt
                Case TypeCode.Int32 : Return OleDbType.Integer
                Case TypeCode.Int64 : Return OleDbType.BigInt
                Case TypeCode.Single : Return OleDbType.Single
                Case TypeCode.Double : Return OleDbType.Double
                Case TypeCode.Decimal : Return OleDbType.Decimal
                Case TypeCode.DateTime : Return OleDbType.Date
                Case TypeCode.String : Return OleDbType.VarWChar
            End Select
            If TypeOf v Is Byte() Then Return OleDbType.VarBinary
            If TypeOf v Is Guid Then Return OleDbType.Guid
            Return OleDbType.Variant
        End Function

        Public Overrides Property DbType As DbType
            Get
                Select Case OleDbType
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.TinyInt : Return DbType.SByte
                    Case OleDbType.UnsignedTinyInt : Return DbType.Byte
                    Case OleDbType.SmallInt : Return DbType.Int16
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.BigInt : Return DbType.Int64
                    Case OleDbType.Single : Return DbType.Single
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Currency : Return DbType.Currency
                    Case OleDbType.Decimal, OleDbType.Numeric, OleDbType.VarNumeric : Return DbType.Decimal
                    Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp, OleDbType.Filetime : Return DbType.DateTime
                    Case OleDbType.DBTime : Return DbType.Time
                    Case OleDbType.Guid : Return DbType.Guid
                    Case OleDbType.Binary, OleDbType.VarBinary, OleDbType.LongVarBinary : Return DbType.Binary
                    Case OleDbType.Char, OleDbType.VarChar, OleDbType.LongVarChar : Return DbType.AnsiString
                    Case OleDbType.Variant : Return DbType.Object
                End Select
                Return DbType.String
            End Get
            Set(value As DbType)
                Select Case value
                    Case DbType.Boolean : OleDbType = OleDbType.Boolean
                    Case DbType.Byte : OleDbType = OleDbType.UnsignedTinyInt
                    Case DbType.SByte : OleDbType = OleDbType.TinyInt
                    Case DbType.Int16 : OleDbType = OleDbType.SmallInt
                    Case DbType.Int32 : OleDbType = OleDbType.Integer
                    Case DbType.Int64 : OleDbType = OleDbType.BigInt
                    Case DbType.Single : OleDbType = OleDbType.Single
                    Case DbType.Double : OleDbType = OleDbType.Double
                    Case DbType.Currency : OleDbType = OleDbType.Currency
                    Case DbType.Decimal, DbType.VarNumeric : OleDbType = OleDbType.Decimal
                    Case DbType.Date, DbType.DateTime, DbType.DateTime2, DbType.DateTimeOffset : OleDbType = OleDbType.DBTimeStamp
                    Case DbType.Time : OleDbType = OleDbType.DBTime
                    Case DbType.Guid : OleDbType = OleDbType.Guid
                    Case DbType.Binary : OleDbType = OleDbType.VarBinary
                    Case DbType.AnsiString, DbType.AnsiStringFixedLength : OleDbType = OleDbType.VarChar
                    Case DbType.Object : OleDbType = OleDbType.Variant
                    Case Else : OleDbType = OleDbType.VarWChar
                End Select
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _type = OleDbType.VarWChar
            _typeSet = False
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direction
            End Get
            Set(value As ParameterDirection)
                _direction = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return _nullable
            End Get
            Set(value As Boolean)
                _nullable = value
            End Set
        End Property

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return _size
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentException("Invalid parameter Size value '" & value & "'. The value must be greater than or equal to 0.")
                _size = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return _nullMapping
            End Get
            Set(value As Boolean)
                _nullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
            End Set
        End Property

        Public Shadows Property Precision As Byte
        Public Shadows Property Scale As Byte

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim p As New OleDbParameter(_name, _type, _size, _sourceColumn)
            p._typeSet = _typeSet
            p._direction = _direction
            p._nullable = _nullable
            p._sourceVersion = _sourceVersion
            p._nullMapping = _nullMapping
            p._value = If(TypeOf _value Is ICloneable, CType(_value, ICloneable).Clone(), _value)
            p.Precision = Precision
            p.Scale = Scale
            Return p
        End Function

        Public Overrides Function ToString() As String
            Return _name
        End Function

        ''' <summary>
        ''' The value as the provider sends it: converted to the parameter's type, text cut to Size,
        ''' a date as the text SQLite keeps. A value never set is refused, as the provider does.
        ''' </summary>
        Friend Function BoundValue() As Object
            If _value Is Nothing Then Throw New OleDbException("Parameter " & _name & " has no default value.", Nothing)
            If TypeOf _value Is DBNull Then Return DBNull.Value
            Try
                Select Case OleDbType
                    Case OleDbType.Boolean : Return If(Convert.ToBoolean(_value, CultureInfo.CurrentCulture), 1L, 0L)
                    Case OleDbType.TinyInt, OleDbType.UnsignedTinyInt, OleDbType.SmallInt, OleDbType.Integer,
                         OleDbType.BigInt, OleDbType.UnsignedSmallInt, OleDbType.UnsignedInt, OleDbType.UnsignedBigInt
                        If TypeOf _value Is Boolean Then Return If(CBool(_value), -1L, 0L)
                        Return Convert.ToInt64(If(TypeOf _value Is String, Convert.ToDecimal(_value, CultureInfo.CurrentCulture), _value), CultureInfo.CurrentCulture)
                    Case OleDbType.Single, OleDbType.Double
                        Return Convert.ToDouble(_value, CultureInfo.CurrentCulture)
                    Case OleDbType.Decimal, OleDbType.Numeric, OleDbType.VarNumeric, OleDbType.Currency
                        Return Convert.ToDecimal(_value, CultureInfo.CurrentCulture)
                    Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp, OleDbType.DBTime, OleDbType.Filetime
                        Return JetFunctions.DateText(Convert.ToDateTime(_value, CultureInfo.CurrentCulture))
                    Case OleDbType.Binary, OleDbType.VarBinary, OleDbType.LongVarBinary
                        Return _value
                    Case OleDbType.Guid
                        Return _value.ToString
                    Case OleDbType.Char, OleDbType.VarChar, OleDbType.LongVarChar, OleDbType.WChar, OleDbType.VarWChar, OleDbType.LongVarWChar, OleDbType.BSTR
                        Dim s As String = If(TypeOf _value Is DateTime, JetFunctions.DateText(CDate(_value)), Convert.ToString(_value, CultureInfo.CurrentCulture))
                        If _size > 0 AndAlso s.Length > _size Then s = s.Substring(0, _size)
                        Return s
                End Select
            Catch ex As FormatException
                Throw New InvalidCastException("Failed to convert parameter value from a " & _value.GetType.Name & " to a " & OleDbType.ToString & ".", ex)
            End Try
            If TypeOf _value Is DateTime Then Return JetFunctions.DateText(CDate(_value))
            Return _value
        End Function

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Friend Sub New()
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(value As OleDbParameter)
                _items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As OleDbParameter
            Get
                Dim i As Integer = IndexOf(parameterName)
                If i < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
                Return _items(i)
            End Get
            Set(value As OleDbParameter)
                Dim i As Integer = IndexOf(parameterName)
                If i < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
                _items(i) = value
            End Set
        End Property

        ''' <summary>
        ''' The same parameter can be added twice, or to more than one collection, here;
        ''' System.Data.OleDb throws ArgumentException when a parameter already belongs to a
        ''' collection.
        ''' </summary>
        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
            _items.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType, size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size))
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType, size As Integer, sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size, sourceColumn))
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(CType(v, OleDbParameter))
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            For i As Integer = 0 To _items.Count - 1
                If String.Equals(_items(i).ParameterName, parameterName, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>
        ''' A Nothing value is inserted as it is in this stub, while System.Data.OleDb throws
        ''' ArgumentNullException.
        ''' </summary>
        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        ''' <summary>
        ''' A parameter that is not in the list is ignored here, while System.Data.OleDb throws
        ''' ArgumentException for it.
        ''' </summary>
        Public Overrides Sub Remove(value As Object)
            _items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        ''' <summary>
        ''' An unknown name gives index -1, so List.RemoveAt throws ArgumentOutOfRangeException
        ''' here; System.Data.OleDb throws IndexOutOfRangeException naming the parameter.
        ''' </summary>
        Public Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            Item(parameterName) = CType(value, OleDbParameter)
        End Sub

    End Class

End Namespace
