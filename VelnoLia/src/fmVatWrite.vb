Public Class fmVatWrite

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.tbVatItemName.Text = SetInfo.ItemNameVat
        Me.tbVatBigo.Text = SetInfo.VatBigo
        If Me.tbVatBigo.Text.Trim.Length = 0 Then Me.tbVatBigo.Text = SetInfo.PosName & "원장"
        ' Codes map as 2 to blank, 1 to the first option and 0 to the second; any other value
        ' leaves the designer default, the first option, checked.
        Dim yongsu As Single = SetInfo.VatYongSu
        If yongsu = 2 Then
            rbBlank.Checked = True
        ElseIf yongsu = 1 Then
            rbChunggu.Checked = True
        ElseIf yongsu = 0 Then
            rbYongsu.Checked = True
        End If
    End Sub

    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click
        f_SaveInfo()
    End Sub

    Private Sub f_SaveInfo()
        '품목명과 과세 정보를 셋팅해 준다.
        SetInfo.ItemNameVat = Me.tbVatItemName.Text
        ' Anything not blank or the second option stores 1, the inverse of the load mapping.
        SetInfo.VatBigo = Me.tbVatBigo.Text
        If rbBlank.Checked Then
            SetInfo.VatYongSu = 2
        ElseIf rbYongsu.Checked = True Then
            SetInfo.VatYongSu = 0
        Else
            SetInfo.VatYongSu = 1
        End If
        ' Setting DialogResult on a modal dialog closes it and returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Closes without writing to SetInfo, so earlier values stay.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
