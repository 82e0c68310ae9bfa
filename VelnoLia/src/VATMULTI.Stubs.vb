Partial Public Class VATMULTI

    Private Sub F_INIT()
    End Sub

    Private Sub apkm()
    End Sub

    Private Sub apkc(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Issues FpS row s as one line: its item code, 작성일자, supply amount and tax fill one slot of the item
    ''' arrays F낱장분리기 reads (quantity one, so the unit prices are the amounts), and F낱장분리기 builds the
    ''' issue from them as it does for F세부발행's lines. False: not issued (the caller closes and stops).
    ''' </summary>
    Public Function F한줄발행(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal s As Integer) As Boolean
        a일자 = {util.drLEFT(FpS.Cells(s, apjo.pos("N작성일자", True, True)).Text, 10)}
        a품목코드 = {CInt(FpS.Cells(s, apjo.pos("N품목코드", True, True)).Value)}
        a공급가 = New Decimal() {util.drVAL(FpS.Cells(s, apjo.pos("공급가액", True, True)).Text, True)}
        a세액 = New Decimal() {util.drVAL(FpS.Cells(s, apjo.pos("세액", True, True)).Text, True)}
        a단가 = a공급가 : a부가세단가 = a세액
        ReDim a규격(0), a품목명(0)
        Return F낱장분리기(ParamConn, s)
    End Function
End Class
