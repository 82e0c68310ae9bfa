Partial Public Class GURMULTI
    ' The double-quote character that delimits the date literals of the 거래한선 query.
    Private Const vbQuote As String = ControlChars.Quote
End Class
