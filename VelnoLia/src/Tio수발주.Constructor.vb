' Supplies the form's parameterless constructor, which only calls InitializeComponent.
Partial Class Tio수발주

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
