Partial Public Class CustTeltaDex

    ''' <summary>
    ''' Column index by field name on fpS's layout; fp가수금 is defined from the same spFIELD, so the
    ''' index holds on both sheets.
    ''' </summary>
    Private Function pos(ByVal nStr As String, Optional ByVal is오류창표시 As Boolean = True, Optional ByVal is확장필드검사 As Boolean = True) As Integer
        Return cpv.pos(nStr, is오류창표시, is확장필드검사)
    End Function

End Class
