Partial Public Class GURMAN

    ''' <summary>
    ''' The print worker that bt인쇄 starts: the partners' sheets are built in m출력폼 (복수거래처출력), and
    ''' Timer1 shows m출력폼 once every sheet is filled.
    ''' </summary>
    Private Sub F인쇄작업()
        fpPRINT = m출력폼
        bl_복수거래처Flag = False
        복수거래처출력()
        m복수거래처출력 = bl_복수거래처Flag
    End Sub

    ''' <summary>
    ''' Partner N's ledger rows (its table in xa거래일) are built on fpPRINT3 through F원장작성.
    ''' </summary>
    Private Function PRT(ByVal N As Integer, ByVal 거래처코드 As Integer) As Boolean
        If N < 0 OrElse N >= xa거래일.Count Then Return False
        m거래자료 = CType(xa거래일(N), DataTable)
        F원장작성(fpPRINT3.fpS)
        Return True
    End Function

    ''' <summary>
    ''' The bodies of the three print forms: the ledger takes the rows built on fpPRINT3 (F중복행합치기), the
    ''' summary form the period box (F기간요약작성), the totals form the walked rows with their totals (F합계작성).
    ''' </summary>
    Private Sub fp원장서식(ByVal a As FarPoint.Win.Spread.SheetView, ByVal b As FarPoint.Win.Spread.SheetView)
        F중복행합치기(a, b)
    End Sub

    Private Sub fp요약서식(ByVal a As FarPoint.Win.Spread.SheetView)
        F기간요약작성(a)
    End Sub

    Private Sub fp합계출력(ByVal a As FarPoint.Win.Spread.SheetView)
        F합계작성(a)
    End Sub

End Class
