Public Class SerialNumberHelp

    ''' <summary>
    ''' Opens the fixed serial-number help topic in the docked browser when the form loads.
    ''' </summary>
    Private Sub SerialNumberHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        web.Navigate("http://www.vendor.example/comm/board/dr_help.asp?autokey=2284")
    End Sub
End Class
