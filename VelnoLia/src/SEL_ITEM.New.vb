' Gives SEL_ITEM a parameterless constructor that only builds its designer controls.
Partial Class SEL_ITEM

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
