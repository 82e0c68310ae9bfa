' Runs the startup and login screen: it refuses a second copy running from the same folder, starts
' a worker thread (최초작업) that prepares startup through MainStart and loads remembered IDs, and
' uses a 100 ms timer to reveal the login fields once that thread sets isFORM닫기_호출. On confirm,
' bt확인_Click stores the remember-ID choices and calls F확인. In smart-server mode F확인 first calls
' F스마트서버체크, which looks up the web ID, checks the service term over the web and rebuilds ConnStr.
' F확인 then verifies the SYSADMIN account and opens Main modally on "#SUCCESS". State is shared
' through module-level globals such as x스마트서버, ConnStr, xID and xJIGWON, and a message filter
' resets the logout timer on input.
Imports System.IO
Imports System.Environment
Imports System.Web.HttpUtility
Imports System.Net.NetworkInformation
Imports System.ComponentModel
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports dzNET
Imports System.Threading
Imports OpenNETCF.Desktop.Communication
Imports Microsoft.Office.Interop

Public Class LOGO2015
    Implements IMessageFilter

    ''' <summary>
    ''' Worker that runs 최초작업; killThreading aborts it when the form closes.
    ''' </summary>
    Private t As Threading.Thread
    Private t2 As Threading.Thread
    Dim startUpView As Boolean = False
    ''' <summary>
    ''' Set to True by the worker thread as the last step of 최초작업. tm100ms_Tick polls it on the UI
    ''' thread, reveals the login fields, then clears it, so the reveal happens once per set.
    ''' </summary>
    Dim isFORM닫기_호출 As Boolean = False

    Dim m_Args() As String
    Private dlgMain As Main

    ''' <summary>
    ''' Failed-attempt counter shared by F확인 and F스마트서버체크. A failure that takes it above 3, the
    ''' fourth, cancels instead of asking again.
    ''' </summary>
    Private n업무시작실패 As Integer = 0

    ''' <summary>
    ''' Holds 1 when F체크퇴근 read the remember flag as set. bt확인_Click compares against it so the flag
    ''' is written only when the checkbox state differs.
    ''' </summary>
    Dim nID기억 As Integer
    Dim nWEBID기억 As Integer

    ''' <summary>
    ''' Holds the ten recent-ID menu items in slot order (ctm최근검색1 at index 0). The index matches
    ''' the position in the pipe-separated config string.
    ''' </summary>
    Dim arr최근검색처 As ArrayList = New ArrayList
    Dim x최근검색처메뉴명 As String = "최근검색명"

    ''' <summary>
    ''' Slot the current web ID belongs to. 최근검색처CFGWrite overwrites this slot and 최근검색중복체크 checks
    ''' it; it stays 0 until a match or a menu click sets it.
    ''' </summary>
    Dim n최근검색 As Integer

    ''' <summary>
    ''' Horizontal DPI read at load. Above 100, for example 120 at 125% scaling, the remember-ID
    ''' button stretches its image; at 96 it is left alone.
    ''' </summary>
    Dim nDPI As Integer

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each listed message code resets config.n로그아웃타이머 to zero, so activity in any form of the
    ''' application postpones the logout. &amp;H200 is matched but does nothing, so it never resets
    ''' the timer. Returning False lets every message continue to its control.
    ''' </summary>
    Private Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
        Select Case m.Msg
            Case &H100, &H101
                config.n로그아웃타이머 = 0
            Case &H201, &H204, &H205
                config.n로그아웃타이머 = 0
            Case &H200
            Case &H20A
                config.n로그아웃타이머 = 0
            Case &H104, &H105
                config.n로그아웃타이머 = 0
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Only the worker in t is aborted; a thread that has not been created is skipped.
    ''' </summary>
    Private Sub killThreading()
        If Not (t Is Nothing) Then
            t.Abort()
        End If
    End Sub
    Private Sub onFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        '닫혔을때 이벤트
    End Sub

    ''' <summary>
    ''' The threads are stopped first and any error from the three calls is swallowed so closing
    ''' always proceeds. "#종료" starts this executable again with the same parameter and ends the
    ''' process at once. "#리부트" starts the auto-update executable from XDIR and lets the close
    ''' finish.
    ''' </summary>
    Private Sub onFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            killThreading()
            config.n메인로고폼.kill스레드()
            config.n메인폼.kill스레드()
        Catch ex As System.Exception
        End Try
        Select Case config.x메인종료및외부실행요청문
            Case "#종료"
                Process.Start(System.Windows.Forms.Application.ExecutablePath, config.cMainParameter)
                End
            Case "#리부트"
                Process.Start(config.XDIR & config.AutoUp_exe, config.cMainParameter)
        End Select
        '닫힐때 이벤트
    End Sub
    ''' <summary>
    ''' Routes Enter and Escape to the confirm and cancel buttons. Keys typed in child controls also
    ''' arrive here because F체크퇴근 sets KeyPreview.
    ''' </summary>
    Private Sub onFORM_KeyUP(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                bt확인_Click(sender, e)
            Case Keys.Escape
                bt취소_Click(sender, e)
        End Select

    End Sub

    Private Sub onFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Turns off the cross-thread control check, so control access from the worker thread or
        ' from MainStart is not rejected.
        CheckForIllegalCrossThreadCalls = False

        ' Registers this form as an application-wide filter, so PreFilterMessage sees input for
        ' every form, including Main.
        Application.AddMessageFilter(Me)
        Cursor = Cursors.WaitCursor

        ' Element 0 is the executable path, so the first real argument is index 1. With no
        ' argument MENU_MAIN is used. The value is uppercased so later "N" prefix tests ignore
        ' case.
        Me.m_Args = System.Environment.GetCommandLineArgs()
        If m_Args.Length <= 1 Then
            cMainParameter = MENU_MAIN
        Else
            cMainParameter = m_Args(1).ToUpper
        End If

        REM 매개변수 : M 양보완 : N

        Try
            ' The trailing backslash lets later concatenations such as xDIR & "USER.IDX" form
            ' valid paths. Any exception in this block, for example when reading another process's
            ' MainModule fails, silently skips the duplicate check.
            xDIR = Application.StartupPath
            If drRIGHT(xDIR, 1) <> "\" Then xDIR &= "\"
            Dim prs As Process
            prs = Nothing
            Dim aps() As Process

            ' First pass: every other process with the same name whose executable, extension
            ' stripped, is in this folder gets up to 3 seconds to exit. This gives a copy that
            ' relaunched itself through onFormClosing time to finish before counting.
            aps = Process.GetProcessesByName(Path.GetFileNameWithoutExtension(PJNAME))
            Dim o1 As Process
            For Each o1 In aps
                If Path.ChangeExtension(o1.MainModule.FileName, Nothing) = xDIR & Path.GetFileNameWithoutExtension(PJNAME) Then
                    If Process.GetCurrentProcess.Id <> o1.Id Then
                        o1.WaitForExit(3000)
                    End If
                End If

            Next

            ' Second pass counts the survivors, this process included, so a count of 2 or more
            ' means another copy from this folder still runs. Copies in other folders are not
            ' counted.
            Dim n실행횟수 As Integer
            aps = Process.GetProcessesByName(Path.GetFileNameWithoutExtension(PJNAME))
            Dim o2 As Process
            For Each o2 In aps
                If Path.ChangeExtension(o2.MainModule.FileName, Nothing) = xDIR & Path.GetFileNameWithoutExtension(PJNAME) Then
                    n실행횟수 += 1
                End If
            Next


            ' A parameter starting with "N", for example "N1", allows a duplicate. Otherwise a
            ' timestamp overwrites USER.IDX, a message is shown and the process ends.
            If n실행횟수 >= 2 AndAlso drLEFT(cMainParameter, 1).ToUpper <> "N" Then
                REM 두번째 실행은 종료
                Dim fs As New FileStream(xDIR & "USER.IDX", FileMode.Create)
                Dim sw As New StreamWriter(fs)
                sw.WriteLine(Format(Now, "yyyy.MM.dd hh:mm:ss ttt"))

                sw.Close()
                SIGN("실행오류",
                      2,
                       "이프로그램은 중복실행 할수 없습니다", True, , True)
                End
            End If

        Catch ex As System.Exception
        End Try

        ' Added in order 1 to 10 so that list index equals slot number.
        arr최근검색처.Add(ctm최근검색1)
        arr최근검색처.Add(ctm최근검색2)
        arr최근검색처.Add(ctm최근검색3)
        arr최근검색처.Add(ctm최근검색4)
        arr최근검색처.Add(ctm최근검색5)
        arr최근검색처.Add(ctm최근검색6)
        arr최근검색처.Add(ctm최근검색7)
        arr최근검색처.Add(ctm최근검색8)
        arr최근검색처.Add(ctm최근검색9)
        arr최근검색처.Add(ctm최근검색10)

        ' An "N" parameter switches to smart-server mode (XDB "M", x스마트서버 True) and keeps the web
        ' ID controls. Otherwise the web ID button is hidden.
        If drLEFT(cMainParameter, 1).ToUpper = "N" Then
            XDB = "M"
            x스마트서버 = True
        Else
            btWEBID.Visible = False
        End If

        xDIR = Application.StartupPath
        If drRIGHT(xDIR, 1) <> "\" Then xDIR &= "\"

        ' INIRESET is a one-shot marker. Its notice text goes into x초기화프로세스, shown later by P로딩애니
        ' and Bt확인Focus and included in error reports, and the file is deleted so the next start
        ' shows nothing. Without the marker, a DR.DBI file triggers a notice whose errors are
        ' ignored.
        If File.Exists(xDIR & "INIRESET") Then
             x초기화프로세스 = "* 실행중인 자동업데이트가 있으면 종료합니다." & vbCrLf & _
                "* ini백업후 ini삭제 : CLEAR INI 합니다." & vbCrLf & _
                "* 자동복구프로세스가 해당컴퓨터에 배포되는 경우" & vbCrLf & _
                "* 해당메시지가 뜨면" & vbCrLf & _
                "* 자원스팟 설치프로그램 drzcompiler.exe가 실행됩니다."
            File.Delete(xDIR & "INIRESET")
        Else
            x초기화프로세스 = ""
            If File.Exists(xDIR & "DR.DBI") Then
                Try
                    SIGN("데이타초기화", 0.5, "루틴이 구동되면 다시 실행킬수 없습니다.", True)
                Catch ex As Exception
                End Try
            End If
        End If


        REM 로고 딜레이 타이머
        web.Visible = False
        ' While loading, only the splash and the force-exit button show. 최초작업 hides the button at
        ' its end.
        bt강제종료.Visible = True
        ped창보이기(False)
        lb최초암호안내.Text = ""

        ' The worker starts before the timer is enabled; the timer does nothing until the worker
        ' raises isFORM닫기_호출.
        t = New Threading.Thread(AddressOf 최초작업)
        t.Start()

        tm100ms.Enabled = True

        Using rgr As Graphics = Me.CreateGraphics()
            nDPI = CInt(rgr.DpiX)
        End Using

        If nDPI > 100 Then
            ckbt아이디저장.BackgroundImageLayout = ImageLayout.Stretch
        End If

    End Sub
    ''' <summary>
    ''' A global x종료 request takes priority and closes the form. Otherwise, once the worker has
    ''' finished, it shows the fields and focuses the first empty one in order: web ID (visible only
    ''' in smart mode), ID, else password.
    ''' </summary>
    Private Sub tm100ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm100ms.Tick
        If x종료 Then
            tm100ms.Enabled = False
            Close()
        Else
            If isFORM닫기_호출 Then
                ped창보이기(True)
                Me.Focus()
                If tbWEBID.Visible = True AndAlso tbWEBID.Text.Trim.Length = 0 Then
                    tbWEBID.Focus()
                ElseIf tb아이디.Visible = True AndAlso tb아이디.Text.Trim.Length = 0 Then
                    tb아이디.Focus()
                Else
                    tb패스워드.Focus()
                End If

                isFORM닫기_호출 = False
                Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    ''' <summary>
    ''' The web ID controls follow x스마트서버 whatever the argument. The login controls follow ped창 and
    ''' the splash and counter the opposite, so the two groups never show together.
    ''' </summary>
    Private Sub ped창보이기(ByVal ped창 As Boolean)
        If x스마트서버 Then
            btWEBID.Visible = True
            bt웹툴팁.BackgroundImage = Nothing
            tbWEBID.Visible = True
        Else
            btWEBID.Visible = False
            bt웹툴팁.BackgroundImage = My.Resources.무료전용프로그램
            tbWEBID.Visible = False
        End If
        tb아이디.Visible = ped창
        bt패스워드초기화코드입력.Visible = ped창
        tb패스워드.Visible = ped창
        bt패스워드변경.Visible = ped창

        lb카운트.Visible = Not ped창
        pnSplash.Visible = Not ped창

        bt확인.Visible = ped창
        bt취소.Visible = ped창
    End Sub
    ''' <summary>
    ''' Runs on the worker thread, so every control change goes through Me.Invoke. The promotion
    ''' page loads only when a network is available and its errors are ignored. F체크퇴근 runs
    ''' synchronously on the UI thread before Initial.PUBARRAY. ThreadMainStart is skipped in smart
    ''' mode, where the connection is only set after the web ID check in F스마트서버환경.
    ''' </summary>
    Private Sub 최초작업()

        If IsNetworkConnected() Then
            Try
                Me.Invoke(New MethodInvoker(Sub()
                                                web.ScriptErrorsSuppressed = True
                                                web.Navigate("http://www.vendor.example/pds/stsunoated/promotion.aspx")
                                            End Sub))
            Catch ex As System.Exception
            End Try
        End If

        Dim dlgStart As New MainStart
        dlgStart.dlg로고2015 = Me
        dlgStart.Start()
        dlgStart.StatProgress("로고 설정중", 7)
        Me.Invoke(New MethodInvoker(AddressOf F체크퇴근))
        dlgStart.StatProgress("로고 설치중", 8)
        Initial.PUBARRAY()

        dlgStart.StatProgress("로고 설치중", 8)

        If Not x스마트서버 Then
            dlgStart.ThreadMainStart()
        End If

        Me.Invoke(New MethodInvoker(Sub()
                                        web.Visible = True
                                        bt강제종료.Visible = False
                                        PBar1.Visible = False
                                    End Sub))
        ' Raised last, after the final Invoke returns, so tm100ms reveals the fields only after
        ' all setup.
        isFORM닫기_호출 = True
    End Sub
    ''' <summary>
    ''' Registers the new Main as n메인폼 so onFormClosing can stop its thread, then shows it modally.
    ''' This form closes only after Main closes, which runs the restart handling in onFormClosing.
    ''' </summary>
    Private Sub 로딩완료()

        dlgMain = New Main
        n메인폼 = dlgMain
        dlgMain.Args = m_Args
        dlgMain.dlg로고2015 = Me
        dlgMain.LogoCallStart()
        dlgMain.ShowDialog()
        Me.Close()
    End Sub
    ''' <summary>
    ''' End stops the process immediately without raising FormClosing, so thread cleanup and restart
    ''' requests are bypassed.
    ''' </summary>
    Private Sub bt강제종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt강제종료.Click
        End
    End Sub
    ''' <summary>
    ''' Shows the reset notice that onFormLoad stored from the INIRESET marker.
    ''' </summary>
    Private Sub P로딩애니(ByVal sender As Object, ByVal e As System.EventArgs)
        MsgBox(x초기화프로세스)
    End Sub
    Private Sub P로딩(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Runs on the UI thread through Invoke from 최초작업. The employee password box stays only when
    ''' F직체크 leaves xJIGWON set. Smart mode reads the 최근id and 최근webID keys and returns early. Other
    ''' modes inspect DRW_INI and the LOGIN_* keys.
    ''' </summary>
    Private Sub F체크퇴근()

        MainStart.F직체크()
        If xJIGWON = "" Then
            tb직원암호.Visible = False
        End If
        KeyPreview = True

        Dim conn As OleDbConnection
        Dim cmd As OleDbCommand

        If x스마트서버 Then
            tbWEBID.Visible = True

            ' A stored flag of 1 means remember. Both remember checkboxes share the ckbt아이디저장
            ' image.
            nID기억 = Convert.ToInt32(cfg숫자("최근id", "기억", ""))
            If nID기억 = 1 Then
                ck아이디저장.Checked = True
                ckbt아이디저장.BackgroundImage = My.Resources.기억
                Me.tb아이디.Text = cfgRead("최근id", "", "").ToUpper
            End If

            nWEBID기억 = Convert.ToInt32(cfg숫자("최근webID", "기억", ""))
            If nWEBID기억 = 1 Then
                ck웹아이디저장.Checked = True
                ckbt아이디저장.BackgroundImage = My.Resources.기억
                Me.tbWEBID.Text = cfgRead("최근webID", "", "").ToUpper
                최근검색처설정()

                ' Finds the first recent slot whose uppercased text equals the restored web ID and
                ' checks it. With no match, n최근검색 keeps its current value, so the next save
                ' overwrites that slot.
                For iLOOP As Integer = 0 To arr최근검색처.Count - 1
                    If arr최근검색처(iLOOP).Text.ToString.ToUpper = tbWEBID.Text Then
                        n최근검색 = iLOOP
                        최근검색중복체크()
                        Exit For
                    End If
                Next
            End If

            Exit Sub
        Else
            tbWEBID.Visible = False

            bt웹툴팁.BackgroundImage = My.Resources.무료전용프로그램
            Try
                conn = New OleDbConnection(ConnStr)
                conn.Open()

                Dim da As OleDbDataAdapter
                Dim dt As DataTable

                ' Loads the rows with empty FILENAME and a non-null LOGOUT, then filters the view
                ' to those marked "#로그아웃".
                da = New OleDbDataAdapter("SELECT * FROM DRW_INI WHERE FILENAME = '' AND LOGOUT IS NOT NULL", conn)

                dt = New DataTable
                da.Fill(dt)

                dt.DefaultView.RowFilter = "LOGOUT = '#로그아웃'"

                ' Scans the column names case-insensitively to confirm a LOGOUT column exists
                ' before the filtered view is used.
                Dim bCheck As Boolean = False
                Dim i As Integer
                With dt
                    For i = 0 To .Columns.Count - 1
                        If .Columns(i).ColumnName.ToUpper = "LOGOUT" Then
                            bCheck = True
                        End If
                    Next
                End With

                ' If a logged-out row exists, LOGOUT is reset to '' for all rows with empty
                ' FILENAME. Only the database changes; the loaded table keeps its old values.
                If bCheck Then
                    If dt.DefaultView.Count > 0 Then
                        '최근로그인이 로그아웃 상태이다
                        cmd = conn.CreateCommand
                        If NullToStr(dt.DefaultView(0)("LOGOUT")).Length <> 0 Then
                            cmd.CommandText = "UPDATE DRW_INI SET LOGOUT = '' WHERE FILENAME = '' "
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                End If

                conn.Close()

                ' With the filter cleared, the count is every loaded row. Exactly one row fixes
                ' the ID to "0000", disables the box and hides remembering, and pre-fills "0000"
                ' when that row's PASSWORD is "0000". Zero rows shows a message and ends. More
                ' rows use the remembered ID.
                dt.DefaultView.RowFilter = Nothing
                REM STARTUP FORM

                If dt.DefaultView.Count = 1 Then
                    dt.DefaultView.RowFilter = "LOGOUT IS NOT NULL"
                    tb아이디.Text = "0000"
                    tb아이디.Enabled = False
                    ck아이디저장.Visible = False
                    ckbt아이디저장.BackgroundImage = My.Resources.기억하지않음
                    If dt.DefaultView(0).Item("PASSWORD") = "0000" Then
                        tb패스워드.Text = "0000"
                        lb최초암호안내.Text = "최초입력은 0000을 입력하시면 됩니다."
                    End If

                ElseIf dt.DefaultView.Count = 0 Then
                    MsgBox("인터넷 신청일로부터 1일이 경과되었을때 프로그램의 자동 인터넷 최초인증이 완료된 상태입니다.", MsgBoxStyle.Critical, "인사사항 입력 후에 다시 시작하세요.")
                    End
                Else
                    ' Uses the LOGIN_ID_SAVE key, not the 최근id key that bt확인_Click writes. For a
                    ' remembered ID found in aJigwon, the password is pre-filled when the xCPU
                    ' lookup gives either listed code.
                    nID기억 = Convert.ToInt32(cfg숫자("LOGIN_ID_SAVE", "기억", ""))
                    If nID기억 = 1 Then
                        ck아이디저장.Checked = True
                        ckbt아이디저장.BackgroundImage = My.Resources.기억
                        Me.tb아이디.Text = cfgRead("LOGIN_ID_SAVE", "", "").ToUpper

                        '최근입력과 동일계정이면 자동로그인
                        If Me.tb아이디.Text = "0000" Then
                            '최근 입력계정이면서 자동로그인
                            dt.DefaultView.RowFilter = "LOGOUT IS NULL"

                            If dt.DefaultView.Count = 1 AndAlso dt.DefaultView(0).Item("PASSWORD") = "OK" Then
                                '별도의 코드를 사용한다면 패스워드를 표시한다.
                                Me.tb패스워드.Text = "0000"
                            End If
                        ElseIf ASCAN값(aJigwon, Me.tb아이디.Text, 1, 2) <> "" Then
                            '지원에서 관리자이면 무조건 0000
                            If ASCAN값(aJigwon, xCPU, 0, 2) = "00" OrElse ASCAN값(aJigwon, xCPU, 0, 2) = "9999" Then Me.tb패스워드.Text = "0000"
                        End If
                    End If
                End If

                ' The remembered web ID here also uses the LOGIN_WEBID_SAVE key.
                nWEBID기억 = Convert.ToInt32(cfg숫자("LOGIN_WEBID_SAVE", "기억", ""))
                If nWEBID기억 = 1 Then
                    ck웹아이디저장.Checked = True
                    Me.tbWEBID.Text = cfgRead("LOGIN_WEBID_SAVE", "", "").ToUpper

                End If

            Catch ex As System.Exception
                ' Any database error shows its message and ends the process.
                MsgBox(ex.Message)
                End

            End Try


        End If

    End Sub

    ''' <summary>
    ''' Sets Cancel and, outside smart mode, sends "#로그아웃" through FEncry.KeyCommand. It then sets
    ''' the normal-exit flag before closing.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click

        DialogResult = DialogResult.Cancel
        If Not x스마트서버 Then FEncry.KeyCommand("#로그아웃", "")
        MainUt.F정상종료플래그(True)
        Try
        Catch ex As System.Exception

        End Try
        Me.Close()

    End Sub
    ''' <summary>
    ''' Checks run in order: the drAT test on all three boxes, then empty ID, then empty password.
    ''' Each failure restores the cursor and exits, so F확인 never runs with those inputs. Web ID
    ''' length is checked later in F스마트서버체크.
    ''' </summary>
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Cursor = Cursors.WaitCursor

        If drAT("", tb아이디.Text) > 0 Or drAT("", tb패스워드.Text) > 0 Or drAT("", tbWEBID.Text) > 0 Then
            Cursor = Cursors.Arrow
            MsgBox("아이디, 패스워드 및 Smart ID는 영문, 숫자로 구성되어야 합니다." & vbCrLf & _
                    "기호와 한글등 타 문자는 사용할수 없습니다.", MsgBoxStyle.Critical)
            tb아이디.Focus()
            Exit Sub
        End If

        If tb아이디.Text = "" Then
            Cursor = Cursors.Arrow
            SIGN("입력오류", 2, "ID번호를 입력해주세요", True)
            tb아이디.Focus()
            Exit Sub
        End If
        If tb패스워드.Text = "" Then
            Cursor = Cursors.Arrow
            SIGN("입력오류", 2, "Password를 입력해주세요", True)
            tb패스워드.Focus()
            Exit Sub
        End If

        ' The flag is written only on a change. Checked with nID기억 0 writes 1; unchecked with
        ' nID기억 1 writes 0. The ID text is stored whenever the box is checked.
        If ck아이디저장.Checked = True Then
            If nID기억 = 0 Then
                cfg("최근id", 1)
            End If
            cfg("최근id", Me.tb아이디.Text.ToUpper)
        Else
            If nID기억 = 1 Then
                cfg("최근id", 0)
            End If
        End If

        ' The web ID also goes into its recent-list slot through 최근검색처CFGWrite before the flag and
        ' value are stored.
        If ck웹아이디저장.Checked = True Then
            최근검색처CFGWrite()
            If nWEBID기억 = 0 Then
                cfg("최근webID", 1)
            End If
            cfg("최근webID", Me.tbWEBID.Text.ToUpper)
        Else
            If nWEBID기억 = 1 Then
                cfg("최근webID", 0)
            End If
        End If

        업무시작멘트사용한다(True)

        ' "#SUCCESS" opens Main and returns only after Main and this form have closed. "#FAIL"
        ' refocuses the ID. "#CANCEL" needs no action here because F확인 already set DialogResult.
        Dim key As String = F확인()
        Select Case key
            Case "#SUCCESS"
                로딩완료()
            Case "#FAIL"
                Me.tb아이디.Focus()

            Case "#CANCEL"

        End Select
        업무시작멘트사용한다(False)

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The argument is ignored; the call only pumps pending messages so the cursor and screen
    ''' update around F확인.
    ''' </summary>
    Private Sub 업무시작멘트사용한다(ByVal TorF As Boolean)
        Application.DoEvents()
    End Sub

    Private Sub tbWEBID_GotFocus(sender As Object, e As EventArgs) Handles tbWEBID.GotFocus
        ' Forces alphanumeric IME input, matching the letters-and-digits rule bt확인_Click enforces.
        tbWEBID.ImeMode = System.Windows.Forms.ImeMode.Alpha
    End Sub

    Private Sub tbWEBID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbWEBID.KeyUp
        ' Enter moves on to the ID box only when a web ID has been typed.
        If e.KeyCode = Keys.Enter AndAlso tbWEBID.Text.Trim.Length > 0 Then
            tb아이디.Focus()
        End If
    End Sub

    Private Sub tb아이디_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb아이디.KeyUp
        If e.KeyCode = Keys.Enter Then
            tb패스워드.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Fires when the page requested in 최초작업 finishes loading; it shows the browser and returns
    ''' focus to the ID box.
    ''' </summary>
    Private Sub web_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles web.DocumentCompleted
        web.Visible = True
        tb아이디.Focus()
    End Sub

    Private Sub web2015_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        tb아이디.Focus()
    End Sub

    ''' <summary>
    ''' Opens the help window at the URL UtilWebService.url_Help builds from its fixed argument.
    ''' </summary>
    Private Sub lbHELP_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Cursor = Cursors.WaitCursor
        Dim qry As New QNAhelp
        qry.url = UtilWebService.url_Help(2616)
        qry.Show()
        Cursor = Cursors.Arrow
    End Sub


#Region "비밀번호 변경작업"

    ''' <summary>
    ''' The expected code is FEncry.X_ENCRY of the trimmed company name plus the virtual-clock date,
    ''' with quotes removed. Because the date is part of the input, the code changes with that date.
    ''' It is compared case-insensitively with the code DATAREAD문자 reads under "패스워드초기화" plus the
    ''' company name. An unregistered company ("미등록") or a failed read does nothing. A match sets
    ''' account "0000" back to password "0000" and logs the reset.
    ''' </summary>
    Private Sub bt패스워드초기화_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt패스워드초기화코드입력.Click

        Dim x초기화코드 As String
        Dim x상호 As String
        Dim x날짜 As String
        Dim x등록코드 As String = ""

        x상호 = svCOMPANY.Trim
        x날짜 = STRT(DTOC(x가상시계, False), "'", "")
        x초기화코드 = FEncry.X_ENCRY(x상호 & x날짜, 6)

        If x상호 <> "미등록" AndAlso DATAREAD문자("패스워드초기화" & x상호, x등록코드) Then
            If x초기화코드.ToUpper = x등록코드.ToUpper Then
                Dim cmd As OleDbCommand
                Dim conn As OleDbConnection = New OleDbConnection(ConnStr)
                conn.Open()
                cmd = conn.CreateCommand
                cmd.CommandText = "UPDATE SYSADMIN SET PASSWORD = '0000' WHERE NAME = '0000'"
                Try
                    cmd.ExecuteNonQuery()
                    MainUt.F작업로그기록(conn, tb아이디.Text & " 패스워드초기화", "초기화", False)
                    MsgBox("패스워드 초기화 하였습니다." & vbCrLf & "프로그램 다시 시작후 패스워드 변경을 확인해주세요.", MsgBoxStyle.YesNoCancel)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                conn.Close()
            Else
                MsgBox("패스워드 초기화 실패했습니다.", MsgBoxStyle.AbortRetryIgnore)
            End If
        End If

    End Sub


#End Region


    ''' <summary>
    ''' The dialog starts with the current IDs, password and web ID visibility. On OK the password
    ''' box is cleared so the new password must be typed.
    ''' </summary>
    Private Sub bt패스워드변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt패스워드변경.Click
        Dim dlgPassdwordChange As New PassdwordChange

        dlgPassdwordChange.btWEBID.Visible = Me.tbWEBID.Visible
        dlgPassdwordChange.tbWEBID.Visible = Me.tbWEBID.Visible
        dlgPassdwordChange.tbWEBID.Text = Me.tbWEBID.Text
        dlgPassdwordChange.tb아이디.Text = Me.tb아이디.Text
        dlgPassdwordChange.tb패스워드.Text = Me.tb패스워드.Text
        If dlgPassdwordChange.ShowDialog = Windows.Forms.DialogResult.OK Then
            tb패스워드.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Both buttons open the home page in iexplore.exe.
    ''' </summary>
    Private Sub bt경영박사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt경영박사.Click, bt홈페이지.Click
        Process.Start("iexplore.exe", "http://www.vendor.example")
    End Sub

    ''' <summary>
    ''' Toggles both remember checkboxes together; the image follows ck아이디저장 only.
    ''' </summary>
    Private Sub ck웹아이디기억버튼_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbt아이디저장.Click
        ck아이디저장.Checked = Not ck아이디저장.Checked
        ck웹아이디저장.Checked = Not ck웹아이디저장.Checked
        If ck아이디저장.Checked Then
            ckbt아이디저장.BackgroundImage = My.Resources.기억
        ElseIf ck아이디저장.Checked = False Then
            ckbt아이디저장.BackgroundImage = My.Resources.기억하지않음
        End If

    End Sub
    ''' <summary>
    ''' Smart mode validates the web ID first and switches the connection; failure returns
    ''' "#CANCEL". ID and password are uppercased and passed as parameters, so the SYSADMIN match
    ''' ignores how they were typed.
    ''' </summary>
    Public Function F확인() As String
        Dim cmd As OleDbCommand
        Dim strSQL As String
        Dim rec As OleDbDataReader = Nothing

        Dim connSMART As OleDbConnection = New OleDbConnection(SMARTconnStr)

        If x스마트서버 Then
            If F스마트서버체크() = False Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Return "#CANCEL"
            End If

            x스마트서버ID = Me.tbWEBID.Text.ToUpper
            Initial.ReadKeyLock()
            Initial.F제품명메인폼상단표시()
        End If


        Dim conn As OleDbConnection = New OleDbConnection(ConnStr)
        Try
        conn.Open()
        cmd = conn.CreateCommand

        strSQL = "SELECT * FROM SYSADMIN " & _
                "WHERE NAME = ? " & _
                "AND PASSWORD = ?"
        cmd.CommandText = strSQL
        cmd.Parameters.AddWithValue("@NAME", tb아이디.Text.ToUpper)
        cmd.Parameters.AddWithValue("@PASSWORD", tb패스워드.Text.ToUpper)
        rec = cmd.ExecuteReader
        If rec.Read Then
            xID = rec.Item("NAME")
            x패스워드 = rec("PASSWORD")
            xPassLevel = rec("PASSLEVEL")
            xProFile = NullToStr(rec("PROFILE"))
            ' PROFILE holds three five-character numeric fields starting at positions 1, 6 and 11.
            ' For example, "000020000000003" gives 2, 0 and 3, and 3 is stored as 복수공급자. A value
            ' of -1 stores 0; 0 leaves the setting unchanged.
            x지점고정 = CInt(drVAL(SUBS(xProFile, 1, 5), True))
            x사원고정 = CInt(drVAL(SUBS(xProFile, 6, 5), True))
            x복수공급자고정 = CInt(drVAL(SUBS(xProFile, 11, 5), True))
            If x복수공급자고정 = -1 Then
                cfg("복수공급자", 0)
            ElseIf x복수공급자고정 Then
                cfg("복수공급자", x복수공급자고정)
            End If

            rec.Close()
            cmd.Parameters.Clear()
            ' With ChkPass("", 64), LASTDATE is stamped with today on every row. Without it, today
            ' must equal MAX(LASTDATE): no stamped date, or an older one such as yesterday's,
            ' shows a message and ends. So such users can log in only after a permitted user has
            ' logged in that day.
            If ChkPass("", 64) Then
                strSQL = "UPDATE SYSADMIN SET LASTDATE = " & DTOC(x가상시계, False) & " WHERE NAME IS NOT NULL"
                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()
                svTODAY = DTOC(x가상시계, False)
            Else
                strSQL = "SELECT MAX(LASTDATE) FROM SYSADMIN"
                cmd.CommandText = strSQL
                svTODAY = NullToStr(cmd.ExecuteScalar)
                If svTODAY = "" Then
                    MsgBox("직원 로그인 에러")
                    End
                ElseIf svTODAY <> DTOC(x가상시계, False) Then
                    MsgBox("직원 날짜 와 시스템날짜가 상이합니다." & vbCrLf & "Window의 날짜와 시간을 확인하세요")
                    End
                End If
            End If

            ' Clears LOGOUT on this user's rows, the state F체크퇴근 checks at the next start.
            strSQL = "UPDATE DRW_INI SET LOGOUT = NULL WHERE FILENAME = '' AND LOGOUT IS NOT NULL AND NAME = ?"

            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@NAME", xID)
            cmd.ExecuteNonQuery()

            Dim 자원명Step1 As String

            자원명Step1 = ""
            ' The user count is added only when xUSERS is 2 or more, padded to two digits, so 3
            ' becomes "03". The first two characters of the start parameter are appended last.
            If xUSERS >= 2 Then
                자원명Step1 = STRZERO(xUSERS, 2)
            End If

            Dim 자원명 As String
            자원명 = tb아이디.Text & "ID / " & VER_NO & "-" & VER_NO_SUB & " " & MAINWORK & 자원명Step1 & drLEFT(cMainParameter, 2)

            ' The main-menu log omits the path. The web and other variants append the startup
            ' path, and only the other variant passes False.
            If xJIGWON = MENU_MAIN Then
                MainUt.F작업로그기록(conn, 자원명, "최초", True)
            ElseIf xJIGWON = MENU_WEB Then
                MainUt.F작업로그기록(conn, 자원명 & " Path : " & System.Windows.Forms.Application.StartupPath, "최초", True)
            Else
                MainUt.F작업로그기록(conn, 자원명 & " Path : " & System.Windows.Forms.Application.StartupPath, "최초", False)
            End If

            '.ini 자동과 과거 복구용에 대한 무결성 체크

            ini복구체크(conn)

            ' Closed only after ini복구체크, which reads PASSWORD through this same connection.
            conn.Close()

            ' Reloading the config and setting DialogResult OK happen only after the account is
            ' verified.
            MainUt.F작업로그스마트서버기록("업무접속" & VER_NO & "-" & VER_NO_SUB)

            Initial.LoadCfg(False)
            Cursor = Cursors.Arrow

            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' On a fourth failure the counter exceeds 3 and the dialog is cancelled; earlier
            ' failures ask for the IDs again.
            rec.Close()
            MainUt.F작업로그기록(conn, tb아이디.Text & "ID오류", "최초", False)
            conn.Close()
            n업무시작실패 += 1
            Cursor = Cursors.Arrow
            If n업무시작실패 > 3 Then
                SIGN("로그인 오류",
                   2,
                   "프로그램을 종료합니다",
                  True, False, False)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Return "#CANCEL"
            Else
                SIGN("로그인 오류",
                     2,
                     "아이디, 패스워드 및 Smart ID를 다시 입력하시기 바랍니다.",
                     True, False, False)
                Me.tb아이디.Focus()
                Return "#FAIL"
            End If

        End If
        Catch
            ' Closes the reader and connection, then rethrows the original exception to
            ' bt확인_Click.
            If rec IsNot Nothing Then rec.Close()
            conn.Close()
            Throw
        End Try

        Dim dt_Jigwon As New DataTable

        ' The CPU lookup result is kept only when it is not one of the two listed codes, xID has
        ' exactly three characters, and xID is found in aJigwon.
        xJIGWON디버그용 = ASCAN값(aJigwon, xCPU, 0, 2)
        If (xJIGWON디버그용 = "00" OrElse xJIGWON디버그용 = "9999") Or xID.Length <> 3 Or ASCAN값(aJigwon, xID, 1, 2) = "" Then
            xJIGWON디버그용 = ""
        End If


        ' A non-empty xJIGWON needs is호스트OK and a MAC value for PJ '.' that is either
        ' "999999999999" or equal to xPaperDate. Any failure clears xJIGWON and returns "#FAIL".
        ' Exceptions during the lookup are ignored, so the check then passes.
        If xJIGWON <> "" Then
            If is호스트OK = False Then
                xJIGWON = ""
                xJIGWON명 = ""
                MsgBox("허용된 PC가 아니므로로 보안조건을 만족하지 못했습니다." & vbCrLf & "개인용PC를 이용하여 지정된 직원으로 로그인하시기 바랍니다." _
                    , MsgBoxStyle.Information, "종료사유")
                Return "#FAIL"
            End If

            Try

                Dim strman As String
                strman = ""
                dt_drconfig.DefaultView.RowFilter = "PJ = '.'"
                If dt_drconfig.DefaultView.Count > 0 Then
                    strman = dt_drconfig.DefaultView(0)("MAC")
                End If
                If strman <> "999999999999" AndAlso strman <> xPaperDate Then

                    xJIGWON = ""
                    xJIGWON명 = ""

                    MsgBox("우측아이콘을 클릭하여 담당자로 확인되지 않은 경우" & vbCrLf & _
                            "지정된 직원으로 로그인하시기 바랍니다." _
                            , MsgBoxStyle.Critical, "지정직원 로그인 방법")
                    Return "#FAIL"
                End If

            Catch ex As System.Exception
            End Try
        End If

        ' VB evaluates And before Or, so the server test is: listed HQ server with database
        ' drworld, or DRSQL\DRNET with DRWORLD. It also requires an empty svKEYSN. Otherwise the
        ' user is downgraded to an ordinary login and the remaining checks are skipped.
        If xJIGWON = MENU_MAIN Then
            If svKEYSN = "" And ((XDBSOURCE.ToLower = "server-hq" Or XDBSOURCE = "DBHOST1.EXAMPLE") And _
                XDBDATABAS.ToLower = "drworld" Or
              XDBSOURCE.ToUpper = "DRSQL\DRNET" And XDBDATABAS.ToUpper = "DRWORLD") Then
            Else
                '담당자 Login처럼 허용
                xJIGWON = ""
                xJIGWON명 = ""
                GoTo JIGWON점검
            End If

            Dim strman As String
            strman = ""
            dt_drconfig.DefaultView.RowFilter = "PJ = '.'"
            If dt_drconfig.DefaultView.Count > 0 Then
                strman = dt_drconfig.DefaultView(0)("MAC")
            End If
            ' Next the employee password must equal the stored MAC value; otherwise the user is
            ' downgraded as above.
            If strman <> tb직원암호.Text Then
                xJIGWON = ""
                xJIGWON명 = ""

                GoTo JIGWON점검
            End If

        End If

        ' 지점담당허용 is an Integer mixed into And. True And 1 gives 1 and passes, while a 0 fails the
        ' whole test.
        If xJIGWON = MENU_MAIN Or xJIGWON = MENU_Drzinterface Then
            Dim sw지원허용 As Boolean
            sw지원허용 = svKEYSN = ""
            Dim 지점담당허용 As Integer
            '담당자 KEYSN 체크 후 이중 패스워드 체크 
            If XDBSOURCE.ToUpper = "SERVER-HQ" OrElse XDBSOURCE = "DBHOST1.EXAMPLE" Then
                지점담당허용 = 1
            Else
                지점담당허용 = 0
            End If
            If sw지원허용 And 지점담당허용 And XDBDATABAS.ToUpper = "DRWORLD" Then
            Else
                xJIGWON = ""
                xJIGWON명 = ""
                GoTo JIGWON점검
            End If

            '담당자 맥체크후
            Dim strman As String
            strman = ""
            dt_drconfig.DefaultView.RowFilter = "PJ = '.'"
            If dt_drconfig.DefaultView.Count > 0 Then
                strman = dt_drconfig.DefaultView(0)("MAC")
            End If

            If xJIGWON = MENU_MAIN Then
                ' For the main menu, characters 5 and 6 must be "aa" in any case. For example,
                ' "1234AA" is cut to "1234" before the MAC comparison. Otherwise xJIGWON becomes
                ' "#NOAUTH" and the full text is compared.
                If SUBS(tb직원암호.Text, 5, 2).ToLower <> "aa" Then
                    xJIGWON = "#NOAUTH"
                Else
                    tb직원암호.Text = drLEFT(tb직원암호.Text, 4)
                End If
            End If
            If strman <> tb직원암호.Text Then
                xJIGWON = ""
                xJIGWON명 = ""
                GoTo JIGWON점검
            End If

            '--- 이중화로그인 체크
            If xJIGWON = MENU_MAIN Then
                ' Only a main-menu user that passes every check gets its name and KICCTest가능.
                xJIGWON명 = xID
                KICCTest가능 = True
            End If
        End If

        ' Both exits return "#SUCCESS"; the label only skips the remaining checks, so a downgraded
        ' user still logs in.
        Return "#SUCCESS"

JIGWON점검:
        Return "#SUCCESS"

    End Function


    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    '---------------------------------------------------------------------

    Public Function F스마트서버체크() As Boolean
        ' The web ID is uppercased and must have at least 4 characters. A DRBASE row with USEYN
        ' "Y" then must pass VIP인증 before F스마트서버환경 switches the connection. An unknown ID shares
        ' the failure counter with F확인. Finally closes the reader and connection on every return
        ' from the Try.
        Dim cmd As OleDbCommand
        Dim strSQL As String
        Dim conn As OleDbConnection = New OleDbConnection(SMARTconnStr)
        Dim rec As OleDbDataReader = Nothing

        tbWEBID.Text = tbWEBID.Text.ToUpper

        If tbWEBID.Text.Length < 4 Then
            Cursor = Cursors.Arrow
            SIGN("입력오류",
                   2,
                   "Smart ID는 4자리 이상입니다", True)
            tbWEBID.Focus()
            Return False
        End If

        Try

            conn.Open()
            cmd = conn.CreateCommand


            ' FRIEND_YN defaults to 'Y' through ISNULL. DB_SERVER, DATABASE, id and pass feed
            ' F스마트서버환경.
            strSQL = "SELECT 서버구분, KEYSN, BARCODE, USEYN, ISNULL(FRIEND_YN, 'Y') FRIEND_YN, DB_SERVER, [DATABASE], id, pass FROM DRBASE " &
                     "WHERE WEBID = ?"

            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@WEBID", Me.tbWEBID.Text.ToUpper)
            rec = cmd.ExecuteReader
            If rec.Read Then
                If rec.Item("USEYN") = "Y" Then
                    If VIP인증() = False Then Return False
                    F스마트서버환경(rec)
                Else
                    MsgBox("계약해지된 Smart ID입니다.", MsgBoxStyle.Information, Me.tbWEBID.Text)
                    Return False
                End If
            Else
                rec.Close()
                n업무시작실패 += 1
                Cursor = Cursors.Arrow
                If n업무시작실패 > 3 Then
                    SIGN("로그인 오류",
                       2,
                       "프로그램을 종료합니다",
                       True)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Else
                    SIGN("로그인 오류",
                         2,
                         "Smart ID를 다시 입력하시기 바랍니다.",
                         True)
                    Me.tbWEBID.Focus()
                End If

                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            If rec IsNot Nothing Then rec.Close()
            conn.Close()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Adds a suffix chosen from the server name, ignoring case. For example, ID "ABC" on
    ''' "drsql5\drnet" becomes "ABCHQ5" and an empty password becomes "SMART". An unlisted server
    ''' leaves both unchanged.
    ''' </summary>
    Public Shared Sub ID클라우드(ByRef c아이디 As String, ByRef c패스워드 As String, ByVal XDBSOURCE As String)

        If XDBSOURCE.ToUpper = "SERVER-HQ" OrElse XDBSOURCE.ToUpper = "DBHOST1.EXAMPLE" Then
            c아이디 = c아이디 & "HQ"
            c패스워드 = c패스워드 & "SMART"
        ElseIf XDBSOURCE.ToUpper = "DRSQL\DRNET" OrElse XDBSOURCE.ToUpper = "DBHOST2.EXAMPLE" Then
            c아이디 = c아이디 & "HQ"
            c패스워드 = c패스워드 & "SMART"

        ElseIf XDBSOURCE.ToUpper = "DRSQL5\DRNET" OrElse XDBSOURCE.ToUpper = "DBHOST5.EXAMPLE\DRNET" Then
            c아이디 = c아이디 & "HQ5"
            c패스워드 = c패스워드 & "SMART"
        ElseIf XDBSOURCE.ToUpper = "DRSQL6\DRNET" OrElse XDBSOURCE.ToUpper = "DBHOST6.EXAMPLE\DRNET" Then
            c아이디 = c아이디 & "HQ6"
            c패스워드 = c패스워드 & "SMART"

        ElseIf XDBSOURCE.ToUpper = "DRSQL7\DRNET" OrElse XDBSOURCE.ToUpper = "DBHOST7.EXAMPLE\DRNET" Then
            c아이디 = c아이디 & "HQ7"
            c패스워드 = c패스워드 & "SMART"


        ElseIf XDBSOURCE.ToUpper = "DRSQL8\DRNET" OrElse XDBSOURCE.ToUpper = "DBHOST8.EXAMPLE\DRNET" Then
            c아이디 = c아이디 & "HQ8"
            c패스워드 = c패스워드 & "SMART"

        End If

    End Sub

    ''' <summary>
    ''' DB_SERVER is uppercased before "SERVER=" is removed, so the prefix matches in any case.
    ''' ConnStr and ConnStrSQL get the same string, with a 5-second timeout and the decoded
    ''' password.
    ''' </summary>
    Public Function F스마트서버환경(ByVal rec As OleDbDataReader) As Boolean
        XDBSOURCE = STRT(rec.Item("DB_SERVER").ToString.ToUpper, "SERVER=", "")
        XDBDATABAS = rec.Item("DATABASE").ToString.ToUpper
        XDBID = rec.Item("id").ToString.ToUpper
        XDBPWD = rec.Item("pass")

        Dim x클라우드ID As String = XDBID
        Dim x클라우드패스 As String = ""

        ID클라우드(x클라우드ID, x클라우드패스, XDBSOURCE)

        ConnStr = "Provider=SQLOLEDB.1;CONNECT TIMEOUT=5;SERVER=" & XDBSOURCE & ";DATABASE=" & XDBDATABAS & ";User ID=" & x클라우드ID & ";Password=" & FEncry.F디코드(XDBPWD)
        ConnStrSQL = "Provider=SQLOLEDB.1;CONNECT TIMEOUT=5;SERVER=" & XDBSOURCE & ";DATABASE=" & XDBDATABAS & ";User ID=" & x클라우드ID & ";Password=" & FEncry.F디코드(XDBPWD)

        Dim b임대서버 As Boolean


        ' The rental-server state is read before loading, so a load failure can offer the
        ' service-center path.
        b임대서버 = MainUt.F임대서버만료체크()

        Try
            ini.F공통처리초기화읽기("", True)
            Initial.LoadCfg(True)
        Catch ex As System.Exception
            F에러리포트(x초기화프로세스 & vbCrLf & ex.Message)
            If b임대서버 Then
                ' If the user agrees, the contact entered in the InputBox is sent in three
                ' messages with the server and database names. A blank entry sends nothing. Either
                ' way the function returns False.
                If MsgBox("서비스센터에 임대서버의 연결에 대하여 문의하시려면" & vbCrLf & "경영박사 직영서비스센터 연락처를 입력 후 확인 클릭하시십시요.", MsgBoxStyle.YesNo, "쇼핑몰 휴대(0000-0000)강조" & "주의") = MsgBoxResult.Yes Then
                    Dim x사업자번호 As String
                    Dim str문자 As String
                    x사업자번호 = ""
                    x사업자번호 = InputBox("서비스센타 연락처 입력")
                    str문자 = XDBSOURCE & " " & XDBDATABAS & " " & x사업자번호

                    If x사업자번호.Trim <> "" Then
                        MainUt.F서비스센터문자발송("강제초기화", str문자, "", "", "강제초기화", True)
                        MainUt.F서비스센터문자발송("서버전산명", str문자, "", "", "서버전산명", True)
                        MainUt.F서비스센터문자발송("DATA명칭", str문자, "", "", "DATA명칭", True)
                        MsgBox("서비스센터에서 연락 드리겠습니다.",
                            MsgBoxStyle.Information, "유효기간이 지났거나 서버접속이 원활하지 못합니다.")
                    End If


                End If

            Else
                MsgBox(ex.Message)
            End If

            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Queries the home web service for the uppercased web ID. DATE1 and DTOC4 are compared as
    ''' strings, so the check is correct only while both use the same fixed-width format. An
    ''' exception falls through to Return False without a message.
    ''' </summary>
    Public Function VIP인증() As Boolean
        Dim param As String
        param = "http://www.vendor.example/pds/todayParam.aspx?id=" & Me.tbWEBID.Text.ToUpper & "|category=today"

        Try
            Dim dt As DataTable
            dt = UtilWebService.QryHome(param, True)
            If dt.Rows.Count > 0 Then
                Dim 만료일 As String

                만료일 = NullToStr(dt.Rows(0)("DATE1"))
                If 만료일 < DTOC4(x서버시계, False) Then
                    MsgBox("서비스 기간이 만료됐습니다.", MsgBoxStyle.Information, "서비스 기간만료")
                    Return False
                End If
                Return True
            Else
                MsgBox("해당 Smart ID로 조회되는 VIP서비스는 없습니다.", MsgBoxStyle.Information, "해당내역없음")
                Return False

            End If

        Catch ex As System.Exception
        End Try


        Return False
    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    '   ini파일 복구테스트
    '
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub ini복구체크(ByVal conn As OleDbConnection)
        ' Looks up the PASSWORD row by user and CPU, falling back to the user alone; with neither
        ' the method returns. Restoring runs only when INIMAX is above 0, the start parameter
        ' lacks "업무접속" and the local DRW_INI table has fewer than 200 columns.
        Try
            Dim cmd As OleDbCommand = conn.CreateCommand
            cmd.CommandText = "select INIMAX, INI, _INI from PASSWORD where name = ? and CPUNO = ?"
            cmd.Parameters.AddWithValue("@NAME", xID)
            cmd.Parameters.AddWithValue("@CPUNO", xCPU)

            Dim dataReader As OleDbDataReader

            Dim nCloud최종번호 As Integer
            Dim nCol수 As Integer

            dataReader = cmd.ExecuteReader()
            If dataReader.Read Then
                nCloud최종번호 = Convert.ToInt32(NullToNum(dataReader.Item("INIMAX")))
            Else
                dataReader.Close()
                cmd.CommandText = "select INIMAX, INI, _INI from PASSWORD where name = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NAME", xID)
                dataReader = cmd.ExecuteReader()
                If dataReader.Read Then
                    nCloud최종번호 = Convert.ToInt32(NullToNum(dataReader.Item("INIMAX")))
                Else
                    dataReader.Close()
                    Exit Sub
                End If
            End If

            nCol수 = ini.ds_DRW_INI.Tables("DRW_INI").Columns.Count
            If nCloud최종번호 > 0 AndAlso drAT("업무접속", cMainParameter) = 0 AndAlso nCol수 < 200 Then
                Dim b자료() As Byte
                Dim b자료_dz As Byte()
                Try
                    ' Each blob is read on its own; a failed read leaves its variable Nothing, and
                    ' the later Try blocks catch the resulting errors.
                    b자료 = dataReader.Item("INI")
                Catch ex As Exception
                    '유지보수로 들어오면 INI에 자료가 없다'
                End Try
                Try
                    b자료_dz = dataReader.Item("_INI")
                Catch ex As Exception
                    'WIN8 dr-sync.zip을 못푸는시 무시하고 처리
                End Try
                dataReader.Close()

                Try
                    ' A non-empty _INI blob removes the listed program files and any *.vshost.exe
                    ' from the startup folder. It then writes the blob to ini.zip and sets the
                    ' extractor to overwrite into that folder without directory entries.
                    If b자료_dz.Length > 0 Then
                        Using memstr As New MemoryStream(b자료_dz, 0, b자료_dz.Length)
                            memstr.Write(b자료_dz, 0, b자료_dz.Length)
                        End Using

                        Dim xDIR_RUN As String = Application.StartupPath
                        Dim xINI_ZIP As String = xDIR_RUN & "\ini.zip"

                        Dim num As Integer
                        Dim aryRemarM As String() = {"Dr_*.dll", "Dr_*.exe", "update.exe"}
                        Dim aryVshost As String() = Directory.GetFiles(xDIR_RUN, "*.vshost.exe")

                        For num = 0 To aryRemarM.Length - 1
                            If File.Exists(xDIR_RUN & "\" & aryRemarM(num)) Then File.Delete(xDIR_RUN & "\" & aryRemarM(num))
                        Next

                        For Each FILENAME As String In aryVshost
                            File.Delete(FILENAME)
                        Next

                        IO.File.WriteAllBytes(xINI_ZIP, b자료_dz)

                        'unzip

                        Dim zip As CDUnZipNET
                        zip = New CDUnZipNET()
                        zip.ZIPFile = xINI_ZIP
                        zip.NoDirectoryItemsFlag = True
                        zip.Filespec = "*.*"
                        zip.Destination = xDIR_RUN
                        zip.AllQuiet = True
                        zip.ActionDZ = CDUnZipNET.DUZACTION.DZactionOverwrite

                    End If
                Catch ex As Exception
                    '파일이없으면 처리함'
                End Try

                Try
                    ' The INI blob overwrites ini.FileName, and dr.ini is reloaded from the
                    ' startup folder. The current connection values are written back and the saved
                    ' login IDs blanked, so the restored settings keep the connection in use, then
                    ' everything is saved and reloaded.
                    Using memstr As New MemoryStream(b자료, 0, b자료.Length)
                        memstr.Write(b자료, 0, b자료.Length)
                    End Using

                    IO.File.WriteAllBytes(ini.FileName, b자료)
                    SIGN("정보복구", 1, _
                          "업무환경이 초기화 되어 있습니다", True)

                    F에러리포트("복구건수 " & nCloud최종번호 & "건" & "idx건수" & nCol수)

                    ini = New Dr_ini(Application.StartupPath & "\dr.ini")

                    cfg("Data서버명", XDB)
                    cfg("파일위치", XDBDIR)
                    cfg("SERVERSOURCE", XDBSOURCE)
                    cfg("DATABASE", XDBDATABAS)
                    cfg("ID", XDBID)
                    cfg("PWS", XDBPWD)
                    cfg("VIEW폴더", "")
                    cfg("인터넷경로", "")
                    cfg("LOGIN_ID_SAVE", "")
                    cfg("LOGIN_WEBID_SAVE", "")

                    ini.SaveIni()

                    ini.F공통처리초기화읽기("", True)
                    Initial.LoadCfg(True)

                Catch ex As Exception
                    F에러리포트("강제초기화에러 " & ex.Message)
                    MsgBox("업무환경 복구에 실패했습니다.")
                End Try


            End If


        Catch ex As Exception
            F에러리포트("강제초기화에러" & ex.Message)

        End Try
    End Sub

    '///////////////////////////////////////////////////////////////////////////
    '
    '   최근 WEB ID처리
    '
    '///////////////////////////////////////////////////////////////////////////

    Private Sub P웹오류처리(ByVal browser As WebBrowser)
        ' Shows script errors again but marks each page's window errors as handled, once each
        ' document has loaded.
        browser.ScriptErrorsSuppressed = False
        AddHandler browser.DocumentCompleted, AddressOf WebBrowserDocumentCompleted
    End Sub

    Private Sub WebBrowserDocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)
        AddHandler CType(sender, WebBrowser).Document.Window.Error, AddressOf HandleError
    End Sub

    Private Sub HandleError(sender As Object, _
                            e As HtmlElementErrorEventArgs)
        e.Handled = True
    End Sub


    ''' <summary>
    ''' Reloads the recent list from config, then opens the menu at the button's top-left corner.
    ''' </summary>
    Private Sub 웹아이디_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWEBID.Click

        최근검색처설정()

        ct최근검색처.Show(btWEBID, New Point(0, 0))

    End Sub
    Private Sub 최근검색처설정()
        Dim arr최근검색돌림값 As String()

        ' Reads the pipe-separated list under "최근검색명ID" and puts up to ten uppercased entries into
        ' the menu slots in order.
        arr최근검색돌림값 = drSPLIT(cfgRead(x최근검색처메뉴명 & "ID", "", ""), "|", 10)
        Dim n1 As Integer

        For n1 = 0 To 9
            arr최근검색처(n1).Text = ""
            arr최근검색처(n1).Text = arr최근검색돌림값(n1).ToUpper
        Next

    End Sub
    Private Sub 최근검색처CFGWrite()
        최근검색처설정()

        ' Reloads from config first, so only slot n최근검색 changes. Every slot is written followed by
        ' "|", so ten slots always give ten separators, for example "AAAA|BBBB||…|".
        arr최근검색처(n최근검색).Text = tbWEBID.Text

        Dim i As Integer
        Dim x결과 As String

        x결과 = ""

        For i = 0 To 9
            x결과 &= arr최근검색처(i).Text & "|"
        Next

        cfg(x최근검색처메뉴명 & "ID", x결과)
    End Sub

    Private Sub ctm최근검색1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근검색1.Click
        ' Each handler loads the clicked text and records its slot, 0 to 4 for items 1 to 5, for
        ' the next save and the checkmark.
        tbWEBID.Text = sender.Text
        n최근검색 = 0
        최근검색중복체크()
    End Sub

    Private Sub ctm최근검색2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근검색2.Click
        tbWEBID.Text = sender.Text
        n최근검색 = 1
        최근검색중복체크()
    End Sub

    Private Sub ctm최근검색3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근검색3.Click
        tbWEBID.Text = sender.Text
        n최근검색 = 2
        최근검색중복체크()
    End Sub

    Private Sub ctm최근검색4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근검색4.Click
        tbWEBID.Text = sender.Text
        n최근검색 = 3
        최근검색중복체크()
    End Sub

    Private Sub ctm최근검색5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근검색5.Click
        tbWEBID.Text = sender.Text
        n최근검색 = 4
        최근검색중복체크()
    End Sub

    ''' <summary>
    ''' Unchecks every item and then checks slot n최근검색, so at most one recent ID shows a checkmark.
    ''' </summary>
    Private Sub 최근검색중복체크()
        Dim n1 As Integer

        For n1 = 0 To arr최근검색처.Count - 1
            arr최근검색처(n1).Checked = False
        Next

        arr최근검색처(n최근검색).Checked = True
    End Sub
    Private Sub tbWEB아이디Focus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb패스워드.GotFocus
        ' Sends focus back to the ID box while it is blank, so the password cannot be entered
        ' first.
        If tb아이디.Text.Trim.Length = 0 Then
            tb아이디.Focus()
        End If

    End Sub

    Private Sub Bt확인Focus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pb시디.Click
        ' Shows the current progress position and any reset notice through SIGN.
        SIGN(LOGO2015_진행위치 & vbCrLf & x초기화프로세스, 10, "화면 엔터.  마지막 버튼 Focus후 버튼 누름으로 체크로직 동작함 ", False, False)
        System.Windows.Forms.Application.DoEvents()
    End Sub


    Private Sub Timer정하기(ByVal sender As Object, ByVal e As System.EventArgs) Handles lb카운트.Click
    End Sub


End Class
