Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

    Private is중복입력방지 As Boolean '중복입력방지
    Private beo As Boolean '첫실행    

    Private Sub rd동시출력_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles rd동시출력.CheckedChanged, rd매입.CheckedChanged, rd매출.CheckedChanged

    End Sub

    Private Sub rd전체_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles rd전체.CheckedChanged, rd거래처별.CheckedChanged, rd인쇄거래처.CheckedChanged
        ' All three customer inputs are disabled first, so only the one matching the checked
        ' button is turned back on. Choosing all customers leaves every input off.
        bt거래처.Enabled = False : tb거래처.Enabled = False : tb인쇄거래처.Enabled = False
        If rd전체.Checked Then
        ElseIf rd거래처별.Checked Then
            bt거래처.Enabled = True : tb거래처.Enabled = True
        Else
            tb인쇄거래처.Enabled = True
        End If
    End Sub

    Private Sub rd강제발행분_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles rd강제발행분.CheckedChanged, rd전표입력분.CheckedChanged, rd인보이스.CheckedChanged
        ' The groups are reset to a default state before branching, so each choice only turns on
        ' what it needs. The invoice choice also turns off the transaction and output groups.
        gb정렬방법.Enabled = False : gb거래조건.Enabled = True : gb출력조건.Enabled = True
        gb전자계산포함조건.Enabled = False : gb발행분조건.Enabled = False

        If rd전표입력분.Checked = True Then
            Me.Text = ""
        ElseIf rd강제발행분.Checked = True Then
            gb전자계산포함조건.Enabled = True : gb정렬방법.Enabled = True
            Me.Text = ""
            gb발행분조건.Enabled = True
        Else
            gb거래조건.Enabled = False : gb출력조건.Enabled = False
            Me.Text = rd인보이스.Text
        End If
    End Sub

    Private Sub rd책번호순_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles rd책번호순.CheckedChanged, rd상호순.CheckedChanged, rd일자순.CheckedChanged

    End Sub

    Private Sub tb거래처_KeyUp(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If b.KeyValue = Keys.Enter Then
            ' A hidden control cannot take focus, so the dummy button is shown briefly to pull
            ' focus off the text box. is중복입력방지 is then cleared and bt거래처_Click is called directly, so Enter
            ' works like a lookup click.
            bt더미.Visible = True : bt더미.Focus() : bt더미.Visible = False : b.Handled = True : is중복입력방지 = False : bt거래처_Click(a, b) : Exit Sub
        End If
    End Sub

    Private Sub bt거래처_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt거래처.Click
        ' mCust is reset to zero, so a failed lookup leaves no stale code. mCustName and the print
        ' button keep their earlier values.
        Me.Cursor = Cursors.WaitCursor : mCust = 0
        Dim str() As String = G_EDIT(0, tb거래처.Text, False, is중복입력방지, False, False) : is중복입력방지 = True
        ' Only a returned code above zero counts as found. A result of "0" leaves mCust at 0.
        If str(0) > 0.0 Then mCust = CInt(str(0)) : mCustName = str(1) : tb거래처.Text = str(1) : lb거래처.Text = mCust : bt인쇄.Enabled = True
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub BUGA_KeyDown(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case b.KeyCode
            ' Escape closes the form; any other key is ignored.
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub ck전체사업자_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles ck전체사업자.CheckedChanged
        ' Until beo is true, checkbox changes leave the combo box alone. After that, the supplier
        ' combo box is usable only while all-businesses is unchecked.
        If Not beo Then Return
        cb복수공급자선택.Enabled = Not ck전체사업자.Checked
    End Sub

    Private Sub bt양식변경_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt양식변경.Click
        ' The dialog is shown modally, so this form waits until it closes.
        Using oParent As New frm양식변경(47) : Call oParent.ShowDialog() : End Using
    End Sub

    Private Sub tb거래처_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb거래처.TextChanged

    End Sub

End Class
