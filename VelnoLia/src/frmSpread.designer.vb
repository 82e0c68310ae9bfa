Partial Class frmSpread
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp전표 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp전표쉬트 As FarPoint.Win.Spread.SheetView

    Friend WithEvents Button1 As System.Windows.Forms.Button
#End Region

End Class
