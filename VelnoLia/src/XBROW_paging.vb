''' <summary>
''' Shows a line count preset by the caller in send라인수 and returns the count the user confirms. On
''' load the text box takes that value, and a zero selects the "all" combo entry. Picking an entry
''' copies it into the text box. Confirming writes the text box back to send라인수 and sets isSaved,
''' which the caller should read because only cancel sets DialogResult.
''' </summary>
Public Class XBROW_paging
    Dim ONLY_NUMBER As Boolean = False

    Public send라인수 As String
    Public isSaved As Boolean = False

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        send라인수 = Me.tb라인수.Text
        isSaved = True
        Me.Close()

    End Sub

    Private Sub cb라인수_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb라인수.SelectedIndexChanged
        ' Index 4 is the fifth item, whose text is not a number, so it is stored as 0.
        If cb라인수.SelectedIndex = 4 Then
            tb라인수.Text = 0
        Else
            tb라인수.Text = cb라인수.Text
        End If
    End Sub
    Private Sub tb라인수_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb라인수.TextChanged
        Try
            If ONLY_NUMBER And tb라인수.Text <> "" Then
            End If
        Catch ex As Exception
            MsgBox("숫자만 입력해주세요")
            tb라인수.SelectAll()
        End Try

    End Sub

    Private Sub XBROW_paging_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tb라인수.Text = send라인수
        ' VB converts the text to a number for this comparison, so "0" or "00" both select the
        ' fifth entry.
        If tb라인수.Text = 0 Then
            cb라인수.SelectedIndex = 4
        End If
    End Sub

    Private Sub tb라인수_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb라인수.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter saves only numeric text such as "24". Text like "2a" shows the message and
                ' keeps the dialog open with the text selected.
                If Not IsNumeric(tb라인수.Text) Then
                    MsgBox("숫자만 입력해주세요")
                    tb라인수.SelectAll()
                    Return
                End If
                ' Reuses the button handler so that Enter and the button store the value the same
                ' way.
                bt저장_Click(sender, e)
            Case Else

        End Select
    End Sub


    Private Sub tb라인수_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb라인수.Click
        tb라인수.SelectAll()
    End Sub
End Class
