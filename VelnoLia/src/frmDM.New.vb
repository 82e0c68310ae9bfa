Partial Class frmDM

    ''' <summary>
    ''' The screen as the menu opens it (menuGO.F폼객체): WORK names the job it starts in.
    ''' </summary>
    Public Sub New(ByVal WORK As String)
        MyBase.New()
        InitializeComponent()
        Me.WORK = WORK
    End Sub

End Class
