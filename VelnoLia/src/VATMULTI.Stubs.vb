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
        apje = {util.drLEFT(FpS.Cells(s, apjo.pos("N작성일자", True, True)).Text, 10)}
        apjg = {CInt(FpS.Cells(s, apjo.pos("N품목코드", True, True)).Value)}
        apjj = New Decimal() {util.drVAL(FpS.Cells(s, apjo.pos("공급가액", True, True)).Text, True)}
        apjk = New Decimal() {util.drVAL(FpS.Cells(s, apjo.pos("세액", True, True)).Text, True)}
        apjh = apjj : apji = apjk
        ReDim apjm(0), apjn(0)
        Return F낱장분리기(ParamConn, s)
    End Function
End Class
