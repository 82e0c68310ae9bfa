Partial Module VatUtil
    ' The statement/invoice issue records. Their callers say what they answer (whether a tax
    ' invoice or a statement print is on record for a date, customer and voucher, and the writing of
    ' a statement print record), but no part of the program holds the table or SQL they use, so
    ' none is written here: each answers "nothing on record" and writes nothing.

    ''' <summary>
    ''' Whether a tax invoice is on record for the voucher; taxSeq and taxSub receive its keys when
    ''' one is found (they are left as passed otherwise).
    ''' </summary>
    Public Function chkSPR(ByVal ParamConn As Object, ByVal p날짜 As Object, ByVal p거래처 As Object, ByVal p전표번호 As Object, ByRef taxSeq As Object, ByRef taxSub As Object) As Boolean
        Return False
    End Function

    ''' <summary>Whether a statement print is on record for the date, customer, voucher and kind.</summary>
    Public Function chk거래표인쇄(ByVal ParamConn As Object, ByVal p날짜 As Object, ByVal p거래처 As Object, ByVal p전표번호 As Object, ByVal p종류 As Object) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Records (or, with the last argument True, looks up) a statement print for the voucher;
    ''' True when a record stands.
    ''' </summary>
    Public Function F거래표발행기록(ByVal ParamConn As Object, ByVal p날짜 As Object, ByVal p거래처 As Object, ByVal p전표번호 As Object, ByVal p사업장 As Object, ByVal p종류 As Object, ByVal is조회 As Boolean) As Boolean
        Return False
    End Function
End Module
