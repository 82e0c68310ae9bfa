' Exercises the grid API the program's screens rely on: every test builds its own FpSpread and
' sheet through DesignerGrid, then drives cell text and values, row and column counts, sorting, an
' Excel save and reopen, or synthetic mouse input on the grid's hosted DataGridView. No state is
' shared between tests. The view test must show its form and pump messages before it looks up the
' DataGridView and its cell rectangles, and Raise feeds mouse events straight into that control's
' protected handlers.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' The rules the program's grid screens rest on, through stubs/FarPoint (the stand-in for the
''' Spread grid): cell types turn text into values and back, rows keep their cells when rows come
''' and go, sort, Excel files round trip, and what a user does in the view reaches the handlers.
''' </summary>
Public Class SpreadTests

    ' A sheet set up the way the designer code of the screens does it.
    Private Shared Function DesignerGrid(ByRef sheet As SheetView) As FpSpread
        ' The sheet goes back through ByRef and the FpSpread as the return value, so callers that
        ' only need the sheet can ignore the result.
        Dim fp As New FpSpread
        sheet = New SheetView
        CType(fp, System.ComponentModel.ISupportInitialize).BeginInit()
        fp.Sheets.AddRange(New SheetView() {sheet})
        sheet.Reset()
        sheet.SheetName = "표준"
        ' The result is 3 columns by 4 rows, and its header labels are read back later through
        ' Columns(i).Label and HeaderText.
        sheet.ColumnCount = 3
        sheet.RowCount = 4
        sheet.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        sheet.ColumnHeader.Cells.Get(0, 1).Value = "품명"
        sheet.ColumnHeader.Cells.Get(0, 2).Value = "수량"
        CType(fp, System.ComponentModel.ISupportInitialize).EndInit()
        Return fp
    End Function

    <Fact>
    Public Sub CellTypesTurnTextIntoValuesAndBack()
        Dim sheet As SheetView = Nothing
        DesignerGrid(sheet)
        sheet.Columns(0).CellType = New TextCellType
        sheet.Columns(1).CellType = New CheckBoxCellType
        ' With DecimalPlaces 1 and a separator, "1,234.56" is parsed to 1234.56, rounded to
        ' 1234.6, and shown again as "1,234.6".
        sheet.Columns(2).CellType = New NumberCellType With {.DecimalPlaces = 1, .ShowSeparator = True}

        sheet.Cells(0, 0).Text = "0012"
        sheet.Cells(0, 1).Text = "True"
        sheet.Cells(0, 2).Text = "1,234.56"

        ' The text cell keeps the leading zeros as a string, and the checkbox cell turns "True"
        ' into a Boolean.
        Assert.Equal("0012", sheet.Cells(0, 0).Value)
        Assert.Equal(True, sheet.Cells(0, 1).Value)
        Assert.Equal(1234.6, sheet.Cells(0, 2).Value)
        Assert.Equal("1,234.6", sheet.Cells(0, 2).Text)
        ' a cell's own type wins over its column's; a number that does not parse leaves no value
        sheet.Cells(1, 2).CellType = New TextCellType
        sheet.Cells(1, 2).Text = "abc"
        ' Row 2 has no type of its own, so the column's NumberCellType applies and "abc" gives no
        ' value; row 1's TextCellType keeps "abc".
        sheet.Cells(2, 2).Text = "abc"
        Assert.Equal("abc", sheet.Cells(1, 2).Value)
        Assert.Null(sheet.Cells(2, 2).Value)
        ' a general cell shows a number through its format string
        sheet.Cells(3, 0).CellType = New GeneralCellType
        ' The format groups 1234567 in threes, which gives "1,234,567".
        sheet.Cells(3, 0).ParseFormatString = "###,###,##0"
        sheet.Cells(3, 0).Value = 1234567D
        Assert.Equal("1,234,567", sheet.Cells(3, 0).Text)
    End Sub

    <Fact>
    Public Sub RowsAndColumnsKeepTheirCellsWhenTheCountsChange()
        Dim sheet As SheetView = Nothing
        DesignerGrid(sheet)
        For r = 0 To 3
            sheet.Cells(r, 0).Text = "R" & r
        Next
        sheet.Cells(1, 1).ColumnSpan = 2
        sheet.Rows(1).Height = 40

        ' Two blank rows go in at index 1, so the old row 1 moves to row 3 with its text, span and
        ' height, and the count goes from 4 to 6.
        sheet.AddRows(1, 2)
        Assert.Equal(6, sheet.RowCount)
        Assert.Equal("R0", sheet.Cells(0, 0).Text)
        Assert.Equal("", sheet.Cells(1, 0).Text)
        Assert.Equal("R1", sheet.Cells(3, 0).Text)
        Assert.Equal(2, sheet.Cells(3, 1).ColumnSpan)
        Assert.Equal(40.0F, sheet.Rows(3).Height)

        ' The rows are now R0, blank, blank, R1, R2, R3, so removing the first three leaves R1 on
        ' top.
        sheet.RemoveRows(0, 3)
        Assert.Equal("R1", sheet.Cells(0, 0).Text)
        sheet.RowCount = 2
        ' Shrinking to 2 keeps R1 and R2. Growing back to 5 adds empty rows, so the cut row R3
        ' does not return and row 4 is blank.
        sheet.RowCount = 5
        Assert.Equal("R2", sheet.Cells(1, 0).Text)
        Assert.Equal("", sheet.Cells(4, 0).Text)
        Assert.Equal("품명", sheet.Columns(1).Label)
        ' Cutting down to one column keeps column 0's label and cells.
        sheet.ColumnCount = 1
        Assert.Equal("코드", sheet.Columns(0).Label)
        Assert.Equal("R2", sheet.Cells(1, 0).Text)
    End Sub

    <Fact>
    Public Sub SortRowsOrdersNumbersAsNumbersAndKeepsRowsTogether()
        Dim sheet As SheetView = Nothing
        DesignerGrid(sheet)
        sheet.RowCount = 5
        Dim data = {({"10", "a"}), ({"9", "b"}), ({"", "c"}), ({"100", "d"}), ({"9", "e"})}
        For r = 0 To 4
            sheet.Cells(r, 0).Text = data(r)(0)
            sheet.Cells(r, 1).Text = data(r)(1)
        Next
        sheet.Rows(3).BackColor = Color.Red

        ' Comparer.Default compares the column as numbers: 9, 9, 10, 100 ascending, with the equal
        ' 9s keeping their input order b, e, and the blank cell last.
        sheet.SortRows(0, sheet.RowCount, New SortInfo() {New SortInfo(0, True, System.Collections.Comparer.Default)})

        Assert.Equal({"b", "e", "a", "d", "c"}, Enumerable.Range(0, 5).Select(Function(r) sheet.Cells(r, 1).Text).ToArray())
        Assert.Equal(Color.Red, sheet.Rows(3).BackColor)
        ' Descending gives 100, 10, 9, 9 with the blank still last, so empty cells stay at the
        ' bottom in both directions.
        sheet.SortRows(0, sheet.RowCount, New SortInfo() {New SortInfo(0, False)})
        Assert.Equal({"d", "a", "b", "e", "c"}, Enumerable.Range(0, 5).Select(Function(r) sheet.Cells(r, 1).Text).ToArray())
    End Sub

    <Theory>
    <InlineData(".xls")>
    <InlineData(".xlsx")>
    Public Sub SaveExcelThenOpenExcelGivesTheSameCells(ext As String)
        Dim sheet As SheetView = Nothing
        Dim fp = DesignerGrid(sheet)
        sheet.Cells(0, 0).Text = "0012"
        sheet.Cells(0, 1).Text = "한글 품명"
        sheet.Cells(0, 2).Value = 12.5
        sheet.Cells(2, 1).Value = True
        ' A new GUID makes each file name unique, the extension picks the format, and Finally
        ' deletes the file.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "fp_" & Guid.NewGuid.ToString("N") & ext)
        Try
            Assert.True(fp.SaveExcel(file, FarPoint.Excel.ExcelSaveFlags.NoFlagsSet))
            Assert.True(fp.IsExcelFile(file))

            Dim other As New FpSpread
            Assert.True(other.OpenExcel(file, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet))
            Dim back = other.Sheets(0)
            Assert.Equal("표준", back.SheetName)
            ' The reopened sheet has 3 rows, up to row 2, the last one given a value, although the
            ' saved sheet had 4.
            Assert.Equal(3, back.RowCount)
            Assert.Equal("0012", back.Cells(0, 0).Value)
            Assert.Equal("한글 품명", back.Cells(0, 1).Text)
            Assert.Equal(12.5, back.Cells(0, 2).Value)
            Assert.Equal(True, back.Cells(2, 1).Value)
            ' A cell that was never set comes back with no value.
            Assert.Null(back.Cells(1, 1).Value)

            ' with the column headers, the labels come first
            fp.SaveExcel(file, FarPoint.Excel.ExcelSaveFlags.SaveCustomColumnHeaders Or FarPoint.Excel.ExcelSaveFlags.SaveAsViewed)
            other.OpenExcel(file)
            Assert.Equal("수량", other.Sheets(0).Cells(0, 2).Text)
            Assert.Equal("0012", other.Sheets(0).Cells(1, 0).Text)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' Calls the DataGridView's protected On* method that takes this argument type, through
    ''' reflection, so a synthetic input runs the grid's own handling.
    ''' </summary>
    Private Shared Sub Raise(grid As DataGridView, method As String, e As EventArgs)
        GetType(DataGridView).GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(grid, {e})
    End Sub

    <Fact>
    Public Sub AClickAndATypedValueInTheViewReachTheHandlers()
        Dim sheet As SheetView = Nothing
        Dim fp = DesignerGrid(sheet)
        sheet.Cells(2, 1).Text = "old"
        Dim clicks As New List(Of String), events As New List(Of String)
        ' A click is recorded as "row,column", with "H" added for a header click; the edit events
        ' are recorded in the order they fire.
        AddHandler fp.CellClick, Sub(s, e) clicks.Add(e.Row & "," & e.Column & If(e.ColumnHeader, "H", ""))
        AddHandler fp.EnterCell, Sub(s, e) events.Add("enter " & e.Row & "," & e.Column)
        AddHandler fp.EditChange, Sub(s, e) events.Add("change " & e.Row & "," & e.Column)
        AddHandler fp.EditModeOff, Sub(s, e) events.Add("off")
        Using form As New Form With {.Size = New Size(400, 300)}
            fp.Dock = DockStyle.Fill
            form.Controls.Add(fp)
            form.Show()
            Application.DoEvents()
            Dim grid = fp.Controls.OfType(Of DataGridView)().Single()
            Assert.Equal(4, grid.RowCount)
            Assert.Equal("품명", grid.Columns(1).HeaderText)

            ' Five pixels inside the display rectangle of column 1, row 2. Down, Up and Click are
            ' raised in the order a real click produces them.
            Dim rect = grid.GetCellDisplayRectangle(1, 2, False)
            Dim at As New MouseEventArgs(MouseButtons.Left, 1, rect.X + 5, rect.Y + 5, 0)
            Raise(grid, "OnMouseDown", at)
            Raise(grid, "OnMouseUp", at)
            Raise(grid, "OnMouseClick", at)
            Application.DoEvents()
            Assert.Equal({"2,1"}, clicks.ToArray())
            Assert.Equal(2, sheet.ActiveRowIndex)
            Assert.Equal(1, sheet.ActiveColumnIndex)

            ' The typed text reaches sheet cell (2,1) only on EndEdit, and EditModeOff has to be
            ' the last notification.
            Assert.True(grid.BeginEdit(True))
            Application.DoEvents()
            grid.EditingControl.Text = "new"
            grid.EndEdit()
            Application.DoEvents()
            Assert.Equal("new", sheet.Cells(2, 1).Text)
            Assert.Contains("enter 2,1", events)
            Assert.Contains("change 2,1", events)
            Assert.Equal("off", events.Last())

            ' a click on a sortable column's header sorts the sheet and tells the screen
            For r = 0 To 3
                ' Column 0 gets 4, 3, 2, 1, so an ascending auto-sort has to give 1 to 4.
                sheet.Cells(r, 0).Text = CStr(4 - r)
            Next
            sheet.Columns(0).AllowAutoSort = True
            Dim sorted = -1
            AddHandler fp.AutoSortedColumn, Sub(s, e) sorted = e.Column
            Application.DoEvents()
            ' Row index -1 gives the rectangle of the column header.
            Dim head = grid.GetCellDisplayRectangle(0, -1, False)
            Dim onHead As New MouseEventArgs(MouseButtons.Left, 1, head.X + 5, head.Y + 5, 0)
            Raise(grid, "OnMouseDown", onHead)
            Raise(grid, "OnMouseUp", onHead)
            Raise(grid, "OnMouseClick", onHead)
            Assert.Equal(0, sorted)
            Assert.Equal("0,0H", clicks.Last())
            Assert.Equal({"1", "2", "3", "4"}, Enumerable.Range(0, 4).Select(Function(r) sheet.Cells(r, 0).Text).ToArray())
            ' The row holding "2" and "new" moves from index 2 to index 1, which shows that
            ' sorting keeps a row's cells together.
            Assert.Equal("new", sheet.Cells(1, 1).Text)
        End Using
    End Sub

End Class
