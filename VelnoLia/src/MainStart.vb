Imports System.Data.OleDb
Imports System.IO


''' <summary>
''' Runs the program's start-up sequence and reports each stage through StatProgress to the LOGO2015
''' splash dialog. Start is called first: it sets version values, clears stale temp databases, reads
''' machine ids, takes the clock from ReadyHost시계, loads database settings and, unless x스마트서버 is
''' set, checks the key lock. ThreadMainStart follows: while its log marker file is absent it runs
''' the structure upgrade CHANGESERVER, then reads base data and checks the year and month settings
''' over a single connection. F직체크 matches xCPU against a fixed machine list, so it needs xCPU
''' filled by Start first. Results are left in shared variables rather than returned.
''' </summary>
Friend Class MainStart
    ''' <summary>
    ''' Millisecond stamp of x가상시계 taken when Start begins; StatProgress subtracts it to get elapsed
    ''' time.
    ''' </summary>
    Public nSTART As Integer
    ''' <summary>
    ''' Splash dialog whose lb카운트 and PBar1 StatProgress updates; while it is Nothing, progress only
    ''' changes the stage text.
    ''' </summary>
    Public dlg로고2015 As LOGO2015
    ''' <summary>
    ''' Fills the version variables; short버전 is built from VER_NO and VER_NO_SUB through three STRT
    ''' calls, so changing either value changes it as well.
    ''' </summary>
    Private Sub VersionSet()
        p프레임워크 = "0"
        VER_NO = "5.4.0"
        VER_NO_SUB = "5"
        short버전 = STRT(STRT(VER_NO, "0", "") + VER_NO_SUB, "5.4.", "B")

        x수집버전 = "5.2"

        VER_NO롤백 = "6.8.9"
        VER_NO롤백_SUB = ""
    End Sub
    ''' <summary>
    ''' Builds aJigwon as rows of {machine id, name, code} and looks up the current machine in it.
    ''' Rows for the x멀티 and x오버 pairs are appended last with code "0". a삭제Jigwon is reset to an
    ''' empty list here on every call.
    ''' </summary>
    Public Shared Sub F직체크()
        aJigwon = New ArrayList
        a삭제Jigwon = New ArrayList
        aJigwon.Add(New String() {"CPUID001", "직원01", "8"})
        aJigwon.Add(New String() {"CPUID002", "직원02", "9"})
        aJigwon.Add(New String() {"CPUID003", "직원03", "C"})
        aJigwon.Add(New String() {"CPUID004", "직원04", "D"})
        aJigwon.Add(New String() {"CPUID005", "직원05", "E"})
        aJigwon.Add(New String() {"CPUID006", "직원06", "F"})
        aJigwon.Add(New String() {"CPUID007", "직원07", "G"})
        aJigwon.Add(New String() {"CPUID008", "직원08", "H"})
        aJigwon.Add(New String() {"CPUID009", "직원09", "I"})
        aJigwon.Add(New String() {"CPUID010", "직원10", "J"})
        ' Ids written with dashes are passed through STRT with "-" and "" and then ToUpper, giving
        ' the same dash-free upper-case form as the plain ids.
        aJigwon.Add(New String() {STRT("CPU-ID-011", "-", "").ToUpper, "직원11", "K"})
        aJigwon.Add(New String() {STRT("CPU-ID-012", "-", "").ToUpper, "직원12", "L"})
        aJigwon.Add(New String() {"CPUID013", "직원13", "M"})
        aJigwon.Add(New String() {STRT("CPU-ID-014", "-", "").ToUpper, "직원14", "N"})
        aJigwon.Add(New String() {STRT("CPU-ID-015", "-", "").ToUpper, "직원15", "O"})
        aJigwon.Add(New String() {STRT("CPU-ID-016", "-", "").ToUpper, "직원16", "P"})
        aJigwon.Add(New String() {STRT("CPU-ID-017", "-", "").ToUpper, "직원17", "Q"})
        aJigwon.Add(New String() {"CPUID018", "직원18", "R"})
        aJigwon.Add(New String() {STRT("CPU-ID-019", "-", "").ToUpper, "직원19", "T"})
        aJigwon.Add(New String() {"CPUID020", "직원20", "U"})
        aJigwon.Add(New String() {"CPUID021", "직원21", "V"})
        aJigwon.Add(New String() {"CPUID022", "직원22", "Z"})
        aJigwon.Add(New String() {"CPUID023", "직원23", "X"})
        aJigwon.Add(New String() {"CPUID024", "직원24", "Y"})
        aJigwon.Add(New String() {"CPUID025", "직원25", "0"})
        aJigwon.Add(New String() {"CPUID026", "직원26", "0"})
        aJigwon.Add(New String() {"CPUID027", "직원27", "0"})
        aJigwon.Add(New String() {"CPUID028", "직원28", "0"})
        aJigwon.Add(New String() {STRT("CPU-ID-029", "-", "").ToUpper, "직원29", "0"})
        aJigwon.Add(New String() {"CPUID030", "직원30", "0"})
        aJigwon.Add(New String() {"CPUID031", "직원31", "0"})
        aJigwon.Add(New String() {"CPUID032", "직원32", "0"})
        aJigwon.Add(New String() {"CPUID033", "직원33", "0"})
        aJigwon.Add(New String() {"CPUID034", "직원34", "0"})
        aJigwon.Add(New String() {"CPUID035", "직원35", "0"})
        aJigwon.Add(New String() {"CPUID036", "직원36", "0"})
        aJigwon.Add(New String() {"CPUID037", "직원37", "0"})
        aJigwon.Add(New String() {"CPUID038", "직원38", "0"})
        aJigwon.Add(New String() {"CPUID039", "직원39", "0"})
        aJigwon.Add(New String() {"CPUID040", "직원40", "0"})
        aJigwon.Add(New String() {"CPUID041", "직원41", "0"})
        aJigwon.Add(New String() {"CPUID042", "직원42", "0"})
        aJigwon.Add(New String() {"CPUID043", "직원43", "0"})
        aJigwon.Add(New String() {"CPUID044", "직원44", "0"})
        aJigwon.Add(New String() {STRT("CPU-ID-045", "-", "").ToUpper, "직원45", "0"})
        aJigwon.Add(New String() {"CPUID046", "직원46", "0"})
        aJigwon.Add(New String() {"CPUID047", "직원47", "0"})
        aJigwon.Add(New String() {"CPUID048", "직원48", "0"})
        aJigwon.Add(New String() {STRT("CPU-ID-049", "-", "").ToUpper, "직원49", "0"})
        aJigwon.Add(New String() {"CPUID050", "직원50", "0"})
        aJigwon.Add(New String() {STRT("CPU-ID-051", "-", "").ToUpper, "직원51", "0"})
        aJigwon.Add(New String() {"CPUID052", "직원52", "0"})
        aJigwon.Add(New String() {STRT("CPU-ID-053", "-", "").ToUpper, "직원53", "0"})
        aJigwon.Add(New String() {STRT("CPU-ID-054", "-", "").ToUpper, "직원54", "0"})
        aJigwon.Add(New String() {"CPUID055", "직원55", "0"})
        aJigwon.Add(New String() {"NORMALUSER".ToUpper, "<NORMALUSER_SECRET>", "7"})
        aJigwon.Add(New String() {"CPUID057", "직원57", "0"})
        aJigwon.Add(New String() {"MASTERUSER".ToUpper, "<MASTERUSER_SECRET>", "6"})
        aJigwon.Add(New String() {"CPUID059", "직원59", "0"})
        aJigwon.Add(New String() {"CPUID060", "직원60", "0"})
        aJigwon.Add(New String() {"CPUID061", "직원61", "0"})
        aJigwon.Add(New String() {"cpuid062".ToUpper, "직원62", "0"})
        aJigwon.Add(New String() {"CPUID063", "직원63", "0"})
        aJigwon.Add(New String() {"CPUID064", "직원64", "0"})
        aJigwon.Add(New String() {"CPUID065", "직원65", "0"})
        aJigwon.Add(New String() {"CPUID066", "직원66", "0"})
        aJigwon.Add(New String() {"CPUID067", "직원67", "0"})
        aJigwon.Add(New String() {"CPUID068", "직원68", "0"})
        aJigwon.Add(New String() {"CPUID069", "직원69", "0"})
        aJigwon.Add(New String() {"CPUID070", "직원70", "0"})
        aJigwon.Add(New String() {"CPUID071", "직원71", "0"})
        aJigwon.Add(New String() {"CPUID072", "직원72", "0"})
        ' Customer names and machine ids are set in paired variables first; the lines below add
        ' each pair to aJigwon with code "0".
        x멀티_상호 = "고객상호1"
        x멀티 = STRT("CPU-ID-M01", "-", "").ToUpper
        x멀티_상호2 = "고객상호2"
        x멀티2 = STRT("CPU-ID-M02", "-", "").ToUpper
        x멀티_상호3 = "고객상호3"
        x멀티3 = STRT("CPU-ID-M03", "-", "").ToUpper
        x멀티_상호4 = "고객상호4"
        x멀티4 = STRT("CPU-ID-M04", "-", "").ToUpper
        x오버_상호 = "고객상호5"
        x오버 = "CPUIDO01"
        x오버_상호2 = "고객상호6"
        x오버2 = STRT("CPU-ID-O02", "-", "").ToUpper
        x오버_상호3 = "고객상호7"
        x오버3 = STRT("CPU-ID-O03", "-", "").ToUpper
        aJigwon.Add(New String() {x멀티, x멀티_상호, "0"})
        aJigwon.Add(New String() {x멀티2, x멀티_상호2, "0"})
        aJigwon.Add(New String() {x멀티3, x멀티_상호3, "0"})
        aJigwon.Add(New String() {x멀티4, x멀티_상호4, "0"})
        aJigwon.Add(New String() {x오버, x오버_상호, "0"})
        aJigwon.Add(New String() {x오버2, x오버_상호2, "0"})
        aJigwon.Add(New String() {x오버3, x오버_상호3, "0"})

        ' Both lookups search with xCPU, which Start sets from CPU(); called before that, they
        ' search with whatever xCPU held, so call order matters. ASCAN값 is given column 0 as the
        ' key, column 2 for the code and column 1 for the name.
        xJIGWON = ASCAN값(aJigwon, xCPU, 0, 2) '#고급#
        xJIGWON명 = ASCAN값(aJigwon, xCPU, 0, 1) '#고급#
        ' Codes "6" and "7" are the only ones that turn on xTEST직원임시테스트; nothing here sets it back
        ' to False.
        If xJIGWON = "6" Or xJIGWON = "7" Then xTEST직원임시테스트 = True '임시테스트
    End Sub
    ''' <summary>
    ''' Runs the first start-up stage in a fixed order and always returns True; the step numbers
    ''' passed to StatProgress (1, 2, 3, 5, 6) drive the splash bar.
    ''' </summary>
    Public Function Start() As Object
        ' nSTART is read from x가상시계 before ReadyHost시계 sets it, so it holds whatever the clock had
        ' at this point.
        nSTART = ToMiliSECOND(x가상시계)
        StatProgress("프로그램 초기화...", 1)
        Call VersionSet()
        If n메인폼 IsNot Nothing Then n메인폼.pb시디.Visible = False
        xTEST = False
        XDIR = Application.StartupPath
        ' Guarantees a trailing backslash, e.g. "C:\App" becomes "C:\App\", so the folder names
        ' below concatenate correctly.
        If drRIGHT(XDIR, 1) <> "\" Then XDIR = XDIR & "\"
        XDIR임시MDB = XDIR & "임시\"
        XDIR임시월이하MDB = XDIR & "임시월이하\"

        is비스타 = False
        ' Leftover LORMELIA.MDB files in both temp folders are removed; a failed delete, such as
        ' on a locked file, is swallowed so start-up continues.
        If File.Exists(XDIR임시MDB & "LORMELIA.MDB") Then
            Try
                File.Delete(XDIR임시MDB & "LORMELIA.MDB")
            Catch ex As Exception

            End Try
        End If

        If File.Exists(XDIR임시월이하MDB & "LORMELIA.MDB") Then
            Try
                File.Delete(XDIR임시월이하MDB & "LORMELIA.MDB")
            Catch ex As Exception

            End Try
        End If
        ' Machine ids are read here, and F직체크 depends on xCPU being set. xHWinfo and xBIOS get a
        ' single space rather than read values.
        StatProgress("CPU,MAC ADDRESS 읽기...", 2)
        xCPU = CPU()
        xMacAddrSort = Mac소트주소()
        xOS = OS2()
        xHWinfo = " "
        xBIOS = " "
        StatProgress("호스트 시계 읽어오기...", 3)
        ' ReadyHost시계 sets x서버시계 on every path, so x시작시각 below always has a value.
        ReadyHost시계()
        x시작시각 = Format(x서버시계, "HH:mm:ss")
        StatProgress("기초DB 호스트,경로 읽기...", 5)

        ' Only the first character of cMainParameter is passed to GetDBconfig.
        Call GetDBconfig(drLEFT(cMainParameter, 1))

        StatProgress("환경설정 및 라이선스 체크...", 6)
        ' In smart-server mode the key lock check and the product name on the main form are both
        ' skipped.
        If Not x스마트서버 Then
            Call ReadKeyLock()
            StatProgress("환경설정 및 라이선스 체크...", 6)
            F제품명메인폼상단표시()
        End If
        Return True
    End Function
    '#명시#2016-05-02#
    Public Shared Sub F재실행()
        ' Sets the end-of-run state: SIGN, a normal-exit flag, "$$" in x메인종료및외부실행요청문 and x종료 True;
        ' the shutdown itself happens where those are read. The flag passed is True only when xID
        ' is empty.
        SIGN("##", 2)
        ' DoEvents lets pending UI messages run after SIGN before the flags change.
        Application.DoEvents()
        If xID = "" Then F정상종료플래그(True) Else F정상종료플래그(False)
        x메인종료및외부실행요청문 = "$$"
        x종료 = True
    End Sub
    ''' <summary>
    ''' Second start-up stage; it opens connSQL2 once, passes it to GEJONG_READ, YYCHECK and
    ''' WOLGEMAGAM, and closes it at the end. Each step has its own Try, so one failure shows a
    ''' message box and the rest still run, except the Open itself and YYCHECK in "B" mode, whose
    ''' errors leave the method.
    ''' </summary>
    Public Sub ThreadMainStart()
        Dim connSQL2 As OleDb.OleDbConnection

        StatProgress("호스트 및 스마트 DB 구조 체크...", 9)
        ' The marker name depends on VER_NO_SUB, e.g. "5" gives LOG\5_0.5.log; while it is
        ' missing, CHANGESERVER runs on every start.
        If Not File.Exists(XDIR & "LOG\" & VER_NO_SUB & "_0.5.log") Then
            Try
                LOGO2015_진행위치 = "CHANGESERVER"
                CHANGESERVER()
            Catch ex As Exception
                ' x초기화프로세스 holds the last StatProgress message, so the box title names the stage
                ' that failed.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "초기화프로세스 => " & x초기화프로세스)
            End Try
        End If

        StatProgress("기초DB 읽기...", 10)

        connSQL2 = New System.Data.OleDb.OleDbConnection(ConnStr)
        connSQL2.Open()
        Try
            Call GEJONG_READ(connSQL2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "초기화프로세스 => " & x초기화프로세스)
        End Try

        ' MAINWORK "B" skips the month check and calls YYCHECK with True outside any Try.
        If MAINWORK = "B" Then
            StatProgress("전산연도 체크...", 12)
            Call YYCHECK(connSQL2, True)
        Else

            StatProgress("전산연도 체크...", 11)
            Try
                Call YYCHECK(connSQL2, False)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "초기화프로세스 => " & x초기화프로세스)
            End Try
            StatProgress("영업월체크...", 12)
            Try
                'dataadapter
                Dim adapter As New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM MMYY WHERE MOYY = '전산영업월시작'", connSQL2)
                'datatable
                Dim table As New DataTable
                'dataadapter fill
                adapter.Fill(table)
                'dataadaptersort
                table.DefaultView.RowFilter = "MMSELECT = 'X'"
                ' Rows of MMYY with MOYY 전산영업월시작 are filtered by MMSELECT: 'X' feeds svFWONGA2 and
                ' 'E' feeds svILGE_IG; when no row matches, the variable keeps its earlier value.
                If table.DefaultView.Count > 0 Then
                    svFWONGA2 = drVAL(NullToStr(table.DefaultView(0)("MMDATA")), True)
                End If
                'dataadaptersort
                table.DefaultView.RowFilter = "MMSELECT = 'E'"
                If table.DefaultView.Count > 0 Then
                    svILGE_IG = drVAL(NullToStr(table.DefaultView(0)("MMDATA")), True)
                End If

                If svFWONGA2 > 2 And svILGE_IG = 0 Then
                End If

                ' WOLGEMAGAM shares the Try above, so an error reading MMYY skips it; that error's
                ' title adds %자동날짜설정에러%.
                Call WOLGEMAGAM(connSQL2, "년", True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "초기화프로세스 => " & x초기화프로세스 & "%자동날짜설정에러%")
            End Try
        End If

        Try
            LOGO2015_진행위치 = "CONNECTION CLOSE"
            connSQL2.Close()
            LOGO2015_진행위치 = "CONNECTION CLOSEED"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "초기화프로세스 => " & x초기화프로세스 & "%연결종료에러%")
        End Try

        ' x초기화 is set True even when earlier steps showed errors, and the stage text is cleared.
        x초기화 = True
        x초기화프로세스 = ""
    End Sub
    ''' <summary>
    ''' Sets x서버시계 and x가상시계 from a web time service, falling back to the local Now when
    ''' cMainParameter contains "Simple", there is no network, or a call fails. Every fallback also
    ''' clears xJIGWON, xJIGWON명 and is호스트OK, and every path sets is서버시계읽기 True; Date서버 stays empty
    ''' unless the service answers.
    ''' </summary>
    Sub ReadyHost시계()
        Date서버 = ""
        ' The "Simple" case returns before any network access.
        If drAT("Simple", cMainParameter, False) > 0 Then
            xJIGWON = "" : xJIGWON명 = "" : is호스트OK = False
            x가상시계 = Now
            x서버시계 = x가상시계
            is서버시계읽기 = True
            Exit Sub
        End If

        Try
            StatProgress("인터넷 초기화...", -1)
            If Not util.IsNetworkConnected Then
                xJIGWON = "" : xJIGWON명 = "" : is호스트OK = False
                x가상시계 = Now
                x서버시계 = x가상시계
                is서버시계읽기 = True
                Exit Sub
            End If
        Catch ex As Exception
            xJIGWON = "" : xJIGWON명 = "" : is호스트OK = False
            util.F에러리포트("tableHost접속시오류-끝-" & ex.Message, "start1", False)
            x가상시계 = Now
            x서버시계 = x가상시계
            is서버시계읽기 = True

            Exit Sub
        End Try


        ' Only the first two characters of the downloaded text are kept; "##" there, or "GTAV" in
        ' cMainParameter, switches HostConnStr to SMARTconnStr and sets is서버대체. A failed download
        ' is ignored and the clock read below still runs.
        Dim sr As New System.Net.WebClient
        sr.Encoding = System.Text.Encoding.UTF8
        Try
            Dim c호스트대체접속문자열 As String = drLEFT(sr.DownloadString("http://www.vendor.example/updates/gejongpro29999.asp"), 2)
            If drAT("GTAV", cMainParameter, False) > 0 OrElse drLEFT(c호스트대체접속문자열, 2) = "##" Then
                is서버대체 = True
                HostConnStr = SMARTconnStr
            End If
            sr.Dispose()
        Catch ex As Exception
        End Try
        Try
            StatProgress("시간 서버에서 읽어오는중...", -1)
            ' GetDate(True) is the only source of server time; on success x가상시계 follows it so both
            ' clocks agree.
            x서버시계 = UtilWebService.GetDate(True)
            x가상시계 = x서버시계
            is서버시계읽기 = True
            Date서버 = util.DTOC4(x서버시계, False)
        Catch ex As Exception
            xJIGWON = "" : xJIGWON명 = "" : is호스트OK = False
            util.F에러리포트("tableHost접속시오류-끝-" & ex.Message, "start1", False)
            x가상시계 = Now
            x서버시계 = x가상시계
            is서버시계읽기 = True
            Exit Sub
        End Try
        x초기화프로세스 = ""


    End Sub
    ''' <summary>
    ''' Records the stage text in LOGO2015_진행위치 and x초기화프로세스 and moves the splash bar. A step of 0
    ''' or less, such as the -1 from ReadyHost시계, updates only the text; a positive step above
    ''' PBar1.Maximum updates lb카운트 but not the bar, keeping Value in range.
    ''' </summary>
    Public Sub StatProgress(ByVal c메시지 As String, ByVal n진행단계 As Integer)
        LOGO2015_진행위치 = c메시지
        ' With cross-thread checks off, the dialog's controls can be set from a thread other than
        ' the one that created them without an exception.
        Control.CheckForIllegalCrossThreadCalls = False
        Dim n경과시간 As Integer
        Dim c경과시각 As String
        ' Elapsed time is x가상시계 in milliseconds minus nSTART, formatted only when above 0.
        n경과시간 = util.ToMiliSECOND(x가상시계) - nSTART
        c경과시각 = ""
        If n경과시간 > 0 Then c경과시각 = util.ToMiliTIME(n경과시간, False)
        If n진행단계 > 0 Then
            If dlg로고2015 IsNot Nothing Then
                dlg로고2015.lb카운트.Text = n진행단계
                If dlg로고2015.PBar1.Maximum >= n진행단계 Then dlg로고2015.PBar1.Value = n진행단계
            End If
        End If
        x초기화프로세스 = c메시지
        ' DoEvents lets the splash repaint between long steps.
        Application.DoEvents()
    End Sub
    Sub CheckUpdate()
    End Sub
    ''' <summary>
    ''' Upgrades the local database over its own connection in three guarded blocks: structure and
    ''' data fixes, a primary-key scan for MDB databases, then closing and the IT year check. Within
    ''' the first block, the first failing step skips every step after it. Any failure sets is성공
    ''' False.
    ''' </summary>
    Private Sub CHANGESERVER()
        Dim is성공 As Boolean
        Dim i As Integer
        is성공 = True
        Dim connSQL As New System.Data.OleDb.OleDbConnection(ConnStr)
        LOGO2015_진행위치 = "Connection Open."
        connSQL.Open()
        Try
            LOGO2015_진행위치 = "구버젼설치안내HTML-FILE-DELETE"
            If File.Exists(Application.StartupPath + "\Lormelia5.0A+.html") Then File.Delete(Application.StartupPath + "\Lormelia5.0A+.html")
            If File.Exists(Application.StartupPath + "\Lormelia5.0A+.rar") Then File.Delete(Application.StartupPath + "\Lormelia5.0A+.rar")

            LOGO2015_진행위치 = "전체테이블(전제테이블스키마구하기)"
            ' The schema is captured before DB구조업데이트 changes the structure, so YEAR원소스체크 sees the
            ' tables as they were.
            Dim 전체테이블스키마 As DataTable = DBUtil.F전체테이블(connSQL)
            LOGO2015_진행위치 = "DB구조업데이트..."
            Call DB구조업데이트(connSQL, XDB)
            ' Closing and reopening after the structure update gives the following steps a new
            ' connection.
            LOGO2015_진행위치 = "Connection Close."
            connSQL.Close()
            LOGO2015_진행위치 = "Connection Open."
            connSQL.Open()
            LOGO2015_진행위치 = "필요레코드UPDATE"
            Call SVcfgCheck(connSQL)

            LOGO2015_진행위치 = "년도체크생성(원소스)"
            YEAR원소스체크(connSQL, 전체테이블스키마)
            LOGO2015_진행위치 = "보건체크생성"
            YEAR보건체크(connSQL)
            LOGO2015_진행위치 = "출생체크생성"
            YEAR출생체크(connSQL)
            LOGO2015_진행위치 = "DCK1년간거래처"
            YEARDCK1년간거래처(connSQL)
            LOGO2015_진행위치 = "년도체크거의완성"
            YEAR체크거의완성(connSQL)
            LOGO2015_진행위치 = "DMIPOOL생성"
            DMIPOOL생성(connSQL)
            LOGO2015_진행위치 = "IG년도증설"
            Call YEAR_Extender(connSQL)
            LOGO2015_진행위치 = "년도감축"
            Call YEAR_미수감축(connSQL, False)
        Catch ex As Exception
            is성공 = False
            ' The report includes LOGO2015_진행위치, naming the step that failed.
            F에러리포트("CHANGESERVER:" & LOGO2015_진행위치 & "(아래테이블에서구조차이)" & ex.Message, "DB에러", False)
        End Try
        Try
            ' Only MDB databases are scanned. Each upper-cased table name not in 허용테이블 and not
            ' found in 키table is appended with a trailing comma, e.g. tables T1 and T2 give
            ' "T1,T2,".
            If XDB = "MDB" Then
                LOGO2015_진행위치 = "웹클라우드"

                Dim res_테이블 As String
                Dim ls_컬럼 As New ArrayList
                Dim 키table As New DataTable
                키table = connSQL.GetOleDbSchemaTable(OleDbSchemaGuid.Primary_Keys, Nothing)
                키table.DefaultView.Sort = "TABLE_NAME"
                For i = 0 To 키table.Rows.Count - 1
                    ls_컬럼.Add(키table.Rows(i)(2))
                Next i
                Dim 허용테이블() As String = {"개인정보", "OPTION_DCK1", "NATION번호", "DailyCollect", "DailyCollect_LossBlue", "PLANNER"}
                Dim 허용안된테이블 As String = ""
                For i = 0 To x전체테이블.Length - 1
                    res_테이블 = x전체테이블(i).ToUpper
                    If StrASCAN(허용테이블, res_테이블) = -1 Then
                        Dim 컬럼인덱스 As Integer = 키table.DefaultView.Find(res_테이블)
                        If 컬럼인덱스 = -1 Then
                            허용안된테이블 &= res_테이블 & ","
                        End If
                    End If
                Next
                ' When any table was collected, the supplier text joined with xCPU and the table
                ' list are each UTF-8 encoded, then Base64 encoded, and passed as query values to
                ' Process.Start, which opens the address with the system's default handler.
                If 허용안된테이블.Length > 0 Then
                    Dim Encoded As String

                    Dim plainText As String = VatUtil.sv공급자대체("외국법인", "", "", False, 0) + "-" + VatUtil.sv공급자대체("기타", "", "", False, 0) + "-" + xCPU
                    Dim plainText2 As String = 허용안된테이블
                    Dim plainTextBytes() As Byte
                    Dim encodedTextBytes() As Byte
                    Dim encodedText, Encoded2 As String
                    plainTextBytes = System.Text.Encoding.UTF8.GetBytes(plainText)
                    encodedText = Convert.ToBase64String(plainTextBytes)

                    encodedTextBytes = System.Text.Encoding.UTF8.GetBytes(plainText2)
                    Encoded2 = Convert.ToBase64String(encodedTextBytes)

                    Encoded = "<CLOUD_TOKEN>"
                    Process.Start("http://www.vendor.example/updates/cloud.asp" & Encoded & "?공급자=" & Uri.EscapeDataString(encodedText) & "&테이블=" & Uri.EscapeDataString(Encoded2))
                End If


            End If


        Catch ex As Exception
            is성공 = False
        End Try
        ' Runs whatever the earlier blocks did, so the close and IT년도확장체크 are attempted on every
        ' call.
        Try
            LOGO2015_진행위치 = "Connection Close(2)"
            connSQL.Close()
            LOGO2015_진행위치 = "인트로화면제거(2)"
            Call IT년도확장체크()
            LOGO2015_진행위치 = "인트로화면제거(2)끝"
        Catch ex As Exception
            is성공 = False
        End Try
        ' A run with any failure deletes the marker, so ThreadMainStart calls CHANGESERVER again
        ' on the next start; a successful run leaves the marker as it was.
        If Not is성공 AndAlso File.Exists(XDIR & "LOG\" & VER_NO_SUB & "_0.5.log") Then
            File.Delete(XDIR & "LOG\" & VER_NO_SUB & "_0.5.log")
        End If
    End Sub
    ''' <summary>
    ''' Creates DMIPOOL once, copies every row of Option_Setup and of each table whose name starts
    ''' with XUR into it, and drops each source table, all in one transaction on the passed
    ''' connection. Any error rolls back the create, the inserts and the drops together, so a source
    ''' is gone only once its rows are committed.
    ''' </summary>
    Private Sub DMIPOOL생성(ByVal a As OleDbConnection)
        ' DMIPOOL already present in x전체테이블 means the move has been done, so nothing is repeated.
        If util.StrASCAN(x전체테이블, "DMIPOOL") > -1 Then Exit Sub
        Dim 테이블 As String = ""
        Dim 테이블AL As New ArrayList
        Dim adapter As OleDb.OleDbDataAdapter
        Dim cmdoledb2 As OleDb.OleDbCommand
        Dim c대상테이블 As String

        Dim connMDB As OleDb.OleDbConnection
        Dim tableSQL As DataTable
        Dim i, j As Integer
        Dim trans2 As OleDbTransaction

        ' Source rows are read through connMDB, a second connection outside the transaction; the
        ' data adapter opens and closes it during Fill.
        connMDB = New OleDb.OleDbConnection(ConnStr)
        cmdoledb2 = a.CreateCommand
        trans2 = a.BeginTransaction
        cmdoledb2.Transaction = trans2

        Try
            cmdoledb2.CommandText = DBCreate1("DMIPOOL", True)
            cmdoledb2.ExecuteNonQuery()

            For i = 0 To x전체테이블.Length - 1
                If x전체테이블(i) = "Option_Setup" Or drLEFT(x전체테이블(i), 3) = "XUR" Then
                    테이블AL.Add(x전체테이블(i))
                End If
            Next
            ' OleDb binds ? placeholders by position, so the parameters MDBParaAdd adds must
            ' follow the column order of the INSERT.
            DBParaAdd.MDBParaAdd("DMIPOOL", cmdoledb2)
            For j = 0 To 테이블AL.Count - 1
                c대상테이블 = 테이블AL.Item(j)
                adapter = New OleDb.OleDbDataAdapter("SELECT * FROM " & c대상테이블, connMDB)
                tableSQL = New DataTable
                adapter.Fill(tableSQL)
                For i = 0 To tableSQL.Rows.Count - 1
                    With tableSQL.Rows(i)
                        cmdoledb2.Parameters("DMINO").Value = .Item("DMINO")
                        ' PROGRAMID is empty for Option_Setup rows; for XUR tables it comes from
                        ' the table name through SUBS(name, 4, 4) and YEAR4.
                        If c대상테이블 = "Option_Setup" Then
                            cmdoledb2.Parameters("PROGRAMID").Value = ""
                        Else
                            cmdoledb2.Parameters("PROGRAMID").Value = YEAR4(SUBS(c대상테이블, 4, 4))
                        End If
                        cmdoledb2.Parameters("APINO").Value = .Item("APINO")
                        cmdoledb2.Parameters("driverno").Value = .Item("driverno")
                        cmdoledb2.Parameters("carno").Value = .Item("carno")
                        cmdoledb2.Parameters("kyuno").Value = .Item("kyuno")
                        cmdoledb2.Parameters("NAPNO").Value = .Item("NAPNO")
                        cmdoledb2.Parameters("SANO").Value = .Item("SANO")
                        cmdoledb2.Parameters("SANO2").Value = .Item("SANO2")
                        cmdoledb2.Parameters("seekmark").Value = .Item("seekmark")
                        cmdoledb2.Parameters("mosano").Value = .Item("mosano")
                        ' SMS and attachment counters start at 0 rather than being copied.
                        cmdoledb2.Parameters("남은SMS수").Value = 0
                        cmdoledb2.Parameters("마지막결제일자").Value = 0
                        cmdoledb2.Parameters("SMSmessage").Value = 0
                        cmdoledb2.Parameters("첨부sa").Value = 0
                        cmdoledb2.Parameters("첨부vat").Value = 0
                        cmdoledb2.Parameters("첨부da").Value = 0
                        cmdoledb2.Parameters("첨부dv").Value = 0
                        cmdoledb2.Parameters("mosafullno").Value = .Item("mosafullno")
                        cmdoledb2.Parameters("BYEUNDONG").Value = .Item("BYEUNDONG")
                        cmdoledb2.Parameters("VATCODE").Value = .Item("VATCODE")
                        cmdoledb2.Parameters("적요").Value = .Item("적요")
                        cmdoledb2.Parameters("등록구분").Value = .Item("등록구분")
                        cmdoledb2.Parameters("actcd").Value = .Item("actcd")
                        cmdoledb2.Parameters("offcd").Value = .Item("offcd")
                        cmdoledb2.Parameters("부첨부da").Value = .Item("부첨부da")
                        cmdoledb2.Parameters("vatfromno").Value = .Item("vatfromno")
                        cmdoledb2.Parameters("user1").Value = .Item("user1")
                        cmdoledb2.Parameters("user2").Value = .Item("user2")
                        cmdoledb2.Parameters("user3").Value = .Item("user3")
                        cmdoledb2.Parameters("user4").Value = .Item("user4")
                        cmdoledb2.Parameters("user5").Value = .Item("user5")
                        cmdoledb2.Parameters("user6").Value = .Item("user6")
                        cmdoledb2.Parameters("user7").Value = .Item("user7")
                        cmdoledb2.Parameters("user8").Value = .Item("user8")
                        cmdoledb2.Parameters("user9").Value = .Item("user9")
                        cmdoledb2.Parameters("user10").Value = .Item("user10")
                        cmdoledb2.Parameters("user11").Value = .Item("user11")
                        cmdoledb2.Parameters("user12").Value = .Item("user12")
                        cmdoledb2.Parameters("user13").Value = .Item("user13")
                        cmdoledb2.Parameters("user14").Value = .Item("user14")
                        cmdoledb2.Parameters("user15").Value = .Item("user15")
                        cmdoledb2.Parameters("user16").Value = .Item("user16")
                    End With
                    ' The column list has 43 names, matching one ? plus REPL(",?", 42) further
                    ' placeholders.
                    cmdoledb2.CommandText = "Insert Into DMIPOOL(DMINO,PROGRAMID,APINO,driverno,carno,kyuno,NAPNO,SANO,SANO2,seekmark,mosano,남은SMS수,마지막결제일자,SMSmessage,첨부sa,첨부vat,첨부da,첨부dv,mosafullno,BYEUNDONG,VATCODE,적요,등록구분,actcd,offcd,부첨부da,vatfromno,user1,user2,user3,user4,user5,user6,user7,user8,user9,user10,user11,user12,user13,user14,user15,user16) Values(?" & REPL(",?", 42) & ")"
                    cmdoledb2.ExecuteNonQuery()
                Next i
                ' Each source table is dropped right after its rows are inserted, still inside the
                ' transaction.
                cmdoledb2.CommandText = "Drop Table " & c대상테이블
                cmdoledb2.ExecuteNonQuery()
            Next
            trans2.Commit()
        Catch ex As Exception
            F에러리포트(테이블 & ":" & ex.Message & "(DMIPOOL생성)", "DB에러", False)
            SIGN(테이블, 1, , True)
            trans2.Rollback()
        End Try

    End Sub
    ''' <summary>
    ''' Opens frmVatextender as a modal dialog only when no Vat9901 table is listed in x전체테이블.
    ''' </summary>
    Private Sub Vat9901체크()
        Dim 기준테이블 As String = "Vat9901"
        Dim 기준테이블있음Optionvat As Boolean = util.StrASCAN(x전체테이블, 기준테이블) > -1
        If 기준테이블있음Optionvat Then Return
        Dim frmTmp As New frmVatextender
        frmTmp.ShowDialog()
    End Sub
    ''' <summary>
    ''' Table names are "Vat" plus util.cYY of x가상시계.Year, checked against x전체테이블;
    ''' frmITNextender("IT") is shown modally only when the first is found and the second is not.
    ''' </summary>
    Private Sub IT년도확장체크()
        Dim 기준테이블 As String = "Vat" & util.cYY(x가상시계.Year)
        Dim 기준테이블다음 As String = "Vat" & util.cYY(x가상시계.Year)
        Dim 기준테이블있음OPTIONVAT As Boolean = util.StrASCAN(x전체테이블, 기준테이블) > -1
        Dim 기준테이블다음있음OPTIONVAT As Boolean = util.StrASCAN(x전체테이블, 기준테이블다음) > -1
        If 기준테이블있음OPTIONVAT And Not 기준테이블다음있음OPTIONVAT Then
            Dim frmTmp As New frmITNextender("IT")
            frmTmp.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Brings GURKP and the per-year GurkpYY tables up to x계정최대인덱스 rows by gu_ind. Missing indexes
    ''' are inserted into GURKP from GURARR, then each existing year table from 2000 to the current
    ''' year copies its missing rows from GURKP, all in one transaction.
    ''' </summary>
    Private Sub YEAR체크거의완성(ByVal a As OleDbConnection)
        Dim n계정추가속행 As Integer
        Dim i As Integer
        Dim n년도 As Integer
        Dim adoDB2 As OleDbCommand = a.CreateCommand
        Dim u년도 As Integer = 0
        Dim s테이블 As String
        adoDB2.CommandText = "Select Max(gu_ind) From GURKP"
        n계정추가속행 = adoDB2.ExecuteScalar
        adoDB2.CommandText = "Select Max(gu_ind) From Gurkp" & util.cYY(x가상시계.Year)
        u년도 = adoDB2.ExecuteScalar
        ' Example: a GURKP maximum of 690 with x계정최대인덱스 700 inserts gu_ind 691 to 700. The ElseIf
        ' is reached only when both maxima are at least x계정최대인덱스; exactly 700 exits quietly and
        ' any other value shows a warning with both numbers.
        If n계정추가속행 < x계정최대인덱스 OrElse u년도 < x계정최대인덱스 Then
            Dim is년도테이블있나 As Boolean = False
            RGUR_LOAD()
            xGEJONG = False
            Dim trans As OleDbTransaction = a.BeginTransaction
            adoDB2 = a.CreateCommand
            adoDB2.Transaction = trans
            Try
                For i = n계정추가속행 + 1 To x계정최대인덱스
                    adoDB2.CommandText = "Insert into GURKP(GU_IND,GUCODE) VALUES(" & i & ",?)"
                    adoDB2.Parameters.Clear()
                    ' GUCODE comes from GURARR(i) through SUBS starting at position 6.
                    adoDB2.Parameters.AddWithValue("@GUCODE", SUBS(GURARR(i), 6, 10000000))
                    adoDB2.ExecuteNonQuery()
                Next i
                adoDB2.Parameters.Clear()
                ' Year tables are named with util.cYY of the year and matched in upper case
                ' against x전체테이블; years without a table are skipped.
                For n년도 = 2000 To x가상시계.Year
                    s테이블 = "Gurkp" & util.cYY(n년도)
                    is년도테이블있나 = util.StrASCAN(x전체테이블, s테이블.ToUpper) > -1
                    If is년도테이블있나 Then
                        adoDB2.CommandText = "Select Max(gu_ind) From " & s테이블
                        u년도 = adoDB2.ExecuteScalar
                        If u년도 < x계정최대인덱스 Then
                            For i = u년도 + 1 To x계정최대인덱스
                                adoDB2.CommandText = "Insert into " & s테이블 & "(GU_IND,GUCODE) SELECT GU_IND,GUCODE FROM GURKP WHERE GU_IND = " & i
                                adoDB2.ExecuteNonQuery()
                            Next i
                        End If
                    End If
                Next n년도
                trans.Commit()
            Catch ex As Exception
                ' If the rollback fails too, both errors are reported before the message box.
                Try
                    trans.Rollback()
                Catch ex2 As Exception
                    If trans.Connection IsNot Nothing Then
                        util.F에러리포트("1에러" & ex.GetType.ToString & "(Rollback)", "DB에러", False)
                    End If
                    util.F에러리포트("테이블GURKP업데이트에러" & ex2.ToString & "(Rollback)", "DB에러", False)
                End Try
                MsgBox("테이블GURKP업데이트에러" & ex.Message, MsgBoxStyle.Critical)
            End Try
        ElseIf n계정추가속행 = 700 Then
            Exit Sub
        Else
            MsgBox("이런...이상한 낌새가 있습니다.", MsgBoxStyle.Critical, "계정추가속행=" & n계정추가속행 & "," & u년도 & ".")
        End If

    End Sub
    ''' <summary>
    ''' Adds the USEPAYMENT row to MMEDIT only when none exists, so repeated starts insert it once.
    ''' </summary>
    Private Sub YEARDCK1년간거래처(ByVal a As OleDbConnection)
        Dim adoDB2 As OleDbCommand = a.CreateCommand
        adoDB2.CommandText = "Select Count(*) From MMEDIT Where MCODE = 'USEPAYMENT'"
        If adoDB2.ExecuteScalar = 0 Then
            adoDB2.CommandText = "Insert into MMEDIT(MCODE,MDATA,MCODE2,MignORE,MPRG,MVARNAME, MUSER, MJIGWON, 변경일, 변경시, MSELECT2, CHECKVALUE) values('USEPAYMENT','0','마이DB%사용여부_066', 'T', 'MENUALFCT.FRM', '마이DB사용', '', '', '', '', '', '')"
            adoDB2.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Calls F특수품목코드복구 when ITEM has no row with ITGODDS at or above '900' (a text comparison),
    ''' val(itgoddscd) below 10 and ITLINENO 1.
    ''' </summary>
    Private Sub YEAR출생체크(ByVal a As OleDbConnection)
        Dim adoDB2 As OleDbCommand = a.CreateCommand
        '#realbezet#
        adoDB2.CommandText = "SELECT COUNT(*) FROM ITEM WHERE ITGODDS >= '900' and  val(itgoddscd) < 10 And ITLINENO = 1  "
        If adoDB2.ExecuteScalar = 0 Then
            Call F특수품목코드복구()
        End If
    End Sub
    ''' <summary>
    ''' Remaps ITEM2.ASKEY when ITEM has no row with ITGODDS at or above '900', val(itgoddscd) above
    ''' 200 and ITLINENO 1. It reads the BGKP 코드 for 색인 1 to 100 into 임시, resets keys 0 to 4 and the
    ''' keys up to 400 that it does not remap to 0, then updates keys in fixed ranges to those codes.
    ''' </summary>
    Private Sub YEAR보건체크(ByVal a As OleDbConnection)
        Dim 임시() As Integer
        Dim i As Integer
        ' ReDim (100) gives slots 0 to 100; slot 0 is never filled.
        ReDim 임시(100)
        Dim cmd기생코드금지 As OleDbCommand = a.CreateCommand
        cmd기생코드금지.CommandText = "SELECT COUNT(*) FROM ITEM WHERE ITGODDS >= '900' and  val(itgoddscd) > 200 And ITLINENO = 1  "
        If (cmd기생코드금지.ExecuteScalar = 0) Then
            For i = 1 To 100
                cmd기생코드금지.CommandText = "SELECT 코드 FROM BGKP where 색인 = " & i & " and LEN(Trim(isnull(코드,''))) >= 3 order by 코드"
                임시(i) = Convert.ToInt32(NullToNum(cmd기생코드금지.ExecuteScalar))
            Next i

            For i = 0 To 4
                cmd기생코드금지.CommandText = "UPDATE ITEM2 SET ASKEY = 0 WHERE ASKEY = " & i
                cmd기생코드금지.ExecuteNonQuery()
            Next i
            ' Keys 1 to 400 outside the ranges remapped below are cleared; the remapped ones are left
            ' for those updates.
            For i = 1 To 400
                If i > 80 And (i < 301 Or i > 303) And (i < 321 Or i > 335) And i <> 361 And i <> 381 Then
                    cmd기생코드금지.CommandText = "UPDATE ITEM2 SET ASKEY = 0 WHERE ASKEY = " & STRZERO(i, 3)
                    cmd기생코드금지.ExecuteNonQuery()
                End If
            Next i
            For i = 1 To 80
                cmd기생코드금지.CommandText = "UPDATE ITEM2 SET ASKEY =" & 임시(i) & " WHERE ASKEY = " & STRZERO(i, 3)
                cmd기생코드금지.ExecuteNonQuery()
            Next i
            ' The offsets pick slots in order after the first 80: keys 301-303 use 임시(81..83),
            ' 321-335 use 임시(84..98), 361 uses 임시(99) and 381 uses 임시(100), so each of the 100
            ' slots is used once.
            For i = 301 To 303
                cmd기생코드금지.CommandText = "UPDATE ITEM2 SET ASKEY =" & 임시(i + 80 - 300) & " WHERE ASKEY = " & STRZERO(i, 3)
                cmd기생코드금지.ExecuteNonQuery()
            Next i
            For i = 321 To 335
                cmd기생코드금지.CommandText = "UPDATE ITEM2 SET ASKEY =" & 임시(i + 63 - 300) & " WHERE ASKEY = " & STRZERO(i, 3)
                cmd기생코드금지.ExecuteNonQuery()
            Next i
            For i = 361 To 361
                cmd기생코드금지.CommandText = "UPDATE ITEM2 SET ASKEY =" & 임시(i + 38 - 300) & " WHERE ASKEY = " & STRZERO(i, 3)
                cmd기생코드금지.ExecuteNonQuery()
            Next i
            For i = 381 To 381
                cmd기생코드금지.CommandText = "UPDATE ITEM2 SET ASKEY =" & 임시(i + 19 - 300) & " WHERE ASKEY = " & STRZERO(i, 3)
                cmd기생코드금지.ExecuteNonQuery()
            Next i
        End If

        ' Independently of the block above, keys 5 to 9 are cleared to 0 whenever any row still
        ' has ASKEY 5.
        cmd기생코드금지.CommandText = "Select Count(*) From ITEM2 Where ASKEY = 5"
        If cmd기생코드금지.ExecuteScalar > 0 Then
            For i = 5 To 9
                cmd기생코드금지.CommandText = "UPDATE ITEM2 SET ASKEY = 0 WHERE ASKEY = " & i
                cmd기생코드금지.ExecuteNonQuery()
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Drops SonKeyProtect if any schema row holds that name at column index 2; the loop stops at
    ''' the first match, so the drop runs at most once.
    ''' </summary>
    Private Sub YEAR원소스체크(ByVal a As OleDbConnection, ByVal tableSCHEMA As DataTable)
        Dim i As Integer
        For i = 0 To tableSCHEMA.Rows.Count - 1
            If tableSCHEMA.Rows(i).ItemArray(2).ToString = "SonKeyProtect" Then
                Dim cmdDevInit As OleDbCommand = a.CreateCommand
                cmdDevInit.CommandText = "Drop Table SonKeyProtect"
                cmdDevInit.ExecuteNonQuery()
                Exit For
            End If
        Next i

    End Sub
End Class
