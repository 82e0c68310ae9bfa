Public Class Test_form

    Private Sub Test_form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Each digit key appends its own Name, with two looked-up substrings removed, so the text a
    ''' key adds is fixed by how it is named; a keystroke is then sent through SendKey.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt0.MouseDown, bt7.MouseDown, bt6.MouseDown, bt5.MouseDown, bt4.MouseDown, bt3.MouseDown, bt2.MouseDown, bt1.MouseDown, bt9.MouseDown, bt8.MouseDown

        Me.tbItem.Text = Me.tbItem.Text & CType(sender, crystalButton).Name.Replace(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318850), "").Replace(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318858), "")
        SendKey(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318866))
    End Sub

    ''' <summary>
    ''' The body runs only when the looked-up check returns True.
    ''' </summary>
    Private Sub btSq_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt1000.MouseDown, bt100.MouseDown

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17680) = True Then
            Dim strStr As String = ""
            ' IsNumeric and the length test are both evaluated; under ten characters keeps any
            ' product small, since nine digits times a thousand stays far inside Decimal range.
            If IsNumeric(Me.tbItem.Text.Trim()) And Me.tbItem.Text.Trim.Length < 10 Then
                ' Text of 12 and a name that reduces to 100 gives 1200.
                Me.tbItem.Text = (CDec(Me.tbItem.Text) * CDec(CType(sender, crystalButton).Name.Replace(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318876), ""))).ToString
            Else
                ' Empty or non-numeric text gets the reduced name appended instead.
                Me.tbItem.Text = Me.tbItem.Text & CType(sender, crystalButton).Name.Replace(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318884), "")
            End If
            SendKey(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318892))
        End If

    End Sub

    Private Sub btnBS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btBS.MouseDown
        ' SUBS receives start 1 and a length one shorter than the text.
        Me.tbItem.Text = SUBS(Me.tbItem.Text, 1, Me.tbItem.Text.Length - 1)
    End Sub

    Private Sub btCls_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCls.MouseDown
        Call clearKey()
    End Sub

    ''' <summary>
    ''' This key only sends a keystroke and leaves tbItem untouched.
    ''' </summary>
    Private Sub btEnt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFind.MouseDown
        SendKey(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3318902))
    End Sub

    Private Sub clearKey()
        Me.tbItem.Text = ""
    End Sub

End Class
