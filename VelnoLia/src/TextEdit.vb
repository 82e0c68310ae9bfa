''' <summary>
''' Shows the memo as a dialog whose result is OK after Save and Cancel otherwise. Shown sets
''' isvisible, so TextChanged marks changed only for edits made after display. FormClosing asks for
''' confirmation when changed is set and the result is not OK, so Save never prompts because it sets
''' OK before Close.
''' </summary>
Public Class TextEdit
    Dim changed As Boolean
    Dim isvisible As Boolean

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TextEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If changed Then
            If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
                ' Answering No cancels the close and keeps the dialog open.
                If MsgBox("변경사항을 저장하지 않고 나가시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    e.Cancel = True
                    Return
                End If
            End If
        End If
    End Sub


    Private Sub TextEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub tb비고_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb비고.TextChanged
        ' Text assigned before the form is shown also raises TextChanged, and this check keeps it
        ' from counting as an edit.
        If Not isvisible Then Return
        changed = True
    End Sub

    Private Sub TextEdit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        isvisible = True
    End Sub
End Class
