Imports System.Text
Public Class DeskWebServiceDecode

    ''' <summary>
    ''' Reads tb원본 as Base64 and shows the decoded bytes as UTF-8 text in tb변환. Any exception is
    ''' caught and shown as a fixed error message instead.
    ''' </summary>
    Private Sub btFromBase64String_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFromBase64String변환.Click

        If tb원본.Text.Trim.Length < 15 Then
            tb변환.Text = "변환 문자열 길이가 너무 짧습니다."
        End If

        '텍스트에 키값을 얻습니다.
        Try
            '문제가 없는지 모르지만 .. 이건 속도도 빠르고. 에러메세지도 명료합니다. 
            '다만 text.text.trim 를 하면 에러남. 
            Dim rs As Byte() = Convert.FromBase64String(tb원본.Text)
            ' For example, Base64 "YWJj" decodes to bytes 61 62 63, which UTF-8 reads as "abc".
            Dim sz As String = Encoding.UTF8.GetString(rs)
            tb변환.Text = sz
        Catch ex As Exception
            tb변환.Text = "변환에 에러남. 웹서비스 연결이 잘못되었거나,페르시간이 틀림.'||'을 포함해야함."
        End Try

    End Sub

    ''' <summary>
    ''' Decrypts tb원본 with FEncry.F암호풀기, expects key||ip||station, and shows the parts with labels
    ''' in tb변환.
    ''' </summary>
    Private Sub btcUserKey변환_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcUserKey변환.Click
        If tb원본.Text.Trim.Length < 15 Then
            tb변환.Text = "변환 문자열 길이가 너무 짧습니다."
        End If
        '텍스트에 키값을 얻습니다.
        Dim rs As String = ""
        Dim ip As String
        Dim strkey As String = ""
        Dim stnum As String
        Try
            ' If decryption throws, the error message is shown and the handler returns.
            strkey = FEncry.F암호풀기(tb원본.Text) 'key|ip||.
        Catch ex As Exception
            tb변환.Text = "변환에 에러남. 웹서비스 연결이 잘못되었거나,페르시간이 틀림.'||'을 포함해야함."
            Exit Sub
        End Try


        ' When util.drAT returns 0 for "||", the split below is skipped.
        If util.drAT("||", strkey, False) = 0 Then
            tb변환.Text = "포함문자 '||' 이게 없습니다."
            Exit Sub
        End If

        Try

            ' For example, "K1||ipval||7" splits into K1, ipval and 7. With fewer than three
            ' parts, index 1 or 2 throws, which is caught below. Any parts after the third are
            ' ignored.
            rs = Split(strkey, "||")(0)
            ip = Split(strkey, "||")(1)
            stnum = Split(strkey, "||")(2)

        Catch ex As Exception
            tb변환.Text = "변환 실패 배열에 문제.  key||jobip||station" 'key|ip||.
            Exit Sub

        End Try

        ' The example gives "K1||tcpip:ipval||stnum:7||".
        tb변환.Text = rs + "||tcpip:" + ip + "||stnum:" + stnum + "||"

    End Sub
End Class
