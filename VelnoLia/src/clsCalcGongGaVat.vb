''' <summary>
''' Each property only returns its matching private Decimal field; with no setters, callers can read
''' Gum, Vat and GongGa but never assign them.
''' </summary>
Public Class clsCalcGongGaVat
    Private mGum As Decimal
    Public ReadOnly Property Gum() As Decimal
        Get
            Return mGum
        End Get
    End Property
    Private mVat As Decimal
    Public ReadOnly Property Vat() As Decimal
        Get
            Return mVat
        End Get
    End Property
    Private mGongGa As Decimal
    Public ReadOnly Property GongGa() As Decimal
        Get
            Return mGongGa
        End Get
    End Property

    ''' <summary>
    ''' Same split as clsDbDrCalcGongGaVat (pA * pB, VAT ratio, rounding, VAT mode).
    ''' </summary>
    Public Sub New(ByVal pA As Decimal, ByVal pB As Decimal, ByVal pVatRatio As Decimal, ByVal pRound As Boolean, ByVal pMode As clsSetInfo.eGuraeVat)
        With New clsDbDrCalcGongGaVat(pA, pB, pVatRatio, pRound, pMode)
            mGum = .Gum
            mVat = .Vat
            mGongGa = .GongGa
        End With
    End Sub

End Class
