''' <summary>
''' Collects a masked password into public fields that callers read after closing, and routes both
''' Enter and the button through one save-and-close path.
''' </summary>
Public Class 자동수집_카드통장등록_비밀번호

    Public 비밀번호 As String
    ''' <summary>
    ''' Set only on confirmation, so callers should check it before trusting 비밀번호.
    ''' </summary>
    Public isSaved As Boolean
    Private Sub 자동수집_카드통장등록_비밀번호_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        비밀번호 = TextBox1.Text
        isSaved = True
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        Select Case e.KeyCode

            Case Keys.Enter

                btnOK_Click(sender, e)

        End Select

    End Sub
End Class
