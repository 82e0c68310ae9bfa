Public Class clsDbDrCalcGongGaVat
    Public ReadOnly Property Gum As Decimal
    Public ReadOnly Property Vat As Decimal
    Public ReadOnly Property GongGa As Decimal

    ''' <summary>
    ''' The amount is pA * pB (quantity and unit price in either order, or a total and 1).
    ''' 부가세ON adds VAT on top of the amount, 부가세OFF leaves it without VAT, 부가세포함가1 splits the
    ''' unit price pB and multiplies by pA, and 부가세포함가2 (also any other value) splits the whole
    ''' amount. pRound rounds VAT to the won, otherwise it is cut.
    ''' </summary>
    Public Sub New(ByVal pA As Decimal, ByVal pB As Decimal, ByVal pVatRatio As Decimal, ByVal pRound As Boolean, ByVal pMode As clsSetInfo.eGuraeVat)
        Dim amount As Decimal = pA * pB
        Select Case pMode
            Case clsSetInfo.eGuraeVat.부가세ON
                _GongGa = amount
                _Vat = s원단위(amount * pVatRatio, pRound)
                _Gum = _GongGa + _Vat
            Case clsSetInfo.eGuraeVat.부가세OFF
                _GongGa = amount
                _Vat = 0
                _Gum = amount
            Case clsSetInfo.eGuraeVat.부가세포함가1
                Dim unitVat As Decimal = pB - s원단위(pB / (1 + pVatRatio), pRound)
                _Gum = amount
                _Vat = unitVat * pA
                _GongGa = _Gum - _Vat
            Case Else
                _Gum = amount
                _GongGa = s원단위(amount / (1 + pVatRatio), pRound)
                _Vat = _Gum - _GongGa
        End Select
    End Sub

    Private Shared Function s원단위(ByVal v As Decimal, ByVal pRound As Boolean) As Decimal
        If pRound Then Return Math.Round(v, 0, MidpointRounding.AwayFromZero)
        Return Decimal.Truncate(v)
    End Function
End Class
