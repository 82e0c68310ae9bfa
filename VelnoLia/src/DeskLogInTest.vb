Public Class DeskLogInTest
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add initialization code after InitializeComponent().

    End Sub

    Private Sub DeskLogInTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before navigating, so script error dialogs from the loaded page are never shown
        ' inside the embedded browser.
        web.ScriptErrorsSuppressed = True
        web.Navigate("mail.nate.com")

    End Sub
End Class
