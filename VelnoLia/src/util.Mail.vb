Partial Module util


    ''' <summary>
    ''' Looks up the 사진자료 row whose 경로 equals imageName and decodes its 자료 bytes into a Bitmap. It
    ''' returns Nothing in three cases: no row matches (the function falls off its end), the query
    ''' throws, or the decode throws; the last two also show the exception text. A null imageName is
    ''' sent as an empty string, so the parameter always carries a value.
    ''' </summary>
    Public Function GetImageFromMDB(ByRef imageName As String) As Bitmap

        Try
            Using con As New OleDb.OleDbConnection()
            con.ConnectionString = ConnStr
            con.Open()
            Dim comm = con.CreateCommand
            comm.CommandText = "Select 자료 From 사진자료 where 경로=?"
            ' OLE DB binds the ? marker by position, so the "@경로" name is only a label and the
            ' single AddWithValue call fills the one marker.
            comm.Parameters.AddWithValue("@경로", If(imageName, ""))

            Using reader As OleDb.OleDbDataReader = comm.ExecuteReader
            If reader.Read Then
                Try
                    ' reader(0) is the 자료 column. If it does not hold a byte array, this
                    ' assignment throws and the inner Catch returns Nothing.
                    Dim bytes() As Byte = reader(0)

                    Dim ms As New IO.MemoryStream(bytes)
                    Dim src As New Bitmap(ms)
                    Dim ImagDraw = New Bitmap(src)
                    src.Dispose()
                    ms.Close()

                    Return ImagDraw
                Catch ex As Exception

                    MessageBox.Show(ex.Message)
                    Return Nothing
                End Try
            End If
            End Using
            comm.Dispose()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return Nothing
        End Try
    End Function



    ''' <summary>
    ''' Reads the whole file at iPath into memory and inserts one row into 사진자료, with iPath as 경로
    ''' and the byte count as 크기. 경로 is the same key GetImageFromMDB searches on. Failures write
    ''' to the console and give False; a saved row gives True, and a missing file gives Nothing.
    ''' </summary>
    Public Function SaveImage(ByVal iPath As String)

        Dim filepath = iPath
        ' Dir returns an empty string when nothing matches the path, so a missing file goes to the
        ' Else branch before any stream is opened.
        If Not Microsoft.VisualBasic.Dir(filepath) = "" Then
            Dim fs As New System.IO.FileStream(filepath, _
            IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)

            Dim sr As New System.IO.StreamReader(fs)

            Try
                Dim imgBinary() As Byte
                ' An upper bound of Length - 1 sizes the array to exactly Length bytes; a
                ' 2048-byte file gives indexes 0 to 2047.
                ReDim imgBinary(fs.Length - 1)
                fs.Read(imgBinary, 0, fs.Length)

                Dim conn As OleDb.OleDbConnection
                conn = New OleDb.OleDbConnection(ConnStr)

                Dim sql As String = "insert into 사진자료(자료,경로,크기) values (?,?,?)"
                Dim cmmd As OleDb.OleDbCommand
                cmmd = New OleDb.OleDbCommand(sql, conn)
                ' The three parameters are added in the same order as the column list (자료, 경로,
                ' 크기), which is the order the ? markers bind in.
                cmmd.Parameters.Add("@자료", OleDb.OleDbType.Binary, fs.Length).Value = imgBinary
                cmmd.Parameters.Add("@경로", OleDb.OleDbType.VarChar, 100).Value = iPath
                ' The length is stored as text, so a 2048-byte file records "2048" in 크기.
                cmmd.Parameters.Add("@크기", OleDb.OleDbType.VarChar, 100).Value = fs.Length

                Using conn
                conn.Open()
                cmmd.ExecuteNonQuery()
                End Using
                Return True
            Catch e As Exception
                Console.Write(e.ToString)
                Return False
            Finally
                sr.Close()
            End Try
        Else
            Console.Write("그런 파일 없습니다.")
        End If
    End Function

    Public Function LoadImage(ByVal iPath As String)
        Dim connection As OleDb.OleDbConnection
        Dim command As OleDb.OleDbCommand
        Dim sql As String = ""
        connection = New OleDb.OleDbConnection(ConnStr)
        sql = "SELECT 자료 FROM 사진자료 where 경로=?"

        command = New OleDb.OleDbCommand(sql, connection)
        command.Parameters.AddWithValue("@경로", If(iPath, ""))

        connection.Open()
        ' ExecuteScalar returns the 자료 value of the first row whose 경로 matches iPath; no
        ' match gives Nothing, and the decode block is skipped.
        Dim imgBinary() As Byte = command.ExecuteScalar()
        connection.Close()
        Dim img As Image = Nothing
        If Not imgBinary Is Nothing Then
            Using ms As New IO.MemoryStream(imgBinary, 0, imgBinary.Length)
                ms.Write(imgBinary, 0, imgBinary.Length)
                ms.Position = 0
                Using src As Image = Image.FromStream(ms, True)
                    img = New Bitmap(src)
                End Using
            End Using
            Return img
        End If

    End Function

    ''' <summary>
    ''' Turns one address, or a comma-separated list, into single-quoted items joined by commas.
    ''' When 테스트 is set, the GoTo goes straight to the splitting branch whatever the input holds.
    ''' When drAT returns 0, the whole input is quoted as one item.
    ''' </summary>
    Public Function F다중주소만들기(ByVal c상대방이메일주소 As String) As String
        If 테스트 Then GoTo 개발중
        If drAT("@", c상대방이메일주소, False) = 0 Then
            Return "'" + c상대방이메일주소 + "'"

        Else
