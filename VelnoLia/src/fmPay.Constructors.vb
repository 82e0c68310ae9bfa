Partial Class fmPay

    ''' <summary>
    ''' clsPanme opens the payment with the slip lines, the total to pay, the kind of payment, the
    ''' customer's row and the customer's balance (the balance that pos적색한도전표제한 checks).
    ''' </summary>
    Public Sub New(ByVal p결재테이블 As DataTable, ByVal p결제금액 As Decimal, ByVal p결재종류 As clsPanme.ePayKind, ByVal p거래처 As DataRow, ByVal p잔액 As Decimal)
        MyBase.New()
        InitializeComponent()
        m결재테이블 = p결재테이블
        m결제금액 = p결제금액
        m결재종류 = p결재종류
        m결제전표Df = p거래처
        m결제M결제금액 = p잔액
    End Sub
End Class
