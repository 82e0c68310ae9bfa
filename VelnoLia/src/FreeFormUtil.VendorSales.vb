Partial Module FreeFormUtil

    ''' <summary>
    ''' The field tables of these three reports are in no part of the program: each builder gives its
    ''' title row only, in the shape of the other builders (row 0, column 0 names the report), so the
    ''' callers fall back to their built-in layout.
    ''' </summary>
    Public Function F049_매입처별품목판매현황()
        Dim arrRData0(0, 4) As Object
        arrRData0(0, 0) = "매입처별품목판매현황"
        Return arrRData0
    End Function

    Public Function F050_전표찾기()
        Dim arrRData0(0, 4) As Object
        arrRData0(0, 0) = "전표찾기"
        Return arrRData0
    End Function

    Public Function F051_카드기입장(ByVal nForm As Integer)
        Dim arrRData0(0, 4) As Object
        arrRData0(0, 0) = "카드기입장"
        Return arrRData0
    End Function
End Module
