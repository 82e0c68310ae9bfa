' Constructs the form by running the base Form constructor first and then InitializeComponent.
Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
End Class
