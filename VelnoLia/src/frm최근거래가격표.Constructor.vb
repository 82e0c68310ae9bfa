' Constructs the form; its only step is calling InitializeComponent.
Partial Class frm최근거래가격표

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
