Imports System.Data.oleDB
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Runtime.InteropServices
Imports System.Drawing.Font
Imports System.Windows.Forms.ToolBarButton


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Publishes the six top-level menu items through config so code outside this form can reach
    ''' them. It always returns True.
    ''' </summary>
    Function LogoCallStart() As Boolean
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False '폼에서 다른스레드에 익셉션 방지

        config.MainMenu판매 = Menu판매
        config.MainMenu고객 = Menu고객
        config.MainMenu재고 = Menu재고
        config.MainMenu원장 = Menu원장
        config.MainMenu어음 = Menu어음
        config.MainMenu기타 = Menu기타
        Return True
    End Function

    ''' <summary>
    ''' This is declared WithEvents so that the Handles clause on keyboardHook_KeyDown binds to this
    ''' object's KeyDown event, which supplies a KBDLLHOOKSTRUCT for each key.
    ''' </summary>
    Dim WithEvents keyboardHook As KeyboardHook_OneKey2

    ''' <summary>
    ''' Modifier state is tracked by hand. Left Shift and left Ctrl only set flags, and the next key
    ''' reads them. A tool opens only after Main_Load has set b단축키준비 and only while that hotkey's
    ''' cfg숫자 setting is zero, so any non-zero value turns that hotkey off. For example, Ctrl then
    ''' F11 opens FileMan, and F11 alone opens GitaForm.
    ''' </summary>
    Private Sub keyboardHook_KeyDown(key As KeyboardHook_OneKey2.KBDLLHOOKSTRUCT) Handles keyboardHook.KeyDown
        Select Case key.vkCode
            Case Keys.LShiftKey
                config.isLEFT_SHIFT_KEY = True
            Case Keys.LControlKey
                config.isCTRL_KEY = True
            Case Keys.F1
                If b단축키준비 AndAlso config.isLEFT_SHIFT_KEY AndAlso cfg숫자("MAIN", "SHIFT+F1", "") = 0 Then
                    F독립폼관리(New QNAtitle, "", False, False)
                End If
            Case Keys.F6
                If b단축키준비 AndAlso config.isLEFT_SHIFT_KEY AndAlso cfg숫자("MAIN", "SHIFT+F6", "") = 0 Then
                    F독립폼관리(New GURMAN, "", False, False)
                End If
            Case Keys.F11
                If b단축키준비 AndAlso cfg숫자("MAIN", "F11", "") = 0 Then
                    If config.isCTRL_KEY = True Then
                        F독립폼관리(New FileMan, "", False, False)
                    Else
                        F독립폼관리(New GitaForm, "", False, False)
                    End If
                End If
            Case Keys.F12
                If b단축키준비 AndAlso cfg숫자("MAIN", "F12", "") = 0 Then
                    ' GANGIWOL needs left Shift and Ctrl both held and a server clock date from
                    ' January 1 to 19. On January 25 the same keys fall through to the capture
                    ' branch, where Ctrl alone picks the True second argument.
                    If config.isLEFT_SHIFT_KEY = True And config.isCTRL_KEY = True And config.x서버시계.Month = 1 And config.x서버시계.Day < 20 Then
                        F독립폼관리(New GANGIWOL, "", False, False)
                    Else
                        If config.isCTRL_KEY = True Then
                            F독립폼관리(New CaptureScreen, "", True, False)
                        Else
                            F독립폼관리(New CaptureScreen, "", False, False)
                        End If
                    End If
                End If
                ' This runs on every F12 press, even when the hotkey is not ready or is turned off
                ' in config.
                XMEMO.F창최소화(True)
        End Select
        ' The reset comes after the Select, so F1, F11 or F12 have already read the flags set by
        ' an earlier modifier press. Keys.LShiftKey (160) and Keys.LControlKey (162) skip the
        ' reset, so the flags last until a non-modifier key arrives.
        If key.vkCode < 160 Then '쉬프트 콘트롤 알트 윈도우 키가 아니면 모두 키 리셋한다.
            config.isLEFT_SHIFT_KEY = False
            config.isCTRL_KEY = False
        End If
    End Sub


    ''' <summary>
    ''' On resume the tm파워모드 timer is restarted only if both the CPU and ID values in config are
    ''' non-empty. Stop followed by Start makes the interval count again from zero. On suspend only
    ''' x절전모드 is set, and nothing in this handler clears it.
    ''' </summary>
    Private Sub SystemEvents_PowerModeChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.PowerModeChangedEventArgs)
        Select Case e.Mode
            Case Microsoft.Win32.PowerModes.Resume '절전모드 -> 회복
                If config.xCPU <> "" AndAlso config.xID <> "" Then
                    tm파워모드.Stop()
                    tm파워모드.Enabled = True
                    tm파워모드.Start()
                End If
            Case Microsoft.Win32.PowerModes.Suspend '컴퓨터 -> 절전모드
                config.x절전모드 = True
        End Select
    End Sub

    Private Sub SystemEvents_SessionEnding(sender As Object, e As Microsoft.Win32.SessionEndingEventArgs)
        Select Case e.Reason
            Case Microsoft.Win32.SessionEndReasons.Logoff
            Case Microsoft.Win32.SessionEndReasons.SystemShutdown
        End Select
    End Sub

    ''' <summary>
    ''' bLogoutBusy blocks re-entry. A second call while the password prompt is open only resets
    ''' n로그아웃타이머 and returns. A correct password restores the window and resets the timer. A wrong
    ''' one writes the logout sign and a work-log entry, then sets x종료 so that FormClosing takes the
    ''' short path that only stops threads.
    ''' </summary>
    Private Sub F로그아웃처리()
        If bLogoutBusy = True Then
            config.n로그아웃타이머 = 0
            Exit Sub
        Else
            bLogoutBusy = True
            Try
                ' The earlier window state is restored only when the password passes. After a failed
                ' check the window stays minimized.
                Dim s As System.Windows.Forms.FormWindowState = Me.WindowState
                Me.WindowState = System.Windows.Forms.FormWindowState.Minimized

                Dim bPass As Boolean = F패스워드검사()
                If bPass = True Then
                    config.n로그아웃타이머 = 0
                    Me.WindowState = s
                Else
                    SIGN("로그아웃", 2, , True, False, True)

                    Using conn1 As New OleDb.OleDbConnection(config.ConnStr)
                        conn1.Open()

                        F작업로그기록(conn1, "로그아웃", "로그아웃처리", False, "", 0)
                    End Using

                    F정상종료플래그(True)

                    config.x종료 = True
                End If
            Finally
                bLogoutBusy = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This is reached from FormClosing once x종료 is set. Each thread is aborted only if it was ever
    ''' created.
    ''' </summary>
    Sub kill스레드()
        If oThreadMain IsNot Nothing Then oThreadMain.Abort()
        If oThread중복실행 IsNot Nothing Then oThread중복실행.Abort()
        If oThread전자계산서 IsNot Nothing Then oThread전자계산서.Abort()
    End Sub

    Private Sub Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        NotifyIcon1.Visible = False
        NotifyIcon1.Dispose()
    End Sub

    ''' <summary>
    ''' There are two paths. When x종료 is already set, only the threads are stopped. Otherwise the
    ''' password must pass and the EndDr dialog decides: OK closes, Yes runs a backup first and then
    ''' closes, and any other result cancels the close.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If config.x종료 = True Then
            kill스레드()
        Else
            If config.ChkPass("종료", 10, "") = False Then
                MsgBox("패스워드가 맞지 않습니다!", MsgBoxStyle.OkOnly)
                e.Cancel = True
            Else
                If config.n메인로고폼 IsNot Nothing Then config.n메인로고폼.F환경저장()
                nfy로그아웃_Click(sender, e)

                Me.Cursor = Cursors.WaitCursor
                F유틸다운로드("EndDr.exe", 9216, False, "", False)

                Dim p As New EndDr
                Dim d As DialogResult = p.ShowDialog

                ' The checkbox is read after ShowDialog returns, so it holds the user's final
                ' choice.
                Dim bOtherPC As Boolean = p.ck다른컴퓨터종료.Checked '다른컴퓨터를 종료

                If d = DialogResult.OK Or d = DialogResult.Yes Then
                    tm_1sec.Enabled = False

                    If d = DialogResult.Yes Then
                        ' The backup form is chosen by database type. Both are flagged is작업후종료
                        ' before they are shown modally, so closing waits for the backup to
                        ' finish.
                        If config.XDB = "ACCESS" Then
                            Dim p1 As New Backup(Application.StartupPath, False, False)
                            p1.is작업후종료 = True
                            p1.ShowDialog()

                        Else
                            Dim p1 As New BackupSQL(Application.StartupPath, False, False)
                            p1.is작업후종료 = True
                            p1.ShowDialog()
                        End If
                    End If

                    '종료후 허용사용자수를 하나줄인다.
                    Try
                        ' One connection serves both the work log and the seat release. Any
                        ' exception is sent to F에러리포트 and the shutdown goes on.
                        Using conn As New OleDb.OleDbConnection(config.ConnStr)
                        conn.Open()

                        ' The fourth argument is True only for the 직원 and 지사장 roles.
                        If config.xJIGWON = "직원" OrElse config.xJIGWON = "지사장" Then
                            F작업로그기록(conn, config.VER_NO & "_" & config.VER_NO_SUB, "종료", True, "", 0)
                        Else
                            F작업로그기록(conn, config.VER_NO & "_" & config.VER_NO_SUB, "종료", False, "", 0)
                        End If

                        ' When F랜용 is True and the other-computer box is ticked, every DrNet_USER
                        ' row with a null CPU_MONITOR gets xCPU. For example, with xCPU "PC7" the
                        ' null rows become "PC7". If xCPU is Nothing or empty, the second update
                        ' turns those '' rows back to null, so nothing changes.
                        If F랜용(False) = True Then
                            If bOtherPC = True Then
                                Dim cmd As OleDb.OleDbCommand = conn.CreateCommand
                                cmd.CommandText = "Update DrNet_USER set CPU_MONITOR=? where CPU_MONITOR is null;"
                                cmd.Parameters.AddWithValue("@CPU", If(config.xCPU, ""))
                                cmd.ExecuteNonQuery()
                                cmd.Parameters.Clear()

                                cmd.CommandText = "UPDATE DrNet_USER set CPU_MONITOR=NULL where CPU_MONITOR='';"
                                cmd.ExecuteNonQuery()
                            End If
                        Else
                            KeyCommand("-", "")
                        End If
                        End Using
                    Catch ex As Exception
                        F에러리포트("종료시 허용사용자수 하나 줄임 실패." & ex.Message, Application.StartupPath, False)
                    End Try

                Else '취소
                    ' Cancelling restores the cursor and returns before the status text, file
                    ' cleanup and layout save run.
                    e.Cancel = True
                    Me.Cursor = Cursors.Arrow

                    Exit Sub
                End If

                StatusBarPanel1.Text = "닥터넷 종료"

                '엑셀파일 저장일자 경과후 삭제
                If cfgRead("환경", "엑셀저장폴더", "").Trim.Length > 0 Then
                    ' i오래된 is the number of days to keep exports, and zero deletes every matching
                    ' file. Age is measured from today's midnight. With i오래된 = 3, a file made 3
                    ' days ago at 14:00 gives Days = 2, and 2 + 1 = 3 is not > 3, so it is kept.
                    ' One made 4 days ago gives Days = 3, so it is deleted.
                    Dim i오래된 As Integer = Convert.ToInt32(cfg숫자("NET", "엑셀저장폴더_오래된화일보존", ""))

                    Dim s엑셀정리폴더 As String = F엑셀파일저장폴더()
                    Dim dir엑셀 As New IO.DirectoryInfo(s엑셀정리폴더)
                    For Each f As IO.FileInfo In dir엑셀.GetFiles("Dr_Send_*.xls")
                        Dim dt생성일자 As DateTime = f.CreationTime
                        Dim dt경과일 As TimeSpan = Microsoft.VisualBasic.DateAndTime.Today.Subtract(dt생성일자)

                        If i오래된 = 0 OrElse dt경과일.Days + 1 > i오래된 Then
                            Try
                                ' A failed delete, such as a file that is still open, is ignored
                                ' so that shutdown is not stopped.
                                System.IO.File.Delete(f.FullName)
                            Catch ex As Exception
                            End Try
                        End If
                    Next
                    ' Hee_ exports follow the same retention rule as the Dr_Send_ files above.
                    For Each f As IO.FileInfo In dir엑셀.GetFiles("Hee_*.xls")
                        Dim dt생성일자 As DateTime = f.CreationTime
                        Dim dt경과일 As TimeSpan = Microsoft.VisualBasic.DateAndTime.Today.Subtract(dt생성일자)

                        If i오래된 = 0 OrElse dt경과일.Days + 1 > i오래된 Then
                            Try
                                System.IO.File.Delete(f.FullName)
                            Catch ex As Exception
                            End Try
                        End If
                    Next
                End If

                F환경저장()

                F정상종료플래그(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The layout string joins height and width through drSTR at width 4, then top and left at
    ''' width 5. It is written only when it differs from cfgS. The config key comes from
    ''' str_FORMCFG, indexed by the 메인로고 setting.
    ''' </summary>
    Sub F환경저장()
        Me.Cursor = Cursors.WaitCursor

        Dim s As String = ""
        s = s & drSTR(Me.Height, 4)
        s = s & drSTR(Me.Width, 4)
        s = s & drSTR(Me.Top, 5)
        s = s & drSTR(Me.Left, 5)

        If cfgS <> s Then
            cfg(str_FORMCFG(cfg숫자("MAIN로고시", "메인로고", "")), s)
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' When 버튼숨김 is zero the logo dialog is hidden. Any other value keeps it visible but shrinks it
    ''' to 1×1.
    ''' </summary>
    Private Sub F로고정리(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow

        If cfg숫자("로고", "버튼숨김", "") = 0 Then
            dlg로고2015.Visible = False
        Else
            dlg로고2015.Size = New System.Drawing.Size(1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Load order matters. System events are hooked first, then the smart server thread starts if
    ''' enabled, then the menu defaults are stored before the MDI child exists. b단축키준비 is set last,
    ''' so hotkeys do nothing until loading has finished.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        AddHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged '파워모드
        AddHandler Microsoft.Win32.SystemEvents.SessionEnding, AddressOf SystemEvents_SessionEnding '윈도우 로그오프/ 종료
        oMainStart = New MainStart

        F단축키설정()

        oMainStart.StatProgress("네트워크 초기화", -1)
        Me.Cursor = Cursors.WaitCursor

        '스마트서버
        If config.x스마트서버 = True Then oMainStart.ThreadMainStart()

        F메뉴기본저장()
        Me.Focus()


        oMainStart.StatProgress("화면 출력중", -1)
        oMainStart.nSTART = ToMiliSECOND(config.x가상시계)


        ' The standard top-menu captions are captured before F메뉴스타일_간편 or F메뉴스타일_표준 runs.
        config.MainMenuTop표준 = {Menu판매.Text, Menu고객.Text, Menu재고.Text, Menu원장.Text, Menu어음.Text, Menu기타.Text, Menu창.Text, Menu열린창목록.Text}

        oMainStart.StatProgress("메뉴 출력중", -1)
        ' The MDI child gets the toolbar reference and its parent before Show. It is stored in
        ' config.n메인로고폼, which FormClosing uses to save its settings.
        config.n메인로고폼 = New MainMdi
        config.n메인로고폼.ToolStrip엄마 = ToolStrip2019
        config.n메인로고폼.MdiParent = Me
        oMainStart.StatProgress("화면 내용 준비중", -1)
        config.n메인로고폼.Show()

        oMainStart.StatProgress("화면 출력중", -1)
        tm_1sec.Enabled = True


        '폼 조정
        F폼조정Main()

        '위치
        StatusBarPanel1.Alignment = HorizontalAlignment.Center
        StatusBarPanel2.Alignment = HorizontalAlignment.Left
        StatusBarPanel2.Style = System.Windows.Forms.StatusBarPanelStyle.Text

        oMainStart.StatProgress("메뉴권한 설정중", -1)


        Menu권한()

        '인터넷 버튼 준비
        F인터넷버튼준비()

        If cfg숫자("메인로고시", "메뉴스타일", "") = 2 Then
            config.n메인로고폼.F메뉴스타일_간편()
        Else
            config.n메인로고폼.F메뉴스타일_표준()
        End If
        Me.KeyPreview = True
        b단축키준비 = True '단축키 설정
        oMainStart.StatProgress("준비완료.", -1)
    End Sub

    ''' <summary>
    ''' Resolves the database server and writes it under config.cs0Server. For Access on a UNC path,
    ''' the host part is split off and, if it answers a ping, replaced by its IP while the rest of
    ''' the path is kept. A local Access database stores this machine's address. For SQL, named
    ''' sources map to fixed host,port strings, and any other source is resolved with URL2IP. A
    ''' failed ping or exception leaves the stored value unchanged.
    ''' </summary>
    Private Sub F단축키초기화()
        Try
            If config.XDB = "ACCESS" Then
                If drLEFT(config.XDBDIR, 2) = "\\" Then
                    Dim sURL As String = drSPLIT(SUBS(config.XDBDIR, 3, 10000000), "\", 2, 1000)(0)
                    Dim sFILEPATH As String = STRT(config.XDBDIR, "\" & sURL, "")

                    Try
                        If URL_PingTest(sURL) = True Then
                            cfg(config.cs0Server, "\\" & URL2IP(sURL) & sFILEPATH)
                        End If
                    Catch ex As Exception
                    End Try

                Else
                    Dim s컴퓨터 As String = System.Net.Dns.GetHostName '컴퓨터이름
                    Dim sDIR As String = config.XDBDIR

                    cfg(config.cs0Server, URL2IP(s컴퓨터))
                End If

            Else
                If config.XDBSOURCE = "DNS" Then
                    cfg(config.cs0Server, "db.example,2433")
                ElseIf config.XDBSOURCE = "가나매장서버1" Then
                    cfg(config.cs0Server, "203.0.113.10,7007")
                ElseIf config.XDBSOURCE = "가나매장서버2" Then
                    cfg(config.cs0Server, "203.0.113.10,7009")
                ElseIf config.XDBSOURCE = "가나외부서버" Then
                    cfg(config.cs0Server, "store-external.example,3433")
                ElseIf config.XDBSOURCE = "다라이동용서버" Then
                    cfg(config.cs0Server, "mobile-server.example,3433")
                ElseIf config.XDBSOURCE = "김철수" Then
                    cfg(config.cs0Server, "customer-home.example,2433")
                Else
                    cfg(config.cs0Server, URL2IP(config.XDBSOURCE))
                End If
            End If

        Catch ex As Exception
            F에러리포트("단축키초기화 실패 : " & ex.Message, Application.StartupPath, False)
        End Try
    End Sub

    Private Sub F메뉴기본저장()
        ' A value of 1 or 2 checks the matching item, and any other value, including zero, checks
        ' ctm메인화면전환0.
        Dim nCheck As Decimal = cfg숫자("MAIN", "메인화면전환", "")
        If nCheck = 1 Then
            ctm메인화면전환1.Checked = True
        ElseIf nCheck = 2 Then
            ctm메인화면전환2.Checked = True
        Else
            ctm메인화면전환0.Checked = True
        End If

        img전체입력원본 = bt전체입력.Image.Clone

        '아이콘 0(표준),1(2015) 저장.
        a도구단추 = New ToolStripButton() {bt전체입력, bt매출, bt매입, bt견적, bt거래처, bt품목, bt계산서, bt거래장,
            bt미수장, bt품목장, bt수불장, bt환경, bt일정, bt메신저, bt도움말, bt백업, bt충전, bt종료}

        ' The 2016 array lists its buttons in the same order as the standard array, so both sets
        ' share each index.
        a도구단추2016 = New ToolStripButton() {bt전체입력2016, bt매출2016, bt매입2016, bt견적2016, bt거래처2016, bt품목2016, bt계산서2016, bt거래장2016,
            bt미수장2016, bt품목장2016, bt수불장2016, bt환경2016, bt일정2016, bt메신저2016, bt도움말2016, bt백업2016, bt충전2016, bt종료2016}
        ' a원래단추그림 and a원래단추글자 must hold at least as many slots as a도구단추 (18). Each
        ' image is cloned, so later changes to the buttons leave the stored copies untouched.
        For i As Integer = 0 To a도구단추.Length - 1
            a원래단추그림(i) = a도구단추(i).Image.Clone
            a원래단추글자(i) = a도구단추(i).Text
        Next


        ' Only 한국어 and 영어 set the search hint text. Any other language leaves tb검색 as it was.
        Select Case config.x언어
            Case "한국어", "영어"
                c검색안내문 = "도움말및질문"
                tb검색.Text = c검색안내문
        End Select
    End Sub
End Class
