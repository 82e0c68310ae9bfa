''' <summary>
''' A sheet without a window for the web services and VatUtil: the named columns and rows of a
''' FarPoint sheet kept in a DataTable, reached the way the screens reach their grids, through
''' Cells(row, column).Text/.Value, RowCount and Pos(column name).
''' </summary>
Public Class Cfps

    Dim mTable As New DataTable

    ''' <summary>
    ''' One column for each row of Cols: Cols(i, 0) is the column's name, Cols(i, 1) its caption.
    ''' </summary>
    Public Sub New(ByVal Cols As String(,))
        Dim i As Integer
        For i = 0 To Cols.GetUpperBound(0)
            Dim col As DataColumn = mTable.Columns.Add(Cols(i, 0), GetType(Object))
            If Cols.GetUpperBound(1) >= 1 AndAlso Cols(i, 1) <> "" Then col.Caption = Cols(i, 1)
        Next
    End Sub

    ''' <summary>
    ''' The rows and columns as they stand, for handing the sheet on as a DataTable.
    ''' </summary>
    Public ReadOnly Property Table() As DataTable
        Get
            Return mTable
        End Get
    End Property

    ''' <summary>
    ''' Setting a larger count adds empty rows at the end; a smaller one drops rows from the end.
    ''' </summary>
    Public Property RowCount() As Integer
        Get
            Return mTable.Rows.Count
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            Do While mTable.Rows.Count < Value
                mTable.Rows.Add(mTable.NewRow())
            Loop
            Do While mTable.Rows.Count > Value
                mTable.Rows.RemoveAt(mTable.Rows.Count - 1)
            Loop
        End Set
    End Property

    ''' <summary>
    ''' The index of the column named ColName, -1 where the sheet has no such column.
    ''' </summary>
    Public Function Pos(ByVal ColName As String) As Integer
        Return mTable.Columns.IndexOf(ColName)
    End Function

    Public ReadOnly Property Cells(ByVal Row As Integer, ByVal Col As Integer) As CfpsCell
        Get
            Return New CfpsCell(mTable.Rows(Row), Col)
        End Get
    End Property

    ''' <summary>
    ''' One cell of a Cfps: Value is what was stored, Text the same as a string ("" for none).
    ''' </summary>
    Public Class CfpsCell
        Dim mRow As DataRow
        Dim mCol As Integer

        Friend Sub New(ByVal Row As DataRow, ByVal Col As Integer)
            mRow = Row
            mCol = Col
        End Sub

        Public Property Value() As Object
            Get
                If mRow.IsNull(mCol) Then Return Nothing
                Return mRow(mCol)
            End Get
            Set(ByVal Value As Object)
                If Value Is Nothing Then
                    mRow(mCol) = DBNull.Value
                Else
                    mRow(mCol) = Value
                End If
            End Set
        End Property

        Public Property Text() As String
            Get
                If mRow.IsNull(mCol) Then Return ""
                Return Convert.ToString(mRow(mCol))
            End Get
            Set(ByVal Value As String)
                If Value Is Nothing Then
                    mRow(mCol) = DBNull.Value
                Else
                    mRow(mCol) = Value
                End If
            End Set
        End Property
    End Class

End Class
