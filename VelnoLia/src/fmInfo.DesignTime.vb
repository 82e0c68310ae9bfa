Partial Class fmInfo

    ''' <summary>
    ''' True while the Windows Forms designer hosts the form; the form then builds and draws nothing.
    ''' </summary>
    Private ReadOnly Property lsIsRef() As Boolean
        Get
            Return System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime
        End Get
    End Property

End Class
