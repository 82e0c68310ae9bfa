' Stands in for the FarPoint Spread grid: the event data of the grid's events.
Namespace FarPoint.Win.Spread

    Public Class CellClickEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view_ As SheetView, ByVal row_ As Integer, ByVal column_ As Integer, ByVal x_ As Integer, ByVal y_ As Integer, ByVal button_ As MouseButtons, ByVal columnheader_ As Boolean, ByVal rowheader_ As Boolean)
            _View = view_
            _Row = row_
            _Column = column_
            _X = x_
            _Y = y_
            _Button = button_
            _ColumnHeader = columnheader_
            _RowHeader = rowheader_
        End Sub
        Private ReadOnly _View As SheetView
        Public ReadOnly Property View As SheetView
            Get
                Return _View
            End Get
        End Property
        Private ReadOnly _Row As Integer
        Public ReadOnly Property Row As Integer
            Get
                Return _Row
            End Get
        End Property
        Private ReadOnly _Column As Integer
        Public ReadOnly Property Column As Integer
            Get
                Return _Column
            End Get
        End Property
        Private ReadOnly _X As Integer
        Public ReadOnly Property X As Integer
            Get
                Return _X
            End Get
        End Property
        Private ReadOnly _Y As Integer
        Public ReadOnly Property Y As Integer
            Get
                Return _Y
            End Get
        End Property
        Private ReadOnly _Button As MouseButtons
        Public ReadOnly Property Button As MouseButtons
            Get
                Return _Button
            End Get
        End Property
        Private ReadOnly _ColumnHeader As Boolean
        Public ReadOnly Property ColumnHeader As Boolean
            Get
                Return _ColumnHeader
            End Get
        End Property
        Private ReadOnly _RowHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
            Get
                Return _RowHeader
            End Get
        End Property
        Public Property Cancel As Boolean
    End Class

    Public Class EnterCellEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view_ As SheetView, ByVal row_ As Integer, ByVal column_ As Integer)
            _View = view_
            _Row = row_
            _Column = column_
        End Sub
        Private ReadOnly _View As SheetView
        Public ReadOnly Property View As SheetView
            Get
                Return _View
            End Get
        End Property
        Private ReadOnly _Row As Integer
        Public ReadOnly Property Row As Integer
            Get
                Return _Row
            End Get
        End Property
        Private ReadOnly _Column As Integer
        Public ReadOnly Property Column As Integer
            Get
                Return _Column
            End Get
        End Property
    End Class

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view_ As SheetView, ByVal row_ As Integer, ByVal column_ As Integer, ByVal newrow_ As Integer, ByVal newcolumn_ As Integer)
            _View = view_
            _Row = row_
            _Column = column_
            _NewRow = newrow_
            _NewColumn = newcolumn_
        End Sub
        Private ReadOnly _View As SheetView
        Public ReadOnly Property View As SheetView
            Get
                Return _View
            End Get
        End Property
        Private ReadOnly _Row As Integer
        Public ReadOnly Property Row As Integer
            Get
                Return _Row
            End Get
        End Property
        Private ReadOnly _Column As Integer
        Public ReadOnly Property Column As Integer
            Get
                Return _Column
            End Get
        End Property
        Private ReadOnly _NewRow As Integer
        Public ReadOnly Property NewRow As Integer
            Get
                Return _NewRow
            End Get
        End Property
        Private ReadOnly _NewColumn As Integer
        Public ReadOnly Property NewColumn As Integer
            Get
                Return _NewColumn
            End Get
        End Property
        Public Property Cancel As Boolean
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view_ As SheetView, ByVal row_ As Integer, ByVal column_ As Integer, ByVal editingcontrol_ As Control)
            _View = view_
            _Row = row_
            _Column = column_
            _EditingControl = editingcontrol_
        End Sub
        Private ReadOnly _View As SheetView
        Public ReadOnly Property View As SheetView
            Get
                Return _View
            End Get
        End Property
        Private ReadOnly _Row As Integer
        Public ReadOnly Property Row As Integer
            Get
                Return _Row
            End Get
        End Property
        Private ReadOnly _Column As Integer
        Public ReadOnly Property Column As Integer
            Get
                Return _Column
            End Get
        End Property
        Private ReadOnly _EditingControl As Control
        Public ReadOnly Property EditingControl As Control
            Get
                Return _EditingControl
            End Get
        End Property
    End Class

    Public Class ColumnWidthChangedEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal columnlist_ As ArrayList)
            _ColumnList = columnlist_
        End Sub
        Private ReadOnly _ColumnList As ArrayList
        Public ReadOnly Property ColumnList As ArrayList
            Get
                Return _ColumnList
            End Get
        End Property
    End Class

    Public Class RowHeightChangedEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal rowlist_ As ArrayList)
            _RowList = rowlist_
        End Sub
        Private ReadOnly _RowList As ArrayList
        Public ReadOnly Property RowList As ArrayList
            Get
                Return _RowList
            End Get
        End Property
    End Class

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view_ As SheetView)
            _View = view_
        End Sub
        Private ReadOnly _View As SheetView
        Public ReadOnly Property View As SheetView
            Get
                Return _View
            End Get
        End Property
    End Class

    Public Class TextTipFetchEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view_ As SheetView, ByVal row_ As Integer, ByVal column_ As Integer, ByVal columnheader_ As Boolean, ByVal rowheader_ As Boolean)
            _View = view_
            _Row = row_
            _Column = column_
            _ColumnHeader = columnheader_
            _RowHeader = rowheader_
        End Sub
        Private ReadOnly _View As SheetView
        Public ReadOnly Property View As SheetView
            Get
                Return _View
            End Get
        End Property
        Private ReadOnly _Row As Integer
        Public ReadOnly Property Row As Integer
            Get
                Return _Row
            End Get
        End Property
        Private ReadOnly _Column As Integer
        Public ReadOnly Property Column As Integer
            Get
                Return _Column
            End Get
        End Property
        Private ReadOnly _ColumnHeader As Boolean
        Public ReadOnly Property ColumnHeader As Boolean
            Get
                Return _ColumnHeader
            End Get
        End Property
        Private ReadOnly _RowHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
            Get
                Return _RowHeader
            End Get
        End Property
        Public Property TipText As String = ""
        Public Property ShowTip As Boolean
        Public Property TipWidth As Integer
        Public Property WrapText As Boolean
    End Class

    Public Class AutoSortedColumnEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view_ As SheetView, ByVal column_ As Integer, ByVal ascending_ As Boolean)
            _View = view_
            _Column = column_
            _Ascending = ascending_
        End Sub
        Private ReadOnly _View As SheetView
        Public ReadOnly Property View As SheetView
            Get
                Return _View
            End Get
        End Property
        Private ReadOnly _Column As Integer
        Public ReadOnly Property Column As Integer
            Get
                Return _Column
            End Get
        End Property
        Private ReadOnly _Ascending As Boolean
        Public ReadOnly Property Ascending As Boolean
            Get
                Return _Ascending
            End Get
        End Property
    End Class

    Public Class AutoSortingColumnEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view_ As SheetView, ByVal column_ As Integer, ByVal ascending_ As Boolean)
            _View = view_
            _Column = column_
            _Ascending = ascending_
        End Sub
        Private ReadOnly _View As SheetView
        Public ReadOnly Property View As SheetView
            Get
                Return _View
            End Get
        End Property
        Private ReadOnly _Column As Integer
        Public ReadOnly Property Column As Integer
            Get
                Return _Column
            End Get
        End Property
        Private ReadOnly _Ascending As Boolean
        Public ReadOnly Property Ascending As Boolean
            Get
                Return _Ascending
            End Get
        End Property
        Public Property Cancel As Boolean
    End Class

    ''' <summary>
    ''' This class and the empty ones after it carry no event data in this stub, while the library's
    ''' event arguments for these events carry details of the event, such as the sheet view, the
    ''' cells involved or the new scroll position.
    ''' </summary>
    Public Class DragMoveEventArgs
        Inherits EventArgs
    End Class

    Public Class DragMoveCompletedEventArgs
        Inherits EventArgs
    End Class

    Public Class TopChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class LeftChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class SubEditorOpeningEventArgs
        Inherits EventArgs
    End Class

    Public Class SubEditorClosedEventArgs
        Inherits EventArgs
    End Class

    Public Class SheetTabClickEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal index As Integer)
            SheetTabIndex = index
        End Sub
        Public ReadOnly Property SheetTabIndex As Integer
        Public Property Cancel As Boolean
    End Class

    Public Class SheetTabDoubleClickEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal index As Integer)
            SheetTabIndex = index
        End Sub
        Public ReadOnly Property SheetTabIndex As Integer
        Public Property Cancel As Boolean
    End Class

    Public Class UserFormulaEnteredEventArgs
        Inherits EventArgs
    End Class

    Public Class SelectionChangingEventArgs
        Inherits EventArgs
    End Class

    Public Class RowViewportHeightChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class ColumnViewportWidthChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class PrintMessageBoxEventArgs
        Inherits EventArgs
    End Class

    Public Class PrintCancelledEventArgs
        Inherits EventArgs
    End Class

    Public Class PrintBackgroundEventArgs
        Inherits EventArgs
    End Class

    Public Class PrintAbortEventArgs
        Inherits EventArgs
    End Class

    Public Class ExpandEventArgs
        Inherits EventArgs
    End Class

    Public Class EditModeStartingEventArgs
        Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    Public Class EditErrorEventArgs
        Inherits EventArgs
    End Class

    Public Class DragFillBlockEventArgs
        Inherits EventArgs
    End Class

    Public Class DragFillBlockCompletedEventArgs
        Inherits EventArgs
    End Class

    Public Class DragDropBlockEventArgs
        Inherits EventArgs
    End Class

    Public Class DragDropBlockCompletedEventArgs
        Inherits EventArgs
    End Class

    Public Class DataColumnConfigureEventArgs
        Inherits EventArgs
    End Class

    Public Class ClipboardPastingEventArgs
        Inherits EventArgs
    End Class

    Public Class ChildWorkbookCreatedEventArgs
        Inherits EventArgs
    End Class

    Public Class ChildViewCreatedEventArgs
        Inherits EventArgs
    End Class

    Public Class ChangeEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal view As SheetView, ByVal row As Integer, ByVal column As Integer)
            Me.View = view : Me.Row = row : Me.Column = column
        End Sub
        Public ReadOnly Property View As SheetView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Class AdvanceEventArgs
        Inherits EventArgs
    End Class

    Public Class ActiveSheetChangingEventArgs
        Inherits EventArgs
    End Class

    Public Class AutoFilteringColumnEventArgs
        Inherits EventArgs
    End Class

    Public Class AutoFilteredColumnEventArgs
        Inherits EventArgs
    End Class

End Namespace
