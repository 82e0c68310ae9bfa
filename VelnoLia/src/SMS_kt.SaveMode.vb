Partial Public Class SMS_kt

    ''' <summary>
    ''' The save button shows unsaved rows in red with white text (True) and the saved state plainly (False),
    ''' the same colours bt저장_Click and the list fill use.
    ''' </summary>
    Private Sub F저장모드(ByVal is변경 As Boolean)
        If is변경 Then
            bt저장.BackColor = Color.Red : bt저장.ForeColor = Color.White
        Else
            bt저장.BackColor = Color.Transparent : bt저장.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Asked before a load when the grid has unsaved rows and the user goes on without saving: no piece
    ''' holds what it writes, so nothing is written.
    ''' </summary>
    Private Sub 외부_파일제작_파일작성(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

End Class
