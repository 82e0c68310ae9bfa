Partial Public Class InGumCard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged also fires when code sets Checked, so programmatic changes write the setting
    ''' too, not just user clicks.
    ''' </summary>
    Private Sub ck면세전용_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck면세전용.CheckedChanged
        util.cfg("면세전용", util.StrIF(ck면세전용.Checked, "1", "0"))
    End Sub
End Class
