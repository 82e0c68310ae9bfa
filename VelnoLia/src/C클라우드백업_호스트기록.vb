Public Class C클라우드백업_호스트기록

    ''' <summary>
    ''' Logs the file's size in MB, read from config.XDIR, to the central table. It updates the
    ''' existing row for this file name, or inserts one with the company name and number.
    ''' </summary>
    Public Shared Function F기록(ByVal 파일명 As String, ByVal 백업위치 As String) As Object

        Dim 번호 As Integer


        ' The timestamp is local time with milliseconds.
        Dim 백업일시 As String = Format(Now, "yyyy-MM-dd HH:mm:ss.fff")
        Dim dt1 As New DataTable : Dim 쿼리문 As String = ""
        Try

            Dim fi1 As New System.IO.FileInfo(config.XDIR & 파일명)
            ' For example, 5,242,880 bytes divided by 1,048,576 gives 5.
            Dim 용량 As Decimal = fi1.Length / (1024 * 1024)
            쿼리문 = "select * from lormelia_drcloudbackup where 파일명='" & SQL문자열(파일명) & "'"
            dt1 = UtilWebService.QryHome(쿼리문, True)

            ' Only the first matching row's 번호 is updated if several share the file name.
            If dt1.Rows.Count > 0 Then
                번호 = CInt(dt1.Rows(0).Item("번호"))
                쿼리문 = "update lormelia_drcloudbackup set 백업일시='" & 백업일시 & "',용량=" & 용량 & ",백업위치='" & SQL문자열(백업위치) & "' where 번호=" & 번호
            Else
                쿼리문 = "insert into lormelia_drcloudbackup(DB회사명,DB회사번호,파일명,용량,백업일시,백업위치) values('" & SQL문자열(config.svCOMPANY) & "','" & SQL문자열(config.svCOMPNO) & "','" & SQL문자열(파일명) & "'," & 용량 & ",'" & 백업일시 & "','" & SQL문자열(백업위치) & "')"
            End If

            UtilWebService.NoneQryHome(쿼리문, "")


        Catch ex As Exception
            ' Errors such as a missing file are reported with the query text and not rethrown.
            util.F에러리포트("F기록 오류 : " & ex.Message & ">>>" & 쿼리문, "C클라우드백업_호스트기록", False)
        End Try

    End Function

    ''' <summary>
    ''' Doubles single quotes, so a'b becomes a''b. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SQL문자열(ByVal 값 As String) As String
        If 값 Is Nothing Then Return ""
        Return 값.Replace("'", "''")
    End Function

End Class
