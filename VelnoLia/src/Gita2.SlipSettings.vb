Partial Public Class Gita2
    ''' <summary>
    ''' The table of slip (전표) settings, in the shape of LoadGita7_공통처리사항: rows of ten cells.
    ''' Its rows are not in this program's files, so the table has none.
    ''' </summary>
    Function LoadGita9_전표환경() As System.Array
        Return New Object(-1, 9) {}
    End Function
End Class
