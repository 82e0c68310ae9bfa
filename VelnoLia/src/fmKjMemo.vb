Public Class fmKjMemo

    Private Sub fmKjMemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the box from the stored note, so the user edits the current saved value.
        Me.tbKjMemo.Text = VelnoLia.SetInfo.KJMemo
    End Sub


    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' Stores the text before setting DialogResult, which closes the modal dialog with OK.
        VelnoLia.SetInfo.KJMemo = tbKjMemo.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Closes without writing, so the stored note stays unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
