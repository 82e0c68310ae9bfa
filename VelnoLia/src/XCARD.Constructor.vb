' Sets up each new XCARD form by running InitializeComponent, so its controls exist before any
' handler uses them.
Partial Class XCARD

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
