''' <summary>
''' Checks a web user's login rights and loads the shared settings table for the session. The Dr_Web
''' overload looks the user up in PERMIT10 and copies the permission and profile-derived lock values
''' onto oDr. It then reloads the SYSTEM00 rows into dt, sorted by SORT. When PC-ID authentication
''' is set to 1, it also checks the caller's machine in COMPUTER or registers it there. The
''' connection and connection-string overloads only refill dt, and every overload replaces ap and
''' dt, so the last call wins.
''' </summary>
Public Class Dr_ini_Web
    Dim ap As OleDb.OleDbDataAdapter
    Public dt As DataTable
    Public x지점고정 As Boolean, x사원고정 As Boolean

    Private _FileName As String = "" '프로퍼티
    Public Sub New()

    End Sub
    Public Sub New(ByVal iniFileName As String)

    End Sub

    Public Function F공통처리초기화읽기(ByRef oDr As Dr_Web) As String
        Dim [ReadONLY] As Boolean
        Dim query As String = ""

        Try
            ' With an empty password the Passwd condition is dropped, so the row is matched on ID
            ' alone.
            If oDr.xPASSWORD = "" Then
                query = "SELECT ProgramParam,permit1,profile FROM PERMIT10 WHERE ID=?"
                'permit1 varchar(10)
            Else
                query = "SELECT ProgramParam,permit1,profile FROM PERMIT10 WHERE ID=? AND Passwd=?"
            End If
            ap = New OleDb.OleDbDataAdapter(query, oDr.Conn)
            ' OleDb binds ? parameters by position, so ID must be added before Passwd; both values
            ' are uppercased before matching.
            ap.SelectCommand.Parameters.AddWithValue("@ID", oDr.xID.ToUpper)
            If oDr.xPASSWORD <> "" Then ap.SelectCommand.Parameters.AddWithValue("@Passwd", oDr.xPASSWORD.ToUpper)
            dt = New DataTable
            ap.Fill(dt)
            If dt.Rows.Count > 0 Then  '권한 , 지점 및 사원 고정 
                Dim dr As DataRow = dt.Rows(0)
                oDr.permit1 = dr("permit1")
                oDr.xPassLevel = dr("ProgramParam")
                oDr.profile = util.NullToStr(dr("profile"))
                ' profile is read as three 5-character fields at positions 1, 6 and 11; each is
                ' converted to a number by util.drVAL.
                oDr.x지점고정 = util.drVAL(util.SUBS(oDr.profile, 1, 5), True)
                oDr.x사원고정 = util.drVAL(util.SUBS(oDr.profile, 6, 5), True)
                oDr.x복수공급자고정 = util.drVAL(util.SUBS(oDr.profile, 11, 5), True)
                ' A value of -1 resets 복수공급자 to 0, 0 leaves it unchanged, and any other value is
                ' copied in.
                If oDr.x복수공급자고정 = -1 Then
                    oDr.복수공급자 = 0
                ElseIf oDr.x복수공급자고정 <> 0 Then
                    oDr.복수공급자 = oDr.x복수공급자고정
                End If
                dr = Nothing
            Else
                ' No matching row means the ID or password was rejected; the attempt is logged and
                ' the caller gets "권한없음:" followed by the query text.
                MainUt.F작업로그기록WEB(oDr.Conn, oDr.xID & "  님이 패스워드가 틀립니다. 확인 바랍니다.", "로그인", "", False)
                Return "권한없음:" & query
            End If

            ap = New OleDb.OleDbDataAdapter("select * from SYSTEM00 where ID='' and CMD = '0' and PROGRAM='TMR' ", oDr.Conn)
            dt = New DataTable
            ap.Fill(dt)
            dt.DefaultView.Sort = "SORT"
            oDr.svMAC_PERMIT = Convert.ToInt32(oDr.cfg숫자("사용환경", "PC-ID인증", ""))

            '전산실에서 전화사용
            Dim idT As String = util.STRT(oDr.xCPU, oDr.xWEBID, "")
            '전화기만 사용하는 사원에서 컴퓨터 사용 방지
            Dim 전화기만사용자 As Boolean = Array.IndexOf(UtilWebService.a직원전화, idT) > -1 And oDr.xWEBID <> ""
            ' The machine check runs only when all four conditions hold; phone-only users and ID
            ' 4163 skip it.
            If Not 전화기만사용자 AndAlso oDr.xID <> "4163" AndAlso oDr.svMAC_PERMIT = 1 AndAlso oDr.xCPU.Length > 0 Then
                Dim cmd As OleDb.OleDbCommand = oDr.Conn.CreateCommand
                cmd.CommandText = "SELECT UID FROM COMPUTER WHERE NODE=?"
                cmd.Parameters.AddWithValue("@NODE", oDr.xCPU)
                Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
                ' For an unknown NODE, a row is inserted with a UID generated by RND seeded from
                ' the numeric ID. ReadONLY stays False, so this call still returns "장비등록오류:"
                ' unless the insert itself throws.
                If dr.Read = False Then
                    dr.Close()
                    cmd.CommandText = "insert into COMPUTER (NODE,ID,UID) values (?,?,RND(-(1000000000000000000+?))*10000)"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@NODE", oDr.xCPU)
                    cmd.Parameters.AddWithValue("@ID", oDr.xID)
                    cmd.Parameters.AddWithValue("@SEED", Val(oDr.xID))
                    Try
                        cmd.ExecuteNonQuery()
                    Catch err As Exception
                        Return "장비등록오류:" & err.Message
                    End Try
                Else
                    Dim uid As String = util.NullToStr(dr.Item("UID"))
                    ' Only a UID longer than 2 characters that starts with "RA" lets the login
                    ' pass. Any other stored UID ends in "장비등록오류:".
                    If uid.Length > 2 AndAlso util.drLEFT(uid, 2) = "RA" Then
                        [ReadONLY] = True
                    End If
                    dr.Close()
                End If
                If [ReadONLY] = False Then
                    Return "장비등록오류:"
                End If
            End If
            ' An empty string signals success; every failure path returns a non-empty message.
            Return ""
        Catch ex As Exception
            WS_Util1.DB에러리포트(oDr, "F공통처리초기화읽기:" & ex.Message)
            Return "F공통처리초기화읽기:" & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The caller must pass an already open connection. A failure is reported, not thrown, and
    ''' leaves dt empty.
    ''' </summary>
    Public Sub F공통처리초기화읽기(ByVal conn As OleDb.OleDbConnection)
        ap = New OleDb.OleDbDataAdapter("select * from SYSTEM00 where ID='' and CMD = '0' and PROGRAM='TMR' ", conn)
        dt = New DataTable
        Try
            ap.Fill(dt)
            dt.DefaultView.Sort = "SORT"
        Catch e As Exception
            util.F에러리포트("Web 공통환경설정 공통처리초기화읽기 ini.dt:" & e.Message, "에러", False)
        End Try
    End Sub

    Public Sub F공통처리초기화읽기(ByVal ConnStr As String)
        Dim conn As New OleDb.OleDbConnection(ConnStr)
        Try

            conn.Open()
            ap = New OleDb.OleDbDataAdapter("select * from SYSTEM00 where ID='' and CMD = '0' and PROGRAM='TMR' ", conn)
            dt = New DataTable

            ap.Fill(dt)
            dt.DefaultView.Sort = "SORT"
        Catch e As Exception
            util.F에러리포트("Web 공통환경설정 공통처리초기화읽기 ini.dt:" & e.Message, "에러", False)
        Finally
            ' The connection is opened here and closed in Finally, so it is released even when
            ' Fill fails.
            conn.Close()
        End Try
    End Sub

    Public Function Read(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Return ""
    End Function


    Public Sub WriteDS(ByVal section As String, ByVal key As String, ByVal value As String)

    End Sub


End Class
