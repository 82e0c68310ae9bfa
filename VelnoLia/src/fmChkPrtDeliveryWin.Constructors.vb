Partial Class fmChkPrtDeliveryWin

    ''' <summary>
    ''' pDt is the order to print (Dt).
    ''' </summary>
    Public Sub New(ByVal pDt As DataTable)
        InitializeComponent()
        Dt = pDt
    End Sub

End Class
