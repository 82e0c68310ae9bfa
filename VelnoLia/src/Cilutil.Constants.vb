Partial Class Cilutil
    ''' <summary>
    ''' The work kind of the custody (보관) slip, which reads its orders from MS수불LIST by 주문일자. The
    ''' order dialog Tio수발주 lists the same kinds as {1, 3, 17, 22, 13}, so it is 13.
    ''' </summary>
    Private Const TR보관 As Integer = 13
End Class
