' Supplies the parameterless constructor, whose only step is calling InitializeComponent.
Partial Class GurBeltevex

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
