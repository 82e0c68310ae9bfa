Partial Module util


    ''' <summary>
    ''' Converts a 1-based column number into one or two letters. For 28, Int gives 1 and the
    ''' remainder is 2, giving "AB". Numbers up to 26 give a single letter, and 702 is the largest
    ''' number that gives two letters ("ZZ").
    ''' </summary>
    Function F엑셀컬럼문자(ByVal nCol갯수 As Integer) As String
        Dim n몫 As Integer = Int(nCol갯수 / 26)
        Dim n나머지 As Integer = CInt(drMOD(nCol갯수, 26))
        ' A zero remainder means the last letter is Z, so one is moved out of the quotient. For
        ' 52, 2 and 0 become 1 and 26, giving "AZ".
        If n나머지 = 0 Then n몫 = n몫 - 1 : n나머지 = 26
        If nCol갯수 <= 26 Then
            ' Chr(64 + n) maps 1 to 26 onto the ASCII codes 65 to 90, that is A to Z.
            F엑셀컬럼문자 = Chr(64 + n나머지)
            Exit Function
        End If

        F엑셀컬럼문자 = Chr(64 + n몫) & Chr(64 + n나머지)

    End Function

    ''' <summary>
    ''' Records one support request as a row in T96 on the host database, optionally with the bytes
    ''' of a capture file. The order is: fill empty fields from session values, refuse early on the
    ''' main-parameter or host checks, load the capture, run the optional same-day duplicate check,
    ''' then insert. autokey receives the new identity. It returns True only when the insert
    ''' succeeded.
    ''' </summary>
    Function F메신저처리(ByVal content As String, ByVal writer As String, Optional ByVal stat As String = "접수", Optional ByVal contenta As String = "", _
                  Optional ByVal writera As String = "", Optional ByVal p상호 As String = "", Optional ByVal is발송성공메시지 As Boolean = False, Optional ByVal is하루한번_메인으로제한 As Boolean = False, _
                       Optional ByVal is캡쳐화면전송 As Boolean = False, _
                       Optional ByRef autokey As Integer = -1, _
                       Optional ByVal is하루한번으로제한 As Boolean = False, Optional ByVal p사업번호 As String = "", Optional ByVal p전화 As String = "", Optional ByVal pCPU As String = "") As Boolean


        Dim tmpBlob() As Byte

        If p사업번호 = "" Then p사업번호 = svCOMPNO
        If p상호 = "" Then p상호 = sv데모실상호.Trim
        If p전화 = "" Then p전화 = sv데모실전화.Trim
        If pCPU = "" Then pCPU = xCPU

        ' This refusal happens before any file or database access. drAT is given an empty search
        ' string against cMainParameter.
        If is하루한번_메인으로제한 And drAT("", cMainParameter, False) > 0 Then
            MsgBox("문의할문제가 발생했읍니다\t\r \r" & _
                   "본사 운영개선팀에서는 이문제를 해당지사 및 지점과 공유할수 있도록 " & vbCrLf & _
                   "준비중입니다.문제에 대한 해결방법은 각 지사에서 자체해결하여 주십시요\t" & vbCrLf & vbCrLf & _
                   "본사운영개선팀으로 오늘 같은 문제를 한번전송하면" & vbCrLf & _
                   "이후 같은 날에는 같은 문의는 몇번을 중복 송신하여도 동시에 전송되지 않습니다.", MsgBoxStyle.OkOnly, Nothing)
            Return False
        End If

        ' When is호스트OK is False, nothing is read or sent.
        If Not is호스트OK Then
            MsgBox("본사 운영개선지원실로 보내는 어느 내용도 송신할수 없습니다." & vbCrLf & _
                   "현재의 회선대역의 문제로 주요한 통신이 불가능한 상태입니다. " & vbCrLf & _
                   "다른 회선으로 전환 후 접속하여 주십시요.", MsgBoxStyle.Information, "논리적인 통신 식별정보 확인불가")
            Return False

        End If


        Try
            ' If ComDtd.inf is missing or cannot be read, the flag is cleared, so tmpBlob, which
            ' would still be unassigned, is never put into the insert.
            If is캡쳐화면전송 Then
                Dim s As String = config.XDIR & "\ComDtd.inf"
                If System.IO.File.Exists(s) Then
                    Dim fs As New System.IO.FileStream(s, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                    Dim sr As New System.IO.StreamReader(fs)
                    ReDim tmpBlob(fs.Length - 1)
                    fs.Read(tmpBlob, 0, fs.Length)
                    sr.Close()

                Else
                    is캡쳐화면전송 = False
                End If

            End If
        Catch ex As Exception
            MsgBox("캡쳐화면 사용중에 문제가 있읍니다", MsgBoxStyle.OkOnly, Nothing)
            is캡쳐화면전송 = False
        End Try

        Dim ConnHost As New OleDb.OleDbConnection(HostConnStr)
        Dim cmd As OleDb.OleDbCommand
        Try
            ConnHost.Open()
            cmd = ConnHost.CreateCommand
            ' A request counts as a duplicate when a T96 row has the same 상호, the global xCPU as
            ' 시작일, today's DTOC4 date as 종료일, and the first 10 characters of content as 내용. Any
            ' such row stops the send.
            If is하루한번_메인으로제한 Or is하루한번으로제한 Then
                cmd.CommandText = "Select Count(*) from T96 where 상호=? and 시작일=? and 종료일=? and 내용=?"
                cmd.Parameters.AddWithValue("@상호", If(STRT(p상호, "", ""), ""))
                cmd.Parameters.AddWithValue("@시작일", If(xCPU, ""))
                cmd.Parameters.AddWithValue("@종료일", If(DTOC4(Today, False), ""))
                cmd.Parameters.AddWithValue("@내용", If(drLEFT(content, 10), ""))
                If cmd.ExecuteScalar > 0 Then
                    ConnHost.Close()
                    MsgBox("동일한 문의내용을 오늘 다시 전송되지 않습니다." & vbCrLf & _
                             "안심하고 작업중인 작업으로 돌아가셔도 됩니다.", MsgBoxStyle.OkOnly, Nothing)
                    Return False
                End If
            End If
        Catch ex As Exception
            ConnHost.Close()
            MsgBox("Co Info  회선 확인 중에 문제가 있읍니다" & vbCrLf & _
                   "주거래회선 점등에 문제가 있거나, 서비스업데이트 목록을 확인하면서 문제가 발생한 것입니다." & vbCrLf & _
                   "이 메시지를 확인하신즉시 트래픽량이 적은 시간에 수강 바랍니다.", MsgBoxStyle.Critical, "본사 전산통신업데이트 체크부분에서 문제")
            Return False
        End Try

        ' A new command on the same open connection starts the insert with a clean parameter list;
        ' the check query's four parameters are not carried over.
        cmd = ConnHost.CreateCommand
        cmd.Parameters.Add("@상호", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@사업자등록번호", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@전화번호", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@CPU", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@writer", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@writera", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@content", OleDb.OleDbType.VarChar, 3000)
        cmd.Parameters.Add("@contenta", OleDb.OleDbType.VarChar, 3000)
        cmd.Parameters.Add("@처리예정일", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@신청년월", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@state", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@시리얼번호", OleDb.OleDbType.Integer, 50)
        cmd.Parameters.Add("@국세청설정", OleDb.OleDbType.VarChar, 50)
        cmd.Parameters.Add("@CLIPIMAGE", OleDb.OleDbType.Binary)

        cmd.Parameters("@writer").Value = writer
        cmd.Parameters("@writera").Value = writera
        cmd.Parameters("@content").Value = content
        cmd.Parameters("@contenta").Value = contenta
        cmd.Parameters("@상호").Value = p상호
        cmd.Parameters("@사업자등록번호").Value = p사업번호
        cmd.Parameters("@전화번호").Value = p전화
        cmd.Parameters("@CPU").Value = pCPU
        cmd.Parameters("@state").Value = stat
        cmd.Parameters("@처리예정일").Value = ""
        cmd.Parameters("@신청년월").Value = ""
        cmd.Parameters("@시리얼번호").Value = 0
        cmd.Parameters("@국세청설정").Value = ""

        If is캡쳐화면전송 Then
            cmd.Parameters("@CLIPIMAGE").Value = tmpBlob
        Else
            cmd.Parameters("@CLIPIMAGE").Value = DBNull.Value
        End If

        ' Only an exact "처리완료" sets 처리예정일 from StrGetDate, the same value as 일자. Any other state,
        ' including "처리완료A", uses the empty @처리예정일. StrGetDate is spliced into the SQL text, so it
        ' must be a valid SQL expression at that point.
        If stat = "처리완료" Then
            cmd.CommandText = _
            "insert into T96(상호,사업자등록번호,전화번호,CPU," & _
                "writer,writera,content,contenta,일자,처리예정일,신청년월,state,시리얼번호,기관설정,CLIPIMAGE) values(@상호, @사업자등록번호,@전화번호," & _
            "@CPU,@writer,@writera,@content,@contenta," & StrGetDate & "," & StrGetDate & ",@신청년월,@state,@시리얼번호,@국세청설정,@CLIPIMAGE)"
            cmd.Parameters.RemoveAt("@처리예정일")
        Else
            cmd.CommandText = "insert into T96(상호,사업자등록번호,전화번호,CPU," & _
                  "writer,writera,content,contenta,일자,처리예정일,신청년월,state,시리얼번호,기관설정,CLIPIMAGE) values(@상호, @사업자등록번호,@전화번호," & _
            "@CPU,@writer,@writera,@content,@contenta," & StrGetDate & ",@처리예정일,@신청년월,@state,@시리얼번호,@국세청설정,@CLIPIMAGE)"

        End If


        Try
            cmd.ExecuteNonQuery()
            ' @@identity is read on the same connection right after the insert, so autokey, which
            ' is passed ByRef, receives the identity value generated by that insert.
            cmd.CommandText = "Select @@identity"
            autokey = cmd.ExecuteScalar
            If is발송성공메시지 Then
                MsgBox("문의내용을 본사 고객 지원센터로 전송을 완료 했습니다.\t ", vbExclamation, "본사 고객지원실 전송완료")

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False

        Finally
            ' The Finally block closes the host connection after both success and failure,
            ' including the Return False in the Catch above.
            ConnHost.Close()
        End Try

        ' "처리완료A" sets cfgQNA and also calls cfg with "QNA" and 1. This happens only after a
        ' successful insert, because a failed insert has already returned.
        If stat = "처리완료A" Then
            cfgQNA = 1
            cfg("QNA", 1)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads the 메뉴색상사용 setting once. When it is 1, every button takes p바탕색; any other value makes
    ''' every button Transparent. An empty array has an upper bound of -1, so the loop does not run.
    ''' </summary>
    Public Sub F버튼색상처리(ByVal p바탕색 As Color, ByVal ParamArray p버튼() As Button)
        Dim 버튼색상 As Integer = cfg숫자("메뉴색상사용", "", "")
        Dim n As Integer
        For n = 0 To p버튼.GetUpperBound(0)
            Select Case 버튼색상
                Case 1
                    p버튼(n).BackColor = p바탕색
                Case Else
                    p버튼(n).BackColor = Color.Transparent
            End Select
        Next
    End Sub

End Module
