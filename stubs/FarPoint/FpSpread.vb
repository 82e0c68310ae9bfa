' Stands in for the FarPoint Spread grid: the FpSpread control, which shows its active sheet through a WinForms DataGridView.
Namespace FarPoint.Win.Spread

    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Always
        Never
    End Enum

    Public Enum ScrollBarTrackPolicy
        Off = 0
        Vertical
        Horizontal
        Both
    End Enum

    Public Enum TabStripPolicy
        AsNeeded = 0
        Always
        Never
    End Enum

    Public Enum TabStripButtonPolicy
        AsNeeded = 0
        Always
        Never
    End Enum

    Public Enum TextTipPolicy
        Off = 0
        Fixed
        Floating
    End Enum

    Public Enum CursorType
        Normal = 0
        LockedCell
        ColumnResize
        RowResize
        Edit
        Button
        DragDropArea
        Protect
    End Enum

    Public Enum VerticalPosition
        Top = 0
        Center
        Bottom
        Nearest
    End Enum

    Public Enum HorizontalPosition
        Left = 0
        Center
        Right
        Nearest
    End Enum

    Public Enum BorderCollapse
        [Default] = 0
        Separate
        Collapse
        Enhanced
    End Enum

    Public Enum ClipboardOptions
        NoHeaders = 0
        AllHeaders = 1
        ColumnHeaders = 2
        RowHeaders = 3
    End Enum

    Public Enum InputMapMode
        WhenFocused = 0
        WhenAncestorOfFocused
    End Enum

    Public Enum SpreadActions
        None = 0
        MoveToFirstRow
        MoveToLastRow
    End Enum

    Public Class Keystroke
        Public Sub New(ByVal keyCode As Keys, ByVal modifiers As Keys)
            Me.KeyData = keyCode Or modifiers
        End Sub
        Friend ReadOnly KeyData As Keys
    End Class

    ''' Keys the grid handles by an action of its own instead of the usual one.
    Public Class InputMap
        Friend ReadOnly Map As New Dictionary(Of Keys, SpreadActions)
        Public Sub Put(ByVal key As Keystroke, ByVal action As SpreadActions)
            Map(key.KeyData) = action
        End Sub
    End Class

    Public Class TipAppearance
        Public Property BackColor As Color = SystemColors.Info
        Public Property ForeColor As Color = SystemColors.InfoText
        Public Property Font As Font
    End Class

    Public Class SolidFocusIndicatorRenderer
        Public Sub New(ByVal color As Color, ByVal thickness As Integer)
            Me.Color = color : Me.Thickness = thickness
        End Sub
        Public ReadOnly Property Color As Color
        Public ReadOnly Property Thickness As Integer
    End Class

    Public Class SheetViewCollection
        Implements IEnumerable
        Private ReadOnly _owner As FpSpread
        Private ReadOnly _list As New List(Of SheetView)

        Friend Sub New(ByVal owner As FpSpread)
            _owner = owner
        End Sub

        Default Public Property Item(ByVal index As Integer) As SheetView
            Get
                Return _list(index)
            End Get
            Set(ByVal v As SheetView)
                _owner.Detach(_list(index))
                _list(index) = v : _owner.Attach(v)
            End Set
        End Property

        ' Setting the count adds empty sheets or drops the last ones.
        Public Property Count As Integer
            Get
                Return _list.Count
            End Get
            Set(ByVal v As Integer)
                While _list.Count < v : Add(New SheetView With {.SheetName = "Sheet" & (_list.Count + 1)}) : End While
                While _list.Count > Math.Max(v, 0) : RemoveAt(_list.Count - 1) : End While
            End Set
        End Property

        Public Function Add(ByVal sheet As SheetView) As Integer
            _list.Add(sheet) : _owner.Attach(sheet)
            Return _list.Count - 1
        End Function

        Public Sub AddRange(ByVal sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub

        Public Sub Remove(ByVal sheet As SheetView)
            If _list.Remove(sheet) Then _owner.Detach(sheet)
        End Sub

        Public Sub RemoveAt(ByVal index As Integer)
            Remove(_list(index))
        End Sub

        Public Sub Clear()
            For Each s In _list.ToArray()
                Remove(s)
            Next
        End Sub

        Public Function IndexOf(ByVal sheet As SheetView) As Integer
            Return _list.IndexOf(sheet)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    ' The DataGridView the control shows; it lets the control see command keys first.
    Friend Class SpreadGrid
        Inherits DataGridView
        Friend Owner As FpSpread
        ' A new binding context makes the view pick its first cell again; the sheet's active cell is put back.
        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            If Owner Is Nothing Then MyBase.OnBindingContextChanged(e) : Return
            Owner.GridStarting(True)
            Try
                MyBase.OnBindingContextChanged(e)
            Finally
                Owner.GridStarting(False)
            End Try
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If Owner IsNot Nothing AndAlso Owner.HandleMappedKey(keyData, IsCurrentCellInEditMode) Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    Partial Public Class FpSpread
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize

        Friend ReadOnly Grid As SpreadGrid
        Private ReadOnly _sheets As SheetViewCollection
        Private _activeIndex As Integer
        Private _initCount As Integer
        Private _layoutDirty As Boolean = True
        Private _refreshPending As Boolean
        Private _syncing As Boolean
        Private _prevRow As Integer = -1, _prevCol As Integer = -1
        Private ReadOnly _cursors As New Dictionary(Of CursorType, Cursor)
        Private ReadOnly _inputMaps As New Dictionary(Of InputMapMode, InputMap)
        Private _hookedEditor As Control

        Public Event CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs)
        Public Event CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs)
        Public Event EnterCell(ByVal sender As Object, ByVal e As EnterCellEventArgs)
        Public Event LeaveCell(ByVal sender As Object, ByVal e As LeaveCellEventArgs)
        Public Event EditModeOn(ByVal sender As Object, ByVal e As EventArgs)
        Public Event EditModeOff(ByVal sender As Object, ByVal e As EventArgs)
        Public Event EditChange(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
        Public Event ButtonClicked(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
        Public Event ComboSelChange(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
        Public Event ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
        Public Event ComboDropDown(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
        Public Event ColumnWidthChanged(ByVal sender As Object, ByVal e As ColumnWidthChangedEventArgs)
        Public Event RowHeightChanged(ByVal sender As Object, ByVal e As RowHeightChangedEventArgs)
        Public Event SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)
        Public Event TextTipFetch(ByVal sender As Object, ByVal e As TextTipFetchEventArgs)
        Public Event AutoSortingColumn(ByVal sender As Object, ByVal e As AutoSortingColumnEventArgs)
        Public Event AutoSortedColumn(ByVal sender As Object, ByVal e As AutoSortedColumnEventArgs)
        Public Event TopChange(ByVal sender As Object, ByVal e As TopChangeEventArgs)
        Public Event LeftChange(ByVal sender As Object, ByVal e As LeftChangeEventArgs)
        Public Event ActiveSheetChanging(ByVal sender As Object, ByVal e As ActiveSheetChangingEventArgs)
        Public Event ActiveSheetChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event SheetTabClick(ByVal sender As Object, ByVal e As SheetTabClickEventArgs)
        Public Event SheetTabDoubleClick(ByVal sender As Object, ByVal e As SheetTabDoubleClickEventArgs)
        Public Event EditModeStarting(ByVal sender As Object, ByVal e As EditModeStartingEventArgs)
        Public Event EditError(ByVal sender As Object, ByVal e As EditErrorEventArgs)
        Public Event Change(ByVal sender As Object, ByVal e As ChangeEventArgs)
        Public Event SelectionChanging(ByVal sender As Object, ByVal e As SelectionChangingEventArgs)
        Public Event ColumnViewportWidthChanged(ByVal sender As Object, ByVal e As ColumnViewportWidthChangedEventArgs)
        Public Event RowViewportHeightChanged(ByVal sender As Object, ByVal e As RowViewportHeightChangedEventArgs)
        Public Event ClipboardPasting(ByVal sender As Object, ByVal e As ClipboardPastingEventArgs)
        ' Events of grid features this stand-in does not offer (drag moves, fills, filters, hierarchies, sub-editors, formulas, print progress);
        ' the project's handlers for them stay attached and are not called.
        Public Event Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs)
        Public Event AutoFilteringColumn(ByVal sender As Object, ByVal e As AutoFilteringColumnEventArgs)
        Public Event AutoFilteredColumn(ByVal sender As Object, ByVal e As AutoFilteredColumnEventArgs)
        Public Event ChildViewCreated(ByVal sender As Object, ByVal e As ChildViewCreatedEventArgs)
        Public Event ChildWorkbookCreated(ByVal sender As Object, ByVal e As ChildWorkbookCreatedEventArgs)
        Public Event ColumnDragMove(ByVal sender As Object, ByVal e As DragMoveEventArgs)
        Public Event ColumnDragMoveCompleted(ByVal sender As Object, ByVal e As DragMoveCompletedEventArgs)
        Public Event RowDragMove(ByVal sender As Object, ByVal e As DragMoveEventArgs)
        Public Event RowDragMoveCompleted(ByVal sender As Object, ByVal e As DragMoveCompletedEventArgs)
        Public Event DataColumnConfigure(ByVal sender As Object, ByVal e As DataColumnConfigureEventArgs)
        Public Event DragDropBlock(ByVal sender As Object, ByVal e As DragDropBlockEventArgs)
        Public Event DragDropBlockCompleted(ByVal sender As Object, ByVal e As DragDropBlockCompletedEventArgs)
        Public Event DragFillBlock(ByVal sender As Object, ByVal e As DragFillBlockEventArgs)
        Public Event DragFillBlockCompleted(ByVal sender As Object, ByVal e As DragFillBlockCompletedEventArgs)
        Public Event Expand(ByVal sender As Object, ByVal e As ExpandEventArgs)
        Public Event PrintAbort(ByVal sender As Object, ByVal e As PrintAbortEventArgs)
        Public Event PrintBackground(ByVal sender As Object, ByVal e As PrintBackgroundEventArgs)
        Public Event PrintCancelled(ByVal sender As Object, ByVal e As PrintCancelledEventArgs)
        Public Event PrintMessageBox(ByVal sender As Object, ByVal e As PrintMessageBoxEventArgs)
        Public Event SubEditorOpening(ByVal sender As Object, ByVal e As SubEditorOpeningEventArgs)
        Public Event SubEditorClosed(ByVal sender As Object, ByVal e As SubEditorClosedEventArgs)
        Public Event UserFormulaEntered(ByVal sender As Object, ByVal e As UserFormulaEnteredEventArgs)

        Public Sub New()
            _sheets = New SheetViewCollection(Me)
            Grid = New SpreadGrid With {.Owner = Me, .Dock = DockStyle.Fill, .VirtualMode = True,
                .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToOrderColumns = False,
                .ShowCellToolTips = True, .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2,
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing,
                .RowHeadersWidth = 35, .BackgroundColor = SystemColors.Control}
            Controls.Add(Grid)
            AddHandler Grid.CellValueNeeded, AddressOf Grid_CellValueNeeded
            AddHandler Grid.CellValuePushed, AddressOf Grid_CellValuePushed
            AddHandler Grid.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler Grid.CellMouseClick, AddressOf Grid_CellMouseClick
            AddHandler Grid.CellMouseDoubleClick, AddressOf Grid_CellMouseDoubleClick
            AddHandler Grid.ColumnHeaderMouseClick, AddressOf Grid_AnyMouseClick
            AddHandler Grid.RowHeaderMouseClick, AddressOf Grid_AnyMouseClick
            AddHandler Grid.ColumnHeaderMouseDoubleClick, AddressOf Grid_AnyMouseDoubleClick
            AddHandler Grid.RowHeaderMouseDoubleClick, AddressOf Grid_AnyMouseDoubleClick
            AddHandler Grid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler Grid.CellBeginEdit, AddressOf Grid_CellBeginEdit
            AddHandler Grid.EditingControlShowing, AddressOf Grid_EditingControlShowing
            AddHandler Grid.CellEndEdit, AddressOf Grid_CellEndEdit
            AddHandler Grid.ColumnWidthChanged, AddressOf Grid_ColumnWidthChanged
            AddHandler Grid.RowHeightChanged, AddressOf Grid_RowHeightChanged
            AddHandler Grid.SelectionChanged, AddressOf Grid_SelectionChanged
            AddHandler Grid.CellToolTipTextNeeded, AddressOf Grid_CellToolTipTextNeeded
            AddHandler Grid.RowPostPaint, AddressOf Grid_RowPostPaint
            AddHandler Grid.Scroll, AddressOf Grid_Scroll
            AddHandler Grid.KeyDown, AddressOf Grid_KeyDown
            AddHandler Grid.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler Grid.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler Grid.DataError, AddressOf Grid_DataError
            AddHandler Grid.HandleCreated, AddressOf Grid_HandleCreated
            AddHandler Grid.SizeChanged, AddressOf Grid_SizeChanged
        End Sub

        ' ---- designer ----

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            _initCount = Math.Max(0, _initCount - 1)
            If _initCount = 0 Then ScheduleRefresh(True)
        End Sub

        ' ---- sheets ----

        Public ReadOnly Property Sheets As SheetViewCollection
            Get
                Return _sheets
            End Get
        End Property

        Friend Sub Attach(ByVal sheet As SheetView)
            sheet.Owner = Me
            AddHandler sheet.Changed, AddressOf Sheet_Changed
            ScheduleRefresh(True)
        End Sub

        Friend Sub Detach(ByVal sheet As SheetView)
            If sheet.Owner Is Me Then sheet.Owner = Nothing
            RemoveHandler sheet.Changed, AddressOf Sheet_Changed
            If _activeIndex >= _sheets.Count Then _activeIndex = Math.Max(0, _sheets.Count - 1)
            ScheduleRefresh(True)
        End Sub

        Public Property ActiveSheetIndex As Integer
            Get
                Return If(_sheets.Count = 0, -1, _activeIndex)
            End Get
            Set(ByVal v As Integer)
                If _initCount > 0 Then _activeIndex = Math.Max(0, v) : Return   ' designer code may set it before adding the sheets
                If v = _activeIndex OrElse v < 0 OrElse v >= _sheets.Count Then Return
                RaiseEvent ActiveSheetChanging(Me, New ActiveSheetChangingEventArgs)
                If Grid.IsCurrentCellInEditMode Then Grid.EndEdit()
                _activeIndex = v
                ScheduleRefresh(True)
                RaiseEvent ActiveSheetChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                If _sheets.Count = 0 Then Return Nothing
                Return _sheets(Math.Min(_activeIndex, _sheets.Count - 1))
            End Get
            Set(ByVal v As SheetView)
                Dim i = _sheets.IndexOf(v)
                If i >= 0 Then ActiveSheetIndex = i
            End Set
        End Property

        ' ---- settings ----

        Public Property ScrollBarTrackPolicy As ScrollBarTrackPolicy
        Public Property TextTipPolicy As TextTipPolicy
        Public Property TextTipDelay As Integer = 500
        Public Property TextTipAppearance As TipAppearance
        Public Property FocusRenderer As Object
        Public Property EditModeReplace As Boolean
        Public Property EditModePermanent As Boolean
        Public Property ClipboardOptions As ClipboardOptions
        Public Property TabStripButtonPolicy As TabStripButtonPolicy
        Public Property TabStripRatio As Double = 0.5
        Public Property SelectionBlockOptions As SelectionBlockOptions = SelectionBlockOptions.Cells Or SelectionBlockOptions.Rows Or SelectionBlockOptions.Columns Or SelectionBlockOptions.Sheet
        Public Property BorderCollapse As BorderCollapse
        Public Property AllowDragDrop As Boolean
        Public Property AllowCellOverflow As Boolean
        Public Property AllowUserFormulas As Boolean
        Public ReadOnly Property NamedStyles As New NamedStyleCollection
        Public ReadOnly Property TabStrip As New TabStrip

        Private _tabStripPolicy As TabStripPolicy
        Public Property TabStripPolicy As TabStripPolicy
            Get
                Return _tabStripPolicy
            End Get
            Set(ByVal v As TabStripPolicy)
                _tabStripPolicy = v : ScheduleRefresh(True)
            End Set
        End Property

        Private _hPolicy As ScrollBarPolicy, _vPolicy As ScrollBarPolicy
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _hPolicy
            End Get
            Set(ByVal v As ScrollBarPolicy)
                _hPolicy = v : ApplyScrollBars()
            End Set
        End Property

        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _vPolicy
            End Get
            Set(ByVal v As ScrollBarPolicy)
                _vPolicy = v : ApplyScrollBars()
            End Set
        End Property

        Private Sub ApplyScrollBars()
            ' Always is treated the same as AsNeeded here, because only Never hides a bar. The
            ' DataGridView then shows a bar only when the content overflows, whereas Spread keeps
            ' an Always bar on screen at all times.
            Dim h = _hPolicy <> ScrollBarPolicy.Never, v = _vPolicy <> ScrollBarPolicy.Never
            Grid.ScrollBars = If(h AndAlso v, ScrollBars.Both, If(h, ScrollBars.Horizontal, If(v, ScrollBars.Vertical, ScrollBars.None)))
        End Sub

        Public Sub SetCursor(ByVal type As CursorType, ByVal cursor As Cursor)
            _cursors(type) = cursor
            ' Only the Normal cursor is put on the grid here; the other types are only stored in
            ' _cursors. Spread shows each of those cursors over its own area, such as a locked
            ' cell or a resize edge.
            If type = CursorType.Normal Then Grid.Cursor = cursor
        End Sub

        Public Function GetInputMap(ByVal mode As InputMapMode) As InputMap
            If Not _inputMaps.ContainsKey(mode) Then _inputMaps(mode) = New InputMap
            Return _inputMaps(mode)
        End Function

        Friend Function HandleMappedKey(ByVal keyData As Keys, ByVal editing As Boolean) As Boolean
            Dim map As InputMap = Nothing
            If Not _inputMaps.TryGetValue(If(editing, InputMapMode.WhenAncestorOfFocused, InputMapMode.WhenFocused), map) Then Return False
            Dim action As SpreadActions
            If Not map.Map.TryGetValue(keyData, action) Then Return False
            Dim sv = ActiveSheet
            If sv IsNot Nothing AndAlso sv.RowCount > 0 Then
                Select Case action
                    Case SpreadActions.MoveToFirstRow : sv.SetActiveCell(0, sv.ActiveColumnIndex)
                    Case SpreadActions.MoveToLastRow : sv.SetActiveCell(sv.RowCount - 1, sv.ActiveColumnIndex)
                End Select
            End If
            Return True
        End Function

        ' ---- editing ----

        Public ReadOnly Property EditingControl As Control
            Get
                Return Grid.EditingControl
            End Get
        End Property

        Public Property EditMode As Boolean
            Get
                Return Grid.IsCurrentCellInEditMode
            End Get
            Set(ByVal v As Boolean)
                If _inCellChange AndAlso IsHandleCreated Then
                    BeginInvoke(New MethodInvoker(Sub() EditMode = v))   ' the view is still moving to the cell
                    Return
                End If
                EnsureView()
                If v Then
                    If Grid.CurrentCell IsNot Nothing Then Grid.BeginEdit(EditModeReplace)
                Else
                    If Grid.IsCurrentCellInEditMode Then Grid.EndEdit()
                End If
            End Set
        End Property

        ' ---- showing the sheet ----

        Private Sub Sheet_Changed(ByVal layout As Boolean)
            ScheduleRefresh(layout)
        End Sub

        Private Sub ScheduleRefresh(ByVal layout As Boolean)
            If layout Then _layoutDirty = True
            If _initCount > 0 OrElse _syncing Then Return
            If Not IsHandleCreated Then Return
            If Not _refreshPending Then
                _refreshPending = True
                BeginInvoke(New MethodInvoker(AddressOf EnsureView))
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            EnsureView()
        End Sub

        ''' Brings the DataGridView in line with the active sheet.
        Friend Sub EnsureView()
            _refreshPending = False
            If _initCount > 0 OrElse _syncing Then Return
            If _layoutDirty Then
                _layoutDirty = False
                SyncLayout()
            End If
            Grid.Invalidate()
        End Sub

        Private Sub SyncLayout()
            Dim sv = ActiveSheet
            _syncing = True
            Try
                If sv Is Nothing Then
                    Grid.RowCount = 0 : Grid.Columns.Clear() : UpdateTabs()
                    Return
                End If
                ' columns: one per sheet column, its view cell taken from the column's cell type
                Dim cols = sv.ColumnCount
                Dim rebuild = Grid.Columns.Count <> cols
                If Not rebuild Then
                    For c = 0 To cols - 1
                        If Not Object.Equals(Grid.Columns(c).Tag, sv.Data.ColLine(c).Style.CellType) Then rebuild = True : Exit For
                    Next
                End If
                ' an edit under way is kept unless its column or row goes away
                Dim cc = Grid.CurrentCell
                If Grid.IsCurrentCellInEditMode AndAlso (rebuild OrElse cc.RowIndex >= sv.RowCount) Then Grid.EndEdit()
                If rebuild Then
                    Grid.RowCount = 0
                    Grid.Columns.Clear()
                    For c = 0 To cols - 1
                        Dim ct = sv.Data.ColLine(c).Style.CellType
                        Dim fmt = TryCast(If(ct, sv.Data.DefaultStyle.CellType), CellType.ICellFormat)
                        Dim template As DataGridViewCell = If(fmt Is Nothing, New CellType.GridTextCell, fmt.ViewCell())
                        ' check boxes and buttons are worked by PressCell, not edited by the view
                        Dim col As New DataGridViewColumn(template) With {.Tag = ct, .SortMode = DataGridViewColumnSortMode.Programmatic,
                                                                          .ReadOnly = TypeOf template Is DataGridViewCheckBoxCell OrElse TypeOf template Is DataGridViewButtonCell}
                        Grid.Columns.Add(col)
                    Next
                End If
                For c = 0 To cols - 1
                    Dim col = Grid.Columns(c), info = sv.Columns(c)
                    col.HeaderText = info.Label
                    ' the width the sheet holds, down to the view's least (2); a zero width hides the column as the sheet shows it
                    col.MinimumWidth = 2
                    col.Width = Math.Max(2, CInt(info.Width))
                    col.Visible = info.Visible AndAlso info.Width > 0
                    col.Resizable = If(info.Resizable, DataGridViewTriState.True, DataGridViewTriState.False)
                    col.Frozen = c < sv.FrozenColumnCount
                Next
                Dim rowHeight = Math.Max(2, CInt(sv.Rows.Default.Height))
                If Grid.RowTemplate.Height <> rowHeight Then
                    Grid.RowCount = 0
                    Grid.RowTemplate.Height = rowHeight
                End If
                Grid.RowCount = If(cols = 0, 0, sv.RowCount)
                For r = 0 To Math.Min(sv.RowCount, sv.Data.RowInfos.Count) - 1
                    Dim li = sv.Data.RowInfos(r)
                    If li Is Nothing Then Continue For
                    If li.Size >= 0 Then Grid.Rows(r).Height = Math.Max(2, CInt(li.Size))
                    If Not li.Visible Then Grid.Rows(r).Visible = False
                Next
                If sv.FrozenRowCount > 0 AndAlso sv.FrozenRowCount <= Grid.RowCount Then Grid.Rows(sv.FrozenRowCount - 1).Frozen = True
                Grid.ColumnHeadersVisible = sv.ColumnHeaderVisible
                Grid.RowHeadersVisible = sv.RowHeaderVisible
                If sv.RowHeaderVisible Then Grid.RowHeadersWidth = Math.Max(4, CInt(sv.RowHeader.Columns(0).Width))
                Grid.ReadOnly = sv.OperationMode = OperationMode.ReadOnly OrElse sv.OperationMode = OperationMode.SingleSelect OrElse
                                sv.OperationMode = OperationMode.MultiSelect OrElse sv.OperationMode = OperationMode.ExtendedSelect
                Dim rowUnit = sv.OperationMode = OperationMode.RowMode OrElse sv.OperationMode = OperationMode.SingleSelect OrElse
                              sv.OperationMode = OperationMode.MultiSelect OrElse sv.OperationMode = OperationMode.ExtendedSelect OrElse
                              sv.SelectionUnit = Model.SelectionUnit.Row
                Grid.SelectionMode = If(rowUnit, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
                Grid.MultiSelect = sv.SelectionPolicy <> Model.SelectionPolicy.Single AndAlso sv.OperationMode <> OperationMode.SingleSelect
                If sv.ActiveSkin IsNot Nothing AndAlso Not sv.ActiveSkin.HeaderForeColor.IsEmpty Then Grid.ColumnHeadersDefaultCellStyle.ForeColor = sv.ActiveSkin.HeaderForeColor
                If sv.DefaultStyle.Font IsNot Nothing Then Grid.DefaultCellStyle.Font = sv.DefaultStyle.Font
                PlaceCurrentCell(sv)
                Grid.ClearSelection()
                UpdateTabs()
                For Each s In sv.Selections
                    For r = s.Y To Math.Min(s.Bottom, Grid.RowCount) - 1
                        If rowUnit Then
                            Grid.Rows(r).Selected = True
                            Continue For
                        End If
                        For c = s.X To Math.Min(s.Right, Grid.ColumnCount) - 1
                            If Grid.Columns(c).Visible Then Grid(c, r).Selected = True
                        Next
                    Next
                Next
            Finally
                _syncing = False
            End Try
        End Sub

        Private Sub PlaceCurrentCell(ByVal sv As SheetView)
            Dim r = sv.ActiveRowIndex, c = sv.ActiveColumnIndex
            If r >= 0 AndAlso r < Grid.RowCount AndAlso c >= 0 AndAlso c < Grid.ColumnCount AndAlso Grid.Columns(c).Visible AndAlso Grid.Rows(r).Visible Then
                Grid.CurrentCell = Grid(c, r)
            End If
            _prevRow = r : _prevCol = c
        End Sub

        ' The sheet calls this when code sets its active cell.
        Friend Sub ShowActiveCellOf(ByVal sv As SheetView)
            If sv IsNot ActiveSheet OrElse _initCount > 0 Then Return
            If _layoutDirty Then
                If IsHandleCreated Then EnsureView()
                Return
            End If
            _syncing = True
            Try
                If Grid.IsCurrentCellInEditMode Then Grid.EndEdit()
                PlaceCurrentCell(sv)
            Finally
                _syncing = False
            End Try
        End Sub

        Private Function CellFormatOf(ByVal r As Integer, ByVal c As Integer) As CellType.ICellFormat
            Return TryCast(ActiveSheet.Data.CellTypeAt(r, c), CellType.ICellFormat)
        End Function

        Private Sub Grid_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse e.RowIndex >= sv.RowCount OrElse e.ColumnIndex >= sv.ColumnCount Then Return
            Dim cell = Grid(e.ColumnIndex, e.RowIndex)
            If TypeOf cell Is DataGridViewCheckBoxCell Then
                Dim cd = sv.Data.GetCell(e.RowIndex, e.ColumnIndex, False)
                e.Value = CellType.CheckBoxCellType.ToBool(If(cd Is Nothing, Nothing, cd.Value))
            ElseIf TypeOf cell Is DataGridViewImageCell Then
                e.Value = TryCast(sv.Cells(e.RowIndex, e.ColumnIndex).Value, Image)
            Else
                e.Value = sv.Data.TextAt(e.RowIndex, e.ColumnIndex)
                If TypeOf cell Is DataGridViewComboBoxCell Then
                    Dim combo = DirectCast(cell, DataGridViewComboBoxCell)
                    If CStr(e.Value) <> "" AndAlso Not combo.Items.Contains(e.Value) Then combo.Items.Add(e.Value)
                End If
            End If
        End Sub

        Private Sub Grid_CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse e.RowIndex >= sv.RowCount OrElse e.ColumnIndex >= sv.ColumnCount Then Return
            If TypeOf e.Value Is Boolean Then
                sv.Data.GetCell(e.RowIndex, e.ColumnIndex, True).Value = e.Value
            Else
                sv.Data.SetText(e.RowIndex, e.ColumnIndex, Convert.ToString(e.Value))
            End If
            RaiseEvent Change(Me, New ChangeEventArgs(sv, e.RowIndex, e.ColumnIndex))
        End Sub

        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= sv.RowCount OrElse e.ColumnIndex >= sv.ColumnCount Then Return
            Dim cell = sv.Cells(e.RowIndex, e.ColumnIndex)
            Dim back = cell.BackColor, fore = cell.ForeColor, font = cell.Font
            If back.IsEmpty Then back = sv.AlternatingRows.BackColorOf(e.RowIndex)
            If Not back.IsEmpty Then e.CellStyle.BackColor = back
            If Not fore.IsEmpty Then e.CellStyle.ForeColor = fore
            If font IsNot Nothing Then e.CellStyle.Font = font
            If Not sv.SelectionBackColor.IsEmpty Then e.CellStyle.SelectionBackColor = sv.SelectionBackColor
            Dim h = cell.HorizontalAlignment, v = cell.VerticalAlignment
            Dim hx = If(h = CellHorizontalAlignment.Center, 1, If(h = CellHorizontalAlignment.Right, 2, 0))
            Dim vx = If(v = CellVerticalAlignment.Top, 0, If(v = CellVerticalAlignment.Bottom, 2, 1))
            e.CellStyle.Alignment = CType(CInt(2 ^ (vx * 4 + If(hx = 0, 0, If(hx = 1, 1, 2)))), DataGridViewContentAlignment)
        End Sub

        Private Sub Grid_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse Not Grid.RowHeadersVisible OrElse e.RowIndex >= sv.RowCount Then Return
            Dim text = sv.RowHeaderArea.TextAt(e.RowIndex, 0)
            If text = "" Then text = CStr(e.RowIndex + 1)
            Dim rect As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, Grid.RowHeadersWidth, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, text, Grid.RowHeadersDefaultCellStyle.Font, rect, Grid.RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

        ' ---- what the user does in the view ----

        Private Function ClickArgs(ByVal e As DataGridViewCellMouseEventArgs) As CellClickEventArgs
            Return New CellClickEventArgs(ActiveSheet, Math.Max(e.RowIndex, 0), Math.Max(e.ColumnIndex, 0), e.X, e.Y, e.Button, e.RowIndex < 0, e.ColumnIndex < 0)
        End Function

        ' Header clicks come as header events (Mono) or as cell events with index -1 (.NET): each is taken once.
        Private Sub Grid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Grid_AnyMouseClick(sender, e)
        End Sub

        Private Sub Grid_AnyMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            If ActiveSheet Is Nothing Then Return
            Dim args = ClickArgs(e)
            RaiseEvent CellClick(Me, args)
            If args.Cancel Then Return
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.Button = MouseButtons.Left Then PressCell(e.RowIndex, e.ColumnIndex)
            If e.RowIndex < 0 AndAlso e.ColumnIndex >= 0 AndAlso e.Button = MouseButtons.Left AndAlso ActiveSheet.Columns(e.ColumnIndex).AllowAutoSort Then AutoSort(e.ColumnIndex)
        End Sub

        Private Sub AutoSort(ByVal column As Integer)
            Dim sv = ActiveSheet
            Dim col = Grid.Columns(column)
            Dim ascending = Not Object.Equals(col.HeaderCell.Tag, True)
            col.HeaderCell.Tag = ascending
            Dim sorting As New AutoSortingColumnEventArgs(sv, column, ascending)
            RaiseEvent AutoSortingColumn(Me, sorting)
            If sorting.Cancel Then Return
            sv.SortRows(0, sv.RowCount, New SortInfo() {New SortInfo(column, ascending)})
            EnsureView()
            If sv.ShowSortIndicator Then col.HeaderCell.SortGlyphDirection = If(ascending, SortOrder.Ascending, SortOrder.Descending)
            RaiseEvent AutoSortedColumn(Me, New AutoSortedColumnEventArgs(sv, column, ascending))
        End Sub

        Private Sub Grid_CellMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Grid_AnyMouseDoubleClick(sender, e)
        End Sub

        Private Sub Grid_AnyMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            If ActiveSheet Is Nothing Then Return
            RaiseEvent CellDoubleClick(Me, ClickArgs(e))
        End Sub

        ' A new DataGridView makes its first cell current by itself; the sheet's active cell is put back once it has.
        Private Sub Grid_HandleCreated(ByVal sender As Object, ByVal e As EventArgs)
            GridStarting(True)
            BeginInvoke(New MethodInvoker(Sub() GridStarting(False)))
        End Sub
        Private _gridStarting As Integer
        Private _inCellChange As Boolean

        Friend Sub GridStarting(ByVal starting As Boolean)
            If starting Then _gridStarting += 1 : Return
            _gridStarting = Math.Max(0, _gridStarting - 1)
            If _gridStarting > 0 OrElse ActiveSheet Is Nothing OrElse _layoutDirty Then Return
            If IsHandleCreated Then
                BeginInvoke(New MethodInvoker(Sub() ShowActiveCellOf(ActiveSheet)))
            Else
                ShowActiveCellOf(ActiveSheet)
            End If
        End Sub

        Private Sub Grid_SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent ColumnViewportWidthChanged(Me, New ColumnViewportWidthChangedEventArgs)
            RaiseEvent RowViewportHeightChanged(Me, New RowViewportHeightChangedEventArgs)
        End Sub

        Private Sub Grid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            RaiseEvent EditError(Me, New EditErrorEventArgs)
        End Sub

        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim sv = ActiveSheet
            If _syncing OrElse _gridStarting > 0 OrElse sv Is Nothing OrElse Grid.CurrentCell Is Nothing Then Return
            Dim r = Grid.CurrentCell.RowIndex, c = Grid.CurrentCell.ColumnIndex
            If r = _prevRow AndAlso c = _prevCol Then Return
            If _prevRow >= 0 AndAlso _prevCol >= 0 Then
                Dim leave As New LeaveCellEventArgs(sv, _prevRow, _prevCol, r, c)
                RaiseEvent LeaveCell(Me, leave)
                If leave.Cancel Then
                    Dim pr = _prevRow, pc = _prevCol
                    BeginInvoke(New MethodInvoker(Sub() sv.SetActiveCell(pr, pc)))
                    Return
                End If
            End If
            _prevRow = r : _prevCol = c
            sv.SetActiveFromView(r, c)
            _inCellChange = True
            Try
                RaiseEvent EnterCell(Me, New EnterCellEventArgs(sv, r, c))
            Finally
                _inCellChange = False
            End Try
        End Sub

        Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            OnKeyDown(e)
            If e.Handled OrElse e.KeyData <> Keys.Space OrElse Grid.CurrentCell Is Nothing Then Return
            If TypeOf Grid.CurrentCell Is DataGridViewCheckBoxCell OrElse TypeOf Grid.CurrentCell Is DataGridViewButtonCell Then
                PressCell(Grid.CurrentCell.RowIndex, Grid.CurrentCell.ColumnIndex)
                e.Handled = True
            End If
        End Sub

        Private Sub Grid_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            If sv.Protect AndAlso sv.Data.LockedAt(e.RowIndex, e.ColumnIndex) Then e.Cancel = True : Return
            Dim starting As New EditModeStartingEventArgs
            RaiseEvent EditModeStarting(Me, starting)
            e.Cancel = starting.Cancel
        End Sub

        Private Function NotifyArgs() As EditorNotifyEventArgs
            Dim cc = Grid.CurrentCell
            Return New EditorNotifyEventArgs(ActiveSheet, If(cc Is Nothing, 0, cc.RowIndex), If(cc Is Nothing, 0, cc.ColumnIndex), Grid.EditingControl)
        End Function

        Private Sub Grid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
            UnhookEditor()
            _hookedEditor = e.Control
            AddHandler e.Control.TextChanged, AddressOf Editor_TextChanged
            AddHandler e.Control.KeyDown, AddressOf Editor_KeyDown
            AddHandler e.Control.KeyUp, AddressOf Editor_KeyUp
            Dim combo = TryCast(e.Control, ComboBox)
            If combo IsNot Nothing Then
                AddHandler combo.SelectionChangeCommitted, AddressOf Combo_SelectionChangeCommitted
                AddHandler combo.DropDownClosed, AddressOf Combo_DropDownClosed
                AddHandler combo.DropDown, AddressOf Combo_DropDown
            End If
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(Sub() RaiseEvent EditModeOn(Me, EventArgs.Empty))) Else RaiseEvent EditModeOn(Me, EventArgs.Empty)
        End Sub

        Private Sub UnhookEditor()
            If _hookedEditor Is Nothing Then Return
            RemoveHandler _hookedEditor.TextChanged, AddressOf Editor_TextChanged
            RemoveHandler _hookedEditor.KeyDown, AddressOf Editor_KeyDown
            RemoveHandler _hookedEditor.KeyUp, AddressOf Editor_KeyUp
            Dim combo = TryCast(_hookedEditor, ComboBox)
            If combo IsNot Nothing Then
                RemoveHandler combo.SelectionChangeCommitted, AddressOf Combo_SelectionChangeCommitted
                RemoveHandler combo.DropDownClosed, AddressOf Combo_DropDownClosed
                RemoveHandler combo.DropDown, AddressOf Combo_DropDown
            End If
            _hookedEditor = Nothing
        End Sub

        Private Sub Editor_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Grid.IsCurrentCellInEditMode Then RaiseEvent EditChange(Me, NotifyArgs())
        End Sub

        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Private Sub Editor_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            OnKeyUp(e)
        End Sub

        Private Sub Combo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
            Grid.NotifyCurrentCellDirty(True)
            RaiseEvent ComboSelChange(Me, NotifyArgs())
        End Sub

        Private Sub Combo_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent ComboCloseUp(Me, NotifyArgs())
        End Sub

        Private Sub Combo_DropDown(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent ComboDropDown(Me, NotifyArgs())
        End Sub

        Private Sub Grid_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            UnhookEditor()
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
        End Sub

        ' A check box turns over (unless locked) and a button is pressed: both tell the screen through ButtonClicked.
        Private Sub PressCell(ByVal r As Integer, ByVal c As Integer)
            Dim sv = ActiveSheet
            Dim cell = Grid(c, r)
            If TypeOf cell Is DataGridViewCheckBoxCell Then
                If Grid.ReadOnly OrElse (sv.Protect AndAlso sv.Data.LockedAt(r, c)) Then Return
                Dim cd = sv.Data.GetCell(r, c, True)
                cd.Value = Not CellType.CheckBoxCellType.ToBool(cd.Value)
                Grid.InvalidateCell(c, r)
            ElseIf Not TypeOf cell Is DataGridViewButtonCell Then
                Return
            End If
            RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(sv, r, c, Grid.EditingControl))
        End Sub

        Private Sub Grid_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
            If _syncing OrElse ActiveSheet Is Nothing Then Return
            ActiveSheet.Data.ColLine(e.Column.Index).Size = e.Column.Width
            RaiseEvent ColumnWidthChanged(Me, New ColumnWidthChangedEventArgs(New ArrayList From {e.Column.Index}))
        End Sub

        Private Sub Grid_RowHeightChanged(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs)
            If _syncing OrElse ActiveSheet Is Nothing Then Return
            ActiveSheet.Data.RowLine(e.Row.Index).Size = e.Row.Height
            RaiseEvent RowHeightChanged(Me, New RowHeightChangedEventArgs(New ArrayList From {e.Row.Index}))
        End Sub

        Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim sv = ActiveSheet
            If _syncing OrElse _gridStarting > 0 OrElse sv Is Nothing Then Return
            RaiseEvent SelectionChanging(Me, New SelectionChangingEventArgs)
            sv.Selections.Clear()
            If Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                For Each row As DataGridViewRow In Grid.SelectedRows
                    sv.Selections.Add(New Rectangle(0, row.Index, Math.Max(1, sv.ColumnCount), 1))
                Next
                sv.Selections.Sort(Function(a, b) a.Y.CompareTo(b.Y))
                RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(sv))
                Return
            End If
            For Each byRow In Grid.SelectedCells.Cast(Of DataGridViewCell)().GroupBy(Function(x) x.RowIndex)
                Dim cols = byRow.Select(Function(x) x.ColumnIndex).OrderBy(Function(x) x).ToList()
                Dim start = cols(0), prev = cols(0)
                For Each c In cols.Skip(1).Concat({-2})
                    If c <> prev + 1 Then
                        sv.Selections.Add(New Rectangle(start, byRow.Key, prev - start + 1, 1))
                        start = c
                    End If
                    prev = c
                Next
            Next
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(sv))
        End Sub

        Private Sub Grid_CellToolTipTextNeeded(ByVal sender As Object, ByVal e As DataGridViewCellToolTipTextNeededEventArgs)
            Dim sv = ActiveSheet
            If sv Is Nothing OrElse e.RowIndex >= sv.RowCount OrElse e.ColumnIndex >= sv.ColumnCount Then Return
            Dim note = If(e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0, sv.Cells(e.RowIndex, e.ColumnIndex).Note, "")
            e.ToolTipText = note
            If TextTipPolicy = TextTipPolicy.Off Then Return
            Dim args As New TextTipFetchEventArgs(sv, Math.Max(e.RowIndex, 0), Math.Max(e.ColumnIndex, 0), e.RowIndex < 0, e.ColumnIndex < 0)
            RaiseEvent TextTipFetch(Me, args)
            If args.ShowTip Then e.ToolTipText = args.TipText
        End Sub

        Private Sub Grid_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
            If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
                ' The event arguments are built with no row numbers, unlike Spread, whose
                ' TopChange and LeftChange report the old and new top row or left column. The
                ' event is raised on every Scroll event the DataGridView sends, not only when the
                ' first shown row or column actually changes.
                RaiseEvent TopChange(Me, New TopChangeEventArgs)
            Else
                RaiseEvent LeftChange(Me, New LeftChangeEventArgs)
            End If
        End Sub

        ' ---- scrolling ----

        Public Sub ShowRow(ByVal rowViewportIndex As Integer, ByVal row As Integer, ByVal position As VerticalPosition)
            ' The rowViewportIndex argument is not read, because there is a single view. Nearest
            ' is handled like Top, so the row is scrolled to the top even when it is already on
            ' screen; Spread scrolls only as far as needed to bring the row into view.
            EnsureView()
            If row < 0 OrElse row >= Grid.RowCount OrElse Not Grid.Rows(row).Visible Then Return
            Dim first = row
            If position = VerticalPosition.Center OrElse position = VerticalPosition.Bottom Then
                Dim shown = Math.Max(1, Grid.DisplayedRowCount(False))
                first = Math.Max(0, row - If(position = VerticalPosition.Center, shown \ 2, shown - 1))
                While first < row AndAlso Not Grid.Rows(first).Visible : first += 1 : End While
            End If
            Try
                Grid.FirstDisplayedScrollingRowIndex = first
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Public Sub ShowColumn(ByVal columnViewportIndex As Integer, ByVal column As Integer, ByVal position As HorizontalPosition)
            EnsureView()
            ' The position and columnViewportIndex arguments are ignored, so the column always
            ' becomes the first scrolling column. Spread honours Center, Right and Nearest. A
            ' frozen column returns early, because it is always on screen.
            If column < 0 OrElse column >= Grid.ColumnCount OrElse Not Grid.Columns(column).Visible OrElse Grid.Columns(column).Frozen Then Return
            Try
                Grid.FirstDisplayedScrollingColumnIndex = column
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Public Sub ShowCell(ByVal rowViewportIndex As Integer, ByVal columnViewportIndex As Integer, ByVal row As Integer, ByVal column As Integer, ByVal verticalPosition As VerticalPosition, ByVal horizontalPosition As HorizontalPosition)
            ShowRow(rowViewportIndex, row, verticalPosition)
            ShowColumn(columnViewportIndex, column, horizontalPosition)
        End Sub

        Public Function GetViewportBottomRow(ByVal rowViewportIndex As Integer) As Integer
            ' The viewport index is ignored, because one DataGridView stands in for every
            ' viewport. Spread can split the sheet into several viewports and answers for the one
            ' named.
            EnsureView()
            If Grid.RowCount = 0 Then Return -1
            Dim first = Math.Max(0, Grid.FirstDisplayedScrollingRowIndex)
            Return Math.Min(Grid.RowCount - 1, first + Math.Max(1, Grid.DisplayedRowCount(False)) - 1)
        End Function

    End Class

End Namespace
