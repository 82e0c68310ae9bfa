Partial Public Class C이미지양식

    ''' <summary>
    ''' C거래명세표 hands over the slip's header sheet; every page and column read here comes from it
    ''' through fDB, which the caller sets next.
    ''' </summary>
    Public Sub New(ByVal FpsDB As FarPoint.Win.Spread.SheetView)
        ss = FpsDB
    End Sub
End Class
