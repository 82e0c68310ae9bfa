' Constructs the form by running base setup first, then building its controls through
' InitializeComponent.
Partial Public Class SMS_kt

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
