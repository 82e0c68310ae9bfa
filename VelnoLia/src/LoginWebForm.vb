Public Class LoginWebForm

    Private Sub LoginWebForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Stops script errors on the login page from showing popup dialogs.
            wb로그인.ScriptErrorsSuppressed = True
            wb로그인.Refresh(WebBrowserRefreshOption.Completely)
            ' Opens the address in DeskLoginSelector.platform, so it must be set before this form
            ' loads.
            wb로그인.Navigate(DeskLoginSelector.platform)
        Catch ex As Exception
        End Try
    End Sub

End Class
