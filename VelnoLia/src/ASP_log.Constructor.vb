Partial Class ASP_log

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' ON is True when the form runs in the program, False while the Windows Forms designer hosts it.
    ''' </summary>
    Private NotInheritable Class runMode
        Public Shared ReadOnly Property [ON]() As Boolean
            Get
                Return System.ComponentModel.LicenseManager.UsageMode <> System.ComponentModel.LicenseUsageMode.Designtime
            End Get
        End Property
    End Class

End Class
