Partial Public Class BARCODE

    ''' <summary>
    ''' The barcode label sheets' skins, which no part declares: the default one is this screen's
    ''' main grid skin, and the retail one the program's shared yellow skin (a guess).
    ''' </summary>
    Private ReadOnly Property sk기본스킨 As FarPoint.Win.Spread.SheetSkin
        Get
            Return fpS.ActiveSkin
        End Get
    End Property

    Private ReadOnly Property sk유통 As FarPoint.Win.Spread.SheetSkin
        Get
            Return util_Farpoint.YellowSkin
        End Get
    End Property

    ''' <summary>The folder the label layouts (바코드양식N.sst) are kept in: the program's folder.</summary>
    Private ReadOnly Property pathCONFIG As String
        Get
            Return xDIR
        End Get
    End Property
End Class
