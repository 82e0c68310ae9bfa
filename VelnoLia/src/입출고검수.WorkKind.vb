Partial Public Class 입출고검수

    ''' <summary>
    ''' The work kinds this screen gives the slips it writes. No part declares them; they take the
    ''' program's own slip kinds (config.xKIND): an inspected receipt is a purchase, a sale is a
    ''' sale, and a return goes back to the supplier as a purchase-side slip. The pairing is a guess.
    ''' </summary>
    Private Enum WorkKind
        검수입고 = config.xKIND.외입
        매출 = config.xKIND.외출
        반품입력 = config.xKIND.외입
    End Enum
End Class
