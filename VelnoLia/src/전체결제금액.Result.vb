Partial Public Class 전체결제금액

    ''' <summary>
    ''' The amount the closing button leaves for the opener to read (ibd.미불금액).
    ''' </summary>
    Public ReadOnly ibd As New 결제결과

    Public Class 결제결과
        Public 미불금액 As Decimal
    End Class
End Class
