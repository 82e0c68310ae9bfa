' Creates the form and builds its designer controls on construction.
Partial Class Tio전표찾기

    ''' <summary>
    ''' Controls such as fps exist only after InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
