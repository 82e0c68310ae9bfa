' Constructs the form by running the base Form constructor first, then InitializeComponent.
Partial Public Class GURMAN

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
