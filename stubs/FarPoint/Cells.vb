' Stands in for the FarPoint Spread grid: the cell store of a sheet and the Cell, Column and Row views on it.
Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General = 0
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General = 0
        Top
        Center
        Bottom
    End Enum

    Public Enum NoteStyle
        Hidden = 0
        PopupNote
    End Enum

    ' What a cell, row, column or style sets for itself; unset parts come from the next level.
    <Serializable>
    Friend Class StyleData
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public Font As Font
        Public Locked As Boolean?
        Public CellType As Object
        Public HAlign As CellHorizontalAlignment?
        Public VAlign As CellVerticalAlignment?
        Public Border As Object
        Public ParseFormatInfo As IFormatProvider
        Public ParseFormatString As String
        Public StyleName As String
    End Class

    <Serializable>
    Friend Class CellData
        Inherits StyleData
        Public Value As Object
        Public Note As String
        Public NoteStyle As NoteStyle
        Public Tag As Object
        Public Formula As String
        Public ColumnSpan As Integer = 1
        Public RowSpan As Integer = 1
    End Class

    ' One row or column of a sheet or header.
    <Serializable>
    Friend Class LineInfo
        Public Size As Single = -1
        Public Visible As Boolean = True
        Public Resizable As Boolean = True
        Public AllowAutoSort As Boolean
        Public Style As New StyleData
        Public MergePolicy As Model.MergePolicy
        Public Tag As Object
    End Class

    ' The cells of one part of a sheet (its data, its column header or its row header).
    <Serializable>
    Friend Class Area
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly Kind As Integer   ' 0 data, 1 column header, 2 row header
        Friend Rows As New List(Of CellData())
        Friend ColumnCount As Integer
        Friend RowInfos As List(Of LineInfo)
        Friend ColInfos As List(Of LineInfo)
        Friend DefaultRow As LineInfo
        Friend DefaultCol As LineInfo
        Friend DefaultStyle As NamedStyle

        Friend Sub New(ByVal sheet As SheetView, ByVal kind As Integer)
            Me.Sheet = sheet : Me.Kind = kind
            DefaultStyle = New NamedStyle("") With {.Owner = sheet}
        End Sub

        Friend ReadOnly Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Friend Function GetCell(ByVal r As Integer, ByVal c As Integer, ByVal create As Boolean) As CellData
            If r < 0 OrElse c < 0 Then Return Nothing
            If r >= Rows.Count Then
                If Not create Then Return Nothing
                Throw New ArgumentOutOfRangeException("row")
            End If
            Dim line = Rows(r)
            If line Is Nothing OrElse c >= line.Length Then
                If Not create Then Return Nothing
                If c >= ColumnCount Then Throw New ArgumentOutOfRangeException("column")
                Dim n(Math.Max(ColumnCount, c + 1) - 1) As CellData
                If line IsNot Nothing Then Array.Copy(line, n, line.Length)
                line = n : Rows(r) = line
            End If
            If line(c) Is Nothing AndAlso create Then line(c) = New CellData
            Return line(c)
        End Function

        Friend Sub SetRowCount(ByVal n As Integer)
            If n < 0 Then n = 0
            While Rows.Count < n : Rows.Add(Nothing) : End While
            If Rows.Count > n Then Rows.RemoveRange(n, Rows.Count - n)
        End Sub

        Friend Sub InsertRows(ByVal at As Integer, ByVal count As Integer)
            If at > Rows.Count Then at = Rows.Count
            Rows.InsertRange(at, New CellData(count - 1)() {})
        End Sub

        Friend Sub RemoveRows(ByVal at As Integer, ByVal count As Integer)
            If at >= Rows.Count Then Return
            Rows.RemoveRange(at, Math.Min(count, Rows.Count - at))
        End Sub

        Friend Sub SetColumnCount(ByVal n As Integer)
            If n < 0 Then n = 0
            ColumnCount = n
            For i = 0 To Rows.Count - 1
                If Rows(i) IsNot Nothing AndAlso Rows(i).Length > n Then
                    Dim a = Rows(i) : ReDim Preserve a(n - 1) : Rows(i) = a
                End If
            Next
        End Sub

        Friend Sub InsertColumns(ByVal at As Integer, ByVal count As Integer)
            ColumnCount += count
            For i = 0 To Rows.Count - 1
                Dim a = Rows(i)
                If a Is Nothing OrElse at >= a.Length Then Continue For
                Dim l = a.ToList() : l.InsertRange(at, New CellData(count - 1) {}) : Rows(i) = l.ToArray()
            Next
        End Sub

        Friend Sub RemoveColumns(ByVal at As Integer, ByVal count As Integer)
            count = Math.Min(count, ColumnCount - at)
            If count <= 0 Then Return
            ColumnCount -= count
            For i = 0 To Rows.Count - 1
                Dim a = Rows(i)
                If a Is Nothing OrElse at >= a.Length Then Continue For
                Dim l = a.ToList() : l.RemoveRange(at, Math.Min(count, a.Length - at)) : Rows(i) = l.ToArray()
            Next
        End Sub

        Friend Function RowLine(ByVal r As Integer) As LineInfo
            If r < 0 OrElse RowInfos Is Nothing OrElse r >= RowInfos.Count Then Return DefaultRow
            If RowInfos(r) Is Nothing Then RowInfos(r) = New LineInfo
            Return RowInfos(r)
        End Function

        Friend Function ColLine(ByVal c As Integer) As LineInfo
            If c < 0 OrElse ColInfos Is Nothing OrElse c >= ColInfos.Count Then Return DefaultCol
            If ColInfos(c) Is Nothing Then ColInfos(c) = New LineInfo
            Return ColInfos(c)
        End Function

        ' The style a cell shows: its own, else its row's, its column's, the defaults.
        Friend Function Resolve(Of T)(ByVal r As Integer, ByVal c As Integer, ByVal pick As Func(Of StyleData, T), ByVal isSet As Func(Of T, Boolean), ByVal fallback As T) As T
            ' a header shares the sheet's columns (column header) or rows (row header) for their sizes, not for their styles
            Dim ownRows = Kind <> 2, ownCols = Kind <> 1
            Dim rl = If(ownRows AndAlso r >= 0 AndAlso RowInfos IsNot Nothing AndAlso r < RowInfos.Count, RowInfos(r), Nothing)
            Dim cl = If(ownCols AndAlso c >= 0 AndAlso ColInfos IsNot Nothing AndAlso c < ColInfos.Count, ColInfos(c), Nothing)
            Dim levels As StyleData() = {GetCell(r, c, False), If(rl Is Nothing, Nothing, rl.Style), If(cl Is Nothing, Nothing, cl.Style),
                                         If(DefaultRow Is Nothing OrElse Not ownRows, Nothing, DefaultRow.Style), If(DefaultCol Is Nothing OrElse Not ownCols, Nothing, DefaultCol.Style), DefaultStyle.Data}
            For Each sd In levels
                If sd Is Nothing Then Continue For
                If isSet(pick(sd)) Then Return pick(sd)
                If Not String.IsNullOrEmpty(sd.StyleName) AndAlso Sheet.Owner IsNot Nothing Then
                    Dim ns = Sheet.Owner.NamedStyles.Find(sd.StyleName)
                    If ns IsNot Nothing AndAlso isSet(pick(ns.Data)) Then Return pick(ns.Data)
                End If
            Next
            Return fallback
        End Function

        Friend Function CellTypeAt(ByVal r As Integer, ByVal c As Integer) As Object
            Return Resolve(Of Object)(r, c, Function(s) s.CellType, Function(v) v IsNot Nothing, Nothing)
        End Function

        Friend Function LockedAt(ByVal r As Integer, ByVal c As Integer) As Boolean
            Return Resolve(Of Boolean?)(r, c, Function(s) s.Locked, Function(v) v.HasValue, False).Value
        End Function

        Friend Function TextAt(ByVal r As Integer, ByVal c As Integer) As String
            Dim cd = GetCell(r, c, False)
            If cd Is Nothing OrElse cd.Value Is Nothing OrElse TypeOf cd.Value Is DBNull Then Return ""
            Dim ct = TryCast(CellTypeAt(r, c), CellType.ICellFormat)
            Dim fmt = Resolve(Of String)(r, c, Function(s) s.ParseFormatString, Function(v) Not String.IsNullOrEmpty(v), Nothing)
            Dim info = Resolve(Of IFormatProvider)(r, c, Function(s) s.ParseFormatInfo, Function(v) v IsNot Nothing, Nothing)
            If ct IsNot Nothing Then Return ct.Format(cd.Value, fmt, info)
            Return CellType.GeneralCellType.FormatValue(cd.Value, fmt, info)
        End Function

        Friend Sub SetText(ByVal r As Integer, ByVal c As Integer, ByVal text As String)
            Dim ct = TryCast(CellTypeAt(r, c), CellType.ICellFormat)
            Dim cd = GetCell(r, c, True)
            If cd Is Nothing Then Return ' a row or column -1 (no such field) holds nothing
            If text Is Nothing OrElse text = "" Then
                cd.Value = Nothing
            ElseIf ct IsNot Nothing Then
                cd.Value = ct.Parse(text)
            Else
                cd.Value = text
            End If
        End Sub
    End Class

    <Serializable>
    Public Class Cell
        Friend ReadOnly Area As Area
        Friend ReadOnly R1, C1, R2, C2 As Integer

        Friend Sub New(ByVal area As Area, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            Me.Area = area : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
        End Sub

        Private Function Own() As CellData
            Return Area.GetCell(R1, C1, False)
        End Function

        Private Sub Each_(ByVal act As Action(Of CellData))
            For r = R1 To R2
                For c = C1 To C2
                    Dim cd = Area.GetCell(r, c, True) : If cd IsNot Nothing Then act(cd)
                Next
            Next
            Area.Sheet.NotifyChanged(False)
        End Sub

        Public ReadOnly Property Row As Row
            Get
                Return New Row(Area, R1)
            End Get
        End Property

        Public ReadOnly Property Column As Column
            Get
                Return New Column(Area, C1)
            End Get
        End Property

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return C1
            End Get
        End Property

        Public Property Value As Object
            Get
                Dim cd = Own()
                Return If(cd Is Nothing, Nothing, cd.Value)
            End Get
            Set(ByVal v As Object)
                Each_(Sub(cd) cd.Value = v)
            End Set
        End Property

        Public Property Text As String
            Get
                Return Area.TextAt(R1, C1)
            End Get
            Set(ByVal v As String)
                For r = R1 To R2
                    For c = C1 To C2
                        Area.SetText(r, c, v)
                    Next
                Next
                Area.Sheet.NotifyChanged(False)
            End Set
        End Property

        ''' <summary>
        ''' This stub only stores the formula text and never computes a Value from it, unlike
        ''' Spread, whose calculation engine evaluates the formula into the cell's value.
        ''' </summary>
        Public Property Formula As String
            Get
                Dim cd = Own()
                Return If(cd Is Nothing OrElse cd.Formula Is Nothing, "", cd.Formula)
            End Get
            Set(ByVal v As String)
                Each_(Sub(cd) cd.Formula = v)
            End Set
        End Property

        Public Property Note As String
            Get
                Dim cd = Own()
                Return If(cd Is Nothing OrElse cd.Note Is Nothing, "", cd.Note)
            End Get
            Set(ByVal v As String)
                Each_(Sub(cd) cd.Note = v)
            End Set
        End Property

        Public Property NoteStyle As NoteStyle
            Get
                Dim cd = Own()
                Return If(cd Is Nothing, NoteStyle.Hidden, cd.NoteStyle)
            End Get
            Set(ByVal v As NoteStyle)
                Each_(Sub(cd) cd.NoteStyle = v)
            End Set
        End Property

        Public Property Tag As Object
            Get
                Dim cd = Own()
                Return If(cd Is Nothing, Nothing, cd.Tag)
            End Get
            Set(ByVal v As Object)
                Each_(Sub(cd) cd.Tag = v)
            End Set
        End Property

        Public Property ColumnSpan As Integer
            Get
                Dim cd = Own()
                Return If(cd Is Nothing, 1, cd.ColumnSpan)
            End Get
            Set(ByVal v As Integer)
                Area.GetCell(R1, C1, True).ColumnSpan = Math.Max(1, v)
                Area.Sheet.NotifyChanged(False)
            End Set
        End Property

        Public Property RowSpan As Integer
            Get
                Dim cd = Own()
                Return If(cd Is Nothing, 1, cd.RowSpan)
            End Get
            Set(ByVal v As Integer)
                Area.GetCell(R1, C1, True).RowSpan = Math.Max(1, v)
                Area.Sheet.NotifyChanged(False)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return Area.Resolve(Of Color)(R1, C1, Function(s) s.BackColor, Function(v) Not v.IsEmpty, Color.Empty)
            End Get
            Set(ByVal v As Color)
                Each_(Sub(cd) cd.BackColor = v)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Area.Resolve(Of Color)(R1, C1, Function(s) s.ForeColor, Function(v) Not v.IsEmpty, Color.Empty)
            End Get
            Set(ByVal v As Color)
                Each_(Sub(cd) cd.ForeColor = v)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return Area.Resolve(Of Font)(R1, C1, Function(s) s.Font, Function(v) v IsNot Nothing, Nothing)
            End Get
            Set(ByVal v As Font)
                Each_(Sub(cd) cd.Font = v)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return Area.LockedAt(R1, C1)
            End Get
            Set(ByVal v As Boolean)
                Each_(Sub(cd) cd.Locked = v)
            End Set
        End Property

        Public Property CellType As Object
            Get
                Return Area.CellTypeAt(R1, C1)
            End Get
            Set(ByVal v As Object)
                Each_(Sub(cd) cd.CellType = v)
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return Area.Resolve(Of CellHorizontalAlignment?)(R1, C1, Function(s) s.HAlign, Function(v) v.HasValue, CellHorizontalAlignment.General).Value
            End Get
            Set(ByVal v As CellHorizontalAlignment)
                Each_(Sub(cd) cd.HAlign = v)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return Area.Resolve(Of CellVerticalAlignment?)(R1, C1, Function(s) s.VAlign, Function(v) v.HasValue, CellVerticalAlignment.General).Value
            End Get
            Set(ByVal v As CellVerticalAlignment)
                Each_(Sub(cd) cd.VAlign = v)
            End Set
        End Property

        Public Property Border As Object
            Get
                Return Area.Resolve(Of Object)(R1, C1, Function(s) s.Border, Function(v) v IsNot Nothing, Nothing)
            End Get
            Set(ByVal v As Object)
                Each_(Sub(cd) cd.Border = v)
            End Set
        End Property

        Public Property ParseFormatInfo As IFormatProvider
            Get
                Return Area.Resolve(Of IFormatProvider)(R1, C1, Function(s) s.ParseFormatInfo, Function(v) v IsNot Nothing, Nothing)
            End Get
            Set(ByVal v As IFormatProvider)
                Each_(Sub(cd) cd.ParseFormatInfo = v)
            End Set
        End Property

        Public Property ParseFormatString As String
            Get
                Return Area.Resolve(Of String)(R1, C1, Function(s) s.ParseFormatString, Function(v) v IsNot Nothing, Nothing)
            End Get
            Set(ByVal v As String)
                Each_(Sub(cd) cd.ParseFormatString = v)
            End Set
        End Property

        Public Property StyleName As String
            Get
                Dim cd = Own()
                Return If(cd Is Nothing, Nothing, cd.StyleName)
            End Get
            Set(ByVal v As String)
                Each_(Sub(cd) cd.StyleName = v)
            End Set
        End Property

        Public ReadOnly Property Selected As Boolean
            Get
                Return Area.Kind = 0 AndAlso Area.Sheet.IsSelected(R1, C1)
            End Get
        End Property
    End Class

    <Serializable>
    Public Class Cells
        Friend ReadOnly Area As Area
        Friend Sub New(ByVal area As Area)
            Me.Area = area
        End Sub

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer, ByVal row2 As Integer, ByVal column2 As Integer) As Cell
            Get
                Return [Get](row, column, row2, column2)
            End Get
        End Property

        Public Function [Get](ByVal row As Integer, ByVal column As Integer) As Cell
            Return New Cell(Area, row, column, row, column)
        End Function

        Public Function [Get](ByVal row As Integer, ByVal column As Integer, ByVal row2 As Integer, ByVal column2 As Integer) As Cell
            Return New Cell(Area, Math.Min(row, row2), Math.Min(column, column2), Math.Max(row, row2), Math.Max(column, column2))
        End Function
    End Class

    <Serializable>
    Public Class Column
        Friend ReadOnly Area As Area
        Friend ReadOnly Index, Index2 As Integer

        Friend Sub New(ByVal area As Area, ByVal index As Integer)
            Me.New(area, index, index)
        End Sub

        Friend Sub New(ByVal area As Area, ByVal index As Integer, ByVal index2 As Integer)
            Me.Area = area : Me.Index = index : Me.Index2 = Math.Max(index, index2)
        End Sub

        ' Applies a setting to every column of the range.
        Private Sub SetAll(ByVal act As Action(Of LineInfo))
            For i = Index To Index2
                act(Area.ColLine(i))
            Next
            Changed()
        End Sub

        Private ReadOnly Property Info As LineInfo
            Get
                Return Area.ColLine(Index)
            End Get
        End Property

        Private Sub Changed()
            Area.Sheet.NotifyChanged(True)
        End Sub

        Public Property Width As Integer
            Get
                Dim s = Info.Size
                If s < 0 Then s = Area.DefaultCol.Size
                Return CInt(If(s < 0, If(Area.Kind = 2, 35.0F, 60.0F), s))
            End Get
            Set(ByVal v As Integer)
                SetAll(Sub(li) li.Size = v)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Info.Visible
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(li) li.Visible = v)
            End Set
        End Property

        Public Property Resizable As Boolean
            Get
                Return Info.Resizable
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(li) li.Resizable = v)
            End Set
        End Property

        Public Property AllowAutoSort As Boolean
            Get
                Return Info.AllowAutoSort
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(li) li.AllowAutoSort = v)
            End Set
        End Property

        Public Property MergePolicy As Model.MergePolicy
            Get
                Return Info.MergePolicy
            End Get
            Set(ByVal v As Model.MergePolicy)
                SetAll(Sub(li) li.MergePolicy = v)
            End Set
        End Property

        ' The column's label is the text of its cell in the last column header row.
        Public Property Label As String
            Get
                Dim h = Area.Sheet.ColumnHeaderArea
                Dim t = If(h.RowCount > 0, h.TextAt(h.RowCount - 1, Index), "")
                If t = "" Then Return Area.Sheet.AutoColumnLabel(Index)
                Return t
            End Get
            Set(ByVal v As String)
                Dim h = Area.Sheet.ColumnHeaderArea
                If h.RowCount = 0 OrElse Index < 0 Then Return
                For i = Index To Index2
                    h.GetCell(h.RowCount - 1, i, True).Value = v
                Next
                Changed()
            End Set
        End Property

        Public Property CellType As Object
            Get
                Return Info.Style.CellType
            End Get
            Set(ByVal v As Object)
                SetAll(Sub(li) li.Style.CellType = v)
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(Info.Style.HAlign, CellHorizontalAlignment.General)
            End Get
            Set(ByVal v As CellHorizontalAlignment)
                SetAll(Sub(li) li.Style.HAlign = v)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return If(Info.Style.VAlign, CellVerticalAlignment.General)
            End Get
            Set(ByVal v As CellVerticalAlignment)
                SetAll(Sub(li) li.Style.VAlign = v)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return If(Info.Style.Locked, Area.DefaultStyle.Locked)
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(li) li.Style.Locked = v)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return If(Info.Style.Font, Area.DefaultStyle.Font)
            End Get
            Set(ByVal v As Font)
                SetAll(Sub(li) li.Style.Font = v)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Info.Style.ForeColor
            End Get
            Set(ByVal v As Color)
                SetAll(Sub(li) li.Style.ForeColor = v)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return Info.Style.BackColor
            End Get
            Set(ByVal v As Color)
                SetAll(Sub(li) li.Style.BackColor = v)
            End Set
        End Property

        Public Property Border As Object
            Get
                Return Info.Style.Border
            End Get
            Set(ByVal v As Object)
                SetAll(Sub(li) li.Style.Border = v)
            End Set
        End Property

        Public Property StyleName As String
            Get
                Return Info.Style.StyleName
            End Get
            Set(ByVal v As String)
                SetAll(Sub(li) li.Style.StyleName = v)
            End Set
        End Property

        Public Sub Remove()
            Area.Sheet.RemoveColumns(Index, Index2 - Index + 1)
        End Sub
    End Class

    <Serializable>
    Public Class Columns
        Friend ReadOnly Area As Area
        Friend Sub New(ByVal area As Area)
            Me.Area = area
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return [Get](index)
            End Get
        End Property

        Public Function [Get](ByVal index As Integer) As Column
            Return New Column(Area, index)
        End Function

        Default Public ReadOnly Property Item(ByVal index As Integer, ByVal index2 As Integer) As Column
            Get
                Return [Get](index, index2)
            End Get
        End Property

        Public Function [Get](ByVal index As Integer, ByVal index2 As Integer) As Column
            Return New Column(Area, Math.Min(index, index2), Math.Max(index, index2))
        End Function

        Public Property Count As Integer
            Get
                Return Area.ColumnCount
            End Get
            Set(ByVal v As Integer)
                If Area.Kind = 2 Then Area.Sheet.RowHeaderColumnCount = v Else Area.Sheet.ColumnCount = v
            End Set
        End Property

        Public ReadOnly Property [Default] As Column
            Get
                Return New Column(Area, -1)
            End Get
        End Property
    End Class

    <Serializable>
    Public Class Row
        Friend ReadOnly Area As Area
        Private ReadOnly _index, _index2 As Integer

        Friend Sub New(ByVal area As Area, ByVal index As Integer)
            Me.New(area, index, index)
        End Sub

        Friend Sub New(ByVal area As Area, ByVal index As Integer, ByVal index2 As Integer)
            Me.Area = area : _index = index : _index2 = Math.Max(index, index2)
        End Sub

        ' Applies a setting to every row of the range.
        Private Sub SetAll(ByVal act As Action(Of LineInfo))
            For i = _index To _index2
                act(Area.RowLine(i))
            Next
            Changed()
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return _index
            End Get
        End Property

        Private ReadOnly Property Info As LineInfo
            Get
                Return Area.RowLine(Index)
            End Get
        End Property

        Private Sub Changed()
            Area.Sheet.NotifyChanged(True)
        End Sub

        Public Property Height As Single
            Get
                Dim s = Info.Size
                If s < 0 Then s = Area.DefaultRow.Size
                Return If(s < 0, 20.0F, s)
            End Get
            Set(ByVal v As Single)
                SetAll(Sub(li) li.Size = v)
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return Info.Tag
            End Get
            Set(ByVal v As Object)
                SetAll(Sub(li) li.Tag = v)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Info.Visible
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(li) li.Visible = v)
            End Set
        End Property

        Public Property Resizable As Boolean
            Get
                Return Info.Resizable
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(li) li.Resizable = v)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return Info.Style.BackColor
            End Get
            Set(ByVal v As Color)
                SetAll(Sub(li) li.Style.BackColor = v)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Info.Style.ForeColor
            End Get
            Set(ByVal v As Color)
                SetAll(Sub(li) li.Style.ForeColor = v)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return If(Info.Style.Font, Area.DefaultStyle.Font)
            End Get
            Set(ByVal v As Font)
                SetAll(Sub(li) li.Style.Font = v)
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(Info.Style.HAlign, CellHorizontalAlignment.General)
            End Get
            Set(ByVal v As CellHorizontalAlignment)
                SetAll(Sub(li) li.Style.HAlign = v)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return If(Info.Style.VAlign, CellVerticalAlignment.General)
            End Get
            Set(ByVal v As CellVerticalAlignment)
                SetAll(Sub(li) li.Style.VAlign = v)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return If(Info.Style.Locked, Area.DefaultStyle.Locked)
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(li) li.Style.Locked = v)
            End Set
        End Property

        Public Property CellType As Object
            Get
                Return Info.Style.CellType
            End Get
            Set(ByVal v As Object)
                SetAll(Sub(li) li.Style.CellType = v)
            End Set
        End Property

        Public Property StyleName As String
            Get
                Return Info.Style.StyleName
            End Get
            Set(ByVal v As String)
                SetAll(Sub(li) li.Style.StyleName = v)
            End Set
        End Property

        Public Sub Remove()
            Call New Rows(Area).Remove(_index, _index2 - _index + 1)
        End Sub

        Public Function GetPreferredHeight() As Single
            Return Area.Sheet.PreferredRowHeight(Area, Index)
        End Function
    End Class

    <Serializable>
    Public Class Rows
        Friend ReadOnly Area As Area
        Friend Sub New(ByVal area As Area)
            Me.Area = area
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return [Get](index)
            End Get
        End Property

        Public Function [Get](ByVal index As Integer) As Row
            Return New Row(Area, index)
        End Function

        Default Public ReadOnly Property Item(ByVal index As Integer, ByVal index2 As Integer) As Row
            Get
                Return [Get](index, index2)
            End Get
        End Property

        Public Function [Get](ByVal index As Integer, ByVal index2 As Integer) As Row
            Return New Row(Area, Math.Min(index, index2), Math.Max(index, index2))
        End Function

        Public Property Count As Integer
            Get
                Return Area.RowCount
            End Get
            Set(ByVal v As Integer)
                If Area.Kind = 1 Then Area.Sheet.ColumnHeaderRowCount = v Else Area.Sheet.RowCount = v
            End Set
        End Property

        Public ReadOnly Property [Default] As Row
            Get
                Return New Row(Area, -1)
            End Get
        End Property

        ' Inserts rows: sheet rows, or header rows in the column header.
        Public Sub Add(ByVal row As Integer, ByVal count As Integer)
            If Area.Kind = 1 Then
                If count <= 0 Then Return
                row = Math.Min(row, Area.RowCount)
                Area.InsertRows(row, count) : Area.RowInfos.InsertRange(row, New LineInfo(count - 1) {})
                Area.Sheet.NotifyChanged(True)
            Else
                Area.Sheet.AddRows(row, count)
            End If
        End Sub

        Public Sub Remove(ByVal row As Integer, ByVal count As Integer)
            If Area.Kind = 1 Then
                count = Math.Min(count, Area.RowCount - row)
                If row < 0 OrElse count <= 0 Then Return
                Area.RemoveRows(row, count) : Area.RowInfos.RemoveRange(row, count)
                Area.Sheet.NotifyChanged(True)
            Else
                Area.Sheet.RemoveRows(row, count)
            End If
        End Sub
    End Class

    ''' A named set of cell settings; a sheet's DefaultStyle is one.
    <Serializable>
    Public Class NamedStyle
        Friend Data As New StyleData
        Friend Owner As SheetView

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Sub New(ByVal name As String, ByVal parent As String)
            Me.Name = name : Me.Parent = parent
        End Sub

        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.NotifyChanged(True)
        End Sub

        Public Property Name As String
        Public Property Parent As String

        Public Property BackColor As Color
            Get
                Return Data.BackColor
            End Get
            Set(ByVal v As Color)
                Data.BackColor = v : Changed()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Data.ForeColor
            End Get
            Set(ByVal v As Color)
                Data.ForeColor = v : Changed()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return Data.Font
            End Get
            Set(ByVal v As Font)
                Data.Font = v : Changed()
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return If(Data.Locked, False)
            End Get
            Set(ByVal v As Boolean)
                Data.Locked = v : Changed()
            End Set
        End Property

        Public Property CellType As Object
            Get
                Return Data.CellType
            End Get
            Set(ByVal v As Object)
                Data.CellType = v : Changed()
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(Data.HAlign, CellHorizontalAlignment.General)
            End Get
            Set(ByVal v As CellHorizontalAlignment)
                Data.HAlign = v : Changed()
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return If(Data.VAlign, CellVerticalAlignment.General)
            End Get
            Set(ByVal v As CellVerticalAlignment)
                Data.VAlign = v : Changed()
            End Set
        End Property

        Public Property Border As Object
            Get
                Return Data.Border
            End Get
            Set(ByVal v As Object)
                Data.Border = v
            End Set
        End Property
    End Class

End Namespace
