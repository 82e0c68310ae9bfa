Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Module sUtil

    ''' <summary>
    ''' Declares the kernel32 SetProcessWorkingSetSize entry point; the empty body never runs,
    ''' because calls go to the native function with all three arguments passed as IntPtr.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="SetProcessWorkingSetSize", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Function SetProcessWorkingSetSize(ByVal hProcess As IntPtr, _
     ByVal dwMinimumWorkingSetSize As IntPtr, _
     ByVal dwMaximumWorkingSetSize As IntPtr) As Integer

    End Function
    ''' <summary>
    ''' Counts non-overlapping occurrences of asChar in asString from the drop in length when every
    ''' occurrence is removed, divided by the length of asChar; for "abab" and "ab" this is (4 - 0)
    ''' / 2 = 2.
    ''' </summary>
    Public Function String_Count(ByVal asString As String, ByVal asChar As String) As Long
        Try
            Dim liCount As Long = 0
            liCount = CLng((util.LEN(asString) - util.LEN(Replace(asString, asChar, ""))) / util.LEN(asChar))

            String_Count = liCount
        Catch ex As Exception
            ' Any exception during the count, for example from a zero-length asChar, makes the
            ' result 0.
            String_Count = 0
        End Try
    End Function
    ''' <summary>
    ''' Chooses a cell type by the exact, case-sensitive type string, then sets the value and
    ''' alignment, and returns the same cell object that was passed in. With no type given the cell
    ''' keeps its type and takes the Case Else value and alignment.
    ''' </summary>
    Public Function fpCellType(ByRef cell As FarPoint.Win.Spread.Cell, ByVal val As Object, Optional ByVal type As String = "", Optional ByVal center As Boolean = False) As FarPoint.Win.Spread.Cell


        Select Case type

            Case "Number"

                Dim objNumber As New FarPoint.Win.Spread.CellType.NumberCellType
                ' Numbers show up to three decimals with comma grouping and are limited to the
                ' range plus or minus 999999999999.
                Dim deciLen As Integer = 3
                With objNumber
                    .DecimalPlaces = deciLen
                    .DecimalSeparator = "."
                    .FixedPoint = False
                    .Separator = ","
                    .ShowSeparator = True
                    .MaximumValue = 999999999999.0
                    .MinimumValue = -999999999999.0
                End With
                cell.CellType = objNumber
                cell.Value = val
                cell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                If center Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                Else
                    ' Numbers align right unless centred, while every other branch aligns left.
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                End If
            Case "CheckBox"
                Dim objCheck As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                objCheck.TextTrue = "TRUE"
                cell.CellType = objCheck
                cell.Value = val
                cell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                If center Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                Else
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                End If

            Case "Text"
                Dim objText As New FarPoint.Win.Spread.CellType.TextCellType
                cell.CellType = objText
                cell.Value = val
                cell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                If center Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                Else
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                End If

            ' An unrecognised type string keeps the cell's current cell type and sets only the
            ' value and alignment.
            Case Else
                cell.Value = val
                cell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                If center Then
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                Else
                    cell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                End If

        End Select

        Return cell
    End Function
    ''' <summary>
    ''' Returns True only when the first column of the first row of the result compares greater than
    ''' zero; any exception, including a failed open or query, leaves the result False.
    ''' </summary>
    Public Function goSqlCheck(ByVal ParamConn As SqlConnection, ByVal sql As String) As Boolean
        Dim ReturnValue As Boolean = False
        Using cmd As New SqlCommand(sql, ParamConn)
            Try
                ' Opens the connection only if it is closed and never closes it here, so it stays
                ' open for the caller after the command is disposed.
                If ParamConn.State = ConnectionState.Closed Then ParamConn.Open()
                If cmd.ExecuteScalar > 0 Then
                    ReturnValue = True
                End If
            Catch ex As Exception
            Finally
            End Try
        End Using

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Keeps each character that IsNumeric accepts on its own, so "AB12C3" yields "123".
    ''' </summary>
    Public Function ExtractNumber(ByVal InputString As String) As String
        Dim Index As Integer = 0
        Dim OutputString As String = ""
        Index = util.LEN(InputString) ' Set index to last character
        ' Scans from the last character back to the first and puts each kept character in front,
        ' which preserves the original order.
        While Index >= 1
            If IsNumeric(Mid(InputString, Index, 1)) Then _
                OutputString = Mid(InputString, Index, 1) & OutputString
            Index = Index - 1 ' Decrement loop counter
        End While
        Return OutputString ' Return the numbers only
    End Function

End Module
