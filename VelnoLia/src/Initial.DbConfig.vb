Partial Module Initial

    Public Sub GetDBconfig(ByVal c키락번호 As String)
        '디비정보와 기초환경설정을 init하여 config에 로딩시킨다.

        x초기화프로세스 = "시작"
        ' Gita2 supplies one setting table per group, and the loop below reads from it. Column 2
        ' of each row holds the setting key, which is added to x개별환경리스트.
        Dim s As New Gita2
        x개별환경리스트 = New ArrayList
        ' Cases 0 to 9 run in order. The three print groups come from the same loader, called with
        ' "1", "2" and "3".
        For i As Integer = 0 To 9
            Dim ar As Object(,)
            Select Case i
                Case 0
                    ar = s.LoadGita2_인쇄환경("1")
                Case 1
                    ar = s.LoadGita2_인쇄환경("2")
                Case 2
                    ar = s.LoadGita2_인쇄환경("3")
                Case 3
                    ar = s.LoadGita5_거래처환경()
                Case 4
                    ar = s.LoadGita6_품목처리법()
                Case 5
                    ar = s.LoadGita8_개별처리환경()
                Case 6
                    ar = s.LoadGita9_전표환경()
                Case 7
                    ar = s.LoadGita7_공통처리사항()
                Case 8
                    ar = s.LoadGita10_스마트폰환경()
                Case 9
                    ar = s.LoadGita11_온라인주문환경()
            End Select
            ' Every row of the returned two-dimensional array adds one key, and GetUpperBound(0)
            ' is the last row index.
            For j As Integer = 0 To ar.GetUpperBound(0)
                x개별환경리스트.Add(ar(j, 2))
            Next j
        Next i

        ' Runs 101 times and adds three zero-padded keys on each pass. For example, i = 7 adds
        ' "CommFilterNeo2007", "CommFilterNeo07" and "코드생성기007".
        For i As Integer = 0 To 100
            x개별환경리스트.Add("CommFilterNeo2" & util.STRZERO(i, 3))
            x개별환경리스트.Add("CommFilterNeo" & util.STRZERO(i, 2))
            x개별환경리스트.Add("코드생성기" & util.STRZERO(i, 3))
        Next i
        x개별환경리스트.Add("부가세처리")
        x개별환경리스트.Add("임시재고담당자")
        x개별환경리스트.Add("호수보기처리")

        x개별환경리스트.Add("사용하지않음")
        ' Sorts the list in place only after every key, fixed ones included, has been added.
        x개별환경리스트.Sort()

        x초기화프로세스 = "CFG파일에서 기본DB정보 구하기"
        ' When the CFG file is missing, XDB becomes empty and the backup restore below runs. When
        ' the file exists but the read throws, the exception is swallowed and XDB keeps whatever
        ' value it already had.
        If System.IO.File.Exists(XDIR & "lormelia.CFG") Then
            Try
                XDB = cfgRead("DB", "", "")
            Catch ex As Exception
            End Try
        Else
            XDB = ""
        End If

        x초기화프로세스 = "초기화 DB 정보체크 : " & XDB

        ' An empty database choice means no usable configuration, so the code tries to restore one
        ' of the weekly backup copies kept in the CONFIG folder.
        If XDB.Trim.Length = 0 Then
            x초기화프로세스 = "CONFIG폴더에서 샘플파일을 복사하기"
            '#### 요기서 최근 7개의 파일을 순차적으로 읽어서, 복원시도한다.

            Dim SecFolder As System.IO.DirectoryInfo
            ' The CONFIG folder sits under the program's startup path and is created if absent, so
            ' the folder lookups below always have a folder to search.
            SecFolder = New System.IO.DirectoryInfo(Application.StartupPath & "\CONFIG")

            If SecFolder.Exists = False Then
                SecFolder.Create()
            End If

            Dim sIniFile As String
            Dim sManager As String = ""
            Dim iniReader As Dr_ini

            Dim bRecoverOK As Boolean

            ' Goes back from today through the last seven days. The backup name ends with the
            ' weekday number (Sunday is 0). On a Wednesday, i = 0 gives 사본3, i = 3 gives 사본0 and i
            ' = 4 wraps to 사본6.
            For i As Integer = 0 To 6
                sIniFile = SecFolder.FullName & "\사본" & System.DateTime.Today.AddDays(-(i)).DayOfWeek
                If System.IO.File.Exists(sIniFile) Then
                    iniReader = New Dr_ini(sIniFile)
                    Try
                        ' A backup that cannot be read counts as having an empty manager value, so
                        ' it is skipped and not allowed to stop startup.
                        sManager = iniReader.Read("GENERAL", "MANEGER", "")
                    Catch ex As Exception
                        sManager = ""
                    End Try
                    ' A copy is accepted only if its GENERAL/MANEGER value has at least three
                    ' characters after trimming. The first such copy, the most recent one, wins
                    ' and ends the loop.
                    If sManager.Trim.Length >= 3 Then

                        ' Overwrites the main CFG file with the chosen backup. ini is set to
                        ' Nothing before XDB is read again from the restored file.
                        System.IO.File.Copy(sIniFile, XDIR & "LORMELIA.CFG", True)
                        bRecoverOK = True
                        ini = Nothing
                        Try
                            XDB = cfgRead("DB", "", "")
                        Catch ex As Exception
                        End Try
                        ' The label passed here uses the number of days back (i), not the weekday
                        ' suffix of the file.
                        SIGN("사본" & i, 1, , True, False, True)
                        Exit For
                    End If
                End If
            Next i

            ' A smart-server install stores its own DB value and returns before the failure
            ' message. This happens even when no backup was restored.
            If x스마트서버 = True Then
                XDB = "스마트서버"
                cfg("DB", XDB)
                x초기화프로세스 = ""
                Exit Sub
            End If

            ' With no backup restored, the user is told the connection failed and End terminates
            ' the whole process.
            If bRecoverOK = False Then
                MsgBox("기초환경셋팅에서 데이터베이스 연결에 실패하였습니다." & vbCr & _
               "담당자와 상의하시기 바랍니다.", MsgBoxStyle.Critical, "디비설정 실패")
                x초기화프로세스 = ""
                End
            End If
        End If

        ' Smart-server installs always leave at this point. They never build a connection string
        ' or load base settings.
        If x스마트서버 = True Then
            XDB = "DRNETCP"
            cfg("DB", XDB)
            x초기화프로세스 = ""
            Exit Sub
        End If

        If XDB = "DRNETVPN" Then       ' 2014.05.13.추가
            x초기화프로세스 = "가상사설네트워크 초기화"
            XDBDIR = cfgRead("DBDIR", "", "")  ' 소장처폴더
            XDB_IP = STRT(cfgRead("DBDIR_IP", "", "").ToUpper, "#", "") ' 소장처IP

            x초기화프로세스 = "가상사설네트워크 DBEXCUTE (Alias) = " & XDBDIR

            If XDBDIR = "" Then
                MsgBox("설정에서 DB경로가 존재하지않습니다!")
            Else
                ' Ensures a trailing backslash so that the folder can be split into host and rest
                ' below.
                If drRIGHT(XDBDIR, 1) <> "\" Then
                    XDBDIR = XDBDIR & "\"
                End If
            End If

            ' DB저장폴더 IP(center)에대하여
            If drLEFT(XDBDIR, 2) = "\\" Then
                ' For a UNC path such as "\\SERVER\share\db\", text from the third character is
                ' split on "\" and the first part, "SERVER", is taken as the host. 뒷단 then becomes
                ' "\share\db\".
                Dim center = drSPLIT(util.SUBS(XDBDIR, 3, 10000000), "\", 2, 1000)(0)
                Dim 뒷단 = STRT(XDBDIR, "\" & center, "")

                ' 2015.09.29 IP Ping 체크 추가
                Try
                    ' If the host answers, ALIAS is stored with the host replaced by its resolved
                    ' address. If it does not, the configured IP becomes the database path. Ping
                    ' errors are swallowed, and XDBDIR is left as it was.
                    If URL_PingTest(center) = True Then
                        cfg("ALIAS", "Integrated Security=SSPI;PERSIST SECURITY INFO=FALSE;Initial Catalog=;Data Source=" & URL2IP(center) & 뒷단)
                    Else
                        MsgBox("중앙 PC[" & XDBDIR & "]에 대한 응답이 없습니다." & vbCrLf & vbCrLf & " ==> " & _
                              XDB_IP & vbCrLf & vbCrLf & "대체 주소로 다시 연결을 시도합니다.", MsgBoxStyle.Information, "중앙 PC 응답 없음!")
                        XDBDIR = XDB_IP
                    End If
                Catch
                End Try
            End If


            Dim str As String
            ' Builds the Jet (Access) connection string from whichever path survived the checks
            ' above.
            str = "PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" + XDBDIR + ";Persist Security Info=False"

            config.ConnStr = str
            config.dt_drconfig = New DataTable()
            ' Settings from the home web service are fetched only when is호스트OK is set. Otherwise
            ' dt_drconfig stays an empty table.
            If is호스트OK = True Then
                config.dt_drconfig = UtilWebService.QryHome("qryHomeConfig", True)
            End If

        ElseIf XDB = "DRNETCN" Then       ' 2014.08.21.추가
            x초기화프로세스 = "brideno 초기화"

            XDBSOURCE = cfgRead("DBAS", "", "") ' 소스데이타
            XDBDATABAS = cfgRead("DBDB", "", "") ' 데이타베이스
            XDBID = cfgRead("DBID", "", "")     ' 아이디
            XDBPWD = cfgRead("DBPW", "", "")     '패스워드

            x초기화프로세스 = "brideno CONNECTION = " & XDBSOURCE & "->" & XDBDATABAS


            ' The stored password is encrypted and is decoded only while the Oracle connection
            ' string is built.
            config.ConnStr = "Provider=OraOLEDB.Oracle;Persist Security Info=False;" & _
              "Data Source=" + XDBSOURCE + ";User ID=" + XDBDATABAS + ";Password=" + _
                   XDBID + "" + FEncry.F디코드(XDBPWD) ' 패스워드가암호화되어있음

        Else

            x초기화프로세스 = "SQL 환경"

            ' The "#" characters are stripped from the server name and IP, which are also
            ' upper-cased. The upper-casing is why the name comparisons below use upper-case
            ' literals.
            XDBSOURCE = STRT(cfgRead("DBAS", "", "").ToUpper, "#", "")     ' 소스데이타
            XDB_IP = STRT(cfgRead("DBAS_IP", "", "").ToUpper, "#", "")     ' 소스데이타(IP)
            XDBDATABAS = cfgRead("DBDB", "", "").ToUpper   ' 데이타베이스
            XDBID = cfgRead("DBID", "", "").ToUpper     ' 아이디
            XDBPWD = cfgRead("DBPW", "", "")      '패스워드

            Dim 대표ID, 공지내용 As String

            If is호스트OK = True Then
                대표ID = ""
                공지내용 = ""
                config.dt_drconfig = New DataTable()
                config.dt_drconfig = UtilWebService.QryHome("qryHomeConfig", True)

                ' Notice rows are looked up by BW_HOME_CODE through the table's default view. The
                ' filter is reset afterward so that later users of the view see every row.
                If config.dt_drconfig.Rows.Count > 0 Then    ' 정보가 있을 경우에만
                    Dim dv As DataView = config.dt_drconfig.DefaultView

                    dv.RowFilter = "BW_HOME_CODE = '대표ID'"
                    If dv.Count > 0 Then 대표ID = dv.Item(0).Item("BW_HOME_LINE")

                    dv.RowFilter = "BW_HOME_CODE = 'NOTICE'"
                    If dv.Count > 0 Then
                        공지내용 = dv.Item(0).Item("BW_HOME_LINE")
                        공지내용 = STRT(공지내용, "<BR>", vbLf)
                        공지내용 = STRT(공지내용, vbCrLf, vbLf)
                    End If
                    ' The program ends after showing the notice only when 대표ID contains "SQL" and
                    ' the server is one of the listed names. Because "CLOUD-HOST" appears in
                    ' several terms, that name alone is enough to match.
                    If (drAT("SQL", 대표ID, False) > 0 AndAlso XDBSOURCE = "DRNT035") Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso XDBSOURCE = "DRNT115") Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso XDBSOURCE = "DRNT116") Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso XDBSOURCE = "DRNT638") Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso (XDBSOURCE = "0000-0151" Or XDBSOURCE = "CLOUD-HOST")) Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso (XDBSOURCE = "0000-0152" Or XDBSOURCE = "CLOUD-HOST")) Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso (XDBSOURCE = "0000-0150" Or XDBSOURCE = "CLOUD-HOST")) Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso (XDBSOURCE = "0000-0156" Or XDBSOURCE = "CLOUD-HOST")) Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso (XDBSOURCE = "0000-0155" Or XDBSOURCE = "CLOUD-HOST")) Or _
                       (drAT("SQL", 대표ID, False) > 0 AndAlso (XDBSOURCE = "0000-0154" Or XDBSOURCE = "CLOUD-HOST")) Then
                        MsgBox(공지내용, MsgBoxStyle.Information, "서비스센터가 이전되었습니다.!")
                        End
                    End If
                    dv.RowFilter = Nothing
                    dv = Nothing

                End If
            End If

            x초기화프로세스 = "config.ConnStr = " & XDBSOURCE & "->" & XDBDATABAS

            Try
                ' If the server does not answer, known names and addresses are mapped to a short
                ' name. Any other server falls back to the configured IP.
                If URL_PingTest(XDBSOURCE) = False Then
                    MsgBox("서버 PC[" & XDBSOURCE & "]에 대한 응답이 없습니다." & vbCrLf & vbCrLf & " ==>  " & _
                             XDB_IP & vbCrLf & vbCrLf & "대체 주소로 다시 연결을 시도합니다.", MsgBoxStyle.Information, "서버 PC 응답 없음!")

                    If XDBSOURCE = "203.0.113.200" Then
                        XDBSOURCE = "DR01"
                    ElseIf XDBSOURCE = "DR01.HOST.EXAMPLE" Then
                        XDBSOURCE = "DR01"
                    ElseIf XDBSOURCE = "203.0.113.201" Then
                        XDBSOURCE = "DR8"
                    ElseIf XDBSOURCE = "DR8.HOST.EXAMPLE" Then
                        XDBSOURCE = "DR8"
                    ElseIf XDBSOURCE = "203.0.113.202" Then
                        XDBSOURCE = "DR9"
                    ElseIf XDBSOURCE = "DR9.HOST.EXAMPLE" Then
                        XDBSOURCE = "DR9"
                    Else
                        XDBSOURCE = XDB_IP
                    End If

                    ' A second failed ping leads to the port notice only when an IP is configured
                    ' and the server name is one of the four listed names.
                    If URL_PingTest(XDBSOURCE) = False Then
                        If XDB_IP.Trim.Length > 0 Then
                            Dim 클라우드n As Boolean
                            클라우드n = (XDBSOURCE = "0000-0150" Or XDBSOURCE = "0000-0151" Or XDBSOURCE = "0000-0152" Or XDBSOURCE = "0000-0153")
                            If 클라우드n Then
                                Dim 결과 As MsgBoxResult = MsgBox("서버의 SQL포트가 열려있지 않으면 SQL서버에" & vbLf & _
                                                                  "연결할 수 없으므로, 관리자 Remote를 하실 수 없습니다." & vbLf & vbLf & _
                                                                  "공유기 또는 서버의 TCP 포트 : 14330, 7150, 7151," & vbLf & _
                                                                  "7152, 7153, 7154, 7155, 7156, 7157 을 열어주시기 바랍니다." & vbLf & vbLf & _
                                                                  "지금   쪽지를 보내시겠습니까?  지금 당장 쪽지를 보내시면," & vbLf & _
                                                                  "고객센터에서 신속한 조치를 취해 드릴 것입니다", _
                                                  MsgBoxStyle.YesNo, "서버 SQL포트 닫혀있음!")
                                ' The inquiry is sent only if the user answers Yes and types a
                                ' non-blank message. The server, database and message are joined
                                ' with "<br>".
                                If 결과 = MsgBoxResult.Yes Then
                                    Dim sMsg As String = ""
                                    sMsg = InputBox("문의내용을 입력해주세요" & vbCrLf & "신속한 답변을 받으실 수 있습니다", "", "",
                                                    -1, -1)

                                    Dim sURL As String = XDBSOURCE & "<br>" & XDBDATABAS & "<br>" & sMsg

                                    If sMsg.Trim <> "" Then
                                        MainUt.F서비스센터문자발송("01000000001", sURL, "", "", "서버 PORT포트가 닫혀있음!", True)
                                        MainUt.F서비스센터문자발송("01000000002", sURL, "", "", "서버 PORT포트가 닫혀있음!", True)
                                        MainUt.F서비스센터문자발송("01000000003", sURL, "", "", "서버 PORT포트가 닫혀있음!", True)
                                        MsgBox("쪽지 전송 완료! 고객센터에서 신속한 조치를 취해드릴 것입니다!", MsgBoxStyle.Information, "문의사항 전송 안내!")
                                    End If
                                End If
                                ' Returns without a connection string and skips base-settings
                                ' loading, whatever the user chose.
                                x초기화프로세스 = ""
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Catch
            End Try

            Dim 전자문서ID As String = XDBID
            Dim PWD As String = ""
            ' The configured ID goes through ID클라우드 before being used as the user ID in both
            ' connection strings below.
            LOGO2015.ID클라우드(전자문서ID, PWD, XDBSOURCE)

            ' ConnStr and ConnStrSQL carry the same server, database, user and decoded password,
            ' and differ only in the OLE DB provider.
            config.ConnStr = "Provider=SQLOLEDB.1;Persist Security Info=True;Data Source=" & XDBSOURCE & _
          ";Initial Catalog=" & XDBDATABAS & ";User ID=" & 전자문서ID & ";Password=" & FEncry.F디코드(XDBPWD)

            config.ConnStrSQL = "Provider=SQLNCLI10;Persist Security Info=True;Data Source=" & XDBSOURCE & _
          ";Initial Catalog=" & XDBDATABAS & ";User ID=" & 전자문서ID & ";Password=" & FEncry.F디코드(XDBPWD)

            x초기화프로세스 = "체크클라우드사용자기능중단 임시"
            ' Sets x클라우드사용자, which later decides whether a base-settings failure opens the Recover
            ' dialog.
            x클라우드사용자 = MainUt.F임대서버만료체크()

        End If

        '============ 기초환경 처리 ======================
        Try
            x초기화프로세스 = "기초환경 셋팅"
            ' If the base settings cannot be read, the user chooses between the DB setup dialog
            ' (Yes) and restoring from CONFIG (No). LoadCfg runs after either choice.
            If Not ini.F공통처리초기화읽기("", False) Then
                '환경설정에서 디비접속이 정상적으로 이루어지지 않아 디비설정창으로 유도하는 기능
                If MsgBox("환경설정에서 데이터베이스 연결에 실패하였습니다." & vbCr & vbCr & _
                          "초기화 설정 화면에서 디비설정을 하시겠습니까?", _
                          MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim j As New DB정보입력
                    j.ShowDialog()
                Else
                    '## 기초환경에서 문제일 경우 CONFIG폴더에서 최근 기초환경 INI kick-off
                    Dim rec As New Recover
                    rec.ShowDialog()
                End If
            End If
            x초기화프로세스 = "CFG파일 초기화"
            LoadCfg(True)
        Catch ex As Exception
            x초기화프로세스 = "CFG파일 초기화"
            ' Any exception in this block is reported. The Recover dialog is offered only to users
            ' who are not flagged as cloud users.
            util.F에러리포트(x초기화프로세스 & vbCr & ex.Message, "리포트", False)
            If x클라우드사용자 = True Then
            Else
                Dim rec As New Recover
                rec.ShowDialog()
            End If
        End Try

        ' Clearing the step label marks the end of initialization, as every early exit above does.
        x초기화프로세스 = ""
    End Sub

End Module
