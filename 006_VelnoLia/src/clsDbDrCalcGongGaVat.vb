Public Class clsDbDrCalcGongGaVat
    Public ReadOnly Property Gum As Decimal
    Public ReadOnly Property Vat As Decimal
    Public ReadOnly Property GongGa As Decimal
End Class
