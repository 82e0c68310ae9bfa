Partial Public Class fmChkPrtGyunjuk

    ''' <summary>
    ''' Opened from the slip list with the chosen slip's rows, which every action button hands to
    ''' clsGuraePrt as sqlDt.
    ''' </summary>
    Public Sub New(ByVal dt As DataTable)
        MyBase.New()
        InitializeComponent()
        sqlDt = dt
    End Sub
End Class
