' Stand-in for Excel through COM (Microsoft.Office.Interop.Excel, CreateObject("Excel.Application")): workbooks are written and read as real .xlsx files by ClosedXML; older .xls files are read through NPOI.
Imports System.IO
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlLineStyle
        xlLineStyleNone = -4142
        xlContinuous = 1
        xlDash = -4115
        xlDot = -4118
        xlDouble = -4119
    End Enum

    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum

    ''' <summary>One Excel instance: its open workbooks, no window of its own.</summary>
    <ProgId("Excel.Application")>
    Public Class Application

        Public ReadOnly Property Workbooks As Workbooks

        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return Workbooks.Active
            End Get
        End Property

        ''' <summary>The sheets of the active workbook.</summary>
        Public ReadOnly Property Worksheets As Sheets
            Get
                If ActiveWorkbook Is Nothing Then Throw New COMException("No workbook is open.")
                Return ActiveWorkbook.Worksheets
            End Get
        End Property

        Public Sub Quit()
            For Each wb As Workbook In Workbooks.ToList()
                wb.Close()
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Implements IEnumerable(Of Workbook)

        Private ReadOnly mApp As Application
        Private ReadOnly mBooks As New List(Of Workbook)
        Friend Active As Workbook

        Friend Sub New(ByVal app As Application)
            mApp = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mBooks.Count
            End Get
        End Property

        ''' <summary>1-based, like Excel.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Workbook
            Get
                If TypeOf Index Is String Then Return mBooks.First(Function(b) String.Equals(b.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return mBooks(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>A new workbook with one empty sheet, which becomes the active one.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim xl As New XLWorkbook()
            xl.Worksheets.Add("Sheet1")
            Return Track(New Workbook(mApp, xl, ""))
        End Function

        ''' <summary>Opens a workbook file; the other arguments of Excel's Open are taken and not used.</summary>
        Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing,
                             Optional ByVal Format As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing,
                             Optional ByVal IgnoreReadOnlyRecommended As Object = Nothing, Optional ByVal Origin As Object = Nothing, Optional ByVal Delimiter As Object = Nothing,
                             Optional ByVal Editable As Object = Nothing, Optional ByVal Notify As Object = Nothing, Optional ByVal Converter As Object = Nothing,
                             Optional ByVal AddToMru As Object = Nothing, Optional ByVal Local As Object = Nothing, Optional ByVal CorruptLoad As Object = Nothing) As Workbook
            Dim path As String = ExcelFiles.Local(Filename)
            If Not File.Exists(path) Then Throw New COMException("'" & Filename & "' could not be found.")
            Dim xl As XLWorkbook
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Dim ms As New MemoryStream
                fs.CopyTo(ms)
                ms.Position = 0
                xl = If(ExcelFiles.IsBiff(ms), ExcelFiles.FromBiff(ms), New XLWorkbook(ms))
            End Using
            Return Track(New Workbook(mApp, xl, path))
        End Function

        Private Function Track(ByVal wb As Workbook) As Workbook
            mBooks.Add(wb)
            Active = wb
            Return wb
        End Function

        Friend Sub Forget(ByVal wb As Workbook)
            mBooks.Remove(wb)
            If Active Is wb Then Active = mBooks.LastOrDefault()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Workbook) Implements IEnumerable(Of Workbook).GetEnumerator
            Return mBooks.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly mApp As Application
        Friend ReadOnly Book As XLWorkbook
        Friend ActiveSheet As Worksheet
        Private mPath As String

        Friend Sub New(ByVal app As Application, ByVal book As XLWorkbook, ByVal path As String)
            mApp = app
            Me.Book = book
            mPath = path
            Worksheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets

        Public ReadOnly Property Sheets As Sheets
            Get
                Return Worksheets
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return mApp
            End Get
        End Property

        Public ReadOnly Property FullName As String
            Get
                Return mPath
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return If(mPath = "", "Book" & (mApp.Workbooks.Count), Path.GetFileName(mPath))
            End Get
        End Property

        ''' <summary>Writes the workbook as .xlsx content to the named file, whatever its extension.</summary>
        Public Sub SaveAs(Optional ByVal Filename As Object = Nothing, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing,
                          Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing,
                          Optional ByVal AccessMode As Object = Nothing, Optional ByVal ConflictResolution As Object = Nothing, Optional ByVal AddToMru As Object = Nothing,
                          Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing, Optional ByVal Local As Object = Nothing)
            Dim target As String = If(Filename Is Nothing OrElse TypeOf Filename Is System.Reflection.Missing, mPath, ExcelFiles.Local(CStr(Filename)))
            If target = "" Then Throw New COMException("No file name to save to.")
            Using ms As New MemoryStream
                Book.SaveAs(ms)
                File.WriteAllBytes(target, ms.ToArray())
            End Using
            mPath = target
        End Sub

        Public Sub Save()
            SaveAs()
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is System.Reflection.Missing AndAlso CBool(SaveChanges) Then SaveAs(Filename)
            mApp.Workbooks.Forget(Me)
            Book.Dispose()
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable(Of Worksheet)

        Private ReadOnly mBook As Workbook
        Private ReadOnly mSheets As New List(Of Worksheet)

        Friend Sub New(ByVal book As Workbook)
            mBook = book
            For Each ws As IXLWorksheet In book.Book.Worksheets
                mSheets.Add(New Worksheet(book, ws))
            Next
            If mSheets.Count > 0 Then book.ActiveSheet = mSheets(0)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mSheets.Count
            End Get
        End Property

        ''' <summary>By 1-based position or by sheet name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    Dim found As Worksheet = mSheets.FirstOrDefault(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New COMException("No sheet named '" & CStr(Index) & "'.")
                    Return found
                End If
                Return mSheets.OrderBy(Function(s) s.Sheet.Position).ElementAt(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>A new sheet placed before the active one, which it then replaces as the active sheet.</summary>
        Public Function Add(Optional ByVal Before As Object = Nothing, Optional ByVal After As Object = Nothing, Optional ByVal Count As Object = Nothing, Optional ByVal Type As Object = Nothing) As Worksheet
            Dim n As Integer = mSheets.Count + 1
            Do While mBook.Book.Worksheets.Contains("Sheet" & n)
                n += 1
            Loop
            Dim position As Integer = If(mBook.ActiveSheet Is Nothing, 1, mBook.ActiveSheet.Sheet.Position)
            Dim ws As New Worksheet(mBook, mBook.Book.Worksheets.Add("Sheet" & n, position))
            mSheets.Add(ws)
            mBook.ActiveSheet = ws
            Return ws
        End Function

        Public Function GetEnumerator() As IEnumerator(Of Worksheet) Implements IEnumerable(Of Worksheet).GetEnumerator
            Return mSheets.OrderBy(Function(s) s.Sheet.Position).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Book As Workbook
        Friend ReadOnly Sheet As IXLWorksheet

        Friend Sub New(ByVal book As Workbook, ByVal sheet As IXLWorksheet)
            Me.Book = book
            Me.Sheet = sheet
            Shapes = New Shapes(sheet)
        End Sub

        Public Property Name As String
            Get
                Return Sheet.Name
            End Get
            Set(ByVal value As String)
                Sheet.Name = value
            End Set
        End Property

        Public ReadOnly Property Shapes As Shapes

        ''' <summary>Every cell of the sheet; Cells(row, column) is one cell.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, Nothing)
            End Get
        End Property

        ''' <summary>An address such as "A1", "A1:C3", or two corners given as addresses or ranges.</summary>
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Return get_Range(Cell1, Cell2)
        End Function

        Public Function get_Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Dim first As String = ExcelFiles.Address(Cell1)
            If Cell2 Is Nothing OrElse TypeOf Cell2 Is System.Reflection.Missing Then Return New Range(Sheet, Sheet.Range(first))
            Return New Range(Sheet, Sheet.Range(first & ":" & ExcelFiles.Address(Cell2)))
        End Function

        Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing,
                          Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing,
                          Optional ByVal AddToMru As Object = Nothing, Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing,
                          Optional ByVal Local As Object = Nothing)
            Book.SaveAs(Filename)
        End Sub

        Public Sub Activate()
            Book.ActiveSheet = Me
        End Sub
    End Class

    Public Class Range
        Private ReadOnly mSheet As IXLWorksheet
        ' Nothing stands for every cell of the sheet.
        Private ReadOnly mRange As IXLRange
        Private ReadOnly mEntireColumn As Boolean

        Friend Sub New(ByVal sheet As IXLWorksheet, ByVal range As IXLRange, Optional ByVal entireColumn As Boolean = False)
            mSheet = sheet
            mRange = range
            mEntireColumn = entireColumn
        End Sub

        Friend ReadOnly Property Address As String
            Get
                Return mRange.RangeAddress.ToStringRelative()
            End Get
        End Property

        Private Function Cells() As IEnumerable(Of IXLCell)
            If mRange Is Nothing Then Return mSheet.CellsUsed()
            Return mRange.Cells()
        End Function

        ''' <summary>Cell (row, column) counted from this range's top-left corner; setting it sets that cell's value.</summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                Return New Range(mSheet, CellAt(RowIndex, ColumnIndex).AsRange())
            End Get
            Set(ByVal value As Object)
                ExcelFiles.Put(CellAt(RowIndex, ColumnIndex), value)
            End Set
        End Property

        Private Function CellAt(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As IXLCell
            Dim top As Integer = If(mRange Is Nothing, 1, mRange.RangeAddress.FirstAddress.RowNumber)
            Dim left As Integer = If(mRange Is Nothing, 1, mRange.RangeAddress.FirstAddress.ColumnNumber)
            If ColumnIndex Is Nothing OrElse TypeOf ColumnIndex Is System.Reflection.Missing Then Return mSheet.Cell(top + CInt(RowIndex) - 1, left)
            Return mSheet.Cell(top + CInt(RowIndex) - 1, left + CInt(ColumnIndex) - 1)
        End Function

        ''' <summary>One cell gives its value, more cells a 1-based two-dimensional array; a two-dimensional
        ''' array fills the cells from the top-left corner, any other value goes into every cell.</summary>
        Public Property Value As Object
            Get
                Dim r As IXLRange = If(mRange, mSheet.RangeUsed())
                If r Is Nothing Then Return Nothing
                If r.RowCount() = 1 AndAlso r.ColumnCount() = 1 Then Return ExcelFiles.Read(r.FirstCell())
                Dim values As Array = Array.CreateInstance(GetType(Object), {r.RowCount(), r.ColumnCount()}, {1, 1})
                For Each c As IXLCell In r.Cells()
                    values.SetValue(ExcelFiles.Read(c), c.Address.RowNumber - r.RangeAddress.FirstAddress.RowNumber + 1, c.Address.ColumnNumber - r.RangeAddress.FirstAddress.ColumnNumber + 1)
                Next
                Return values
            End Get
            Set(ByVal value As Object)
                Dim grid As Array = TryCast(value, Array)
                If grid IsNot Nothing AndAlso grid.Rank = 2 AndAlso mRange IsNot Nothing Then
                    Dim rows As Integer = Math.Min(grid.GetLength(0), mRange.RowCount())
                    Dim cols As Integer = Math.Min(grid.GetLength(1), mRange.ColumnCount())
                    For r As Integer = 0 To rows - 1
                        For c As Integer = 0 To cols - 1
                            ExcelFiles.Put(mRange.Cell(r + 1, c + 1), grid.GetValue(r + grid.GetLowerBound(0), c + grid.GetLowerBound(1)))
                        Next
                    Next
                Else
                    For Each cell As IXLCell In Cells()
                        ExcelFiles.Put(cell, value)
                    Next
                End If
            End Set
        End Property

        Public Property Value2 As Object
            Get
                Return Value
            End Get
            Set(ByVal v As Object)
                Value = v
            End Set
        End Property

        ''' <summary>"@" keeps the cells as text; other codes are Excel number formats.</summary>
        Public Property NumberFormat As Object
            Get
                Return If(mRange Is Nothing, "General", mRange.FirstCell().Style.NumberFormat.Format)
            End Get
            Set(ByVal value As Object)
                If mRange Is Nothing Then
                    mSheet.Style.NumberFormat.Format = CStr(value)
                Else
                    mRange.Style.NumberFormat.Format = CStr(value)
                End If
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(mSheet, mRange, True)
            End Get
        End Property

        ''' <summary>Widens the columns to their contents.</summary>
        Public Function AutoFit() As Object
            Try
                If mRange Is Nothing Then
                    mSheet.Columns().AdjustToContents()
                ElseIf mEntireColumn Then
                    mSheet.Columns(mRange.RangeAddress.FirstAddress.ColumnNumber, mRange.RangeAddress.LastAddress.ColumnNumber).AdjustToContents()
                Else
                    For Each c As IXLRangeColumn In mRange.Columns()
                        c.WorksheetColumn().AdjustToContents()
                    Next
                End If
            Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is TypeInitializationException OrElse TypeOf ex Is DllNotFoundException
                ' Measuring text needs fonts; without them the widths stay as they are.
            End Try
            Return True
        End Function

        Public Function BorderAround(Optional ByVal LineStyle As Object = Nothing, Optional ByVal Weight As XlBorderWeight = XlBorderWeight.xlThin,
                                     Optional ByVal ColorIndex As Object = Nothing, Optional ByVal Color As Object = Nothing) As Object
            Dim style As XLBorderStyleValues = XLBorderStyleValues.Thin
            If Weight = XlBorderWeight.xlMedium Then style = XLBorderStyleValues.Medium
            If Weight = XlBorderWeight.xlThick Then style = XLBorderStyleValues.Thick
            If Weight = XlBorderWeight.xlHairline Then style = XLBorderStyleValues.Hair
            If LineStyle IsNot Nothing AndAlso Not TypeOf LineStyle Is System.Reflection.Missing AndAlso CInt(LineStyle) = XlLineStyle.xlLineStyleNone Then style = XLBorderStyleValues.None
            mRange.Style.Border.OutsideBorder = style
            Return True
        End Function

        Public Sub Merge(Optional ByVal Across As Object = Nothing)
            mRange.Merge()
        End Sub
    End Class

    Public Class Shapes
        Private ReadOnly mSheet As IXLWorksheet

        Friend Sub New(ByVal sheet As IXLWorksheet)
            mSheet = sheet
        End Sub

        ''' <summary>Places the picture file at Left, Top (points) in Width x Height points; it is always stored in the workbook.</summary>
        Public Function AddPicture(ByVal Filename As String, ByVal LinkToFile As Global.Office.MsoTriState, ByVal SaveWithDocument As Global.Office.MsoTriState,
                                   ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) As Object
            Dim pic As Drawings.IXLPicture = mSheet.AddPicture(ExcelFiles.Local(Filename))
            ' Points to pixels at 96 dpi.
            pic.MoveTo(CInt(Left * 96 / 72), CInt(Top * 96 / 72))
            pic.WithSize(CInt(Width * 96 / 72), CInt(Height * 96 / 72))
            Return pic
        End Function
    End Class

    Friend Module ExcelFiles

        Function Local(ByVal p As String) As String
            If Path.DirectorySeparatorChar <> "\"c Then Return p.Replace("\"c, Path.DirectorySeparatorChar)
            Return p
        End Function

        Function Address(ByVal cell As Object) As String
            Dim r As Range = TryCast(cell, Range)
            If r IsNot Nothing Then Return r.Address
            Return CStr(cell).Replace("$", "")
        End Function

        ''' <summary>True for Excel's older binary format (.xls, an OLE2 compound file); the stream is left at its start.</summary>
        Function IsBiff(ByVal data As Stream) As Boolean
            Dim head(7) As Byte
            Dim n As Integer = data.Read(head, 0, 8)
            data.Position = 0
            Return n = 8 AndAlso head.SequenceEqual(New Byte() {&HD0, &HCF, &H11, &HE0, &HA1, &HB1, &H1A, &HE1})
        End Function

        ''' <summary>The sheets and cell values of an .xls workbook, read by NPOI, as a new workbook.</summary>
        Function FromBiff(ByVal data As Stream) As XLWorkbook
            Dim biff As New NPOI.HSSF.UserModel.HSSFWorkbook(data)
            Dim xl As New XLWorkbook()
            For i As Integer = 0 To biff.NumberOfSheets - 1
                Dim src As NPOI.SS.UserModel.ISheet = biff.GetSheetAt(i)
                Dim dst As IXLWorksheet = xl.Worksheets.Add(src.SheetName)
                For r As Integer = src.FirstRowNum To src.LastRowNum
                    Dim row As NPOI.SS.UserModel.IRow = src.GetRow(r)
                    If row Is Nothing Then Continue For
                    For Each c As NPOI.SS.UserModel.ICell In row.Cells
                        Dim cell As IXLCell = dst.Cell(r + 1, c.ColumnIndex + 1)
                        If c.CellStyle IsNot Nothing AndAlso c.CellStyle.GetDataFormatString() = "@" Then cell.Style.NumberFormat.Format = "@"
                        Dim kind As NPOI.SS.UserModel.CellType = If(c.CellType = NPOI.SS.UserModel.CellType.Formula, c.CachedFormulaResultType, c.CellType)
                        Select Case kind
                            Case NPOI.SS.UserModel.CellType.Numeric
                                If NPOI.SS.UserModel.DateUtil.IsCellDateFormatted(c) Then cell.SetValue(c.DateCellValue) Else cell.SetValue(c.NumericCellValue)
                            Case NPOI.SS.UserModel.CellType.String
                                cell.SetValue(c.StringCellValue)
                                cell.DataType = XLDataType.Text
                            Case NPOI.SS.UserModel.CellType.Boolean
                                cell.SetValue(c.BooleanCellValue)
                        End Select
                    Next
                Next
            Next
            Return xl
        End Function

        ''' <summary>Like Excel: text that reads as a number becomes a number, except in cells formatted as text ("@").</summary>
        Sub Put(ByVal cell As IXLCell, ByVal value As Object)
            If value Is Nothing OrElse IsDBNull(value) Then
                cell.Clear(XLClearOptions.Contents)
            ElseIf TypeOf value Is String Then
                Dim s As String = CStr(value)
                Dim d As Double
                If cell.Style.NumberFormat.Format <> "@" AndAlso s.Trim() <> "" AndAlso Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then
                    cell.SetValue(d)
                Else
                    cell.SetValue(s)
                    cell.DataType = XLDataType.Text
                End If
            ElseIf TypeOf value Is Date Then
                cell.SetValue(CDate(value))
            ElseIf TypeOf value Is Boolean Then
                cell.SetValue(CBool(value))
            ElseIf IsNumeric(value) Then
                cell.SetValue(CDbl(value))
            Else
                cell.SetValue(value.ToString())
                cell.DataType = XLDataType.Text
            End If
        End Sub

        Function Read(ByVal cell As IXLCell) As Object
            If cell.IsEmpty() Then Return Nothing
            Select Case cell.DataType
                Case XLDataType.Number
                    Return cell.GetDouble()
                Case XLDataType.Boolean
                    Return cell.GetBoolean()
                Case XLDataType.DateTime
                    Return cell.GetDateTime()
                Case Else
                    Return cell.GetString()
            End Select
        End Function

    End Module

End Namespace

Namespace Office

    Public Enum MsoTriState
        msoFalse = 0
        msoCTrue = 1
        msoTrue = -1
        msoTriStateMixed = -2
        msoTriStateToggle = -3
    End Enum

End Namespace
