Partial Public Class frm거래표_4등분농수산

    ''' <summary>
    ''' Print construction: the sheet is the statement source (FPS), one statement per row.
    ''' </summary>
    Public Sub New(ByVal pFpS As FarPoint.Win.Spread.SheetView)
        MyBase.New()
        InitializeComponent()
        FPS = pFpS
    End Sub
End Class
