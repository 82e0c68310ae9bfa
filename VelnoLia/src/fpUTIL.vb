Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.Printing

Module fpUTIL
    ''' <summary>
    ''' Makes a deep copy of a sheet by serializing it to a memory stream with BinaryFormatter and
    ''' deserializing it back. The copy shares no object references with the source.
    ''' </summary>
    Public Function fpClone(ByVal sheetView As SheetView) As SheetView
        Dim memStream As New MemoryStream()
        Dim myFormatter As New BinaryFormatter()
        myFormatter.Serialize(memStream, sheetView)
        ' Rewinds the stream to the start. Without this, Deserialize would begin reading at the
        ' end of the data just written.
        memStream.Position = 0
        Return CType(myFormatter.Deserialize(memStream), SheetView)
    End Function

    ''' <summary>
    ''' Copies column header text and row and column spans from mySheet to PrintSheet. When is헤더만변경
    ''' is True, PrintSheet keeps its own column count, but the loops still walk mySheet's column
    ''' count.
    ''' </summary>
    Public Sub fp속성복사(ByVal PrintSheet As SheetView, ByVal mySheet As SheetView, Optional ByVal is헤더만변경 As Boolean = False)
        If Not is헤더만변경 Then PrintSheet.ColumnCount = mySheet.ColumnCount
        ' The header row count is set before the loop so every (hh, cc) header cell being written
        ' already exists in PrintSheet.
        PrintSheet.ColumnHeaderRowCount = mySheet.ColumnHeaderRowCount
        For cc As Integer = 0 To mySheet.ColumnCount - 1
            For hh As Integer = 0 To mySheet.ColumnHeader.RowCount - 1
                PrintSheet.ColumnHeader.Cells(hh, cc).Text = mySheet.ColumnHeader.Cells(hh, cc).Text
                PrintSheet.ColumnHeader.Cells(hh, cc).RowSpan = mySheet.ColumnHeader.Cells(hh, cc).RowSpan
                PrintSheet.ColumnHeader.Cells(hh, cc).ColumnSpan = mySheet.ColumnHeader.Cells(hh, cc).ColumnSpan
            Next
        Next
    End Sub
    ''' <summary>
    ''' Resizes the copy to the source's dimensions first, then copies cell values only, cell by
    ''' cell. Formatting and cell types are not copied.
    ''' </summary>
    Public Sub fp내용복사(ByVal 원본 As SheetView, ByVal 사본 As SheetView)
        사본.ColumnCount = 원본.ColumnCount
        사본.RowCount = 원본.RowCount
        For rr As Integer = 0 To 원본.RowCount - 1
            For cc As Integer = 0 To 원본.ColumnCount - 1
                사본.Cells(rr, cc).Value = 원본.Cells(rr, cc).Value
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds a string that stores each column width as a three-character field. It writes the
    ''' string to settings under cField only when at least one width differs from old위치. old위치 must
    ''' have at least ColumnCount entries.
    ''' </summary>
    Public Sub F폭저장(fps As SheetView, ByVal cField As String, ByVal old위치() As Integer)
        Dim str폭 As String = ""
        Dim c01 As Boolean = False
        str폭 = ""
        Dim cc As Integer, newwidth As Integer
        With fps
            For cc = 0 To .ColumnCount - 1
                newwidth = .Columns(cc).Width
                str폭 &= drSTR(newwidth, 3)
                ' c01 stays True once any column differs, so a single changed column is enough to
                ' trigger the save.
                If c01 = False And Not newwidth = old위치(cc) Then c01 = True
            Next
        End With
        If c01 Then cfg(cField, str폭)
    End Sub

    ''' <summary>
    ''' Loads column widths from settings, falling back to c디폴트. It applies the widths to the sheet
    ''' and rebuilds old위치 as the baseline for F폭저장.
    ''' </summary>
    Public Sub F폭디자인(fps As SheetView, ByVal c디폴트 As String, ByRef old위치() As Integer, Optional ByVal cField As String = "")
        ' Empties the array so the AADD calls leave exactly one entry per column, in column order.
        ReDim old위치(-1)
        Dim str폭 As String = cfgRead(cField, c디폴트, "")
        ' Falls back to the default string when the stored value evaluates to 0.
        If drVAL(str폭, True) = 0 Then str폭 = c디폴트
        Dim cc As Integer, newwidth As Integer
        With fps
            For cc = 0 To .ColumnCount - 1
                ' Column cc reads its field at position cc * 3 + 1. For example, column 2 reads
                ' characters 7 to 9.
                newwidth = drVAL(SUBS(str폭, cc * 3 + 1, 3), True)
                ' A zero or unreadable field becomes width 3 instead of 0.
                If newwidth = 0 Then
                    newwidth = 3
                End If
                .Columns(cc).Width = newwidth
                AADD(old위치, newwidth)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Saves all row heights followed by all column widths, three characters each, in a single
    ''' settings value. Two rows and three columns give a 15-character string.
    ''' </summary>
    Public Sub F폭줄저장(ByVal fps As SheetView, ByVal cField As String)
        Dim result As String = ""
        Dim str폭 As String = ""
        Dim rr, cc As Integer
        With fps
            For rr = 0 To .RowCount - 1
                result &= drSTR(.Rows(rr).Height, 3)
            Next
            For cc = 0 To .ColumnCount - 1
                str폭 &= drSTR(.Columns(cc).Width, 3)
            Next
        End With
        cfg(cField, result & str폭)
    End Sub

    ''' <summary>
    ''' Reverses F폭줄저장. The split point depends on the sheet's current RowCount, so the saved string
    ''' only lines up if the row count has not changed since it was saved.
    ''' </summary>
    Public Sub F폭줄디자인(fps As SheetView, ByVal c디폴트 As String, Optional ByVal cField As String = "")
        Dim str줄 As String, str폭 As String
        Dim result As String = cfgRead(cField, c디폴트, "")
        ' A stored value that Val reads as 0 falls back to c디폴트.
        If Val(result) = 0 Then
            result = c디폴트
        End If
        Dim cc, newwidth As Integer
        With fps
            ' With RowCount 2, str줄 takes characters 1 to 6 as the heights, and str폭 takes
            ' everything from character 7 on.
            str줄 = SUBS(result, 1, .RowCount * 3)
            str폭 = SUBS(result, .RowCount * 3 + 1, 10000000)
            For cc = 0 To .RowCount - 1
                newwidth = drVAL(SUBS(str줄, cc * 3 + 1, 3), True)
                .Rows(cc).Height = newwidth
            Next
            ' Unlike F폭디자인, this has no minimum width, so a zero field here sets width 0.
            For cc = 0 To .ColumnCount - 1
                newwidth = drVAL(SUBS(str폭, cc * 3 + 1, 3), True)
                .Columns(cc).Width = newwidth
            Next
        End With
    End Sub

End Module
