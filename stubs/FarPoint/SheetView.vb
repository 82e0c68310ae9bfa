' Stands in for the FarPoint Spread grid: a sheet (its cells, headers, sizes, spans, selection, active cell and sort).
Namespace FarPoint.Win.Spread

    Public Enum OperationMode
        Normal = 0
        [ReadOnly]
        RowMode
        SingleSelect
        MultiSelect
        ExtendedSelect
    End Enum

    Public Enum HeaderAutoText
        Blank = 0
        Numbers
        Letters
    End Enum

    Public Enum GridLines
        None = 0
        Horizontal
        Vertical
        Both
    End Enum

    Public Enum GridLineType
        None = 0
        Flat
    End Enum

    Public Enum SelectionBlockOptions
        None = 0
        Cells = 1
        Rows = 2
        Columns = 4
        Sheet = 8
    End Enum

    Public Enum SelectionStyles
        None = 0
        SelectionColors = 1
    End Enum

    <Serializable>
    Public Class GridLine
        Public Sub New(ByVal type As GridLineType)
            Me.New(type, Color.Empty)
        End Sub
        Public Sub New(ByVal type As GridLineType, ByVal color As Color)
            Me.Type = type : Me.Color = color
        End Sub
        ''' <summary>
        ''' This stub drops highlightColor, shadowColor and width, keeping only the type and colour,
        ''' while Spread's GridLine keeps them all.
        ''' </summary>
        Public Sub New(ByVal type As GridLineType, ByVal color As Color, ByVal highlightColor As Color, ByVal shadowColor As Color, ByVal width As Integer)
            Me.New(type, color)
        End Sub
        Public ReadOnly Property Type As GridLineType
        Public ReadOnly Property Color As Color
    End Class

    <Serializable>
    Public Class SheetSkin
        ''' <summary>
        ''' This stub stores neither the alternate colours nor the five flags, while Spread's
        ''' SheetSkin keeps and applies them.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal backColor As Color, ByVal cellBackColor As Color, ByVal cellForeColor As Color, ByVal gridLineColor As Color, ByVal gridLines As GridLines,
                       ByVal headerBackColor As Color, ByVal headerForeColor As Color, ByVal selectionBackColor As Color, ByVal selectionForeColor As Color, ByVal alternateBackColor As Color, ByVal alternateForeColor As Color,
                       ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean, ByVal flag4 As Boolean, ByVal flag5 As Boolean)
            Me.Name = name : Me.BackColor = backColor : Me.CellBackColor = cellBackColor : Me.CellForeColor = cellForeColor
            Me.GridLineColor = gridLineColor : Me.GridLines = gridLines
            Me.HeaderBackColor = headerBackColor : Me.HeaderForeColor = headerForeColor
            Me.SelectionBackColor = selectionBackColor : Me.SelectionForeColor = selectionForeColor
        End Sub
        Public Property Name As String
        Public Property BackColor As Color
        Public Property CellBackColor As Color
        Public Property CellForeColor As Color
        Public Property GridLineColor As Color
        Public Property GridLines As GridLines
        Public Property HeaderBackColor As Color
        Public Property HeaderForeColor As Color
        Public Property SelectionBackColor As Color
        Public Property SelectionForeColor As Color
    End Class

    ''' Sort key for SortRows: a column, its direction and the comparer.
    <Serializable>
    Public Class SortInfo
        Public Sub New(ByVal index As Integer, ByVal ascending As Boolean)
            Me.New(index, ascending, Collections.Comparer.Default)
        End Sub
        Public Sub New(ByVal index As Integer, ByVal ascending As Boolean, ByVal comparer As IComparer)
            Me.Index = index : Me.Ascending = ascending : Me.Comparer = comparer
        End Sub
        Public Property Index As Integer
        Public Property Ascending As Boolean
        Public Property Comparer As IComparer
    End Class

    ''' The column header of a sheet: its rows of label cells over the sheet's columns.
    <Serializable>
    Public Class ColumnHeader
        Friend ReadOnly Area As Area
        Friend Sub New(ByVal area As Area)
            Me.Area = area
        End Sub
        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Area)
            End Get
        End Property
        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Area)
            End Get
        End Property
        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Area)
            End Get
        End Property
        Public ReadOnly Property DefaultStyle As NamedStyle
            Get
                Return Area.DefaultStyle
            End Get
        End Property
        Public Property RowCount As Integer
            Get
                Return Area.RowCount
            End Get
            Set(ByVal v As Integer)
                Area.Sheet.SetColumnHeaderRowCount(v)
            End Set
        End Property
        Public Property AutoText As HeaderAutoText
            Get
                Return Area.Sheet.ColumnAutoText
            End Get
            Set(ByVal v As HeaderAutoText)
                Area.Sheet.ColumnAutoText = v : Area.Sheet.NotifyChanged(True)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return Area.Sheet.ColumnHeaderVisible
            End Get
            Set(ByVal v As Boolean)
                Area.Sheet.ColumnHeaderVisible = v
            End Set
        End Property
    End Class

    ''' The row header of a sheet: its columns of label cells beside the sheet's rows.
    <Serializable>
    Public Class RowHeader
        Friend ReadOnly Area As Area
        Friend Sub New(ByVal area As Area)
            Me.Area = area
        End Sub
        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Area)
            End Get
        End Property
        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Area)
            End Get
        End Property
        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Area)
            End Get
        End Property
        Public ReadOnly Property DefaultStyle As NamedStyle
            Get
                Return Area.DefaultStyle
            End Get
        End Property
        Public Property Visible As Boolean
            Get
                Return Area.Sheet.RowHeaderVisible
            End Get
            Set(ByVal v As Boolean)
                Area.Sheet.RowHeaderVisible = v
            End Set
        End Property
    End Class

    <Serializable>
    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize
        Friend Data As Area
        Friend ColumnHeaderArea As Area
        Friend RowHeaderArea As Area
        Friend ColumnAutoText As HeaderAutoText = HeaderAutoText.Letters
        Friend Selections As New List(Of Rectangle)   ' X column, Y row, Width columns, Height rows
        Private _activeRow, _activeColumn As Integer
        Private _columnHeaderVisible As Boolean = True
        Private _rowHeaderVisible As Boolean = True
        Private _protect As Boolean = True
        <NonSerialized> Friend Owner As FpSpread
        Friend Suspended As Integer

        ''' Raised when cells change (False) or the layout of rows and columns changes (True).
        <NonSerialized> Friend Event Changed(ByVal layout As Boolean)

        Public Sub New()
            Reset()
        End Sub

        Public Sub Reset()
            Data = New Area(Me, 0)
            ColumnHeaderArea = New Area(Me, 1)
            RowHeaderArea = New Area(Me, 2)
            Dim rowInfos As New List(Of LineInfo), colInfos As New List(Of LineInfo)
            Dim defRow As New LineInfo, defCol As New LineInfo
            Data.RowInfos = rowInfos : Data.ColInfos = colInfos : Data.DefaultRow = defRow : Data.DefaultCol = defCol
            ColumnHeaderArea.RowInfos = New List(Of LineInfo) : ColumnHeaderArea.DefaultRow = New LineInfo
            ColumnHeaderArea.ColInfos = colInfos : ColumnHeaderArea.DefaultCol = defCol
            RowHeaderArea.RowInfos = rowInfos : RowHeaderArea.DefaultRow = defRow
            RowHeaderArea.ColInfos = New List(Of LineInfo) : RowHeaderArea.DefaultCol = New LineInfo
            ColumnHeaderArea.SetRowCount(1) : ColumnHeaderArea.RowInfos.Add(Nothing)
            RowHeaderArea.SetColumnCount(1) : RowHeaderArea.ColInfos.Add(Nothing)
            ColumnAutoText = HeaderAutoText.Letters
            Selections.Clear()
            _activeRow = 0 : _activeColumn = 0
            SetColumnCount(5)
            SetRowCount(3)
            NotifyChanged(True)
        End Sub

        Friend Sub NotifyChanged(ByVal layout As Boolean)
            If Suspended > 0 Then Return
            RaiseEvent Changed(layout)
        End Sub

        Private Shared Sub Resize(ByVal l As List(Of LineInfo), ByVal n As Integer)
            While l.Count < n : l.Add(Nothing) : End While
            If l.Count > n Then l.RemoveRange(n, l.Count - n)
        End Sub

        Private Sub SetRowCount(ByVal n As Integer)
            Data.SetRowCount(n) : RowHeaderArea.SetRowCount(n) : Resize(Data.RowInfos, n)
        End Sub

        Private Sub SetColumnCount(ByVal n As Integer)
            Data.SetColumnCount(n) : ColumnHeaderArea.SetColumnCount(n) : Resize(Data.ColInfos, n)
        End Sub

        Friend Sub SetColumnHeaderRowCount(ByVal n As Integer)
            ColumnHeaderArea.SetRowCount(n) : Resize(ColumnHeaderArea.RowInfos, n) : NotifyChanged(True)
        End Sub

        Friend Function AutoColumnLabel(ByVal c As Integer) As String
            Select Case ColumnAutoText
                Case HeaderAutoText.Numbers : Return CStr(c + _startCol)
                Case HeaderAutoText.Letters
                    Dim s = "", n = c + _startCol
                    While n > 0
                        s = ChrW(AscW("A"c) + (n - 1) Mod 26) & s : n = (n - 1) \ 26
                    End While
                    Return s
            End Select
            Return ""
        End Function

        Public Property SheetName As String = "Sheet1"
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property AutoUpdateNotes As Boolean
        Public Property Visible As Boolean = True
        Public Property FrozenColumnCount As Integer
        Public Property FrozenRowCount As Integer
        ' kept for the sheet; the stand-in view pins no rows at its bottom
        Public Property FrozenTrailingRowCount As Integer
        Public Property SelectionPolicy As Model.SelectionPolicy = Model.SelectionPolicy.MultiRange
        Public Property SelectionUnit As Model.SelectionUnit
        Public Property SelectionBackColor As Color = Color.Empty
        Public Property SelectionStyle As SelectionStyles
        Public Property ActiveSkin As SheetSkin
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Public Property GrayAreaBackColor As Color
        Public Property PrintInfo As New PrintInfo

        Public Property OperationMode As OperationMode
            Get
                Return _operationMode
            End Get
            Set(ByVal v As OperationMode)
                _operationMode = v : NotifyChanged(True)
            End Set
        End Property
        Private _operationMode As OperationMode

        Public Property Protect As Boolean
            Get
                Return _protect
            End Get
            Set(ByVal v As Boolean)
                _protect = v : NotifyChanged(True)
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return Data.RowCount
            End Get
            Set(ByVal v As Integer)
                SetRowCount(v) : NotifyChanged(True)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Data.ColumnCount
            End Get
            Set(ByVal v As Integer)
                SetColumnCount(v) : NotifyChanged(True)
            End Set
        End Property

        Public Property ColumnHeaderRowCount As Integer
            Get
                Return ColumnHeaderArea.RowCount
            End Get
            Set(ByVal v As Integer)
                SetColumnHeaderRowCount(v)
            End Set
        End Property

        Public Property RowHeaderColumnCount As Integer
            Get
                Return RowHeaderArea.ColumnCount
            End Get
            Set(ByVal v As Integer)
                RowHeaderArea.SetColumnCount(v) : Resize(RowHeaderArea.ColInfos, v) : NotifyChanged(True)
            End Set
        End Property

        Public Property ColumnHeaderVisible As Boolean
            Get
                Return _columnHeaderVisible
            End Get
            Set(ByVal v As Boolean)
                _columnHeaderVisible = v : NotifyChanged(True)
            End Set
        End Property

        Public Property RowHeaderVisible As Boolean
            Get
                Return _rowHeaderVisible
            End Get
            Set(ByVal v As Boolean)
                _rowHeaderVisible = v : NotifyChanged(True)
            End Set
        End Property

        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Data)
            End Get
        End Property

        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Data)
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Data)
            End Get
        End Property

        Public ReadOnly Property ColumnHeader As ColumnHeader
            Get
                Return New ColumnHeader(ColumnHeaderArea)
            End Get
        End Property

        Public ReadOnly Property RowHeader As RowHeader
            Get
                Return New RowHeader(RowHeaderArea)
            End Get
        End Property

        Public Property DefaultStyle As NamedStyle
            Get
                Return Data.DefaultStyle
            End Get
            Set(ByVal v As NamedStyle)
                Data.DefaultStyle = If(v, New NamedStyle(""))
                Data.DefaultStyle.Owner = Me
                NotifyChanged(True)
            End Set
        End Property

        ' ---- active cell and selection ----

        Public Property ActiveRowIndex As Integer
            Get
                Return _activeRow
            End Get
            Set(ByVal v As Integer)
                SetActiveCell(v, _activeColumn)
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return _activeColumn
            End Get
            Set(ByVal v As Integer)
                SetActiveCell(_activeRow, v)
            End Set
        End Property

        Public ReadOnly Property ActiveRow As Row
            Get
                Return New Row(Data, _activeRow)
            End Get
        End Property

        Public Sub SetActiveCell(ByVal row As Integer, ByVal column As Integer)
            _activeRow = row : _activeColumn = column
            If Owner IsNot Nothing Then Owner.ShowActiveCellOf(Me)
        End Sub

        ' Called by the control when the user moves the current cell.
        Friend Sub SetActiveFromView(ByVal row As Integer, ByVal column As Integer)
            _activeRow = row : _activeColumn = column
        End Sub

        Public Sub AddSelection(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            If SelectionPolicy = Model.SelectionPolicy.Single OrElse SelectionPolicy = Model.SelectionPolicy.Range Then Selections.Clear()
            If row < 0 Then row = 0 : rowCount = Math.Max(RowCount, 1)
            If column < 0 Then column = 0 : columnCount = Math.Max(ColumnCount, 1)
            Selections.Add(New Rectangle(column, row, Math.Max(columnCount, 1), Math.Max(rowCount, 1)))
            NotifyChanged(True)
        End Sub

        Public Sub ClearSelection()
            Selections.Clear()
            NotifyChanged(True)
        End Sub

        Public Sub RemoveSelection(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            Dim block As New Rectangle(column, row, Math.Max(columnCount, 1), Math.Max(rowCount, 1))
            Selections.RemoveAll(Function(s) s.IntersectsWith(block))
            NotifyChanged(True)
        End Sub

        Public Function IsSelected(ByVal row As Integer, ByVal column As Integer) As Boolean
            For Each s In Selections
                If row >= s.Y AndAlso row < s.Bottom AndAlso column >= s.X AndAlso column < s.Right Then Return True
            Next
            Return False
        End Function

        ' ---- rows, columns, spans ----

        Public Sub AddRows(ByVal row As Integer, ByVal count As Integer)
            If count <= 0 Then Return
            If row > RowCount Then row = RowCount
            Data.InsertRows(row, count) : RowHeaderArea.InsertRows(row, count)
            Data.RowInfos.InsertRange(row, New LineInfo(count - 1) {})
            NotifyChanged(True)
        End Sub

        Public Sub RemoveRows(ByVal row As Integer, ByVal count As Integer)
            If row < 0 OrElse row >= RowCount OrElse count <= 0 Then Return
            count = Math.Min(count, RowCount - row)
            Data.RemoveRows(row, count) : RowHeaderArea.RemoveRows(row, count)
            Data.RowInfos.RemoveRange(row, count)
            If _activeRow >= RowCount Then _activeRow = Math.Max(0, RowCount - 1)
            NotifyChanged(True)
        End Sub

        Public Sub RemoveColumns(ByVal column As Integer, ByVal count As Integer)
            If column < 0 OrElse column >= ColumnCount OrElse count <= 0 Then Return
            count = Math.Min(count, ColumnCount - column)
            Data.RemoveColumns(column, count) : ColumnHeaderArea.RemoveColumns(column, count)
            Data.ColInfos.RemoveRange(column, count)
            NotifyChanged(True)
        End Sub

        Public Sub SetColumnWidth(ByVal column As Integer, ByVal width As Integer)
            Columns(column).Width = width
        End Sub

        Public Sub SetColumnVisible(ByVal column As Integer, ByVal visible As Boolean)
            Columns(column).Visible = visible
        End Sub

        Public Sub SetColumnAllowAutoSort(ByVal column As Integer, ByVal value As Boolean)
            Columns(column).AllowAutoSort = value
        End Sub

        Public Sub SetColumnMerge(ByVal column As Integer, ByVal policy As Model.MergePolicy)
            Columns(column).MergePolicy = policy
        End Sub

        Public Sub AddSpanCell(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            Dim c = Cells(row, column)
            c.RowSpan = rowCount : c.ColumnSpan = columnCount
        End Sub

        Public Sub AddColumnHeaderSpanCell(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            Dim c = ColumnHeader.Cells(row, column)
            c.RowSpan = rowCount : c.ColumnSpan = columnCount
        End Sub

        Public Sub AddRowHeaderSpanCell(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            Dim c = RowHeader.Cells(row, column)
            c.RowSpan = rowCount : c.ColumnSpan = columnCount
        End Sub

        ''' Empties the cells of a block (data only, or data and formatting).
        Public Sub ClearRange(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer, ByVal dataOnly As Boolean)
            For r = row To Math.Min(row + rowCount, RowCount) - 1
                For c = column To Math.Min(column + columnCount, ColumnCount) - 1
                    Dim cd = Data.GetCell(r, c, False)
                    If cd Is Nothing Then Continue For
                    If dataOnly Then
                        cd.Value = Nothing : cd.Formula = Nothing
                    Else
                        Data.Rows(r)(c) = Nothing
                    End If
                Next
            Next
            NotifyChanged(False)
        End Sub

        ' ---- sort ----

        ' Sorting here moves the model's rows themselves, so a view row is its model row.
        Public Function GetModelRowFromViewRow(ByVal viewRowIndex As Integer) As Integer
            Return viewRowIndex
        End Function

        ''' <summary>
        ''' This stub ignores showIndicator and sorts without touching any indicator, while Spread
        ''' shows the sort indicator on the column when it is True.
        ''' </summary>
        Public Function SortRows(ByVal column As Integer, ByVal ascending As Boolean, ByVal showIndicator As Boolean) As Boolean
            Return SortRows(0, RowCount, New SortInfo() {New SortInfo(column, ascending)})
        End Function

        Public Function SortRows(ByVal row As Integer, ByVal count As Integer, ByVal sortInfo As SortInfo()) As Boolean
            If sortInfo Is Nothing OrElse sortInfo.Length = 0 Then Return False
            row = Math.Max(row, 0) : count = Math.Min(count, RowCount - row)
            If count <= 1 Then Return True
            Dim idx = Enumerable.Range(row, count).ToList()
            ' stable sort: ties keep their order
            Dim keyed = idx.Select(Function(r, i) New KeyValuePair(Of Integer, Integer)(r, i)).ToList()
            keyed.Sort(Function(a, b)
                           For Each si In sortInfo
                               Dim ca = Data.GetCell(a.Key, si.Index, False), cb = Data.GetCell(b.Key, si.Index, False)
                               Dim ea = IsEmptyCell(ca), eb = IsEmptyCell(cb)
                               If ea OrElse eb Then
                                   If ea <> eb Then Return If(ea, 1, -1)
                                   Continue For
                               End If
                               Dim cmp = CompareValues(ca.Value, cb.Value, si.Comparer)
                               If cmp <> 0 Then Return If(si.Ascending, cmp, -cmp)
                           Next
                           Return a.Value.CompareTo(b.Value)
                       End Function)
            Dim rows = keyed.Select(Function(k) Data.Rows(k.Key)).ToList()
            Dim heads = keyed.Select(Function(k) RowHeaderArea.Rows(k.Key)).ToList()
            Dim infos = keyed.Select(Function(k) Data.RowInfos(k.Key)).ToList()
            For i = 0 To count - 1
                Data.Rows(row + i) = rows(i) : RowHeaderArea.Rows(row + i) = heads(i) : Data.RowInfos(row + i) = infos(i)
            Next
            NotifyChanged(True)
            Return True
        End Function

        ' Empty cells go last whichever the direction.
        Private Shared Function IsEmptyCell(ByVal cd As CellData) As Boolean
            Dim v = If(cd Is Nothing, Nothing, cd.Value)
            Return v Is Nothing OrElse TypeOf v Is DBNull OrElse (TypeOf v Is String AndAlso CStr(v) = "")
        End Function

        ' Numbers (also numeric text) compare as numbers; the rest through the comparer.
        Private Shared Function CompareValues(ByVal va As Object, ByVal vb As Object, ByVal comparer As IComparer) As Integer
            Dim da, db As Double
            If Double.TryParse(Convert.ToString(va), da) AndAlso Double.TryParse(Convert.ToString(vb), db) Then Return da.CompareTo(db)
            If va.GetType() IsNot vb.GetType() Then va = Convert.ToString(va) : vb = Convert.ToString(vb)
            Return If(comparer, Collections.Comparer.Default).Compare(va, vb)
        End Function

        ' ---- more sheet settings ----

        Public Property MaximumIterations As Integer = 1
        Public Property AutoCalculation As Boolean = True
        Public Property ZoomFactor As Single = 1.0F
        Public Property SheetCornerStyle As New NamedStyle("")
        Public ReadOnly Property AlternatingRows As New AlternatingRows(Me)
        Friend ReadOnly FilterColumns As New HashSet(Of Integer)
        Friend ShowSortIndicator As Boolean = True

        Public Property Name As String
            Get
                Return SheetName
            End Get
            Set(ByVal v As String)
                SheetName = v
            End Set
        End Property

        Private _startRow As Integer = 1, _startCol As Integer = 1
        Public Property StartingRowNumber As Integer
            Get
                Return _startRow
            End Get
            Set(ByVal v As Integer)
                _startRow = v : NotifyChanged(True)
            End Set
        End Property

        Public Property StartingColumnNumber As Integer
            Get
                Return _startCol
            End Get
            Set(ByVal v As Integer)
                _startCol = v : NotifyChanged(True)
            End Set
        End Property

        Private _defaultStyleName As String
        ' Takes the named style of the grid as the sheet's default style.
        Public Property DefaultStyleName As String
            Get
                Return _defaultStyleName
            End Get
            Set(ByVal v As String)
                _defaultStyleName = v
                Dim ns = If(Owner Is Nothing, Nothing, Owner.NamedStyles.Find(v))
                If ns IsNot Nothing Then DefaultStyle = ns
            End Set
        End Property

        Private _dataSource As Object
        ' Fills the sheet from a DataTable, DataView or DataSet (its first table): one column per field, labelled with its name.
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal v As Object)
                ' This stub copies the source's values into the cells once, so later changes to
                ' the table do not show in the sheet and edits in the sheet do not reach the
                ' table, while Spread binds the sheet to the source.
                _dataSource = v
                Dim view As DataView = Nothing
                If TypeOf v Is DataTable Then view = DirectCast(v, DataTable).DefaultView
                If TypeOf v Is DataView Then view = DirectCast(v, DataView)
                If TypeOf v Is DataSet AndAlso DirectCast(v, DataSet).Tables.Count > 0 Then view = DirectCast(v, DataSet).Tables(0).DefaultView
                If view Is Nothing Then Return
                Suspended += 1
                Try
                    ColumnCount = view.Table.Columns.Count
                    RowCount = view.Count
                    For c = 0 To ColumnCount - 1
                        Columns(c).Label = view.Table.Columns(c).ColumnName
                    Next
                    For r = 0 To view.Count - 1
                        For c = 0 To ColumnCount - 1
                            Dim x = view(r)(c)
                            Data.GetCell(r, c, True).Value = If(TypeOf x Is DBNull, Nothing, x)
                        Next
                    Next
                Finally
                    Suspended -= 1
                End Try
                NotifyChanged(True)
            End Set
        End Property

        Public Function GetText(ByVal row As Integer, ByVal column As Integer) As String
            Return Data.TextAt(row, column)
        End Function

        Public Sub SetColumnAllowFilter(ByVal column As Integer, ByVal value As Boolean)
            If value Then FilterColumns.Add(column) Else FilterColumns.Remove(column)
        End Sub

        ''' <summary>
        ''' This stub ignores both column arguments and sets one flag for the whole sheet, while
        ''' Spread sets the indicator only for the columns given.
        ''' </summary>
        Public Sub SetColumnShowSortIndicator(ByVal column As Integer, ByVal column2 As Integer, ByVal value As Boolean)
            ShowSortIndicator = value
            NotifyChanged(True)
        End Sub

        ' Height that fits the most lines of text in the row.
        Friend Function PreferredRowHeight(ByVal area As Area, ByVal row As Integer) As Single
            Dim best = 0.0F
            For c = 0 To area.ColumnCount - 1
                Dim t = area.TextAt(row, c)
                If t = "" Then Continue For
                Dim f = If(area.Resolve(Of Font)(row, c, Function(s) s.Font, Function(x) x IsNot Nothing, Nothing), SystemFonts.DefaultFont)
                best = Math.Max(best, TextRenderer.MeasureText(t, f).Height + 4)
            Next
            Return If(best = 0, New Row(area, row).Height, best)
        End Function

        Public Function GetPreferredRowHeight(ByVal row As Integer) As Single
            Return PreferredRowHeight(Data, row)
        End Function

        ' Swaps two blocks of cells (with their formatting when copyStyle, else the values only).
        Public Sub SwapRange(ByVal fromRow As Integer, ByVal fromColumn As Integer, ByVal toRow As Integer, ByVal toColumn As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer, ByVal copyStyle As Boolean)
            For r = 0 To rowCount - 1
                For c = 0 To columnCount - 1
                    Dim a = Data.GetCell(fromRow + r, fromColumn + c, True), b = Data.GetCell(toRow + r, toColumn + c, True)
                    If copyStyle Then
                        Data.Rows(fromRow + r)(fromColumn + c) = b : Data.Rows(toRow + r)(toColumn + c) = a
                    Else
                        Dim v = a.Value : a.Value = b.Value : b.Value = v
                    End If
                Next
            Next
            NotifyChanged(False)
        End Sub

        ' Puts the selected cells (or the active cell) on the clipboard as tab separated text.
        Public Sub ClipboardCopy()
            Dim block = If(Selections.Count > 0, Selections(0), New Rectangle(ActiveColumnIndex, ActiveRowIndex, 1, 1))
            Dim sb As New Text.StringBuilder
            For r = block.Y To Math.Min(block.Bottom, RowCount) - 1
                Dim parts As New List(Of String)
                For c = block.X To Math.Min(block.Right, ColumnCount) - 1
                    parts.Add(Data.TextAt(r, c))
                Next
                sb.Append(String.Join(vbTab, parts)).Append(vbCrLf)
            Next
            If sb.Length > 0 Then Clipboard.SetText(sb.ToString())
        End Sub

        ' The designer brackets a sheet's setup with BeginInit/EndInit; the sheet needs nothing done there.
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' Colours that repeat down the rows of a sheet (row r takes entry r Mod Count of those set).
    <Serializable>
    Public Class AlternatingRows
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly Items As New List(Of AlternatingRow)
        Friend Sub New(ByVal sheet As SheetView)
            Me.Sheet = sheet
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As AlternatingRow
            Get
                Return [Get](index)
            End Get
        End Property
        Public Function [Get](ByVal index As Integer) As AlternatingRow
            While Items.Count <= index : Items.Add(New AlternatingRow(Sheet)) : End While
            Return Items(index)
        End Function
        Friend Function BackColorOf(ByVal row As Integer) As Color
            If Items.Count < 2 Then Return Color.Empty
            Return Items(row Mod Items.Count).BackColor
        End Function
    End Class

    <Serializable>
    Public Class AlternatingRow
        Private ReadOnly _sheet As SheetView
        Private _backColor As Color = Color.Empty
        Friend Sub New(ByVal sheet As SheetView)
            _sheet = sheet
        End Sub
        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(ByVal v As Color)
                _backColor = v : _sheet.NotifyChanged(False)
            End Set
        End Property
    End Class

    ''' Page settings a sheet prints with.
    <Serializable>
    Public Class PrintInfo
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowRowHeaders As Boolean = True
        Public Property ShowGrid As Boolean = True
        Public Property ShowColor As Boolean = True
        Public Property ShowBorder As Boolean = True
        Public Property UseMax As Boolean = True
        Public Property Preview As Boolean
        Public Property ZoomFactor As Single = 1.0F
        Public Property Opacity As Integer = 100
        Public Property PageOrder As PrintPageOrder
        Public Property Orientation As PrintOrientation
        Public Property PaperSize As System.Drawing.Printing.PaperSize
        Public Property Margin As New PrintMargin
        Public Property PrintType As PrintType
        Public Property Header As String = ""
        Public Property Footer As String = ""
        Public Property JobName As String = ""
        Public Property RowStart As Integer
        Public Property RowEnd As Integer
        Public Property UseSmartPrint As Boolean
    End Class

    <Serializable>
    Public Class PrintMargin
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Header As Integer
        Public Property Footer As Integer
    End Class

    Public Enum PrintPageOrder
        Auto = 0
        DownThenOver
        OverThenDown
    End Enum

    Public Enum PrintOrientation
        Auto = 0
        Portrait
        Landscape
    End Enum

    Public Enum PrintType
        All = 0
        CurrentPage
        CSV
    End Enum

End Namespace
