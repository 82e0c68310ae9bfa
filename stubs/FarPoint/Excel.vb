' Stands in for the FarPoint Spread grid: saving sheets to an Excel file and reading one back, through NPOI (.xls, or .xlsx).
Imports NPOI.SS.UserModel

Namespace FarPoint.Excel

    <Flags>
    Public Enum ExcelSaveFlags
        NoFlagsSet = 0
        NoFlags = 0
        SaveCustomColumnHeaders = 1
        SaveAsViewed = 2
        UseOOXMLFormat = 4
    End Enum

    <Flags>
    Public Enum ExcelOpenFlags
        NoFlagsSet = 0
        DataOnly = 1
        TruncateEmptyRowsAndColumns = 2
        UseOOXMLFormat = 1024
    End Enum

    ''' Notes about what could not be carried over to or from a file.
    Public Class ExcelWarningList
        Inherits List(Of String)
    End Class

End Namespace

Namespace FarPoint.Win.Spread

    Partial Public Class FpSpread

        Private Shared Function IsXlsxName(ByVal fileName As String) As Boolean
            Dim ext = IO.Path.GetExtension(fileName).ToLowerInvariant()
            Return ext = ".xlsx" OrElse ext = ".xlsm"
        End Function

        ''' True when the file starts as an Excel workbook does (.xls compound file, or a zip holding an .xlsx).
        Public Function IsExcelFile(ByVal fileName As String) As Boolean
            If Not IO.File.Exists(fileName) Then Return False
            Dim head(7) As Byte
            Using fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                If fs.Read(head, 0, 8) < 4 Then Return False
            End Using
            If head(0) = &HD0 AndAlso head(1) = &HCF AndAlso head(2) = &H11 AndAlso head(3) = &HE0 Then Return True
            If head(0) = &H50 AndAlso head(1) = &H4B Then
                Try
                    Using fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                        WorkbookFactory.Create(fs).Close()
                    End Using
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return False
        End Function

        Public Function SaveExcel(ByVal fileName As String) As Boolean
            Return SaveExcel(fileName, FarPoint.Excel.ExcelSaveFlags.NoFlagsSet)
        End Function

        ''' Writes every sheet to a worksheet of its name: values (or, SaveAsViewed, numbers and the shown text of the visible rows and columns),
        ''' with the column header rows first when SaveCustomColumnHeaders.
        Public Function SaveExcel(ByVal fileName As String, ByVal flags As FarPoint.Excel.ExcelSaveFlags) As Boolean
            ' This stub writes only cell values and column widths, while the library also carries
            ' cell styles, spans and formulas into the workbook.
            If Grid.IsCurrentCellInEditMode Then Grid.EndEdit()
            Dim xlsx = IsXlsxName(fileName) OrElse (flags And FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat) <> 0
            Dim wb As IWorkbook = If(xlsx, DirectCast(New NPOI.XSSF.UserModel.XSSFWorkbook(), IWorkbook), New NPOI.HSSF.UserModel.HSSFWorkbook())
            Dim asViewed = (flags And FarPoint.Excel.ExcelSaveFlags.SaveAsViewed) <> 0
            Dim headers = (flags And FarPoint.Excel.ExcelSaveFlags.SaveCustomColumnHeaders) <> 0
            Dim used As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each sv As SheetView In _sheets
                Dim name = New String(If(sv.SheetName, "").Where(Function(ch) "[]:*?/\".IndexOf(ch) < 0).ToArray())
                If name = "" Then name = "Sheet"
                If name.Length > 31 Then name = name.Substring(0, 31)
                Dim unique = name, n = 1
                While used.Contains(unique)
                    n += 1 : unique = name.Substring(0, Math.Min(name.Length, 28)) & "(" & n & ")"
                End While
                used.Add(unique)
                Dim ws = wb.CreateSheet(unique)
                Dim cols = Enumerable.Range(0, sv.ColumnCount).Where(Function(c) Not asViewed OrElse sv.Columns(c).Visible).ToList()
                For i = 0 To cols.Count - 1
                    ws.SetColumnWidth(i, Math.Min(255 * 256, CInt(sv.Columns(cols(i)).Width / 7.0F * 256)))
                Next
                Dim outRow = 0
                If headers Then
                    Dim h = sv.ColumnHeaderArea
                    For hr = 0 To h.RowCount - 1
                        Dim xr = ws.CreateRow(outRow)
                        For i = 0 To cols.Count - 1
                            Dim t = If(hr = h.RowCount - 1, sv.Columns(cols(i)).Label, h.TextAt(hr, cols(i)))
                            If t <> "" Then xr.CreateCell(i).SetCellValue(t)
                        Next
                        outRow += 1
                    Next
                End If
                For r = 0 To sv.RowCount - 1
                    If asViewed AndAlso Not sv.Rows(r).Visible Then Continue For
                    Dim xr = ws.CreateRow(outRow)
                    For i = 0 To cols.Count - 1
                        Dim cd = sv.Data.GetCell(r, cols(i), False)
                        If cd Is Nothing OrElse cd.Value Is Nothing OrElse TypeOf cd.Value Is DBNull Then Continue For
                        Dim v = cd.Value
                        Dim xc = xr.CreateCell(i)
                        ' as viewed: numbers stay numbers, anything else goes as the text the cell shows
                        If asViewed AndAlso Not TypeOf v Is Boolean AndAlso (TypeOf v Is String OrElse Not TypeOf v Is IConvertible OrElse TypeOf v Is Date) Then v = sv.Data.TextAt(r, cols(i))
                        If TypeOf v Is Boolean Then
                            xc.SetCellValue(DirectCast(v, Boolean))
                        ElseIf TypeOf v Is Date Then
                            ' This stub writes a date as text in this fixed pattern, so the
                            ' workbook gets a string cell, while the library saves a date value
                            ' that the worksheet can compute with.
                            xc.SetCellValue(DirectCast(v, Date).ToString("yyyy-MM-dd HH:mm:ss"))
                        ElseIf TypeOf v Is String OrElse TypeOf v Is Char Then
                            xc.SetCellValue(Convert.ToString(v))
                        ElseIf TypeOf v Is IConvertible Then
                            Dim d As Double
                            If Double.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then
                                xc.SetCellValue(d)
                            Else
                                xc.SetCellValue(Convert.ToString(v))
                            End If
                        Else
                            xc.SetCellValue(Convert.ToString(v))
                        End If
                    Next
                    outRow += 1
                Next
            Next
            Using fs As New IO.FileStream(fileName, IO.FileMode.Create, IO.FileAccess.Write)
                wb.Write(fs)
            End Using
            Return True
        End Function

        Public Function OpenExcel(ByVal fileName As String) As Boolean
            Return OpenExcel(fileName, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet)
        End Function

        ''' Replaces the sheets with the worksheets of an .xls or .xlsx file: numbers come in as Double, text as String,
        ''' formulas as their last value; unless DataOnly, column widths too.
        Public Function OpenExcel(ByVal fileName As String, ByVal flags As FarPoint.Excel.ExcelOpenFlags) As Boolean
            Dim wb As IWorkbook
            Using fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                wb = WorkbookFactory.Create(fs)
            End Using
            Dim dataOnly = (flags And FarPoint.Excel.ExcelOpenFlags.DataOnly) <> 0
            Dim fmt As New DataFormatter()
            BeginInit()
            Try
                _sheets.Clear()
                For i = 0 To wb.NumberOfSheets - 1
                    Dim ws = wb.GetSheetAt(i)
                    Dim sv As New SheetView With {.SheetName = ws.SheetName}
                    ' The TruncateEmptyRowsAndColumns flag is not read here, so each sheet is
                    ' always cut to the last row and column that hold a value, while the library
                    ' trims empty trailing rows and columns only when that flag is set.
                    Dim lastRow = -1, lastCol = -1
                    For r = 0 To ws.LastRowNum
                        Dim xr = ws.GetRow(r)
                        If xr Is Nothing OrElse xr.LastCellNum <= 0 Then Continue For
                        For c = 0 To xr.LastCellNum - 1
                            Dim xc = xr.GetCell(c)
                            If xc Is Nothing OrElse CellValue(xc, fmt) Is Nothing Then Continue For
                            lastRow = Math.Max(lastRow, r) : lastCol = Math.Max(lastCol, c)
                        Next
                    Next
                    sv.ColumnCount = lastCol + 1
                    sv.RowCount = lastRow + 1
                    For r = 0 To lastRow
                        Dim xr = ws.GetRow(r)
                        If xr Is Nothing Then Continue For
                        For c = 0 To Math.Min(lastCol, xr.LastCellNum - 1)
                            Dim xc = xr.GetCell(c)
                            If xc Is Nothing Then Continue For
                            Dim v = CellValue(xc, fmt)
                            If v IsNot Nothing Then sv.Data.GetCell(r, c, True).Value = v
                        Next
                    Next
                    If Not dataOnly Then
                        For c = 0 To lastCol
                            sv.Columns(c).Width = CSng(ws.GetColumnWidth(c) / 256.0 * 7)
                        Next
                    End If
                    _sheets.Add(sv)
                Next
                _activeIndex = 0
            Finally
                EndInit()
            End Try
            Return True
        End Function

        Private Shared Function CellValue(ByVal xc As ICell, ByVal fmt As DataFormatter) As Object
            Dim t = xc.CellType
            ' This stub brings in a formula cell as its cached result, so the formula itself is
            ' lost, while the library's import keeps formulas in the cells.
            If t = NPOI.SS.UserModel.CellType.Formula Then t = xc.CachedFormulaResultType
            Select Case t
                Case NPOI.SS.UserModel.CellType.Numeric
                    If DateUtil.IsCellDateFormatted(xc) Then Return xc.DateCellValue
                    Return xc.NumericCellValue
                Case NPOI.SS.UserModel.CellType.String
                    Dim s = xc.StringCellValue
                    Return If(s = "", Nothing, s)
                Case NPOI.SS.UserModel.CellType.Boolean
                    Return xc.BooleanCellValue
                Case NPOI.SS.UserModel.CellType.Error
                    Return fmt.FormatCellValue(xc)
            End Select
            Return Nothing
        End Function

    End Class

End Namespace
