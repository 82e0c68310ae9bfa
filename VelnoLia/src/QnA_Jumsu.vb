Public Class QnA_Jumsu
    Dim 점수 As Integer

    ''' <summary>
    ''' Only the OK result reaches the caller. The chosen level stays in the radio buttons and the
    ''' label, and the confirm button works even if nothing was clicked.
    ''' </summary>
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The five handlers ignore the Checked value, so each also runs when its button is being
    ''' unchecked as another is picked.
    ''' </summary>
    Private Sub rdA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdA.CheckedChanged
        lb만족도.Text = "매우 만족"
    End Sub

    Private Sub rdB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdB.CheckedChanged
        lb만족도.Text = "만족"
    End Sub

    Private Sub rdC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdC.CheckedChanged
        lb만족도.Text = "보통"
    End Sub

    Private Sub rdD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdD.CheckedChanged
        lb만족도.Text = "불만족"
    End Sub

    Private Sub rdE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdE.CheckedChanged
        lb만족도.Text = "매우 불만족"
    End Sub


    ''' <summary>
    ''' The picture buttons map left to right onto the radio buttons (Button1 at x=104 to rdA, up to
    ''' Button5 at x=380 to rdE). Setting Checked raises CheckedChanged, which sets the label, but
    ''' only if the button was not already checked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.rdA.Checked = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.rdB.Checked = True

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.rdC.Checked = True

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.rdD.Checked = True

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.rdE.Checked = True
    End Sub


End Class
