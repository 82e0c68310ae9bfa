' Supplies DeskWinFaq's public parameterless constructor, which only runs InitializeComponent.
Partial Class DeskWinFaq

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
