Partial Public Class frm거래표_메일_문자_일반용지

    ''' <summary>
    ''' Print construction: the sheet is the statement source (S거래표) and 라인48 picks the 48-line layout (G48).
    ''' </summary>
    Public Sub New(ByVal FpS As FarPoint.Win.Spread.SheetView, ByVal 라인48 As Boolean)
        MyBase.New()
        InitializeComponent()
        S거래표 = FpS
        G48 = 라인48
    End Sub
End Class
