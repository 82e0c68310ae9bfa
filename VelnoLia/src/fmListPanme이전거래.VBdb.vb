Partial Class fmListPanme이전거래
    ''' <summary>
    ''' InitializeComponent builds the screen only when VBdb.IsNetFrame35 holds: the grid styles
    ''' it sets need the .NET 3.5 (CLR 2.0) runtime or later, which any runtime this program runs
    ''' on is.
    ''' </summary>
    Private NotInheritable Class VBdb
        Public Shared ReadOnly Property IsNetFrame35 As Boolean
            Get
                Return Environment.Version.Major >= 2
            End Get
        End Property
    End Class
End Class
