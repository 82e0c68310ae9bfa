Partial Class Desk클라우드백업

    ''' <summary>
    ''' The screen's code name, as dr실행가능 is asked about it.
    ''' </summary>
    Private Const 코드네임 As String = "Desk클라우드백업"

    ''' <summary>
    ''' True when the named screen runs in the program, False while the Windows Forms designer hosts it.
    ''' </summary>
    Private Function dr실행가능(ByVal p코드네임 As String) As Boolean
        Return System.ComponentModel.LicenseManager.UsageMode <> System.ComponentModel.LicenseUsageMode.Designtime
    End Function

End Class
