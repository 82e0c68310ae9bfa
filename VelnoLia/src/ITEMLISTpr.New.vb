Partial Public Class ITEMLISTpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nWORK is the report's form number (4 stock report, 5 price list, 26 shortage report): Load
    ''' checks the matching radio from n작업구분, and the layout dialog opens on milStart.
    ''' </summary>
    Public Sub New(ByVal nWORK As Integer)
        MyBase.New()
        InitializeComponent()
        n작업구분 = nWORK
        milStart = nWORK
    End Sub

End Class
