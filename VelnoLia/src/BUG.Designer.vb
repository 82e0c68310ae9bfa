Partial Public Class BUG
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt나중에 As System.Windows.Forms.Button
    Friend WithEvents bt업데이트 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb버전업내용 As System.Windows.Forms.TextBox
#End Region
End Class
