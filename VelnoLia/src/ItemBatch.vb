Public Class ItemBatch

    Private Sub bt실행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt실행.Click
 
        ' Anything but Yes exits before any lookup or database work.
        If MsgBox(cb처리대상.Text & "의" & tb찾아서.Text & "을(를)" & tb바꾸기.Text & "(으)로 처리합니다.", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub


        ' Runs before the blank check, so empty text still reaches util.drAT; a positive result
        ' for either box stops here.
        If util.drAT("상품", tb찾아서.Text, False) > 0 Or util.drAT("상품", tb바꾸기.Text, False) > 0 Then
            MsgBox("이미 등록된 것이 있거나 DB칼럼 길이보다 크면 변경 안됨")
            Exit Sub
        End If

        ' Trim makes space-only text count as empty.
        If tb찾아서.Text.Trim.Length = 0 Or tb바꾸기.Text.Trim.Length = 0 Then
            MsgBox("공백 금지")
            Exit Sub
        End If

        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        Dim pmsg As String = ""

        conn.Open()

        Dim comm As OleDb.OleDbCommand
        comm = conn.CreateCommand

        ' OleDb binds ? placeholders by position, so the parameters fill them in the order they
        ' are added.
        comm.CommandText = "UPDATE 상품 SET 상품명=? WHERE 상품명=?"
        comm.Parameters.AddWithValue("?", tb바꾸기.Text)
        comm.Parameters.AddWithValue("?", tb찾아서.Text)

        Try
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Finalize()
            conn.Close()
            Exit Sub
        End Try
        ' Runs, with the message below, only when the update did not throw.
        conn.Close()
        MsgBox("끝")


    End Sub

    Private Sub cb처리대상_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb처리대상.SelectedIndexChanged


    End Sub

    Private Sub ItemBatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Picks the only item so the confirmation text isn't blank; the UPDATE names its column
        ' itself.
        cb처리대상.SelectedIndex = 0
    End Sub

End Class
