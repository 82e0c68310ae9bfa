Partial Public Class DeskASstat

    ''' <summary>
    ''' The statistics screen for the day pDate (the server clock when the help desk opens it); Load puts it into dt1.
    ''' </summary>
    Public Sub New(Optional ByVal pDate As Date = Nothing)
        MyBase.New()
        InitializeComponent()
        If pDate = Nothing Then Me.pDate = config.x서버시계 Else Me.pDate = pDate
    End Sub

End Class
