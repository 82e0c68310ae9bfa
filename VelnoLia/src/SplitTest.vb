Public Class SplitTest

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Hiding the top-docked panel lets the fill-docked lower panel take its height.
        Panel1.Visible = Me.CheckBox1.Checked
    End Sub
End Class
