Partial Public Class Tio전표찾기

    ''' <summary>
    ''' Slip kinds of the list's 전표종류 column, as the context menu counts them. Only 발주 and 견적 are
    ''' known (the program's kind numbers, config.xKIND); the numbers of the other kinds are in no part,
    ''' so they hold values no stored kind has: such slips count only in the total, and a selection of
    ''' them is taken as mixed (the account items stay hidden).
    ''' </summary>
    Private Enum eTableCode As Integer
        입고 = -1
        출하 = -2
        발주 = config.xKIND.발주
        정산 = -3
        주문 = -4
        예약 = -5
        문의 = -6
        결재입력 = -7
        견적 = config.xKIND.견적
    End Enum

    ''' <summary>
    ''' The menu rights check with the menu code alone (전표계정변경, 전표원가변경): no menu list or
    ''' position of those rights is in the program, so the check refuses.
    ''' </summary>
    Private Function ChkPass(ByVal cMenu As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The menu rights check with a position: config.ChkPass.
    ''' </summary>
    Private Function ChkPass(ByVal cMenu As String, ByVal nPosi As Integer, Optional ByVal PassLevel지정 As String = "") As Boolean
        Return config.ChkPass(cMenu, nPosi, PassLevel지정)
    End Function

End Class