개발중:
            Dim Result상대방이메일주소 As String = ""

            Dim MailAdrsArr() As String = Split(c상대방이메일주소, ",")

            For i As Integer = 0 To MailAdrsArr.Length - 1
                If MailAdrsArr(i) Is Nothing Then Continue For
                ' Each piece gets a trailing comma, so "a@x,b@y" builds "'a@x','b@y',".
                Result상대방이메일주소 = Result상대방이메일주소 & "'" & MailAdrsArr(i) & "',"

            Next

            ' SUBS is given a start of 1 and a length one shorter than the built string, the
            ' length without the final comma.
            Result상대방이메일주소 = SUBS(Result상대방이메일주소, 1, Result상대방이메일주소.Length - 1)
            Return Result상대방이메일주소

        End If
    End Function


    ''' <summary>
    ''' Sends one mail from a fixed account. The body starts with the 사업자등록번호, 상호 and 전화 values from
    ''' sv공급자대체, then the caller's text, then "[HELPDESK]". It returns True after Smtp송신 succeeds and
    ''' False when Smtp송신 fails. It
    ''' returns False when building the message throws, after reporting through F에러리포트.
    ''' </summary>
    Public Function F메일송신(ByVal p보내는메일 As String, ByVal p받는메일 As String, ByVal p메일제목 As String, ByVal p메일본문 As String, ByVal p첨부파일 As String, Optional ByVal is메시지 As Boolean = True)

        Dim key As String = p보내는메일.Trim
        ' The caller's sender is replaced, so every message goes out from the same account whose
        ' user name Smtp송신 logs in with.
        p보내는메일 = My.MySettings.Default.메일계정

        Dim 메일본문 As String = "사업자번호 : " & STRT(sv공급자대체("사업자등록번호", "", "", False, 0), "", "").Trim & vbCrLf &
                        "상호 : " & STRT(sv공급자대체("상호", "", "", False, 0), "", "").Trim & vbCrLf &
                         "전화 : " & STRT(sv공급자대체("전화", "", "", False, 0), "", "").Trim & vbCrLf &
                        p메일본문.Trim & vbCrLf & vbCrLf &
                        "[HELPDESK]"


        Try

            Dim m As System.Net.Mail.MailMessage = _
            New System.Net.Mail.MailMessage(New System.Net.Mail.MailAddress(p보내는메일.Trim), New System.Net.Mail.MailAddress(p받는메일))
            m.SubjectEncoding = System.Text.Encoding.UTF8
            m.BodyEncoding = System.Text.Encoding.UTF8
            m.Subject = p메일제목.Trim
            m.Body = 메일본문
            m.Priority = System.Net.Mail.MailPriority.High
            m.IsBodyHtml = True
            If p첨부파일 <> "" Then
                ' The Attachment constructor opens the named file, so a bad path throws here and
                ' ends in the Catch below.
                Dim fattch As System.Net.Mail.Attachment = New System.Net.Mail.Attachment(p첨부파일)

                m.Attachments.Add(fattch)
            End If

            ' Smtp송신 catches and reports its own send errors and returns False, so this
            ' method's Catch only sees failures that happen while the message is being built.
            Dim is송신 As Boolean = CBool(Smtp송신(m, is메시지))
            ' Disposing the message also disposes its attachments, which releases the attached
            ' file.
            m.Dispose()
            If Not is송신 Then Return False
            If is메시지 Then
                MsgBox("메일을 전송했읍니다." & p받는메일, MsgBoxStyle.Information, "메일전송")
            End If

            Return True

        Catch ex As Exception
            F에러리포트("메일전송오류 : " & ex.Message, "메일전송오류", False)
            MsgBox("메일을 보낼 수 없습니다.", vbCritical, "메일전송불가")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates a new SmtpClient on each call, with a fixed host and the credentials of the settings
    ''' 메일계정 and 메일암호, and sends the
    ''' message synchronously over the network. It returns True on success. On any exception it
    ''' returns False after calling F에러리포트 and showing a message box.
    ''' </summary>
    Public Function Smtp송신(ByVal o메일 As System.Net.Mail.MailMessage, Optional ByVal is메시지 As Boolean = True)
        Try
            Using SMTPClient As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient
            SMTPClient.Host = "mail.example"
            SMTPClient.Credentials = New System.Net.NetworkCredential(My.MySettings.Default.메일계정, My.MySettings.Default.메일암호)
            SMTPClient.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            SMTPClient.Send(o메일)
            End Using
            Return True

        Catch ex As Exception
            F에러리포트("메일전송오류 : " & ex.Message, "메일전송오류", False)
            MsgBox("메일을 보낼 수 없습니다.", vbCritical, "메일전송불가")
            Return False
        End Try
    End Function
End Module
