Partial Public Class ITEMWON

    ''' <summary>
    ''' Per-item step before an item's ledger sheet is built. The expiry line itself (gs유효기간) is
    ''' built right after the call from g지점; nothing more is kept per item.
    ''' </summary>
    Private Sub 유효기간설정(ByVal n품목코드 As Integer)
    End Sub

End Class
