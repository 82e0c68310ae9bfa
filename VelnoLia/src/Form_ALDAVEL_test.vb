''' <summary>
''' Calls TeltaDexCryptLib's F예금주조회 on every load, before the form first shows; clicking the button
''' does nothing.
''' </summary>
Public Class Form_ALDAVEL_test
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TeltaDexCryptLib.TeltaDexCrypt.F예금주조회()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub
End Class
