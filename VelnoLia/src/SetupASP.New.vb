Partial Public Class SetupASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No other piece holds a constructor, so this one makes InitializeComponent run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Called at the end of Form_Load with the same arguments, after the panels are placed. Nothing
    ''' in the project says what the original did; it does nothing further here.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' First step of F설치결과, before the shortcuts and the ini are written. Nothing in the project
    ''' says what the original did; it does nothing further here.
    ''' </summary>
    Private Sub F설치마무리()
    End Sub

End Class
