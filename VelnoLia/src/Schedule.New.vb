Partial Public Class Schedule

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' pWork, when not empty, is the day (yyyy-mm-dd) to open at (initWORK).
    ''' </summary>
    Public Sub New(ByVal pWork As String)
        InitializeComponent()
        initWORK = pWork
    End Sub

End Class
