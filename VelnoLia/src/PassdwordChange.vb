''' <summary>
''' Changes a user's password in 시스템암호 after matching the ID and the current password. When
''' config.x스마트서버 is set, it first checks the web ID in 인증업체 on the SMART connection, then runs
''' VIP인증 and F스마트서버환경. F스마트서버환경 rebuilds config.ConnStr from the matched row, so the password query
''' then runs on the server that the web ID chose. Failed lookups on both paths add to one counter,
''' and the fourth failure sets DialogResult to Cancel.
''' </summary>
Public Class PassdwordChange
    ''' <summary>
    ''' Counts failures for the whole life of the form, and both bt변경_Click and F스마트서버체크 add to it.
    ''' Because the test is m_Cnt &gt; 3, the fourth failure on either path sets Cancel.
    ''' </summary>
    Private m_Cnt As Integer = 0

    Private Sub bt변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt변경.Click
        Dim cmdTmp As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection

        ' If util.drAT gives a positive result for either the ID or the current password, the
        ' change stops here, before any database work.
        If util.drAT("erplogin", tb아이디.Text, False) > 0 Or util.drAT("erplogin", tb패스워드.Text, False) > 0 Then  'sql injection
            MsgBox("알수없는 오류 2021100711", MsgBoxStyle.Critical)
            tb아이디.Focus()
            Exit Sub
        End If

        If tb아이디.Text = "" Then util.SIGN("사용자아이디를 확인해주세요.", 2, "", True, False, True) : tb아이디.Focus() : Exit Sub
        If tb패스워드.Text = "" Then util.SIGN("비밀번호는 영문자와숫자만 가능합니다", 2, "", True, False, True) : tb패스워드.Focus() : Exit Sub

        '√/7
        tb새패스워드.Text = util.STRT(tb새패스워드.Text, "/7", "")

        ' Both new entries need at least four characters before they are compared, so "abc" fails
        ' here even when it is typed twice.
        If tb새패스워드.Text.Length < 4 Or tb새패스워드확인용.Text.Length < 4 Then util.SIGN("비밀번호는 영문자와숫자 네자리이상으로 입력하세요", 2, "", True, False, True) : tb새패스워드.Focus() : Exit Sub
        If tb새패스워드.Text <> tb새패스워드확인용.Text Then util.SIGN("비밀번호를 확인하세요.", 2, "", True, False, True) : tb새패스워드.Focus() : Exit Sub

        ' The new password is stored in uppercase, and the current password is uppercased in the
        ' lookup too, so "abcd" and "ABCD" count as the same password.
        tb새패스워드.Text = tb새패스워드.Text.ToUpper()

        ' This check runs before the connection opens because F스마트서버환경 replaces config.ConnStr.
        If config.x스마트서버 = True Then
            If F스마트서버체크() = False Then Exit Sub
        End If

        cn = New OleDb.OleDbConnection(config.ConnStr) : cn.Open()
        Try
        cmdTmp = cn.CreateCommand()

        cmdTmp.CommandText = "SELECT 사용자ID FROM 시스템암호 Where 사용자ID = ? AND 패스워드 = ?"
        cmdTmp.Parameters.AddWithValue("@사용자ID", tb아이디.Text)
        cmdTmp.Parameters.AddWithValue("@패스워드", tb패스워드.Text.ToUpper())

        If cmdTmp.ExecuteScalar IsNot Nothing Then
            ' OleDb parameters are positional. The list is cleared so that the UPDATE's two values
            ' follow its ? order: the new password first, then the ID.
            cmdTmp.Parameters.Clear()
            cmdTmp.CommandText = "UPDATE 시스템암호 Set 패스워드 = ? " & " Where 사용자ID = ?"
            cmdTmp.Parameters.AddWithValue("@패스워드", tb새패스워드.Text)
            cmdTmp.Parameters.AddWithValue("@사용자ID", tb아이디.Text)
            cmdTmp.ExecuteNonQuery()
            MainUt.F작업로그기록(cn, tb아이디.Text & " 님", "비밀번호변경", False, "", 0, "로그인창에서")
            util.SIGN("정상 처리 되었습니다", 2, "", True, False, True)
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else  '비번 잘못 입력 
            m_Cnt += 1
            ' Failures one to three only show the count. The fourth failure closes the form with
            ' Cancel.
            If m_Cnt > 3 Then
                util.SIGN("로그인 정보가 일치하지 않습니다.프로그램을 종료합니다.", 2, "", True, False, True)
                DialogResult = Windows.Forms.DialogResult.Cancel : Me.Close()
            Else
                util.SIGN("로그인 정보가 일치하지 않습니다.(" & m_Cnt & ")회", 2, "", True, False, True)
                tb패스워드.Focus()
                Exit Sub
            End If
        End If
        Finally
            cn.Close()
        End Try
    End Sub

    Function F스마트서버체크() As Boolean
        Dim cmdTmp As OleDb.OleDbCommand
        Dim rec As OleDb.OleDbDataReader = Nothing
        Dim cn As New System.Data.OleDb.OleDbConnection(config.SMARTconnStr)

        tbWEBID.Text = tbWEBID.Text.ToUpper()

        If tbWEBID.Text.Length < 4 Then  '최소 4자리이상.
            Me.Cursor = Cursors.Arrow
            util.SIGN("아이디를 확인하세요", 2, "", True, False, True)
            tbWEBID.Focus() : Return False
        End If

        Try
            cn.Open()
            cmdTmp = cn.CreateCommand()
            Dim SQLstr As String
            SQLstr = "SELECT * FROM 인증업체 A WHERE A.WEBID = ?"
            cmdTmp.CommandText = SQLstr
            cmdTmp.Parameters.AddWithValue("@WEBID", tbWEBID.Text.ToUpper())
            rec = cmdTmp.ExecuteReader

            If rec.Read() Then
                ' Only a row whose 사용계약종료 is "Y" goes on to VIP인증 and then F스마트서버환경. If either
                ' returns False the check stops, and the Finally block still closes the reader and
                ' the connection.
                If rec("사용계약종료") = "Y" Then
                    If VIP인증() = False Then Return False
                    If F스마트서버환경(rec) = False Then Return False
                Else
                    MsgBox("계약종료된 웹ID입니다", MsgBoxStyle.Information, tbWEBID.Text)
                    Return False
                End If
            Else
                ' An unknown web ID counts against the same m_Cnt as a wrong password. On the
                ' fourth miss, DialogResult is set to Cancel without a call to Close.
                rec.Close() : m_Cnt += 1
                Me.Cursor = Cursors.Arrow
                If m_Cnt > 3 Then
                    util.SIGN("로그인 정보가 일치하지 않습니다.프로그램을 종료합니다.", 2, "", True, False, True) : DialogResult = Windows.Forms.DialogResult.Cancel
                Else
                    util.SIGN("로그인 정보가 일치하지 않습니다.(" & m_Cnt & ")회", 2, "", True, False, True) : tbWEBID.Focus()
                End If
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            If rec IsNot Nothing Then rec.Close()
            cn.Close()
        End Try

        Return True
    End Function

    Function F스마트서버환경(ByVal rec As OleDb.OleDbDataReader) As Boolean
        Dim 임대서버도메인명 As String

        ' ",1433" is removed so the port is added exactly once below. For example, "DB1,1433"
        ' becomes "DB1", which is then written as "Server=DB1,1433;".
        config.XDBSOURCE = util.STRT(rec("XDBSOURCE").ToString.ToUpper, ",1433", "")
        config.XDBDATABAS = rec("XDBDATABAS").ToString.ToUpper
        config.XDBID = rec("XDBID").ToString.ToUpper
        config.XDBPWD = rec("XDBPWD")

        임대서버도메인명 = config.XDBID
        Dim 클라우드정보 As String = ""

        LOGO2015.ID클라우드(임대서버도메인명, 클라우드정보, config.XDBSOURCE)

        ' ConnStr and ConnStrSQL share the server, database, user and password; only ConnStr
        ' carries the OleDb provider. The uid comes from 임대서버도메인명, which starts as XDBID and is
        ' passed to LOGO2015.ID클라우드 first.
        config.ConnStr = "Provider=SQLNCLI.1;" &
            "Server=" & config.XDBSOURCE & ",1433;" &
            "DataBase=" & config.XDBDATABAS & ";" &
            "uid=" & 임대서버도메인명 & ";" &
            "pwd=" & FEncry.F디코드(config.XDBPWD)

        config.ConnStrSQL = "Server=" & config.XDBSOURCE & ",1433;" &
            "DataBase=" & config.XDBDATABAS & ";" &
            "uid=" & 임대서버도메인명 & ";" &
            "pwd=" & FEncry.F디코드(config.XDBPWD)

        ' The expiry check runs before the Try, so its result decides which message the Catch
        ' block shows.
        Dim 임대서버만료체크 As Boolean = MainUt.F임대서버만료체크()

        Try
            ' Reloads the shared settings over the new connection. Any exception here is reported
            ' and makes the function return False.
            config.ini.F공통처리초기화읽기("", True)
            Call Initial.LoadCfg(True)
        Catch ex As Exception
            util.F에러리포트(config.x초기화프로세스 & ":" & ex.Message, "", False)
            If 임대서버만료체크 = True Then
                If MsgBox("접속중인 지역에서는 사용할수없습니다." + vbCrLf +
                          "해당지역의 내부망관리자(IT부서)에게" + vbCrLf +
                          "인터넷ZERO VPN접속 허용을 요청하세요", MsgBoxStyle.YesNo, "한시적허용") = MsgBoxResult.Yes Then
                    Dim 전화번호 As String = ""
                    전화번호 = InputBox("내부망관리자 전화번호(010-1234-0000)")
                    Dim MESSAGE As String = config.XDBSOURCE & " " & config.XDBDATABAS & " " & 전화번호
                    ' An empty phone entry sends nothing. Otherwise the same message (source,
                    ' database and phone joined by spaces) goes to three service-centre numbers.
                    If 전화번호.Trim <> "" Then
                        MainUt.F서비스센터문자발송("010-0000-0001", MESSAGE, "", "", "인터넷ZERO한시적허용", True)
                        MainUt.F서비스센터문자발송("010-0000-0002", MESSAGE, "", "", "인터넷ZERO한시적허용", True)
                        MainUt.F서비스센터문자발송("010-0000-0000", MESSAGE, "", "", "인터넷ZERO한시적허용", True)
                        MsgBox("관리자의 승인이있을떄까지 본사 IT본부는 별도의 메세지를 받게되고," + vbCrLf + "승인되면 다시사용하실수 있습니다.", MsgBoxStyle.Information, "본사IT부서승인")
                    End If
                End If
            Else
                MsgBox(ex.Message)
            End If

            Return False
        End Try

        Return True
    End Function

    Function VIP인증() As Boolean
        ' This is a text query for UtilWebService.QryHome, so the uppercased web ID goes inside
        ' quotes, with each ' doubled.
        Dim SQLstr As String = "SELECT * FROM 인증업체 A WHERE A.WEBID = '" & tbWEBID.Text.ToUpper().Replace("'", "''") & "'"
        Dim dt As DataTable

        Try
            dt = UtilWebService.QryHome(SQLstr, True)
            If dt.Rows.Count > 0 Then
                Dim val = util.NullToStr(dt.Rows(0)("VIPEXPIRE"))
                ' The test compares text. A VIPEXPIRE that sorts before today's DTOC4 text from
                ' the server clock counts as expired, and an equal value is still valid.
                If val < util.DTOC4(config.x서버시계, False) Then '기간이 지나면,
                    MsgBox("VIP서비스 인증기간이 종료되었습니다,", MsgBoxStyle.Information, "인증기간초과")
                    Return False
                Else
                    Return True
                End If
            Else
                MsgBox("Webservice Login 정보가 조회되지않습니다.", MsgBoxStyle.Information, "알수없는오류")
                Return False
            End If
        Catch ex As Exception
        End Try

        ' This line is reached only when the lookup throws, because the Catch block is empty, so
        ' an error counts as not verified.
        Return False
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim NICE As New NicePhone
        ' Sets NicePhone to its 패스워드해제only mode and then shows it modally.
        NICE.p패스워드해제only = True
        NICE.ShowDialog()
    End Sub
End Class
