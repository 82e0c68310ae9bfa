Partial Public Class Desk용지택배승인

    ''' <summary>
    ''' Builds the form's controls; the class carries no designer attribute, so nothing else runs
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
