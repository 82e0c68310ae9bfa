Partial Public Class WS_EOrder

    ''' <summary>
    ''' The suffix of the current QNA table name; "" reads the base table.
    ''' </summary>
    Private Function RetMaxSeqQna() As String
        Return ""
    End Function
End Class
