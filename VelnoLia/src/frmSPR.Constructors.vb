Partial Public Class frmSPR

    ''' <summary>
    ''' Opened by the VAT print with the sheet to print, which F인쇄 hands to ListSPR as FpSh.
    ''' </summary>
    Public Sub New(ByVal fps As FarPoint.Win.Spread.SheetView)
        Me.New()
        FpSh = fps
    End Sub
End Class
