Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The menu opens the slip entry through menuGO.F폼객체 with P1; a number there is the 1-based
    ''' entry mode (initWork) the screen starts in, anything else starts in the first mode.
    ''' </summary>
    Public Sub New(Optional ByVal P1 As Object = Nothing)
        MyBase.New()
        InitializeComponent()
        initWork = 1
        If P1 IsNot Nothing AndAlso IsNumeric(P1) Then initWork = CInt(P1)
    End Sub
End Class
