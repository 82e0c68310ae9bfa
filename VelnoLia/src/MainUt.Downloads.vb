Partial Module MainUt
    Public Function SMS오류메시지(ByVal n오류코드 As Int32) As String
        ' Codes 0 to 7 are results decided on the client side; listed codes with no text return an
        ' empty string, and codes 11 and 14 share one message.
        Select Case n오류코드
            '# 클라이언트측에서 결과처리 ############################################
            Case 0 : Return "기본 파라메터 에러가 발생했습니다." & vbCrLf & "(서버의 해당정보 또는 호출정보를 확인해주세요)"
            Case 1 : Return "기본 머리 에러가 발생했습니다."
            Case 2 : Return "서버 연결 중 오류가 발생했습니다."
            Case 3 : Return "파일 사이즈가 잘못 설정되었습니다."
            Case 4 : Return "메세지길이는 80 바이트를 넘을수 없습니다."
            Case 5 : Return "메세지ID 가 중복됩니다."
            Case 6 : Return "아이디가 틀렸습니다."
            Case 7 : Return "아이피가 틀렸습니다."
            '########################################################################

            Case 8 : Return "SMS서버에 등록되지 않은 usr_id입니다." & vbCrLf & "샘플상사에 문의하세요"
            Case 9 : Return "서버에 등록된 IP가 아닙니다"
            Case 10 : Return "서버에 등록된 callback 번호가 아닙니다"
            Case 11 : Return "하루 전송 횟수를 초과하였습니다"
            Case 14 : Return "하루 전송 횟수를 초과하였습니다"
            Case 13 : Return "서비스 지역이 아닙니다"
            Case 18 : Return "중복된 아이디입니다."
            Case 19 : Return ""
            Case 20 : Return ""
            Case 21 : Return ""
            Case 22 : Return ""
            Case 23 : Return ""
            Case 24 : Return ""
            Case 25 : Return ""
            Case 28 : Return ""
            Case 29 : Return ""
            Case 30 : Return ""
            Case 31 : Return ""
            Case 40 : Return ""

            Case 70 : Return "착신번호가 유효하지 않습니다."
            Case 80 : Return "등록된 콜벡번호가 없습니다."
            Case 81 : Return "유효하지않은 콜백번호입니다."
            Case 82 : Return "콜벡번호가 등록되지않았습니다"
            Case 83 : Return "서비스 사용지역이 아닙니다 서비스지역을 확인하세요"
            Case 84 : Return "서비스타입 에러입니다"
            Case 85 : Return "서비스명칭 에러입니다"
            Case Else : Return "오류코드는 다음과 같습니다 (" & n오류코드

        End Select
    
    End Function

    Public Function LMS오류메시지(ByVal n오류코드 As String) As String
        ' Codes are matched as exact text, so "0000" means success but "0" falls to Case Else.
        Select Case n오류코드
            Case "0000" : Return "성공"
            Case "-1" : Return "로그인 실패"
            Case "-2" : Return "접속 실패"
            Case "-6" : Return "SMS 문자 길이 오류(80바이트 초과)"
            Case "-7" : Return "착신번호 오류"
            Case "-8" : Return "발신번호 오류"

            Case "-21" : Return "예약번호 포맷 오류"
            Case "-22" : Return "과거예약 오류"
            Case "-30" : Return "DB 저장 실패"
            Case "10" : Return "미가입 회원 또는 회원ID 오류"
            Case "20" : Return "패스워드 불일치"
            Case "30" : Return "우선순위가 부적합"
            Case "40" : Return "동시 접속 한계 오버"
            Case "50" : Return "계정 사용중지"
            Case "60" : Return "사용량 부족 (잔액 부족)"
            Case "70" : Return "사용량 부족 (잔액 부족)"
            Case "80" : Return "강제로 접속 차단"
            Case "51" : Return "인터넷 접속 장애"
            Case "53" : Return "인터넷 접속 장애"
            Case "54" : Return "인터넷 접속 장애"
            Case "55" : Return "인터넷 접속 장애"
            Case "61" : Return "인터넷 접속 장애"
            Case "62" : Return "인터넷 접속 장애"
            Case Else : Return "오류코드(" & n오류코드
        End Select
    End Function

    Public Function F윈용유틸다운로드() As Boolean
        Return F유틸다운로드("DbZipUt.exe", config.p윈용유틸다운로드)
    End Function
    Public Function F업데이터다운로드() As Boolean
        ' A copy under config.XDIR whose size is not 30720 bytes is deleted and fetched again
        ' before the result is decided.
        If F유틸다운로드(config.AutoUp_exe, 30720) Then
            Return True
        Else
            MsgBox("다운로드 할 수 없음." & vbCrLf & "인터넷 연결이 필요합니다.", MsgBoxStyle.Critical, "다운로드 오류")
            Return False
        End If
    End Function
    Public Function F외부차트다운로드() As Boolean
        If F유틸다운로드("ExtCharts.exe", config.p차트다운로드) Then Return True
        MsgBox("차트를 구할 수 없음." & vbCrLf & "인터넷 연결이 필요합니다.", MsgBoxStyle.Critical, "다운로드 오류")
        Return False
    End Function

    ''' <summary>
    ''' did다운로드 becomes True only when a fetch is attempted; p날짜 and the file's creation date are
    ''' compared as yyyyMMdd strings, which works because both are eight digits in the same order.
    ''' </summary>
    Public Function F유틸다운로드(ByVal c파일 As String, ByVal n필요사이즈 As Int32, Optional ByRef did다운로드 As Boolean = False, Optional ByVal p날짜 As String = "", Optional ByVal p강제다운 As Boolean = False) As Boolean

        Dim curr날짜 As DateTime

        Dim bAutoDated As Boolean = False           ' 날짜비교 자동다운여부
        Dim bAutoSsized As Boolean = False          ' 사이즈비교 자동다운여부

        Dim bWork As Boolean = False

        If IO.File.Exists(config.XDIR & c파일) Then

            Dim hInfo As IO.FileInfo = New System.IO.FileInfo(config.XDIR & c파일)
            curr날짜 = IO.File.GetCreationTime(config.XDIR & c파일)

            ' p강제다운 marks the file for replacement whatever its date or size.
            If p강제다운 OrElse (p날짜 <> "" AndAlso p날짜 > Format(curr날짜, "yyyyMMdd")) Then bAutoDated = True

            Dim n파일Size As Int32 = hInfo.Length
            ' And binds tighter than Or, so this reads bAutoDated Or (size differs And n필요사이즈 >
            ' 0); a required size of 0 or less turns the size check off, while a required 30720
            ' against a 30000-byte file deletes it.
            If bAutoDated Or (n파일Size <> n필요사이즈) And n필요사이즈 > 0 Then
                Try
                    IO.File.Delete(config.XDIR & c파일)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' A file that cannot be deleted ends the call with False and no download.
                    Return False
                End Try
                bWork = True
            End If

        End If

        ' This covers both a file that never existed and one just deleted above.
        If Not IO.File.Exists(config.XDIR & c파일) Then bWork = True

        If bWork Then
            did다운로드 = True
            Dim hSPALSH As frmSIGN
            Dim objDown As New System.Net.WebClient()
            hSPALSH = New frmSIGN
            ' SIGN supplies the status window that is closed after the fetch; DoEvents lets it
            ' paint before DownloadFile blocks the thread.
            hSPALSH = SIGN("자동갱신확인 및 파일다운로드", -1, c파일, False, False, True)

            Application.DoEvents()
            Try
                ' A failed fetch is only shown in a message box; the existence check at the end
                ' decides the result.
                objDown.DownloadFile("http://update.example/Util/" & c파일, config.XDIR & c파일)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            hSPALSH.Close()
        End If

        If IO.File.Exists(config.XDIR & c파일) Then Return True
        Return False
    End Function


    ''' <summary>
    ''' Each row's STDMONEY is the previous row's SUM_MONEY, starting from n이월누계; with a carry of
    ''' 1000 and IO_MONEY values 200 then -50, the rows become 1000/1200 and 1200/1150.
    ''' </summary>
    Public Sub F현금시작금액지정(ByVal ParamConn As OleDb.OleDbConnection, ByVal MYEAR As String, ByVal n이월누계 As Decimal)
        Dim Mytbl As New DataTable
        Dim MyDAPT As New OleDb.OleDbDataAdapter("SELECT * FROM Mngm" & YEAR4(MYEAR) & " Order BY R_DATE ", ParamConn)
        ' The builder generates the UPDATE that MyDAPT.Update uses, so the selected table needs a
        ' key column for the write-back to work.
        Dim MyDCMB As New OleDb.OleDbCommandBuilder(MyDAPT)

        MyDAPT.Fill(Mytbl)

        Dim MyView As New DataView(Mytbl)
        MyView.RowStateFilter = DataViewRowState.CurrentRows
        ' The view re-sorts by R_DATE so the running total follows date order over current rows.
        MyView.Sort = "R_DATE"

        Dim iCnt As Int32
        For iCnt = 0 To MyView.Count - 1
            MyView(iCnt).Item("STDMONEY") = n이월누계
            MyView(iCnt).Item("SUM_MONEY") = MyView(iCnt).Item("IO_MONEY") + MyView(iCnt).Item("STDMONEY")
            n이월누계 = MyView(iCnt).Item("SUM_MONEY")
        Next

        ' All rows changed in the loop are written back in this single call.
        MyDAPT.Update(Mytbl)

    End Sub
End Module
