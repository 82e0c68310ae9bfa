''' <summary>
''' Confirms a receipt print. The Print and Cancel buttons set DialogResult, which closes this modal
''' form and reports the choice to the caller. The two check boxes are read from SetInfo on Load and
''' written back on FormClosing. The link edits SetInfo.MiniMemo through fmMemo.
''' </summary>
Public Class fmChkPrtRecieptWin2

    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form see Enter and Escape before the focused control does, so either key
    ''' works whichever control has focus.
    ''' </summary>
    Private Sub fmChkPrtRecieptWin2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            btPrint.PerformClick()
            e.Handled = True
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            btCancel.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub fmChkPrtRecieptWin2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbPrtKeep.Checked = SetInfo.PrtKeep
        cbprtMemo.Checked = SetInfo.PrtMemo
    End Sub

    ''' <summary>
    ''' Runs however the form closes, so the check boxes are saved even on Cancel.
    ''' </summary>
    Private Sub fmChkPrtRecieptWin2_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SetInfo.PrtKeep = cbPrtKeep.Checked
        SetInfo.PrtMemo = cbprtMemo.Checked
    End Sub

    Private Sub LinkEditMemo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkEditMemo.LinkClicked
        Dim frmMemo As New fmMemo
        frmMemo.tbMemo.Text = SetInfo.MiniMemo

        frmMemo.ShowDialog()

        ' Any result other than OK leaves the stored memo unchanged.
        If frmMemo.DialogResult = Windows.Forms.DialogResult.OK Then
            SetInfo.MiniMemo = frmMemo.tbMemo.Text
        End If
        frmMemo.Dispose()

    End Sub
End Class
