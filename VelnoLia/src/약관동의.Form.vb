''' <summary>
''' Shown modally, it returns OK from the input button and Cancel from the cancel button, since each
''' sets DialogResult before closing.
''' </summary>
Public Class 약관동의

    Private Sub bt입출금입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt입출금입력.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub bt입출금취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt입출금취소.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

End Class
