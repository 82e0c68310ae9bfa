''' <summary>
''' Counts down in seconds: the button writes the minutes times sixty into the label and toggles the
''' one-second timer, and each tick decrements the label, suspending the machine at zero.
''' </summary>
Public Class 타이머

    Private Sub bt시작_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt시작.Click
        ' This runs before the toggle, so pressing stop also resets the label to the full count.
        lb타이머.Text = util.drVAL(tb분.Text, True) * 60

        If bt시작.Text = "시작" Then
            bt시작.Text = "정지"
            Timer1.Start()
        Else
            Timer1.Stop()
            bt시작.Text = "시작"
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lb타이머.Text = util.drVAL(lb타이머.Text, True) - 1

        If util.drVAL(lb타이머.Text, True) <= 0 Then
            Timer1.Stop()
            bt시작.Text = "시작"
            Application.SetSuspendState(PowerState.Suspend, True, True)
        End If
    End Sub

End Class
