Partial Module MainUt
    ''' <summary>
    ''' Seeds default SVcfg rows as (item, xcc, xmemo) triples. Each item is inserted only when
    ''' is공통처리항목 reports it missing. The shared settings are re-read once at the end, and only if at
    ''' least one row was inserted.
    ''' </summary>
    Public Sub SVcfgCheck(ByVal connUpdate As System.Data.OleDb.OleDbConnection)
        Dim arr As New ArrayList
        arr.Add({"프로그램구분", "D", "1"})
        arr.Add({"복수거래처관리사용", "D", "1"})
        arr.Add({"복수공급자관리사용", "D", "1"})
        arr.Add({"메뉴표시여부0", "D", "1"})
        arr.Add({"항목표시여부0", "D", "1"})
        arr.Add({"항목표시여부1", "D", "1"})
        arr.Add({"단말기로그정보", "", "1"})
        ' Adds three numbered items for each of 1 to 30, so 90 entries such as 권한이름1 through
        ' 권한이름30.
        For IQ As Integer = 1 To 30
            arr.Add({"권한이름" & IQ, "", "1"})
            arr.Add({"시리즈이름" & IQ, "", "1"})
            arr.Add({"영역정보" & IQ, "", "1"})
        Next
        ' The default memo is four ASPACE fields of width 30 placed side by side, 120 characters
        ' in all.
        arr.Add({"부품박스사진", "", ASPACE(xxPICEA, 30) & ASPACE(xxPICPR, 30) & ASPACE(xxPIC부품, 30) & ASPACE(xxPIC박스, 30)})
        arr.Add({"작업지시서출력방법", "", "1"})
        arr.Add({"텍스트출력포맷1", "", "0"})
        arr.Add({"텍스트출력포맷2", "", "0"})
        arr.Add({"자주쓰는입출고적요", "", "0"})
        arr.Add({"자주쓰는상담내역", "", "0"})
        arr.Add({"선입선출조건전표", "", "0"})
        arr.Add({"단가확장0", "", "0"})
        arr.Add({"단가확장1", "", "0"})
        arr.Add({"단가확장2", "", "0"})
        arr.Add({"단가확장3", "", "0"})
        arr.Add({"단가확장4", "", "0"})
        arr.Add({"단가확장5", "", "0"})
        arr.Add({"단가확장6", "", "0"})
        arr.Add({"단가확장7", "", "0"})
        arr.Add({"단가확장8", "", "0"})
        arr.Add({"단가확장9", "", "0"})
        arr.Add({"단가확장10", "", "0"})
        arr.Add({"단가확장11", "", "0"})

        Dim sql As String
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim bINIREAD As Boolean
        ' One command is reused for every insert, so the parameters are cleared before each row is
        ' bound.
        cmd = connUpdate.CreateCommand
        cmd.CommandTimeout = 1000

        For i As Integer = 0 To arr.Count - 1
            Dim xitem As String = arr(i)(0)
            Dim xcc As String = arr(i)(1)
            Dim xmemo As String = arr(i)(2)

            If config.ini.is공통처리항목(xitem, True) = False Then
                '기본값이 없으면 생성.
                sql = "insert into SVcfg (xitem, xcc, xmemo) values (?, ?, ?)"
                cmd.CommandText = sql
                cmd.Parameters.Clear()
                ' OleDb binds ? markers by position, so these three parameters must stay in column
                ' order. The item name is stored upper-cased.
                cmd.Parameters.AddWithValue("@xitem", xitem.ToUpper)
                cmd.Parameters.AddWithValue("@xcc", xcc)
                cmd.Parameters.AddWithValue("@xmemo", xmemo)
                cmd.ExecuteNonQuery()
                bINIREAD = True
            End If
        Next
        If bINIREAD Then
            config.ini.F공통처리초기화읽기("", True)
        End If
    End Sub
    ''' <summary>
    ''' Returns False only when the host or cloud gate skips the check. Otherwise it returns True,
    ''' even if the query or the messaging throws, because the Catch is empty.
    ''' </summary>
    Public Function F임대서버만료체크() As Boolean
        Dim xDATABSE As String = XDBSOURCE
        Dim is클라우드 As Boolean = Array.IndexOf(a클라우드, xDATABSE.ToUpper) > -1
        '하나의 서버를 2개이상의 프로그램이 쓰지않는 것은, 버전에 따라 일부 달라지는 폼이름이 있기때문임.
        If is호스트OK = False Then Return False '서버가 내부하드가 아니면 체크안함.
        If is클라우드 = False Then Return False '클라우드서버가 아니면 체크안함.

        Dim dt As DataTable
        Dim xbase As String '만료일
        Dim is차단 As Boolean
        Try
            ' The OBJECT_ID guard runs the select only when a doctorid table exists in that
            ' database. Only the first row is used.
            dt = QryHome("IF OBJECT_ID('" & XDBDATABAS.ToLower & "..doctorid') is not null select * from doctorid", True)
            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                is차단 = False
                xbase = NullToStr(dr("xDate")).Trim
                ' The Case tests compare strings produced by DTOC4, so the date format must sort
                ' in date order. A blank xbase never prompts.
                Select Case xbase
                    Case Is < DTOC4(x가상시계, False)
                        isDB서버임대기간만료 = True
                        If xbase <> "" Then
                            If MsgBox("서버임대기간이 만료되었습니다. 차단하시겠습니까?" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "만료일:[" & NullToStr(dr("SN")) & "]", MsgBoxStyle.YesNo, NullToStr(dr("xMsg"))) = MsgBoxResult.Yes Then
                                is차단 = True
                            End If
                        End If
                    ' Reached only when the expiry date is not already past. Any expiry up to 10
                    ' days after x서버시계 asks the user whether to keep working.
                    Case Is <= DTOC4(x서버시계.AddDays(10), False)
                        If xbase <> "" Then
                            If MsgBox("서버임대기간이 10일이내 만료될 예정입니다. 그래도 사용하시겠습니까?" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "만료일:[" & NullToStr(dr("SN")) & "]", MsgBoxStyle.YesNo, NullToStr(dr("xMsg"))) = MsgBoxResult.Yes Then
                                is차단 = True
                            End If
                        End If
                End Select
                ' A Yes answer to either prompt sets is차단. That sends a slash-separated summary of
                ' the lease row to staff through util.F메신저처리.
                If is차단 = True Then
                    Dim xmsg As String = "[" & NullToStr(dr("SN")) & "]" & xbase & "/" & NullToStr(dr("Name")) & "/" & NullToStr(dr("xAPPver")) & "/" & NullToNum(dr("xCnt")) & "/" & NullToStr(dr("xTel")) & "/" & TRG(NullToNum(dr("xGetCnt")), xxPICGUM, "").Trim & ":"
                    util.F메신저처리(xmsg, xID, x통지전부, "", "", NullToStr(dr("xTel")), False, True, False, -1, False, "", "", "")
                End If
            End If
        Catch ex As Exception
        End Try
        Return True
    End Function
    '출고단가 텍스트에 들어있는 엑셀단가만을 리턴시킴.
    Public Function F출고JS변환값(ByVal c관리코드3 As String, ByVal GuraeDANGA As Integer) As Decimal
        ' Slot values start at GuraeDANGA 12; anything lower returns 0. The first 20 characters
        ' are a header, and each price fills 15 characters after it. For example, GuraeDANGA 14
        ' gives slot 2, which is characters 31 to 45 of the tail.
        If GuraeDANGA < 12 Then Return 0
        c관리코드3 = SUBS(c관리코드3, 21, 10000000)
        GuraeDANGA = GuraeDANGA - 12
        Return drVAL(SUBS(c관리코드3, GuraeDANGA * 15 + 1, 15), True)
    End Function

    '출고단가 텍스트 삽입, 순서는 변하지않음.
    Public Function swap출고JS가(ByVal c관리코드3값 As String, ByVal 단가명 As String, ByVal 엑셀단가 As String) As String
        ' Padding to 255 lets the 20-character header and all the 15-character slots be sliced
        ' even from a short or empty value.
        c관리코드3값 = ASPACE(c관리코드3값, 255)
        ' An unknown price name returns the padded input unchanged.
        Dim 인덱스 As Integer = Array.IndexOf(a확장단가JW, 단가명)
        If 인덱스 < 0 Or 인덱스 > a확장단가JW.Length Then Return c관리코드3값

        Dim c관리코드3 As String = SUBS(c관리코드3값, 21, 10000000)
        Dim xCR As String = xxPICPR
        ' Only slot 14 is formatted with "전체단가(CR)"; every other slot uses xxPICPR.
        If 인덱스 = 14 Then
            xCR = "전체단가(CR)"
        End If

        ' Splicing at index * 15 keeps every other slot in place. For example, index 2 keeps tail
        ' characters 1 to 30, writes the new 15-character value, and resumes at character 46.
        Dim 앞 As String = SUBS(c관리코드3, 1, 인덱스 * 15)
        Dim mid As String = ASPACE(TRA(drVAL(엑셀단가, True), xCR, "", -1, -1). _
                                   Trim, 15)
        Dim 뒤 As String = SUBS(c관리코드3, (인덱스 + 1) * 15 + 1, 10000000)
        '20개, 변하면 안된다.


        Return ASPACE(c관리코드3값, 20) + 앞 + mid + 뒤
    End Function

    ''' <summary>
    ''' The controls are passed as Object, so Visible and Enabled are resolved by late binding at run
    ''' time.
    ''' </summary>
    Public Sub F복수공급자컨트롤제어(ByVal ParamArray all컨트롤() As Object)
        For IQ As Integer = 0 To all컨트롤.GetUpperBound(0)
            ' Visibility requires both the 복수공급자권한부여 permission and x복수공급자고정 = 0. Enabling is
            ' decided separately below.
            all컨트롤(IQ).Visible = ChkPass("복수공급자권한부여", 74, "") AndAlso (x복수공급자고정 = 0) 'VIP사용자에게만 보여준다.
            If svRCOMP = 0 Or VIP유료(False) = False Then
                ' While disabled, 단계조회사용 is reset to 0; this happens once for every control
                ' passed.
                cfg("단계조회사용", 0)
                all컨트롤(IQ).Enabled = False
            Else
                all컨트롤(IQ).Enabled = True
            End If
        Next
    End Sub
    Public Function F서비스센터문자발송(ByVal c전화번호 As String, ByVal c전달내용 As String, ByVal c수신처메모 As String, ByVal c비고사항메모 As String, Optional TR_CALLBACK As String = "1800-0000", Optional is긴급 As Boolean = True) As Integer
        ' The urgent prefix is added before the length test, so it counts toward the 90-character
        ' limit.
        c전달내용 = StrIF(is긴급, "(긴) ", "") & c전달내용
        Dim frm As New SMSimg
        Try

            frm.tb발신전화콜백.Text = TR_CALLBACK
            ' Messages of 90 or fewer prtLEN units go out as SMS; longer ones go out as LMS, each over
            ' its own connection. The result is whatever the chosen send method returns.
            If prtLEN(c전달내용) <= 90 Then
                frm.SMSConn = New System.Data.OleDb.OleDbConnection(SMSConnStr)
                frm.SMSConn.Open()
                Try
                    F서비스센터문자발송 = frm.F데이콤송신(c전화번호, c전달내용, c수신처메모, c비고사항메모, True, "")
                Finally
                    frm.SMSConn.Close()
                End Try
            Else
                frm.LMSConn = New System.Data.OleDb.OleDbConnection(LMSConnStr)
                frm.LMSConn.Open()
                Try
                    F서비스센터문자발송 = frm.LMS송신(c전화번호, c전달내용, c수신처메모, c비고사항메모, True, "")
                Finally
                    frm.LMSConn.Close()
                End Try
            End If
        Finally
            frm.Dispose()
        End Try

    End Function

End Module
