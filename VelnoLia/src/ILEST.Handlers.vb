Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        ' A new dialog is created on every click, always with the fixed argument 27.
        Dim dlg As New frm양식변경(27)

        ' ShowDialog is modal, so this form waits until the dialog closes; the dialog's result is
        ' not used.
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

    Private Sub Form_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Escape
                ' Escape is marked handled before Close runs, so it goes no further.
                e.Handled = True
                Close()
        End Select
    End Sub

End Class
