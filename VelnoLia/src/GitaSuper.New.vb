Partial Public Class GitaSuper

    ''' <summary>
    ''' Opens the settings on category nPart: the row of lstPart that Load draws first (ddd). The
    ''' class carries no designer attribute, so InitializeComponent runs only here.
    ''' </summary>
    Public Sub New(ByVal nPart As Integer)
        InitializeComponent()
        ddd = nPart
    End Sub

End Class
