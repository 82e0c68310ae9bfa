Partial Public Class ITEMJEGO
    ''' <summary>
    ''' menuGO.F폼객체 opens the screen as New ITEMJEGO(P1); every menu entry leaves P1 Nothing. A number
    ''' given there is the special-discount kind (특별할인구분) the printout uses; Nothing keeps 0.
    ''' </summary>
    Public Sub New(ByVal P1 As Object)
        Me.New()
        If P1 IsNot Nothing AndAlso IsNumeric(P1) Then 특별할인구분 = CInt(P1)
    End Sub
End Class
