Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Gita2
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the table as a two-dimensional Object array indexed (row, column) and returns it
    ''' typed as System.Array, so callers index it with two subscripts or walk it with
    ''' GetUpperBound. Cell types are not uniform within a column: column 0 holds 0, 1, 16, 6, 10 or
    ''' an empty string, and columns 4 to 7 hold either numbers or strings. Code reading a cell
    ''' should therefore convert the value rather than rely on one type, and Option Strict Off lets
    ''' such late-bound conversions compile.
    ''' </summary>
    Function LoadGita6_품목처리법() As System.Array
        ' ReDim takes inclusive upper indices, so (53, 7) gives 54 rows (0 to 53) by 8 columns (0
        ' to 7), and GetUpperBound(0) on the result is 53. Adding a row means raising the first
        ' bound and writing all eight cells of the new row, because any cell left unset stays
        ' Nothing.
        Dim arrTmp(,) As Object: ReDim arrTmp(53, 7)
        ' Each row is filled cell by cell on one line. The step list in column 5 joins numbered
        ' steps with vbCrLf, so a grid or text box showing it must allow multiline text to display
        ' every step.
        arrTmp(0, 0) = 1: arrTmp(0, 1) = "01.정선실습": arrTmp(0, 2) = "5B003010001": arrTmp(0, 3) = "Thin Printing and automatic staining": arrTmp(0, 4) = "지방성": arrTmp(0, 5) = "1.Thin Printing" & vbCrLf & "2.H&E stainning": arrTmp(0, 6) = 0: arrTmp(0, 7) = 0

        arrTmp(1, 0) = 1: arrTmp(1, 1) = "02.구조표본": arrTmp(1, 2) = "5B003020002": arrTmp(1, 3) = "Frozen section (Fast section)": arrTmp(1, 4) = "지방성": arrTmp(1, 5) = "1.Embedding" & vbCrLf & "2.Cutting" & vbCrLf & "3.H&E staining": arrTmp(1, 6) = 0: arrTmp(1, 7) = 0

        ' Rows 2 to 10 all carry the same item code, 5B003030001, so column 2 does not identify a
        ' row on its own. A lookup by code alone, scanning from the top, would stop at row 2.
        arrTmp(2, 0) = 1: arrTmp(2, 1) = "02.구조표본": arrTmp(2, 2) = "5B003030001": arrTmp(2, 3) = "General sections : Cutting (Alexone-mounting)": arrTmp(2, 4) = "지방성": arrTmp(2, 5) = "1.Pre-treatment" & vbCrLf & "2.Decaling" & vbCrLf & "3.Graffin control" & vbCrLf & "4.Gross examination" & vbCrLf & "5.Ink the specimens" & vbCrLf & "6.Embedding " & vbCrLf & "7.Cutting(Alexone-mounting )": arrTmp(2, 6) = 0: arrTmp(2, 7) = 0

        ' Column 6 here is the string "0", while row 2 stores the number 0. Converted to text both
        ' read "0", but a type check or a typed cast treats them differently.
        arrTmp(3, 0) = 1: arrTmp(3, 1) = "02.구조표본": arrTmp(3, 2) = "5B003030001": arrTmp(3, 3) = "General sections : H&E staining": arrTmp(3, 4) = "지방성": arrTmp(3, 5) = "1.Pre-treatment" & vbCrLf & "2.Decaling" & vbCrLf & "3.Graffin control" & vbCrLf & "4.Gross examination" & vbCrLf & "5.Ink the specimens" & vbCrLf & "6.Embedding " & vbCrLf & "7.Cutting(Alexone-mounting)" & vbCrLf & "8.H&E staining": arrTmp(3, 6) = "0": arrTmp(3, 7) = 0

        ' Rows 4 to 6 leave column 0 as an empty string and put numeric 0 in the method and step
        ' columns. These rows therefore have a name but no method text or steps.
        arrTmp(4, 0) = "": arrTmp(4, 1) = "02.구조표본": arrTmp(4, 2) = "5B003030001": arrTmp(4, 3) = "General sections : Decalcification & H&E staining": arrTmp(4, 4) = 0: arrTmp(4, 5) = 0: arrTmp(4, 6) = 0: arrTmp(4, 7) = 0

        arrTmp(5, 0) = "": arrTmp(5, 1) = "02.구조표본": arrTmp(5, 2) = "5B003030001": arrTmp(5, 3) = "추가염색": arrTmp(5, 4) = 0: arrTmp(5, 5) = 0: arrTmp(5, 6) = 0: arrTmp(5, 7) = 0

        arrTmp(6, 0) = "": arrTmp(6, 1) = "02.구조표본": arrTmp(6, 2) = "5B003030001": arrTmp(6, 3) = "Cutting : 25 pcs additional level sections": arrTmp(6, 4) = 0: arrTmp(6, 5) = 0: arrTmp(6, 6) = 0: arrTmp(6, 7) = 0

        arrTmp(7, 0) = 0: arrTmp(7, 1) = "02.구조표본": arrTmp(7, 2) = "5B003030001": arrTmp(7, 3) = "Cutting : 50 pcs additional level sections": arrTmp(7, 4) = "지방성": arrTmp(7, 5) = "1.Cutting" & vbCrLf & "-50피스 추가 절단": arrTmp(7, 6) = "0": arrTmp(7, 7) = "0"

        arrTmp(8, 0) = 1: arrTmp(8, 1) = "02.구조표본": arrTmp(8, 2) = "5B003030001": arrTmp(8, 3) = "Cutting : 75 pcs addtional level sections": arrTmp(8, 4) = "지방성": arrTmp(8, 5) = "1.Cutting" & vbCrLf & "-75피스 추가 절단": arrTmp(8, 6) = "0": arrTmp(8, 7) = 0

        arrTmp(9, 0) = 0: arrTmp(9, 1) = "02.구조표본": arrTmp(9, 2) = "5B003030001": arrTmp(9, 3) = "Mounting block (General section)": arrTmp(9, 4) = "지방성": arrTmp(9, 5) = "1.Cutting의 부수적인 서비스" & vbCrLf & "2.Mounting blocks less than 25 pcs": arrTmp(9, 6) = 0: arrTmp(9, 7) = 0

        ' The procedure name in column 3 itself contains a vbCrLf, so this row's name cell spans
        ' two lines when shown in full.
        arrTmp(10, 0) = 0: arrTmp(10, 1) = "02.구조표본": arrTmp(10, 2) = "5B003030001": arrTmp(10, 3) = "Re-cutting," & vbCrLf & " re-staining and re-mounting": arrTmp(10, 4) = "지방성": arrTmp(10, 5) = "1.Re-cutting(Re-mounting).: +20% of the previous charge" & vbCrLf & "2.Re-staining.: +20% of the previous charge" & vbCrLf & "*Result -> 2) haste procedure": arrTmp(10, 6) = 0: arrTmp(10, 7) = 0

        ' From row 11 to the end, columns 1 to 3 are empty strings. Only column 0 varies, and the
        ' remaining columns mix empty strings with zeros.
        arrTmp(11, 0) = 0: arrTmp(11, 1) = "": arrTmp(11, 2) = "": arrTmp(11, 3) = "": arrTmp(11, 4) = "": arrTmp(11, 5) = "": arrTmp(11, 6) = 0: arrTmp(11, 7) = 0

        arrTmp(12, 0) = 1: arrTmp(12, 1) = "": arrTmp(12, 2) = "": arrTmp(12, 3) = "": arrTmp(12, 4) = "": arrTmp(12, 5) = "": arrTmp(12, 6) = "": arrTmp(12, 7) = 0

        ' Row 13 sets column 0 to 16, one of the few values above 1 in that column; rows 27 and 45
        ' likewise use 6 and 10.
        arrTmp(13, 0) = 16: arrTmp(13, 1) = "": arrTmp(13, 2) = "": arrTmp(13, 3) = "": arrTmp(13, 4) = 0: arrTmp(13, 5) = 0: arrTmp(13, 6) = 0: arrTmp(13, 7) = 0

        arrTmp(14, 0) = 0: arrTmp(14, 1) = "": arrTmp(14, 2) = "": arrTmp(14, 3) = "": arrTmp(14, 4) = "": arrTmp(14, 5) = "": arrTmp(14, 6) = 0: arrTmp(14, 7) = 0

        arrTmp(15, 0) = 0: arrTmp(15, 1) = "": arrTmp(15, 2) = "": arrTmp(15, 3) = "": arrTmp(15, 4) = "": arrTmp(15, 5) = "": arrTmp(15, 6) = "": arrTmp(15, 7) = 0

        arrTmp(16, 0) = 1: arrTmp(16, 1) = "": arrTmp(16, 2) = "": arrTmp(16, 3) = "": arrTmp(16, 4) = "": arrTmp(16, 5) = "": arrTmp(16, 6) = 0: arrTmp(16, 7) = 0

        arrTmp(17, 0) = 1: arrTmp(17, 1) = "": arrTmp(17, 2) = "": arrTmp(17, 3) = "": arrTmp(17, 4) = "": arrTmp(17, 5) = "": arrTmp(17, 6) = 0: arrTmp(17, 7) = 0

        arrTmp(18, 0) = 0: arrTmp(18, 1) = "": arrTmp(18, 2) = "": arrTmp(18, 3) = "": arrTmp(18, 4) = "": arrTmp(18, 5) = "": arrTmp(18, 6) = 0: arrTmp(18, 7) = 0

        arrTmp(19, 0) = 0: arrTmp(19, 1) = "": arrTmp(19, 2) = "": arrTmp(19, 3) = "": arrTmp(19, 4) = "": arrTmp(19, 5) = "": arrTmp(19, 6) = "": arrTmp(19, 7) = ""

        arrTmp(20, 0) = 0: arrTmp(20, 1) = "": arrTmp(20, 2) = "": arrTmp(20, 3) = "": arrTmp(20, 4) = "": arrTmp(20, 5) = "": arrTmp(20, 6) = 0: arrTmp(20, 7) = 0

        arrTmp(21, 0) = 0: arrTmp(21, 1) = "": arrTmp(21, 2) = "": arrTmp(21, 3) = "": arrTmp(21, 4) = "": arrTmp(21, 5) = "": arrTmp(21, 6) = "": arrTmp(21, 7) = 0

        arrTmp(22, 0) = 0: arrTmp(22, 1) = "": arrTmp(22, 2) = "": arrTmp(22, 3) = "": arrTmp(22, 4) = "": arrTmp(22, 5) = "": arrTmp(22, 6) = "": arrTmp(22, 7) = 0

        arrTmp(23, 0) = 0: arrTmp(23, 1) = "": arrTmp(23, 2) = "": arrTmp(23, 3) = "": arrTmp(23, 4) = 0: arrTmp(23, 5) = 0: arrTmp(23, 6) = 0: arrTmp(23, 7) = 0

        arrTmp(24, 0) = 0: arrTmp(24, 1) = "": arrTmp(24, 2) = "": arrTmp(24, 3) = "": arrTmp(24, 4) = "": arrTmp(24, 5) = "": arrTmp(24, 6) = 0: arrTmp(24, 7) = 0

        arrTmp(25, 0) = "": arrTmp(25, 1) = "": arrTmp(25, 2) = "": arrTmp(25, 3) = "": arrTmp(25, 4) = 0: arrTmp(25, 5) = 0: arrTmp(25, 6) = 0: arrTmp(25, 7) = 0

        arrTmp(26, 0) = 0: arrTmp(26, 1) = "": arrTmp(26, 2) = "": arrTmp(26, 3) = "": arrTmp(26, 4) = "": arrTmp(26, 5) = "": arrTmp(26, 6) = 0: arrTmp(26, 7) = 0

        arrTmp(27, 0) = 6: arrTmp(27, 1) = "": arrTmp(27, 2) = "": arrTmp(27, 3) = "": arrTmp(27, 4) = 0: arrTmp(27, 5) = 0: arrTmp(27, 6) = 0: arrTmp(27, 7) = 0

        arrTmp(28, 0) = "": arrTmp(28, 1) = "": arrTmp(28, 2) = "": arrTmp(28, 3) = "": arrTmp(28, 4) = 0: arrTmp(28, 5) = 0: arrTmp(28, 6) = 0: arrTmp(28, 7) = 0

        arrTmp(29, 0) = 0: arrTmp(29, 1) = "": arrTmp(29, 2) = "": arrTmp(29, 3) = "": arrTmp(29, 4) = "": arrTmp(29, 5) = "": arrTmp(29, 6) = "": arrTmp(29, 7) = 0

        arrTmp(30, 0) = 0: arrTmp(30, 1) = "": arrTmp(30, 2) = "": arrTmp(30, 3) = "": arrTmp(30, 4) = "": arrTmp(30, 5) = "": arrTmp(30, 6) = "": arrTmp(30, 7) = 0

        arrTmp(31, 0) = 0: arrTmp(31, 1) = "": arrTmp(31, 2) = "": arrTmp(31, 3) = "": arrTmp(31, 4) = "": arrTmp(31, 5) = "": arrTmp(31, 6) = 0: arrTmp(31, 7) = 0

        arrTmp(32, 0) = 0: arrTmp(32, 1) = "": arrTmp(32, 2) = "": arrTmp(32, 3) = "": arrTmp(32, 4) = 0: arrTmp(32, 5) = 0: arrTmp(32, 6) = 0: arrTmp(32, 7) = 0

        arrTmp(33, 0) = 0: arrTmp(33, 1) = "": arrTmp(33, 2) = "": arrTmp(33, 3) = "": arrTmp(33, 4) = "": arrTmp(33, 5) = "": arrTmp(33, 6) = 0: arrTmp(33, 7) = 0

        arrTmp(34, 0) = "": arrTmp(34, 1) = "": arrTmp(34, 2) = "": arrTmp(34, 3) = "": arrTmp(34, 4) = 0: arrTmp(34, 5) = 0: arrTmp(34, 6) = 0: arrTmp(34, 7) = 0

        arrTmp(35, 0) = "": arrTmp(35, 1) = "": arrTmp(35, 2) = "": arrTmp(35, 3) = "": arrTmp(35, 4) = 0: arrTmp(35, 5) = 0: arrTmp(35, 6) = 0: arrTmp(35, 7) = 0

        arrTmp(36, 0) = 0: arrTmp(36, 1) = "": arrTmp(36, 2) = "": arrTmp(36, 3) = "": arrTmp(36, 4) = "": arrTmp(36, 5) = "": arrTmp(36, 6) = 0: arrTmp(36, 7) = 0

        arrTmp(37, 0) = 0: arrTmp(37, 1) = "": arrTmp(37, 2) = "": arrTmp(37, 3) = "": arrTmp(37, 4) = "": arrTmp(37, 5) = "": arrTmp(37, 6) = "": arrTmp(37, 7) = 0

        arrTmp(38, 0) = 0: arrTmp(38, 1) = "": arrTmp(38, 2) = "": arrTmp(38, 3) = "": arrTmp(38, 4) = "": arrTmp(38, 5) = "": arrTmp(38, 6) = 0: arrTmp(38, 7) = 0

        arrTmp(39, 0) = 0: arrTmp(39, 1) = "": arrTmp(39, 2) = "": arrTmp(39, 3) = "": arrTmp(39, 4) = "": arrTmp(39, 5) = "": arrTmp(39, 6) = "": arrTmp(39, 7) = ""

        arrTmp(40, 0) = 0: arrTmp(40, 1) = "": arrTmp(40, 2) = "": arrTmp(40, 3) = "": arrTmp(40, 4) = "": arrTmp(40, 5) = "": arrTmp(40, 6) = 0: arrTmp(40, 7) = 0

        arrTmp(41, 0) = 0: arrTmp(41, 1) = "": arrTmp(41, 2) = "": arrTmp(41, 3) = "": arrTmp(41, 4) = "": arrTmp(41, 5) = "": arrTmp(41, 6) = 0: arrTmp(41, 7) = 0

        arrTmp(42, 0) = 0: arrTmp(42, 1) = "": arrTmp(42, 2) = "": arrTmp(42, 3) = "": arrTmp(42, 4) = "": arrTmp(42, 5) = "": arrTmp(42, 6) = "": arrTmp(42, 7) = 0

        arrTmp(43, 0) = 0: arrTmp(43, 1) = "": arrTmp(43, 2) = "": arrTmp(43, 3) = "": arrTmp(43, 4) = "": arrTmp(43, 5) = "": arrTmp(43, 6) = "": arrTmp(43, 7) = ""

        arrTmp(44, 0) = 0: arrTmp(44, 1) = "": arrTmp(44, 2) = "": arrTmp(44, 3) = "": arrTmp(44, 4) = "": arrTmp(44, 5) = "": arrTmp(44, 6) = 0: arrTmp(44, 7) = 0

        arrTmp(45, 0) = 10: arrTmp(45, 1) = "": arrTmp(45, 2) = "": arrTmp(45, 3) = "": arrTmp(45, 4) = 0: arrTmp(45, 5) = 0: arrTmp(45, 6) = 0: arrTmp(45, 7) = 0

        arrTmp(46, 0) = "": arrTmp(46, 1) = "": arrTmp(46, 2) = "": arrTmp(46, 3) = "": arrTmp(46, 4) = 0: arrTmp(46, 5) = 0: arrTmp(46, 6) = 0: arrTmp(46, 7) = 0

        arrTmp(47, 0) = 0: arrTmp(47, 1) = "": arrTmp(47, 2) = "": arrTmp(47, 3) = "": arrTmp(47, 4) = "": arrTmp(47, 5) = "": arrTmp(47, 6) = 0: arrTmp(47, 7) = 0

        arrTmp(48, 0) = 0: arrTmp(48, 1) = "": arrTmp(48, 2) = "": arrTmp(48, 3) = "": arrTmp(48, 4) = "": arrTmp(48, 5) = "": arrTmp(48, 6) = 0: arrTmp(48, 7) = 0

        arrTmp(49, 0) = "": arrTmp(49, 1) = "": arrTmp(49, 2) = "": arrTmp(49, 3) = "": arrTmp(49, 4) = 0: arrTmp(49, 5) = 0: arrTmp(49, 6) = 0: arrTmp(49, 7) = 0

        arrTmp(50, 0) = "": arrTmp(50, 1) = "": arrTmp(50, 2) = "": arrTmp(50, 3) = "": arrTmp(50, 4) = 0: arrTmp(50, 5) = 0: arrTmp(50, 6) = 0: arrTmp(50, 7) = 0

        arrTmp(51, 0) = 0: arrTmp(51, 1) = "": arrTmp(51, 2) = "": arrTmp(51, 3) = "": arrTmp(51, 4) = "": arrTmp(51, 5) = "": arrTmp(51, 6) = 0: arrTmp(51, 7) = 0

        arrTmp(52, 0) = 0: arrTmp(52, 1) = "": arrTmp(52, 2) = "": arrTmp(52, 3) = "": arrTmp(52, 4) = "": arrTmp(52, 5) = "": arrTmp(52, 6) = 0: arrTmp(52, 7) = 0

        arrTmp(53, 0) = 0: arrTmp(53, 1) = "": arrTmp(53, 2) = "": arrTmp(53, 3) = "": arrTmp(53, 4) = "": arrTmp(53, 5) = "": arrTmp(53, 6) = 0: arrTmp(53, 7) = 0

        ' Assigning to the function name sets the return value without leaving the function.
        ' Execution continues to the check below, and this 54-row array is what the caller gets
        ' unless that check replaces it.
        LoadGita6_품목처리법 = arrTmp

        ' Only when config.MAINWORK compares equal to "병리" is the shorter table built; any other
        ' value keeps the full table.
        If (config.MAINWORK = "병리") Then
            ' ReDim without Preserve allocates a fresh 5-by-8 array (rows 0 to 4) and points
            ' arrTmp at it. The 54-row array already set as the return value is a separate object,
            ' so it is not modified here; it is only superseded by the final assignment.
            ReDim arrTmp(4, 7)
            ' This row uses code 5B003020002, the same code as the frozen-section row in the full
            ' table. Unlike the full table, it stores text in column 6 instead of 0, and its step
            ' list runs to eight vbCrLf-separated steps.
            arrTmp(0, 0) = 1: arrTmp(0, 1) = "02.구조표본": arrTmp(0, 2) = "5B003020002": arrTmp(0, 3) = "Cutting (only)": arrTmp(0, 4) = "지방성": arrTmp(0, 5) = "1.Pre-treatment" & vbCrLf & "2.Decalcification" & vbCrLf & "3.Decaling" & vbCrLf & "4.Graffin control" & vbCrLf & "5.Gross examination" & vbCrLf & "6.Ink the specimens" & vbCrLf & "7.Embedding " & vbCrLf & "8.Cutting(Mounting only)": arrTmp(0, 6) = "조직 절단(마운팅)": arrTmp(0, 7) = 0

            ' Rows 1 to 4 follow the blank-row pattern of the full table, with column 0 values 16,
            ' 1, 0 and 5.
            arrTmp(1, 0) = 16: arrTmp(1, 1) = "": arrTmp(1, 2) = "": arrTmp(1, 3) = "": arrTmp(1, 4) = 0: arrTmp(1, 5) = 0: arrTmp(1, 6) = 0: arrTmp(1, 7) = 0

            arrTmp(2, 0) = 1: arrTmp(2, 1) = "": arrTmp(2, 2) = "": arrTmp(2, 3) = "": arrTmp(2, 4) = "": arrTmp(2, 5) = "": arrTmp(2, 6) = 0: arrTmp(2, 7) = 0

            arrTmp(3, 0) = 0: arrTmp(3, 1) = "": arrTmp(3, 2) = "": arrTmp(3, 3) = "": arrTmp(3, 4) = "": arrTmp(3, 5) = "": arrTmp(3, 6) = 0: arrTmp(3, 7) = 0

            arrTmp(4, 0) = 5: arrTmp(4, 1) = "": arrTmp(4, 2) = "": arrTmp(4, 3) = "": arrTmp(4, 4) = 0: arrTmp(4, 5) = 0: arrTmp(4, 6) = 0: arrTmp(4, 7) = 0

            ' This second assignment replaces the return value, so in this branch the caller
            ' receives 5 rows and GetUpperBound(0) is 4, not 53. Code that assumes 54 rows must
            ' read the bound first.
            LoadGita6_품목처리법 = arrTmp
        End If
    End Function

End Class
