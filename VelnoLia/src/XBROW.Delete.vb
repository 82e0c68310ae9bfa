Imports System.Data.OleDb

Partial Public Class XBROW

    ''' <summary>
    ''' Delete one customer, employee or card record by its code, as the delete button, a cancelled
    ''' add (p추가취소, which deletes without asking) and MAINUT3/ValraTraDAM call them. True when the
    ''' record was deleted.
    ''' </summary>
    Public Function F거래처삭제(ByVal p코드 As Integer) As Boolean
        Return F항목삭제("거래처", p코드)
    End Function

    Public Function F사원삭제(ByVal p코드 As Integer) As Boolean
        Return F항목삭제("사원", p코드)
    End Function

    Public Function F명함삭제(ByVal p코드 As Integer) As Boolean
        Return F항목삭제("명함", p코드)
    End Function

    ''' <summary>
    ''' The delete statement of each record kind is hidden text (like the other statements of this
    ''' list); it takes the code as its one parameter. The work log tells an undone add from a delete.
    ''' </summary>
    Private Function F항목삭제(ByVal p항목 As String, ByVal p코드 As Integer) As Boolean
        If p코드 = 0 Then Return False
        If Not p추가취소 AndAlso Not MSGNOYES(Now항목명 & vbCrLf & "삭제하시겠습니까?", p항목 & " 삭제") Then Return False
        Dim cn As New OleDbConnection(config.ConnStr)
        Try
            cn.Open()
            Dim cmd As OleDbCommand = cn.CreateCommand()
            cmd.CommandText = MsgCodeString(p항목 & "삭제")
            cmd.Parameters.AddWithValue("@코드", p코드)
            cmd.ExecuteNonQuery()
            MainUt.F작업로그기록(cn, CStr(p코드) & " : " & Now항목명, util.StrIF(p추가취소, "신규" & p항목 & "추가취소", p항목 & "삭제"), False, "", 0, "")
        Catch ex As Exception
            util.F에러리포트(ex.Message)
            Return False
        Finally
            cn.Close()
        End Try
        Return True
    End Function

End Class
