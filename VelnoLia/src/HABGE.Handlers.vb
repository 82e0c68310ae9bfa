' Pressing Escape closes the form; toggling ck재무상태표 sets rd대차대조표's caption, copies it to gb대차대조표조건
' and, only while that option is selected, to the window title, then stores the checkbox state
' through util.cfg.
Partial Public Class HABGE
    Inherits System.Windows.Forms.Form

    Private Sub HABGE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Marking the key handled stops further processing of Escape before the form
                ' closes.
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub ck재무상태표_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck재무상태표.CheckedChanged
        If Me.ck재무상태표.Checked Then
            Me.rd대차대조표.Text = ""
        Else
            Me.rd대차대조표.Text = ""
        End If
        Me.gb대차대조표조건.Text = Me.rd대차대조표.Text & ""
        ' The window title follows the new text only while this statement is the selected report.
        If Me.rd대차대조표.Checked Then
            Me.Text = Me.rd대차대조표.Text
        End If
        util.cfg("", util.StrIF(Me.ck재무상태표.Checked, "", ""))
    End Sub
End Class
