Partial Class GuraeGet2

    ''' <summary>
    ''' Separator the record's packed fields (spEXTEND, spEXT1, dt거래표입력용n) are joined and split on.
    ''' </summary>
    Private NotInheritable Class CATE
        Public Const XECC As String = ChrW(30)
    End Class

End Class
