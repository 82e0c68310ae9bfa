' Constructs the form by running the base Form constructor, then InitializeComponent.
Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
End Class
