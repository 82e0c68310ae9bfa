''' <summary>
''' Asks after a save whether to print a receipt: Print or Enter returns OK, Cancel or Escape
''' returns Cancel. On load the three check boxes take their state from SetInfo, and each change
''' writes straight back, so the shared settings already hold the choice when the caller reads them.
''' The memo link edits both memo texts through fmMemo.
''' </summary>
Public Class fmChkPrtReciept

    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        ' When the form is shown with ShowDialog, setting DialogResult also closes it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub fmChkPrtReciept_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is on, so Enter and Escape reach the form even when a control has focus.
        ' Handled keeps the key from that control.
        If e.KeyChar = ChrW(Keys.Enter) Then
            btPrint.PerformClick()
            e.Handled = True
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            btCancel.PerformClick()
            e.Handled = True
        End If
    End Sub
    Private Sub fmChkPrtReciept_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any change here raises CheckStateChanged, which only writes the same value back.
        cbPrtKeep.Checked = SetInfo.PrtKeep
        cbprtMemo.Checked = SetInfo.PrtMemo
        cbprtMemo2.Checked = SetInfo.PrtMemo2
    End Sub
    Private Sub fmChkPrtReciept_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SetInfo.PrtKeep = cbPrtKeep.Checked
        SetInfo.PrtMemo = cbprtMemo.Checked
    End Sub

    Private Sub cbPrtKeep_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPrtKeep.CheckStateChanged
        SetInfo.PrtKeep = cbPrtKeep.Checked
    End Sub

    Private Sub cbprtMemo_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbprtMemo.CheckStateChanged
        SetInfo.PrtMemo = cbprtMemo.Checked
    End Sub

    Private Sub cbprtMemo2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbprtMemo2.CheckStateChanged
        SetInfo.PrtMemo2 = cbprtMemo2.Checked
    End Sub
    Private Sub LinkEditMemo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkEditMemo.LinkClicked
        Dim fmMemo As New fmMemo
        fmMemo.tbMemo.Text = SetInfo.MiniMemo
        fmMemo.tbMemo2.Text = SetInfo.MiniMemo2
        fmMemo.ShowDialog()
        ' Any other result leaves both memo texts in SetInfo unchanged.
        If fmMemo.DialogResult = Windows.Forms.DialogResult.OK Then
            SetInfo.MiniMemo = fmMemo.tbMemo.Text
            SetInfo.MiniMemo2 = fmMemo.tbMemo2.Text
        End If
        fmMemo.Dispose()
    End Sub
End Class
