Partial Public Class CWeather직원업로드용

    ''' <summary>
    ''' Makes sure one employee code has its XML in the remote table. If is업데이트실시 is set, it first
    ''' updates the row. It then inserts a row only if none exists, so with the flag off an existing
    ''' row stays as it is. Any exception is reported through util.F에러리포트 and gives False; otherwise
    ''' the result is True.
    ''' </summary>
    Function WriteXML서버(ByVal HostConn As System.Data.OleDb.OleDbConnection, ByVal CODE As String, ByVal strXML As String, ByVal is업데이트실시 As Boolean) As Boolean
        Try
            Using HostComm As System.Data.OleDb.OleDbCommand = HostConn.CreateCommand
            HostComm.CommandType = CommandType.Text
            ' 일단 받은 데이터가 있으면.. 업데이트한다
            If is업데이트실시 Then
                HostComm.CommandText = "update tbl_직원기본_원격 set 직원정보 = ?, 갱신일시 = ? where code = ? "
                HostComm.Parameters.Clear()
                ' A Nothing value is sent as an empty string, so the row is never written with a
                ' null XML value.
                HostComm.Parameters.AddWithValue("@직원정보", If(strXML, ""))
                ' The timestamp is stored as formatted text, with a four-digit year and 24-hour
                ' time.
                HostComm.Parameters.AddWithValue("@갱신일시", Format(Now(), "yyyy-MM-dd HH:mm:ss"))
                ' A Nothing code becomes an empty string, so it targets the row whose code is
                ' empty.
                HostComm.Parameters.AddWithValue("@code", If(CODE, ""))
                HostComm.ExecuteNonQuery()
            End If

            ' 없으면.. 걍 insert한다
            HostComm.CommandText = "select count(*) from tbl_직원기본_원격 where code = ? "
            HostComm.Parameters.Clear()
            HostComm.Parameters.AddWithValue("@code", If(CODE, ""))
            ' After an update that matched a row, the count is nonzero and no insert follows; a
            ' duplicate row is added only when the count is zero.
            If HostComm.ExecuteScalar = 0 Then
                HostComm.CommandText = "insert into  tbl_직원기본_원격(code, 직원정보, 갱신일시 ) values (?, ?, ?)"
                HostComm.Parameters.Clear()
                HostComm.Parameters.AddWithValue("@code", If(CODE, ""))
                HostComm.Parameters.AddWithValue("@직원정보", If(strXML, ""))
                HostComm.Parameters.AddWithValue("@갱신일시", Format(Now(), "yyyy-MM-dd HH:mm:ss"))
                HostComm.ExecuteNonQuery()
            End If
            End Using

        Catch ex As Exception
            ' The message joins the code and the exception text; the third argument is False here.
            util.F에러리포트("직원코드 : " & CODE & "Exeption !! 백업하는데 실패하였습니다!!" & ex.Message, "", False)
            Return False
        End Try

        Return True
    End Function

End Class
