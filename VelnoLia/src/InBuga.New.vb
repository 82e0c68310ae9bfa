' Builds the form by running the base Form constructor first, then InitializeComponent.
Partial Public Class InBuga
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
End Class
