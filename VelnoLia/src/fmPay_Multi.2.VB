Partial Public Class fmPay_Multi

    ''' <summary>
    ''' Opened by clsPanme for a combined payment: the sale lines and their detail lines, the amount to pay,
    ''' the customer's previous balance, the payment kind and the customer row. AllowIpgum is the caller's
    ''' credit-deposit decision; this form re-derives it from SetInfo.AllowIpgum and the sale lines.
    ''' </summary>
    Public Sub New(ByVal p판매 As DataTable, ByVal p판매상세 As DataTable, ByVal p결제금액 As Decimal, ByVal p전잔금 As Decimal, _
                   ByVal p결재종류 As clsPanme.ePayKind, ByVal p거래처 As DataRow, ByVal AllowIpgum As Boolean)
        MyBase.New()
        InitializeComponent()
        dtbGum = p판매
        dtbGumDetail = p판매상세
        decPayMoney = p결제금액
        decTot = p전잔금
        epPayKind = p결재종류
        If p거래처 IsNot Nothing AndAlso p거래처.Table.Columns.Contains(fn_CODE) Then
            m거래처 = CInt(Val(p거래처(fn_CODE).ToString))
        End If
    End Sub
End Class
