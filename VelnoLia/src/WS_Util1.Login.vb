' Handles a web login by passing it through three databases in turn and reporting each outcome as
' a row of a UserTable with RESULT, MSG and DATA columns instead of throwing. The SMART database
' must hold a hospital row that passes the VIP check; that row yields the per-hospital connection
' string and the access is recorded. The host ERPDATE row then decides whether its expiry date
' blocks the login. A Dr_Web session on the per-hospital database reads common settings and
' reconciles AutoCheck records, mapping rows follow, and a final WS150327_007 row carries an
' encrypted token, so callers must scan every row.
Option Explicit On

Partial Module WS_Util1

    '150327 로그인및 여러 체크
    Function dtLogin150327(ByVal key As String) As DataTable
        ' The key is read by position: 0 is a status flag set upstream, 1 is YOBUN (upper-cased),
        ' 2 the ID, 3 the password and 4 the CPU value, and every later lookup uses these five
        ' fields.
        Dim arr() As String = util.drSPLIT(key, vbTab, 10, 1000)
        Dim Result As String = arr(0)
        Dim YOBUN As String = arr(1).ToUpper
        Dim xID As String = arr(2)
        Dim xPass As String = arr(3)
        Dim CPU As String = arr(4)

        Dim 공통DB연결 As String = ""
        Dim StrMade As String = ""
        Dim 메세지 As String = ""

        Dim dt As DataTable = New DataTable
        Dim dc As DataColumn

        dt.TableName = "UserTable"

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "RESULT"
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "MSG"
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "DATA"
        dt.Columns.Add(dc)
        Dim dr As DataRow
        Dim Eorder As WS_EOrder = New WS_EOrder
        ' Anything other than an exact "SUCCESS" in the first field ends the call at once with a
        ' single FAIL row whose DATA echoes that field, before any database is touched.
        If Result <> "SUCCESS" Then
            '섭 에러인경우 - SMARTCS CHECK 및 기타 에러를 못가져온 에러는 SERVER에서 발생
            dr = dt.NewRow
            dr("RESULT") = "FAIL"
            dr("MSG") = "WS150327_001"
            dr("DATA") = Result
            dt.Rows.Add(dr)
            Return dt
        End If

        Dim CFConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.SMARTconnStr) '보안처리
        Dim CFC As OleDb.OleDbCommand
        Dim CFR As OleDb.OleDbDataReader
        Dim IN_OK As Boolean = True
        Dim Hos_Key As String = ""
        Dim Hos_Key2 As String = ""
        Dim Hos_Key3 As String = ""
        Dim Hos_IP As String = ""
        Dim Hos_Port As String = ""
        Dim Hos_ID As String = ""
        Dim Hos_PW As String = ""
        Dim PassLevel As Integer
        Dim LoginCount As Integer
        Dim HCMD_Text As String

        Try
            CFConn.Open()
            CFC = CFConn.CreateCommand()
            ' OleDb binds ? placeholders by position, so this query takes exactly one parameter;
            ' the join needs the SmartSetUp and LeeHospital rows to agree on both the hospital ID
            ' and the business number.
            HCMD_Text = "SELECT B.* " & _
                                " FROM SmartSetUp A ,Ipcheck.dbo.LeeHospital B WHERE " & _
                                "A.Hos_ID=? AND " & _
                                "A.HOS_ID = B.Hos_ID AND A.사업자번호 = B.Hos_Co"
            CFC.CommandText = HCMD_Text
            CFC.Parameters.AddWithValue("Hos_ID", YOBUN.ToUpper)
            CFR = CFC.ExecuteReader
            If CFR.Read() Then
                ' Only this one Hos_ID can go further. It gets a status row and its Hos_Key2 when
                ' VIP인증 succeeds, or a FAIL row and an immediate return otherwise, and every other
                ' hospital is refused with PF150403_006; the status row stays in the table while
                ' processing continues.
                If CFR("Hos_ID") = "A31300187" Then
                    'VIP인증문자전송 - VIP
                    If VIP인증(YOBUN, 메세지) = True Then
                        dr = dt.NewRow
                        dr("RESULT") = "VIP인증문자 전송중"
                        dr("MSG") = "WS150403_051"
                        dr("DATA") = 메세지
                        dt.Rows.Add(dr)
                        Hos_Key2 = util.NullToStr(CFR("Hos_Key2"))
                    Else
                        dr = dt.NewRow
                        dr("RESULT") = "FAIL"      '인증문자 전송중 에러
                        dr("MSG") = "PF150403_001"
                        dr("DATA") = 메세지
                        dt.Rows.Add(dr)
                        Return dt
                    End If
                Else
                    dr = dt.NewRow   'VIP가 아닌경우 - 인증문자 바로
                    dr("RESULT") = "FAIL"
                    dr("MSG") = "PF150403_006"
                    dr("DATA") = "VIP 인증 대상이 아닙니다 : " & YOBUN
                    dt.Rows.Add(dr)
                    Return dt
                End If
                Hos_IP = CFR("Hos_IP").ToString.ToUpper
                Hos_IP = util.STRT(Hos_IP, "NETWORK  :", "")
                Hos_Port = CFR("Hos_Port").ToString.ToUpper
                Hos_ID = CFR("Hos_ID").ToString.ToUpper
                Hos_PW = CStr(CFR("Hos_PW"))
                공통DB연결 = "PROVIDER=SQLNCLI;DATA SOURCE=" & Hos_IP & "," & Hos_Port & ";INITIAL CATALOG=dr;uid=" & Hos_ID & ";password=" & FEncry.F디코드(Hos_PW)
                ' CInt throws on a null LoginCount, which lands in the Catch below as
                ' WS150327_002, whereas PassLevel goes through util.NullToNum first.
                LoginCount = CInt(CFR("LoginCount"))
                PassLevel = System.Convert.ToInt32(util.NullToNum(CFR("PassLevel")))
                '---------------------------------------------------------------------------
                CFR.Close()
                If IN_OK = True Then
                    ' The reader was closed first because an open OleDbDataReader keeps the
                    ' connection busy; clearing the Hos_ID parameter left from the SELECT keeps
                    ' the positional list matched to the two ? marks below, Conn first and Hos_ID
                    ' second.
                    CFC.Parameters.Clear()
                    CFC.CommandText = "UPDATE LeeHospital" & _
                                        " SET LastDate='" & Format(Now, "yyyy-MM-dd") & "' ," & _
                                        "Conn = ? ," & _
                                        "LoginCount=" & LoginCount & _
                                        " WHERE Hos_ID = ?"
                    ' Because + binds tighter than &, PassLevel + 1 is added before concatenation:
                    ' xID "kim" with PassLevel 2 stores "KIM-3".
                    CFC.Parameters.AddWithValue("Conn", xID.ToUpper & "-" & PassLevel + 1)
                    CFC.Parameters.AddWithValue("Hos_ID", Hos_ID)
                    CFC.ExecuteNonQuery()
                End If
            Else
                CFR.Close()
                dr = dt.NewRow
                dr("RESULT") = "FAIL"
                dr("MSG") = "WS150327_003"
                dr("DATA") = ""
                dt.Rows.Add(dr)

                Return dt
            End If
        Catch ex As Exception
            DB에러리포트(YOBUN, xID, "WS Error-2015320-1-!" & ex.Message)
            dr = dt.NewRow
            dr("RESULT") = "FAIL"
            dr("MSG") = "WS150327_002"
            dr("DATA") = ex.Message
            dt.Rows.Add(dr)
            Return dt
        Finally
            ' Finally runs on every exit from the Try, including the Returns above, so the SMART
            ' connection is closed before the host database is opened.
            CFConn.Close()
        End Try

        Dim HConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)
        Try
            HCMD_Text = "SELECT 차단종료일 FROM ERPDATE WHERE erpname=? AND SITE=?"
            ' strChk is the CPU value passed through util.STRT with YOBUN and an empty string, and
            ' it is then looked up in the UtilWebService phone arrays.
            Dim strChk As String = util.STRT(CPU, YOBUN, "")
            Dim 교육사업자번호 As Boolean = Array.IndexOf(UtilWebService.a직원전화, strChk) > -1
            ' And, not AndAlso, evaluates both sides; Hos_IP is the value read from LeeHospital
            ' above, so this flag needs strChk in a엠파크전화 and Hos_IP absent from a우리서버.
            Dim 언스트사업자번호 As Boolean = Array.IndexOf(UtilWebService.a엠파크전화, strChk) > -1 And Array.IndexOf(UtilWebService.a우리서버, Hos_IP) = -1
            Dim 토탈DB체크 As Boolean = (교육사업자번호 Or 언스트사업자번호) And _
                                       Not (YOBUN = "S11831056") And _
                                       Not (YOBUN = "S11150967") And _
                                       Not (YOBUN = "S13830030")
            HConn.Open()
            Dim HDA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(HCMD_Text, HConn)
            ' Parameters bind in order: CPU for erpname, then Hos_Key2 passed through util.STRT
            ' against "미사용"; Hos_Key2 is set only in the VIP branch, the sole path that reaches
            ' this point.
            HDA.SelectCommand.Parameters.AddWithValue("erpname", CPU)
            HDA.SelectCommand.Parameters.AddWithValue("SITE", util.STRT(Hos_Key2, "미사용", ""))
            Dim Hdt As DataTable = New DataTable
            HDA.Fill(Hdt)
            ' The ElseIf chain picks one outcome. S11212345 skips every check, 토탈DB체크 adds a FAIL
            ' row yet carries on, a missing row or a blank 차단종료일 fails and returns, and a past
            ' date fails unless YOBUN is S11111111.
            If YOBUN = "S11212345" Then
                '닥터넷성능테스트용 사업자번호
            ElseIf 토탈DB체크 = True Then
                dr = dt.NewRow
                dr("RESULT") = "FAIL"
                dr("MSG") = "PF171027_003" '교육용계정
                dr("DATA") = "lantezo 교육용 ID 로 접속했습니다"
                dt.Rows.Add(dr)
            ElseIf Hdt.Rows.Count = 0 Then
                dr = dt.NewRow
                dr("RESULT") = "FAIL"
                dr("MSG") = "PF171027_001"
                dr("DATA") = "경과일 초과 : 기준일자가 없습니다."
                dt.Rows.Add(dr)
                Return dt
            ElseIf Hdt.Rows(0)("차단종료일").ToString.Trim = "" Then
                dr = dt.NewRow
                dr("RESULT") = "FAIL"
                dr("MSG") = "PF171027_001"
                dr("DATA") = "경과일 초과 : 값이 입력 되지 않았습니다."
                dt.Rows.Add(dr)
                Return dt
            ElseIf util.DTOC4(Today, False) > Hdt.Rows(0)("차단종료일") And Not (YOBUN = "S11111111") Then
                dr = dt.NewRow
                dr("RESULT") = "FAIL"
                dr("MSG") = "PF171027_001"
                dr("DATA") = "경과일 초과"
                dt.Rows.Add(dr)
                Return dt
            ElseIf util.DTOC4(Today, False) > Hdt.Rows(0)("차단종료일") Then
                dr = dt.NewRow
                dr("RESULT") = "SUCCESS"
                dr("MSG") = "경과일 초과 경과일자 : " & Hdt.Rows(0)("차단종료일")
                dr("DATA") = ""
                dt.Rows.Add(dr)
            End If

            ' The counter is bumped whenever an ERPDATE row was found, including the bypass,
            ' 토탈DB체크 and S11111111 cases that did not return; it matches on YOBUN, the upper-cased
            ' xID and the date just read.
            If Hdt.Rows.Count > 0 Then
                CFC = HConn.CreateCommand
                CFC.CommandText = "UPDATE ERPDATE SET COUNT = COUNT +1 WHERE erpname=? AND SITE=? AND 차단종료일=?"
                CFC.Parameters.AddWithValue("erpname", YOBUN)
                CFC.Parameters.AddWithValue("SITE", xID.ToUpper)
                CFC.Parameters.AddWithValue("차단종료일", Hdt.Rows(0)("차단종료일"))
                CFC.ExecuteNonQuery()
            End If

        Catch ex As Exception
            DB에러리포트(YOBUN, xID, "WS Error-2015420-1-!" & ex.Message)
            dr = dt.NewRow
            dr("RESULT") = "FAIL"
            dr("MSG") = "WS150327_004"
            dr("DATA") = ex.Message & vbCrLf & HCMD_Text
            dt.Rows.Add(dr)
            Return dt
        Finally
            HConn.Close()
        End Try

        Dim _Dr_Web As Dr_Web
        _Dr_Web = New Dr_Web

        _Dr_Web.ConnStr = 공통DB연결
        _Dr_Web.xID = xID
        _Dr_Web.xPASSWORD = xPass
        _Dr_Web.xCPU = CPU

        _Dr_Web.ini = New Dr_ini_Web
        _Dr_Web.Conn = New OleDb.OleDbConnection(_Dr_Web.ConnStr)
        ' ParamConn refers to the same connection object as Conn, so both share one open
        ' connection.
        _Dr_Web.ParamConn = _Dr_Web.Conn

        ' Open sits outside any Try, so a failure here propagates out of dtLogin150327 instead of
        ' becoming a FAIL row.
        _Dr_Web.Conn.Open()

        메세지 = _Dr_Web.ini.F공통처리초기화읽기(_Dr_Web)
        ' F공통처리초기화읽기 signals success with an empty message; on failure the connection is closed
        ' here because the later Finally does not cover this return.
        If 메세지 = "" Then
            dr = dt.NewRow
            dr("RESULT") = "SUCCESS"
            dr("MSG") = _Dr_Web.xPassLevel
            dr("DATA") = _Dr_Web.profile
            dt.Rows.Add(dr)
        Else
            dr = dt.NewRow
            dr("RESULT") = "FAIL"
            dr("MSG") = "PF150601_006"
            dr("DATA") = 메세지
            dt.Rows.Add(dr)
            _Dr_Web.Conn.Close()
            Return dt
        End If
        Try
            '******************************************************************
            ' 같은 컴퓨터에서 로그인시 작업정보
            '******************************************************************
            CFC = _Dr_Web.Conn.CreateCommand
            ' When ChkPass passes, this login writes a fresh 로그인체크 row under ID 'remote' and takes
            ' its timestamp as svTODAY; an insert failure is only reported, and svTODAY is then
            ' left unchanged.
            If _Dr_Web.ChkPass("로그인군확인", 64, "") = True Then '이경우ID는 서버에서 부여
                HCMD_Text = "INSERT INTO AutoCheck ( ID , ProcJob , Time ) " & _
                       " VALUES ('remote', '로그인체크' ,'" & util.DTOC(Now, False, 0) & "')"
                Try
                    CFC.CommandText = HCMD_Text
                    CFC.ExecuteNonQuery()
                    _Dr_Web.svTODAY = util.DTOC(Now, False, 0)
                Catch ex As Exception
                    DB에러리포트(_Dr_Web, "WS Error-2015320-5-1!" & ex.Message)
                End Try
            Else
                '작성 같은 로그인군이면 첫로그인이 더많거나 같다
                HCMD_Text = "SELECT MAX(TIME) FROM AutoCheck WHERE ProcJob='로그인체크' GROUP BY ProcJob "
                ' Otherwise the latest 로그인체크 time must exist and equal today's util.DTOC stamp
                ' exactly, which depends on the stored Time using the format that the insert
                ' branch writes.
                CFC.CommandText = HCMD_Text
                _Dr_Web.svTODAY = util.NullToStr(CFC.ExecuteScalar)
                If _Dr_Web.svTODAY = "" Then
                    dr = dt.NewRow
                    dr("RESULT") = "FAIL"
                    dr("MSG") = "PF150403_005"
                    dr("DATA") = "먼저 로그인한 사업자가 없습니다."
                    dt.Rows.Add(dr)
                    Return dt
                ElseIf _Dr_Web.svTODAY <> util.DTOC(Now, False, 0) Then
                    '경과일 초과
                    dr = dt.NewRow
                    dr("RESULT") = "FAIL"
                    dr("MSG") = "PF150601_007"
                    dr("DATA") = "먼저 로그인한 사업자의 작업일자와 오늘 날짜가 다릅니다."
                    dt.Rows.Add(dr)
                    Return dt

                End If
            End If

            '**************************************************************************
            ' 로그인시 작업DB 의 autocheck를 체크해서 같은경로로 login한 환자들간의 시간 체크
            ' 다른경로 로그인 에러
            '**************************************************************************
            HCMD_Text = "DELETE FROM AutoCheck WHERE ID=?"
            ' CFC holds no earlier parameters, so ID is its only one; only rows for this xID are
            ' removed, and the 'remote' row inserted above stays unless xID is 'remote'.
            CFC.CommandText = HCMD_Text
            CFC.Parameters.AddWithValue("ID", _Dr_Web.xID)
            CFC.ExecuteNonQuery()

            '******************************************************************
            ' 로그인한 JOBID 를 ID와 관련해서 서버에 기록
            '******************************************************************
            MainUt.F작업로그기록WEB(_Dr_Web.Conn, _Dr_Web.xID, "로그인", "WEB", False)

        Catch ex As Exception
            ' Failures in this block are reported but add no FAIL row, so the method still appends
            ' mapping rows and the final token.
            DB에러리포트(YOBUN, xID, "WS Error-2015320-5-!" & ex.Message)
        Finally
            _Dr_Web.Conn.Close()
        End Try
        '******************************************************************
        ' OCS에 사용하는 SQL문에서 사용하는 자리수 만큼 추출후 길이가
        ' 맞지않는 환자ID를 추가 - OCSDB가 받는 파라메터 길이에는 제한이 없다.
        '******************************************************************
        Dim P_USERID As String = ""
        Dim sCOLID As String = ""

        _Dr_Web.ini.dt.DefaultView.Sort = "배열"
        For idx As Integer = 0 To _Dr_Web.ini.dt.DefaultView.Count - 1
            Dim dr어공 As DataRowView = _Dr_Web.ini.dt.DefaultView(idx)
            sCOLID = util.NullToStr(dr어공("배열")).TrimEnd
            P_USERID = util.NullToStr(dr어공("환자ID")).TrimEnd
            If sCOLID <> "" AndAlso sCOLID.Length > 0 AndAlso P_USERID.Length > 0 Then

                ' A mapping applies when util.drAT gives 0 for "*" in 사용자ID, or when 사용자ID ends
                ' with "-" plus xID: for xID "KIM", "A*-KIM" passes because its last four
                ' characters are "-KIM". The suffix test uses xID in its received case.
                If util.drAT("*", CStr(dr어공("사용자ID")), False) = 0 _
                OrElse util.drRIGHT(CStr(dr어공("사용자ID")), xID.Length + 1) = "-" & xID Then
                    dr = dt.NewRow
                    dr("RESULT") = "SUCCESS"
                    dr("MSG") = sCOLID
                    dr("DATA") = P_USERID
                    dt.Rows.Add(dr)
                End If
            End If
            dr어공 = Nothing
        Next

        ' The token is the FEncry.F암호걸기 result for YOBUN, the upper-cased xID and the upper-cased
        ' password joined by tabs, and this row is always appended last on every path that reaches
        ' the end.
        StrMade = FEncry.F암호걸기(YOBUN & vbTab & xID.ToUpper & vbTab & xPass.ToUpper, False)
        dr = dt.NewRow
        dr("RESULT") = "SUCCESS"
        dr("MSG") = "WS150327_007"
        dr("DATA") = StrMade
        dt.Rows.Add(dr)
        Return dt
    End Function
End Module
