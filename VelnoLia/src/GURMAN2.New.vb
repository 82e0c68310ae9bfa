Partial Class GURMAN2

    ''' <summary>
    ''' p판매구매: 1 sales, 2 purchases (MWORK1판매2구매); p원장현황: 1 ledger, 2 status (MWORK1원장2현황).
    ''' </summary>
    Public Sub New(ByVal p판매구매 As Integer, ByVal p원장현황 As Integer)
        InitializeComponent()
        MWORK1판매2구매 = p판매구매
        MWORK1원장2현황 = p원장현황
    End Sub

End Class
