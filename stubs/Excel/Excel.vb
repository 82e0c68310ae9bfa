' Stand-in for Excel through COM (Microsoft.Office.Interop.Excel, CreateObject("Excel.Application")): workbooks are written and read as real .xlsx files through NPOI; older .xls files are read through NPOI too.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
        xlMedium = -4138
    End Enum

    ''' <summary>One Excel instance: its open workbooks, no window of its own.</summary>
    <ProgId("Excel.Application")>
    Public Class Application

        Public ReadOnly Property Workbooks As Workbooks

        Public Property Visible As Boolean

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        ''' <summary>The sheets of the active workbook.</summary>
        Public ReadOnly Property Worksheets As Sheets
            Get
                If Workbooks.Active Is Nothing Then Throw New COMException("No workbook is open.")
                Return Workbooks.Active.Worksheets
            End Get
        End Property

        Public Sub Quit()
            For Each wb As Workbook In Workbooks.Books.ToList()
                wb.Close()
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly mApp As Application
        Friend ReadOnly Books As New List(Of Workbook)
        Friend Active As Workbook

        Friend Sub New(ByVal app As Application)
            mApp = app
        End Sub

        ''' <summary>A new workbook with one empty sheet, which becomes the active one.</summary>
        Public Function Add() As Workbook
            Dim book As New XSSFWorkbook()
            book.CreateSheet("Sheet1")
            Return Track(New Workbook(mApp, book))
        End Function

        ''' <summary>Opens a workbook file, .xlsx or Excel 97 .xls (its sheets and cell values are taken over); the other arguments of Excel's Open are taken and not used.</summary>
        Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing,
                             Optional ByVal Format As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing,
                             Optional ByVal IgnoreReadOnlyRecommended As Object = Nothing, Optional ByVal Origin As Object = Nothing, Optional ByVal Delimiter As Object = Nothing,
                             Optional ByVal Editable As Object = Nothing, Optional ByVal Notify As Object = Nothing, Optional ByVal Converter As Object = Nothing,
                             Optional ByVal AddToMru As Object = Nothing, Optional ByVal Local As Object = Nothing, Optional ByVal CorruptLoad As Object = Nothing) As Workbook
            Dim path As String = ExcelFiles.Local(Filename)
            If Not File.Exists(path) Then Throw New COMException("'" & Filename & "' could not be found.")
            Dim book As IWorkbook
            Using ms As New MemoryStream(File.ReadAllBytes(path))
                book = WorkbookFactory.Create(ms)
            End Using
            ' Excel keeps the formulas and formatting of an .xls file. This stub rebuilds it as
            ' .xlsx with only the sheet names, formula results as plain values, and the text
            ' format "@".
            If Not TypeOf book Is XSSFWorkbook Then book = ExcelFiles.FromBiff(book)
            Return Track(New Workbook(mApp, book))
        End Function

        Private Function Track(ByVal wb As Workbook) As Workbook
            Books.Add(wb)
            Active = wb
            Return wb
        End Function

        Friend Sub Forget(ByVal wb As Workbook)
            Books.Remove(wb)
            If Active Is wb Then Active = Books.LastOrDefault()
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly mApp As Application
        Friend ReadOnly Book As IWorkbook
        Friend ActiveSheet As ISheet

        Friend Sub New(ByVal app As Application, ByVal book As IWorkbook)
            mApp = app
            Me.Book = book
            If book.NumberOfSheets > 0 Then ActiveSheet = book.GetSheetAt(0)
            Worksheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets

        ''' <summary>Writes the workbook as .xlsx content to the named file, whatever its extension.</summary>
        Friend Sub SaveAs(ByVal Filename As String)
            Using ms As New MemoryStream
                Book.Write(ms)
                File.WriteAllBytes(ExcelFiles.Local(Filename), ms.ToArray())
            End Using
        End Sub

        ' Closes without saving whatever SaveChanges says; the program saves through SaveAs.
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            mApp.Workbooks.Forget(Me)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly mBook As Workbook

        Friend Sub New(ByVal book As Workbook)
            mBook = book
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mBook.Book.NumberOfSheets
            End Get
        End Property

        ''' <summary>By 1-based position or by sheet name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                Dim sheet As ISheet = If(TypeOf Index Is String, mBook.Book.GetSheet(CStr(Index)), mBook.Book.GetSheetAt(CInt(Index) - 1))
                If sheet Is Nothing Then Throw New COMException("No sheet named '" & CStr(Index) & "'.")
                Return New Worksheet(mBook, sheet)
            End Get
        End Property

        ''' <summary>A new sheet placed before the active one, which it then replaces as the active sheet.</summary>
        Public Function Add() As Worksheet
            Dim n As Integer = Count + 1
            Do While mBook.Book.GetSheet("Sheet" & n) IsNot Nothing
                n += 1
            Loop
            Dim position As Integer = If(mBook.ActiveSheet Is Nothing, 0, mBook.Book.GetSheetIndex(mBook.ActiveSheet))
            mBook.ActiveSheet = mBook.Book.CreateSheet("Sheet" & n)
            mBook.Book.SetSheetOrder("Sheet" & n, position)
            Return New Worksheet(mBook, mBook.ActiveSheet)
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly mBook As Workbook
        Private ReadOnly mSheet As ISheet

        Friend Sub New(ByVal book As Workbook, ByVal sheet As ISheet)
            mBook = book
            mSheet = sheet
        End Sub

        Public Property Name As String
            Get
                Return mSheet.SheetName
            End Get
            Set(ByVal value As String)
                mBook.Book.SetSheetName(mBook.Book.GetSheetIndex(mSheet), value)
            End Set
        End Property

        Public ReadOnly Property Shapes As Shapes
            Get
                Return New Shapes(mSheet)
            End Get
        End Property

        ''' <summary>Every cell of the sheet; Cells(row, column) is one cell.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(mSheet, Nothing)
            End Get
        End Property

        ''' <summary>An address such as "A1", or the cells from one address to another.</summary>
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Return get_Range(Cell1, Cell2)
        End Function

        Public Function get_Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Dim address As String = CStr(Cell1) & If(Cell2 Is Nothing, "", ":" & CStr(Cell2))
            Return New Range(mSheet, CellRangeAddress.ValueOf(address.Replace("$", "")))
        End Function

        Public Sub SaveAs(ByVal Filename As String)
            mBook.SaveAs(Filename)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly mSheet As ISheet
        ' Nothing stands for every cell of the sheet.
        Private ReadOnly mRange As CellRangeAddress

        Friend Sub New(ByVal sheet As ISheet, ByVal range As CellRangeAddress)
            mSheet = sheet
            mRange = range
        End Sub

        Private Iterator Function Cells() As IEnumerable(Of ICell)
            For r As Integer = mRange.FirstRow To mRange.LastRow
                For c As Integer = mRange.FirstColumn To mRange.LastColumn
                    Yield ExcelFiles.Cell(mSheet, r, c)
                Next
            Next
        End Function

        ''' <summary>Cell (row, column) counted from this range's top-left corner; setting it sets that cell's value.</summary>
        Default Public Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Object
            Get
                Dim r As Integer = If(mRange Is Nothing, 0, mRange.FirstRow) + RowIndex - 1
                Dim c As Integer = If(mRange Is Nothing, 0, mRange.FirstColumn) + ColumnIndex - 1
                Return New Range(mSheet, New CellRangeAddress(r, r, c, c))
            End Get
            Set(ByVal value As Object)
                ExcelFiles.Put(CType(Item(RowIndex, ColumnIndex), Range).Cells().Single(), value)
            End Set
        End Property

        ''' <summary>One cell gives its value, more cells a 1-based two-dimensional array; a two-dimensional
        ''' array fills the cells from the top-left corner, any other value goes into every cell.</summary>
        Public Property Value As Object
            Get
                If mRange.NumberOfCells = 1 Then Return ExcelFiles.Read(Cells().Single())
                Dim values As Array = Array.CreateInstance(GetType(Object), {mRange.LastRow - mRange.FirstRow + 1, mRange.LastColumn - mRange.FirstColumn + 1}, {1, 1})
                For Each c As ICell In Cells()
                    values.SetValue(ExcelFiles.Read(c), c.RowIndex - mRange.FirstRow + 1, c.ColumnIndex - mRange.FirstColumn + 1)
                Next
                Return values
            End Get
            Set(ByVal value As Object)
                Dim grid As Array = TryCast(value, Array)
                For Each c As ICell In Cells()
                    ' Excel spreads a one-dimensional array across the columns of each row. Here
                    ' it goes in as a single value, so every cell receives the array's ToString
                    ' text.
                    If grid Is Nothing OrElse grid.Rank <> 2 Then
                        ExcelFiles.Put(c, value)
                    ElseIf c.RowIndex - mRange.FirstRow < grid.GetLength(0) AndAlso c.ColumnIndex - mRange.FirstColumn < grid.GetLength(1) Then
                        ExcelFiles.Put(c, grid.GetValue(c.RowIndex - mRange.FirstRow + grid.GetLowerBound(0), c.ColumnIndex - mRange.FirstColumn + grid.GetLowerBound(1)))
                    End If
                Next
            End Set
        End Property

        ''' <summary>"@" keeps the cells as text; other codes are Excel number formats.</summary>
        Public WriteOnly Property NumberFormat As Object
            Set(ByVal value As Object)
                For Each c As ICell In Cells()
                    ExcelFiles.Format(c, CStr(value))
                Next
            End Set
        End Property

        ''' <summary>AutoFit works on whole columns.</summary>
        Public ReadOnly Property EntireColumn As Range
            Get
                ' Excel gives the whole columns here, but this stub gives back the same range. Any
                ' use other than AutoFit therefore reaches only the range's own cells.
                Return Me
            End Get
        End Property

        ''' <summary>Widens the columns to their contents.</summary>
        Public Function AutoFit() As Object
            Dim first As Integer = 0, last As Integer = -1
            If mRange IsNot Nothing Then
                first = mRange.FirstColumn
                last = mRange.LastColumn
            Else
                For r As Integer = mSheet.FirstRowNum To mSheet.LastRowNum
                    If mSheet.GetRow(r) IsNot Nothing Then last = Math.Max(last, mSheet.GetRow(r).LastCellNum - 1)
                Next
            End If
            Try
                For c As Integer = first To last
                    mSheet.AutoSizeColumn(c)
                Next
            Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is TypeInitializationException OrElse TypeOf ex Is DllNotFoundException
                ' Measuring text needs fonts; without them the widths stay as they are.
            End Try
            Return True
        End Function

        ''' <summary>A continuous line around the range, medium or thin.</summary>
        Public Function BorderAround(Optional ByVal LineStyle As Object = Nothing, Optional ByVal Weight As XlBorderWeight = XlBorderWeight.xlThin,
                                     Optional ByVal ColorIndex As Object = Nothing, Optional ByVal Color As Object = Nothing) As Object
            ' LineStyle, ColorIndex and Color are not used, and any weight but xlMedium draws a
            ' thin line. Excel applies each of them.
            Dim border As Integer = If(Weight = XlBorderWeight.xlMedium, BorderStyle.Medium, BorderStyle.Thin)
            RegionUtil.SetBorderTop(border, mRange, mSheet, mSheet.Workbook)
            RegionUtil.SetBorderBottom(border, mRange, mSheet, mSheet.Workbook)
            RegionUtil.SetBorderLeft(border, mRange, mSheet, mSheet.Workbook)
            RegionUtil.SetBorderRight(border, mRange, mSheet, mSheet.Workbook)
            Return True
        End Function

        Public Sub Merge()
            mSheet.AddMergedRegion(mRange)
        End Sub
    End Class

    Public Class Shapes
        Private ReadOnly mSheet As ISheet

        Friend Sub New(ByVal sheet As ISheet)
            mSheet = sheet
        End Sub

        ''' <summary>Places the picture file at Left, Top (points) in Width x Height points; it is always stored in the workbook.</summary>
        Public Function AddPicture(ByVal Filename As String, ByVal LinkToFile As Global.Office.MsoTriState, ByVal SaveWithDocument As Global.Office.MsoTriState,
                                   ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) As Object
            Dim png As New MemoryStream
            Using img As Image = Image.FromFile(ExcelFiles.Local(Filename))
                img.Save(png, Imaging.ImageFormat.Png)
            End Using
            ' Points to the column or row they fall in and the rest in EMU (12700 to the point); columns are measured at 96 pixels to the inch.
            Dim column As Func(Of Integer, Single) = Function(i) mSheet.GetColumnWidthInPixels(i) * 72 / 96
            Dim row As Func(Of Integer, Single) = Function(i) If(mSheet.GetRow(i) Is Nothing, mSheet.DefaultRowHeightInPoints, mSheet.GetRow(i).HeightInPoints)
            Dim x1, y1, x2, y2 As Integer
            ' For a Width or Height of -1, Excel keeps the picture's own size. Here -1 is taken as
            ' a distance like any other.
            Dim c1 As Integer = ExcelFiles.Locate(Left, column, x1), r1 As Integer = ExcelFiles.Locate(Top, row, y1)
            Dim c2 As Integer = ExcelFiles.Locate(Left + Width, column, x2), r2 As Integer = ExcelFiles.Locate(Top + Height, row, y2)
            Dim index As Integer = mSheet.Workbook.AddPicture(png.ToArray(), PictureType.PNG)
            Return mSheet.CreateDrawingPatriarch().CreatePicture(New XSSFClientAnchor(x1, y1, x2, y2, c1, r1, c2, r2), index)
        End Function
    End Class

    Friend Module ExcelFiles

        Private ReadOnly Styles As New System.Runtime.CompilerServices.ConditionalWeakTable(Of IWorkbook, Dictionary(Of String, ICellStyle))

        Function Local(ByVal p As String) As String
            If Path.DirectorySeparatorChar <> "\"c Then Return p.Replace("\"c, Path.DirectorySeparatorChar)
            Return p
        End Function

        Function Cell(ByVal sheet As ISheet, ByVal row As Integer, ByVal column As Integer) As ICell
            Dim r As IRow = If(sheet.GetRow(row), sheet.CreateRow(row))
            Return If(r.GetCell(column), r.CreateCell(column))
        End Function

        ''' <summary>The column or row in which a distance in points falls, with the rest in EMU.</summary>
        Function Locate(ByVal points As Single, ByVal size As Func(Of Integer, Single), ByRef rest As Integer) As Integer
            Dim i As Integer = 0
            Do While size(i) > 0 AndAlso points >= size(i)
                points -= size(i)
                i += 1
            Loop
            rest = CInt(points * 12700)
            Return i
        End Function

        ''' <summary>The sheets and cell values of an .xls workbook as a new .xlsx workbook.</summary>
        Function FromBiff(ByVal biff As IWorkbook) As IWorkbook
            Dim book As New XSSFWorkbook()
            For i As Integer = 0 To biff.NumberOfSheets - 1
                Dim src As ISheet = biff.GetSheetAt(i)
                Dim dst As ISheet = book.CreateSheet(src.SheetName)
                For r As Integer = src.FirstRowNum To src.LastRowNum
                    If src.GetRow(r) Is Nothing Then Continue For
                    For Each c As ICell In src.GetRow(r).Cells
                        Dim copy As ICell = Cell(dst, r, c.ColumnIndex)
                        If c.CellStyle.GetDataFormatString() = "@" Then Format(copy, "@")
                        Dim v As Object = Read(c)
                        If TypeOf v Is String Then copy.SetCellValue(CStr(v)) Else Put(copy, v)
                    Next
                Next
            Next
            Return book
        End Function

        ''' <summary>Gives the cell a number format, through one style per original style and format.</summary>
        Sub Format(ByVal cell As ICell, ByVal code As String)
            Dim made As Dictionary(Of String, ICellStyle) = Styles.GetOrCreateValue(cell.Sheet.Workbook)
            Dim key As String = cell.CellStyle.Index & vbTab & code
            Dim style As ICellStyle = Nothing
            If Not made.TryGetValue(key, style) Then
                style = cell.Sheet.Workbook.CreateCellStyle()
                style.CloneStyleFrom(cell.CellStyle)
                style.DataFormat = cell.Sheet.Workbook.CreateDataFormat().GetFormat(code)
                made(key) = style
            End If
            cell.CellStyle = style
        End Sub

        ''' <summary>Like Excel: text that reads as a number becomes a number, except in cells formatted as text ("@").</summary>
        Sub Put(ByVal cell As ICell, ByVal value As Object)
            If value Is Nothing OrElse IsDBNull(value) Then
                cell.SetCellType(CellType.Blank)
            ElseIf TypeOf value Is String Then
                Dim s As String = CStr(value)
                Dim d As Double
                ' Only plain invariant-culture numbers such as "1.5e3" become numbers here. Text
                ' that Excel would read by the current culture, or as a date, percentage or number
                ' with thousands separators, stays text.
                If cell.CellStyle.GetDataFormatString() <> "@" AndAlso s.Trim() <> "" AndAlso Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then
                    cell.SetCellValue(d)
                Else
                    cell.SetCellValue(s)
                End If
            ElseIf TypeOf value Is Date Then
                cell.SetCellValue(CDate(value))
                ' A date in a cell not already formatted as a date always gets this date-and-time
                ' format here, showing the time even at midnight. Excel picks a date format of the
                ' current culture.
                If Not DateUtil.IsCellDateFormatted(cell) Then Format(cell, "yyyy-mm-dd hh:mm:ss")
            ElseIf TypeOf value Is Boolean Then
                cell.SetCellValue(CBool(value))
            ElseIf IsNumeric(value) Then
                cell.SetCellValue(CDbl(value))
            Else
                cell.SetCellValue(value.ToString())
            End If
        End Sub

        Function Read(ByVal cell As ICell) As Object
            Select Case If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return cell.DateCellValue
                    Return cell.NumericCellValue
                Case CellType.String
                    Return cell.StringCellValue
                Case CellType.Boolean
                    Return cell.BooleanCellValue
            End Select
            ' Error cells give Nothing here, the same as blanks. Excel gives an error cell's Value
            ' as an Int32 error code.
            Return Nothing
        End Function

    End Module

End Namespace

Namespace Office

    ''' <summary>
    ''' Only two members of Office's MsoTriState are present here; msoTrue (-1) and the others are
    ''' absent.
    ''' </summary>
    Public Enum MsoTriState
        msoFalse = 0
        msoCTrue = 1
    End Enum

End Namespace
