Imports VelnoLia.clsCrypt
''' <summary>
''' Send click checks only the mobile number; a rejected number shows a message and leaves
''' DialogResult unchanged, so the dialog stays open.
''' </summary>
Public Class SMS거래표

    Private Sub bt발송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt발송.Click
        ' Only outer spaces are trimmed, so inner ones still count: "010 1234 5" is ten characters
        ' and passes.
        If Me.tb휴대폰.Text.Trim.Length < 10 Then
            MsgBox(rm.GetString("Custom33"))
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
