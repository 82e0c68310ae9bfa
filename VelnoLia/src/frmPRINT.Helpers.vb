Option Strict Off
Option Explicit On

Partial Public Class frmPRINT

    ''' <summary>
    ''' Output formats of the six format menu items, in the order the "Global"/"PrintColumnFormat"
    ''' setting reads them back in F로딩초기화 (0 표준포맷 ... 5 엑셀원본포맷헤더).
    ''' </summary>
    Private Enum enPrintType As Integer
        표준포맷 = 0
        수치포맷 = 1
        표준포맷2_xml엑셀 = 2
        CSV = 3
        엑셀원본포맷 = 4
        엑셀원본포맷_HEADER포함 = 5
    End Enum

    ''' <summary>
    ''' Fax program types of the "설정"/"팩스" setting.
    ''' </summary>
    Private Enum enFaxZZ As Integer
        iFAX_0 = 0
        FaxSphere_1 = 1
    End Enum

    ''' <summary>
    ''' Cell-type codes of spFIELD(i, 1): an empty format is a plain text column.
    ''' </summary>
    Private NotInheritable Class EcTypeEnum
        Public Const [String] As String = ""
    End Class

    ''' <summary>
    ''' The version (edition) check run before printing, faxing, mailing and charting: the demo
    ''' edition may only go on while its data stays within the demo limits (util.is데모용량범위내
    ''' warns, and ends the program past the hard limit); a full edition always passes.
    ''' </summary>
    Private Function qjm() As Boolean
        Return util.is데모용량범위내()
    End Function

    ''' <summary>
    ''' The title parts written across the first row of the Excel sheet: the print title followed by
    ''' each sub-title, as the window title joins them.
    ''' </summary>
    Private Sub F엑셀타이틀(ByRef S타이틀() As String)
        Dim al As New List(Of String)
        al.Add(str출력제목)
        If SubTitle IsNot Nothing Then al.AddRange(SubTitle)
        S타이틀 = al.ToArray
    End Sub

    ''' <summary>
    ''' Saves the column widths and row heights of the main sheet under key환경폭 and key환경줄 in the
    ''' 3-digit layout F로딩초기화 reads, when they differ from what was loaded. Quotes and invoices
    ''' keep one height per row, other reports one height for every row. Fixed layouts and forms
    ''' loaded with the defaults (no keys) save nothing.
    ''' </summary>
    Private Sub F인쇄환경저장()
        If is고정폭줄 OrElse fpS Is Nothing Then Exit Sub

        If key환경폭 <> "" AndAlso a컬럼폭원본 IsNot Nothing Then
            Dim s폭 As String = ""
            Dim is변경 As Boolean = False
            For i As Integer = 0 To fpS.ColumnCount - 1
                Dim w As Integer = CInt(fpS.Columns(i).Width)
                s폭 &= drSTR(w, 3)
                If i > a컬럼폭원본.GetUpperBound(0) OrElse w <> a컬럼폭원본(i) Then is변경 = True
            Next
            If is변경 Then cfg(key환경폭, s폭)
        End If

        If key환경줄 <> "" AndAlso a줄높이원본 IsNot Nothing AndAlso fpS.RowCount > 0 Then
            Dim s줄 As String = ""
            Dim is변경 As Boolean = False
            Dim n줄 As Integer = If(is견적서 Or is계산서, fpS.RowCount, 1)
            For i As Integer = 0 To n줄 - 1
                Dim h As Integer = CInt(fpS.Rows(i).Height)
                s줄 &= drSTR(h, 3)
                If i > a줄높이원본.GetUpperBound(0) OrElse h <> a줄높이원본(i) Then is변경 = True
            Next
            If is변경 Then cfg(key환경줄, s줄)
        End If
    End Sub

    ''' <summary>
    ''' Called once the sheet is loaded and selected. Nothing in the form says what group-print text
    ''' it assembles, so it does nothing.
    ''' </summary>
    Private Sub F그룹프린트문자열조합()
    End Sub

End Class
