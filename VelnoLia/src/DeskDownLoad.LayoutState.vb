Partial Public Class DeskDownLoad

    ''' <summary>
    ''' Layout string (size, position, column widths) as last read; the closing handler writes the
    ''' settings only when the current layout differs from it.
    ''' </summary>
    Private CurPrint As String = ""

End Class
