' Stands in for the FarPoint Spread grid: the control's sheet tabs, named styles, viewports, search, saving and printing.
Imports System.Drawing.Printing

Namespace FarPoint.Win.Spread

    Public Class NamedStyleCollection
        Private ReadOnly _list As New List(Of NamedStyle)

        Public Sub Add(ByVal style As NamedStyle)
            _list.RemoveAll(Function(x) x.Name = style.Name)
            _list.Add(style)
        End Sub

        Public Sub AddRange(ByVal styles As NamedStyle())
            For Each s In styles
                Add(s)
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As NamedStyle
            Get
                Return Find(name)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Function Find(ByVal name As String) As NamedStyle
            Return _list.FirstOrDefault(Function(x) x.Name = name)
        End Function
    End Class

    Public Class SheetTab
        Public Property Font As Font
        Public Property Size As Integer = -1
    End Class

    Public Class TabStrip
        Public Property ActiveSheetTab As New SheetTab
        Public Property DefaultSheetTab As New SheetTab
        Public Property ButtonPolicy As TabStripButtonPolicy
    End Class

    Partial Public Class FpSpread

        Private _tabs As ToolStrip

        ' One button per visible sheet under the grid; a click makes that sheet active.
        Private Sub UpdateTabs()
            Dim show = _tabStripPolicy = TabStripPolicy.Always OrElse (_tabStripPolicy = TabStripPolicy.AsNeeded AndAlso _sheets.Count > 1)
            If Not show Then
                If _tabs IsNot Nothing Then _tabs.Visible = False
                Return
            End If
            If _tabs Is Nothing Then
                _tabs = New ToolStrip With {.Dock = DockStyle.Bottom, .GripStyle = ToolStripGripStyle.Hidden, .RenderMode = ToolStripRenderMode.System}
                Controls.Add(_tabs)
            End If
            _tabs.Visible = True
            _tabs.Items.Clear()
            For i = 0 To _sheets.Count - 1
                Dim index = i
                Dim b As New ToolStripButton(_sheets(i).SheetName) With {.Checked = i = ActiveSheetIndex, .Visible = _sheets(i).Visible}
                Dim f = If(i = ActiveSheetIndex, TabStrip.ActiveSheetTab.Font, TabStrip.DefaultSheetTab.Font)
                If f IsNot Nothing Then b.Font = f
                AddHandler b.Click, Sub()
                                        Dim e As New SheetTabClickEventArgs(index)
                                        RaiseEvent SheetTabClick(Me, e)
                                        If Not e.Cancel Then ActiveSheetIndex = index
                                    End Sub
                AddHandler b.DoubleClick, Sub() RaiseEvent SheetTabDoubleClick(Me, New SheetTabDoubleClickEventArgs(index))
                b.DoubleClickEnabled = True
                _tabs.Items.Add(b)
            Next
        End Sub

        ' ---- viewports: the view has one; these scroll it ----

        Private _viewports As Integer = 1

        Public Sub AddViewport(ByVal rowViewportIndex As Integer, ByVal columnViewportIndex As Integer)
            ' This stub only changes a count and does not split the view, while the library adds a
            ' new viewport pane to the display.
            _viewports += 1
        End Sub

        Public Sub RemoveViewport(ByVal rowViewportIndex As Integer, ByVal columnViewportIndex As Integer)
            _viewports = Math.Max(1, _viewports - 1)
        End Sub

        Public Sub SetActiveViewport(ByVal rowViewportIndex As Integer, ByVal columnViewportIndex As Integer)
            ' Both indexes are ignored and the grid simply takes focus, because this stub shows a
            ' single view.
            Grid.Focus()
        End Sub

        Public Sub SetViewportTopRow(ByVal rowViewportIndex As Integer, ByVal row As Integer)
            ShowRow(rowViewportIndex, row, VerticalPosition.Top)
        End Sub

        Public Sub SetViewportLeftColumn(ByVal columnViewportIndex As Integer, ByVal column As Integer)
            ShowColumn(columnViewportIndex, column, HorizontalPosition.Left)
        End Sub

        Public Sub SetViewportPreferredHeight(ByVal rowViewportIndex As Integer, ByVal height As Integer)
            ' This stub resizes the whole control, and only when it is not docked, while the
            ' library sets the height of the given row viewport alone.
            If height > 0 AndAlso Dock = DockStyle.None Then Me.Height = height + If(Grid.ColumnHeadersVisible, Grid.ColumnHeadersHeight, 0) + 4
        End Sub

        Public Sub ShowActiveCell(ByVal verticalPosition As VerticalPosition, ByVal horizontalPosition As HorizontalPosition)
            Dim sv = ActiveSheet
            If sv Is Nothing Then Return
            ShowCell(0, 0, sv.ActiveRowIndex, sv.ActiveColumnIndex, verticalPosition, horizontalPosition)
        End Sub

        ' ---- search ----

        ''' Looks for text in a block of a sheet, row by row from the start cell; gives -1, -1 when nothing fits.
        ''' exact: the whole cell text must equal it; matchCase: letters must match in case; wildcards: * and ? patterns (VB Like).
        Public Sub Search(ByVal sheetIndex As Integer, ByVal text As String, ByVal exact As Boolean, ByVal matchCase As Boolean, ByVal wildcards As Boolean, ByVal wrap As Boolean,
                          ByVal rowStart As Integer, ByVal columnStart As Integer, ByVal rowEnd As Integer, ByVal columnEnd As Integer, ByRef foundRow As Integer, ByRef foundColumn As Integer)
            ' The wrap argument is not read here, so the search stops at the end of the block,
            ' while the library, with wrap set, goes on from the start of the block.
            foundRow = -1 : foundColumn = -1
            If sheetIndex < 0 OrElse sheetIndex >= _sheets.Count OrElse text Is Nothing Then Return
            Dim sv = _sheets(sheetIndex)
            Dim cmp = If(matchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            For r = Math.Max(0, rowStart) To Math.Min(rowEnd, sv.RowCount - 1)
                For c = Math.Max(0, columnStart) To Math.Min(columnEnd, sv.ColumnCount - 1)
                    Dim t = sv.Data.TextAt(r, c)
                    Dim hit As Boolean
                    If wildcards Then
                        hit = If(matchCase, t Like text, t.ToUpperInvariant() Like text.ToUpperInvariant())
                    ElseIf exact Then
                        hit = String.Equals(t, text, cmp)
                    Else
                        hit = t.IndexOf(text, cmp) >= 0
                    End If
                    If hit Then foundRow = r : foundColumn = c : Return
                Next
            Next
        End Sub

        ' ---- saving the grid as XML ----

        Public Function Save(ByVal fileName As String, ByVal dataOnly As Boolean) As Boolean
            Return Model.SpreadSerializer.SaveXml(Me, fileName, dataOnly)
        End Function

        Public Function Open(ByVal fileName As String) As Boolean
            Return Model.SpreadSerializer.OpenXml(Me, fileName)
        End Function

        ' ---- printing: pages of rows drawn as a plain table ----

        Private Function PrintSheetAt(ByVal index As Integer) As SheetView
            If index < 0 OrElse index >= _sheets.Count Then Return ActiveSheet
            Return _sheets(index)
        End Function

        ' First row of each page that fits in rect.
        Private Function PageStarts(ByVal g As Graphics, ByVal rect As Rectangle, ByVal sv As SheetView) As List(Of Integer)
            Dim zoom = If(sv.PrintInfo.ZoomFactor > 0, sv.PrintInfo.ZoomFactor, 1.0F)
            Dim head = If(sv.PrintInfo.ShowColumnHeaders, sv.ColumnHeaderArea.RowCount * 20 * zoom, 0)
            Dim starts As New List(Of Integer) From {0}
            Dim y = head
            For r = 0 To sv.RowCount - 1
                If Not sv.Rows(r).Visible Then Continue For
                Dim h = sv.Rows(r).Height * zoom
                If y + h > rect.Height AndAlso y > head Then starts.Add(r) : y = head
                y += h
            Next
            Return starts
        End Function

        Public Function GetOwnerPrintPageCount(ByVal g As Graphics, ByVal rect As Rectangle, ByVal sheet As Integer) As Integer
            Dim sv = PrintSheetAt(sheet)
            If sv Is Nothing Then Return 0
            Return PageStarts(g, rect, sv).Count
        End Function

        Public Function GetOwnerPrintRowPageBreaks(ByVal g As Graphics, ByVal rect As Rectangle, ByVal sheet As Integer, ByVal all As Boolean) As Integer()
            Dim sv = PrintSheetAt(sheet)
            If sv Is Nothing Then Return New Integer() {}
            Return PageStarts(g, rect, sv).Skip(1).ToArray()
        End Function

        ''' Draws page pageNumber (from 1) of a sheet into rect.
        Public Sub OwnerPrintDraw(ByVal g As Graphics, ByVal rect As Rectangle, ByVal sheet As Integer, ByVal pageNumber As Integer)
            Dim sv = PrintSheetAt(sheet)
            If sv Is Nothing Then Return
            Dim starts = PageStarts(g, rect, sv)
            If pageNumber < 1 OrElse pageNumber > starts.Count Then Return
            Dim first = starts(pageNumber - 1), last = If(pageNumber < starts.Count, starts(pageNumber), sv.RowCount) - 1
            Dim zoom = If(sv.PrintInfo.ZoomFactor > 0, sv.PrintInfo.ZoomFactor, 1.0F)
            Dim pen = Pens.Black
            Dim clip = g.Clip
            g.SetClip(rect)
            Dim y = CSng(rect.Top)
            If sv.PrintInfo.ShowColumnHeaders Then
                For hr = 0 To sv.ColumnHeaderArea.RowCount - 1
                    DrawPrintRow(g, sv, sv.ColumnHeaderArea, hr, rect.Left, y, 20 * zoom, zoom, True)
                    y += 20 * zoom
                Next
            End If
            For r = first To last
                If Not sv.Rows(r).Visible Then Continue For
                Dim h = sv.Rows(r).Height * zoom
                DrawPrintRow(g, sv, sv.Data, r, rect.Left, y, h, zoom, False)
                y += h
            Next
            g.Clip = clip
        End Sub

        Private Sub DrawPrintRow(ByVal g As Graphics, ByVal sv As SheetView, ByVal area As Area, ByVal r As Integer, ByVal x As Single, ByVal y As Single, ByVal h As Single, ByVal zoom As Single, ByVal header As Boolean)
            For c = 0 To sv.ColumnCount - 1
                Dim col = sv.Columns(c)
                If Not col.Visible Then Continue For
                Dim w = col.Width * zoom
                Dim cell As New RectangleF(x, y, w, h)
                Dim back = area.Resolve(Of Color)(r, c, Function(s) s.BackColor, Function(v) Not v.IsEmpty, Color.Empty)
                If sv.PrintInfo.ShowColor AndAlso Not back.IsEmpty Then
                    Using b As New SolidBrush(back)
                        g.FillRectangle(b, cell)
                    End Using
                End If
                If sv.PrintInfo.ShowGrid OrElse header Then g.DrawRectangle(Pens.Gray, x, y, w, h)
                Dim text = If(header AndAlso r = area.RowCount - 1 AndAlso area.TextAt(r, c) = "", col.Label, area.TextAt(r, c))
                Dim f = If(area.Resolve(Of Font)(r, c, Function(s) s.Font, Function(v) v IsNot Nothing, Nothing), SystemFonts.DefaultFont)
                Using zf As New Font(f.FontFamily, f.Size * zoom, f.Style)
                    Dim fmt As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.Character}
                    Dim ha = area.Resolve(Of CellHorizontalAlignment?)(r, c, Function(s) s.HAlign, Function(v) v.HasValue, Nothing)
                    fmt.Alignment = If(header OrElse ha = CellHorizontalAlignment.Center, StringAlignment.Center, If(ha = CellHorizontalAlignment.Right, StringAlignment.Far, StringAlignment.Near))
                    g.DrawString(text, zf, Brushes.Black, cell, fmt)
                End Using
                x += w
            Next
        End Sub

        ''' Prints a sheet (a SheetView or its index) on the default printer, or shows it in a preview when its PrintInfo asks.
        Public Sub PrintSheet(ByVal sheet As Object)
            Dim sv = If(TypeOf sheet Is SheetView, DirectCast(sheet, SheetView), PrintSheetAt(CInt(sheet)))
            If sv Is Nothing Then Return
            Dim index = _sheets.IndexOf(sv)
            Dim page = 0
            ' This stub applies only the job name, orientation, paper size and preview choice from
            ' PrintInfo, while the library also prints the header, footer and margin settings kept
            ' there.
            Using doc As New PrintDocument
                doc.DocumentName = If(sv.PrintInfo.JobName <> "", sv.PrintInfo.JobName, sv.SheetName)
                doc.DefaultPageSettings.Landscape = sv.PrintInfo.Orientation = PrintOrientation.Landscape
                If sv.PrintInfo.PaperSize IsNot Nothing Then doc.DefaultPageSettings.PaperSize = sv.PrintInfo.PaperSize
                AddHandler doc.PrintPage, Sub(s, e)
                                              page += 1
                                              If index >= 0 Then
                                                  OwnerPrintDraw(e.Graphics, e.MarginBounds, index, page)
                                                  e.HasMorePages = page < GetOwnerPrintPageCount(e.Graphics, e.MarginBounds, index)
                                              End If
                                          End Sub
                If sv.PrintInfo.Preview Then
                    Using dlg As New PrintPreviewDialog With {.Document = doc}
                        dlg.ShowDialog(Me)
                    End Using
                Else
                    doc.Print()
                End If
            End Using
        End Sub

    End Class

End Namespace
