Partial Public Class WS_EOrder

    ''' <summary>
    ''' The rights positions (ChkPass "그라애Read") of the three searches of WS_EOrder.Cards, in the order
    ''' the Select Case lists them. Nothing else in the sources gives the numbers.
    ''' </summary>
    Private Enum enu그라애_New
        수주상담 = 1
        수주처리 = 2
        출하처리 = 3
    End Enum
End Class
