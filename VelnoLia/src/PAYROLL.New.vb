Partial Class PAYROLL

    ''' <summary>
    ''' The screen as the menu opens it (menuGO.F폼객체): WORK names the job it starts in.
    ''' </summary>
    Public Sub New(ByVal WORK As String)
        MyBase.New()
        InitializeComponent()
        Me.WORK = WORK
        ' The database connection every query of the screen opens and closes (cn1 is never made elsewhere).
        cn1 = New OleDb.OleDbConnection(config.ConnStr)
    End Sub

End Class
