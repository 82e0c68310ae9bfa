' Builds the form's controls through InitializeComponent whenever a new instance is created.
Partial Class BelteVex6

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
