' Runs on every tick of the one-second timer on Main, as one long handler that updates the status
' bar and title, enforces the logout timeout and keeps a series of startup jobs and periodic
' checks moving. Flags shared with the rest of Main decide which blocks run. Flags such as x업데이트,
' is최초쓰레드실행1회, x포스자동실행 and x우라방자동실행 are set on first entry, so those blocks run once per process.
' Flags such as is금일첫XMEMO개인팝업요청, is금일첫전자계산서수신체크요망 and x메인메뉴권한갱신명령 are only read and cleared here,
' so their blocks run only after something else sets them. Background threads are started for
' 중복실행체크, 중계서버, the XMEMO readers and F전자계산서수신체크, while every message box and form is opened from
' this handler on the UI thread.
Imports DzCfgWin
Imports DzCfgWin.clsINI
Imports dznet.util
Imports System
Imports System.Net.Json
Imports System.Web
Imports System.Windows.Forms
Imports System.Threading
Imports System.Data.SqlClient

Imports System.IO
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc

Imports System.ServiceProcess
Imports DzCfgWin.clsINI.clsINI

Imports FarPoint.Excel
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Utility
Imports FarPoint.CalcEngine

Imports VelnoLia.MainUt

Imports System.Diagnostics.Process
Imports System.Management
Imports System.Net

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The four guards below return before the timer is disabled, so a skipped tick costs nothing
    ''' and the check repeats one second later. Past the guards, the timer is turned back on only at
    ''' the end of the method or at the early return in the update block.
    ''' </summary>
    Public Sub tm_1sec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_1sec.Tick

        ' When Protect.Check(14256) is false, nothing else in the handler runs on this tick.
        If Not Protect.Check(14256) Then
            Exit Sub
        End If

        ' While x절전모드 is set, every tick returns here, so the logout counter and all polling stay
        ' frozen as well.
        If x절전모드 Then
            Exit Sub
        End If

        ' is메인폼타이머 is compared with zero, so any nonzero value lets the tick continue.
        If is메인폼타이머 = 0 Then
            Exit Sub
        End If

        ' Nothing below runs until x초기화 is true, which is why the later test of x초기화 always
        ' passes.
        If x초기화 = False Then
            Exit Sub
        End If


        tm_1sec.Enabled = 0


        ' x초기화 is already known to be true here, so pb시디 is hidden on every tick that gets this
        ' far.
        If x초기화 Then
            pb시디.Visible = False
        End If

        ' The pieces start empty, so when a condition below fails, that part simply drops out of
        ' the status text.
        Dim USERS초단위 As String = ""
        Dim DB_SHORTNAME As String = ""
        Dim FWORK_SHORTNAME As String = ""
        Dim 특수마감 As String = ""

        ''< 유저수 >--------------------------------------------------------------
        If xUSERS >= 2 Then
            ' The user count is shown only for two or more users. With xUSERS of 1 or 0 the piece
            ' stays empty.
            USERS초단위 = STRZERO(xUSERS, 2)
        End If

        ''< 디비명 > -------------------------------------------------------------
        If XDB = Protect.Str(2732728) Then
            ' DB_SHORTNAME appears only in the long status layout, and only when XDB matches this
            ' one value.
            DB_SHORTNAME = XDBDIR

        End If

        ''< 업무명 > -------------------------------------------------------------
        If cfgFWORK >= 2 And cfgFWORK <= aFWORK.Length Then
            ' cfgFWORK is treated as a 1-based index into aFWORK. The 2..Length range keeps
            ' aFWORK(cfgFWORK - 1) inside the array and skips the first entry. For example,
            ' cfgFWORK = 3 reads aFWORK(2) from its fifth character on and appends x특수업종마감일.
            FWORK_SHORTNAME = SUBS(aFWORK(cfgFWORK - 1), 5, 10000000).Trim & Protect.Str(2732738) & x특수업종마감일
        End If

        ''< 상단 메세지 >---------------------------------------------------------
        Dim dt_searchNews As System.Data.DataTable

        ' There are two layouts. When the nav panel is visible and at least p광고회피_내비높이 tall, a
        ' short centred message is used. Otherwise a longer message is used that also carries
        ' XDIR, XDB and DB_SHORTNAME.
        If n메인로고폼.pn내비.Visible AndAlso n메인로고폼.pn내비.Height >= n메인로고폼.p광고회피_내비높이 Then
            StatusBarMessage = short버전 & Protect.Str(2732744) & FWORK_SHORTNAME & Protect.Str(2732750) & xJIGWON & MAINWORK & drLEFT(xJIGWON명, 1) & USERS초단위 & drLEFT(cMainParameter, 2) & Protect.Str(2732756) & xID
            Me.StatusBarPanel1.Alignment = HorizontalAlignment.Center
            ' StrIF adds one more fixed piece only when is호스트OK is zero.
            Me.StatusBarPanel1.Text = StatusBarMessage & Protect.Str(2732762) & x제품명 & StrIF(is호스트OK = 0, Protect.Str(2732768), "")
        Else
            ' StatusBarMessage is rebuilt on every tick, so any other code that reads it sees the
            ' layout chosen on the last tick.
            StatusBarMessage = Protect.Str(2732790) & short버전 & Protect.Str(2732804) & FWORK_SHORTNAME & Protect.Str(2732810) & xJIGWON & MAINWORK & drLEFT(xJIGWON명, 1) & USERS초단위 & drLEFT(cMainParameter, 2) & Protect.Str(2732816) & xID &
                Protect.Str(2732822) & XDIR & Protect.Str(2732910) & XDB & Protect.Str(2732916) & DB_SHORTNAME
            ' The width of Main picks the text. Above 1100 the full message is centred, from 501
            ' to 1100 it is left-aligned, from 381 to 500 only xID is shown, and at 380 or less a
            ' fixed text is shown. For example, a width of 800 gives the full message aligned
            ' left.
            If Me.Width > 500 Then



                If Me.Width > 1100 Then
                    Me.StatusBarPanel1.Alignment = HorizontalAlignment.Center
                Else
                    Me.StatusBarPanel1.Alignment = HorizontalAlignment.Left
                End If
                Me.StatusBarPanel1.Text = Protect.Str(2732922) & StatusBarMessage


            ElseIf Me.Width > 380 Then
                Me.StatusBarPanel1.Alignment = HorizontalAlignment.Center
                Me.StatusBarPanel1.Text = Protect.Str(2732968) & xID
            Else
                Me.StatusBarPanel1.Alignment = HorizontalAlignment.Center
                Me.StatusBarPanel1.Text = Protect.Str(2733014)
            End If
        End If

        ' The panel is recomputed on every tick and is visible only when x작년이월패널표시, ChkPass with
        ' level 16 and a config value of 0 all hold together.
        pn마감이월.Visible = (x작년이월패널표시 AndAlso ChkPass(Protect.Str(2733048), 16, "") AndAlso cfg숫자(Protect.Str(2733056), Protect.Str(2733080), "") = 0)

        ' The size mode is only set when an image is loaded, because Image.Width would fail on
        ' Nothing.
        If n메인로고폼.pb메인.Image IsNot Nothing Then
            ' The image is shown at natural size when the logo panel is wider than it or when
            ' ctm즐겨찾기고정 is checked, and Zoom is used otherwise. For example, a 300-pixel image in
            ' a 400-pixel panel is centred unscaled.
            If n메인로고폼.pn로고.Width > n메인로고폼.pb메인.Image.Width OrElse n메인로고폼.ctm즐겨찾기고정.Checked Then
                n메인로고폼.pb메인.SizeMode = PictureBoxSizeMode.CenterImage
            Else
                n메인로고폼.pb메인.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End If

        '< 데모용 조건 > -------------------------------------------------------------
        If x데모용 Then
            ' In x데모용 mode these company fields are overwritten on every tick. Any edit made while
            ' the program runs is therefore replaced again within a second, and svSTARTYEAR
            ' follows the year of x가상시계.
            svSTARTYEAR = x가상시계.Year
            svCOMPANY = Protect.Str(2733086)
            svCOMPNO = Protect.Str(2733108)
            svCOMPTEL = Protect.Str(2733136)
            svCOMPJUSO = Protect.Str(2733162)
            cfgFGONGGUB = 0
        End If

        Dim Service_Query As String = Protect.Str(2733224)


        ''< 로그아웃 
        n로그아웃타이머 = n로그아웃타이머 + 1

        ' n로그아웃타이머 gains one per completed tick, so it counts ticks rather than true seconds.
        ' Ticks skipped by the guards add nothing, and a tick held up by a dialog still counts
        ' once. Only timeouts from 1 to 999 minutes apply. For example, with cfgLOGOUT_MIN = 5,
        ' F로그아웃처리 is called once the counter reaches 300.
        If cfgLOGOUT_MIN >= 1 AndAlso cfgLOGOUT_MIN <= 999 Then
            If TimeSpan.FromSeconds(n로그아웃타이머).TotalMinutes >= cfgLOGOUT_MIN Then
                Me.F로그아웃처리()
            End If
        End If


        ''< 긴급인증일자가 2011년 4월 30일일자로 설정 후 동일 자정 지나게되면 강제종료  


        If x긴급인증가동일자 <> "" AndAlso x긴급인증가동일자 <> DTOC(Today, False, 0) Then
            ' A non-empty x긴급인증가동일자 passes only while it equals the DTOC text of today or of
            ' tomorrow. Any other value shows the SIGN message for 10, then calls F정상종료플래그(True)
            ' and sets x종료. This check repeats on every tick.
            If x긴급인증가동일자 <> DTOC(Today.AddDays(1), False, 0) Then
                util.SIGN(Protect.Str(2733242), 10, Protect.Str(2733270), True, False, True)
                F정상종료플래그(True)
                x종료 = True
            End If

        End If

        If xID <> "" Then
            ' When is정상종료된거야 is set, it is cleared and a minimised window is restored. Otherwise
            ' the 중복실행체크 thread is started. This handler never resets is중복실행체크스레드실행중, so it does
            ' not start a second thread while that flag stays true.
            If is정상종료된거야 Then
                is정상종료된거야 = False
                If Me.WindowState = FormWindowState.Minimized Then
                    Me.WindowState = FormWindowState.Normal
                End If
            ElseIf is중복실행체크스레드실행중 = False Then
                is중복실행체크스레드실행중 = True
                oThread중복실행 = New Thread(AddressOf 중복실행체크)
                oThread중복실행.Start()
            End If

        End If

        ''< 업데이트정보 읽기 

        If x업데이트 = False AndAlso xCPU <> "" AndAlso xID <> "" Then
            ' x업데이트 is set before any work, so the update check runs at most once per process,
            ' even when it leaves early below.
            x업데이트 = True

            ' The existence test is taken before the delete, so uploadDelete keeps the earlier
            ' state of that file. File.Delete does not throw when its file is already missing.
            Dim uploadDelete As Boolean = File.Exists(XDIR & Protect.Str(2733282))
            File.Delete(XDIR & Protect.Str(2733310))

            '업데이트 다운로드
            If uploadDelete Then
                MsgBox(Protect.Str(2733338), MsgBoxStyle.Critical, Protect.Str(2733532))
                tm_1sec.Enabled = True
                Exit Sub
            End If

            Dim verChk As New Ver
            ' A newer version is downloaded directly under x스마트서버. Otherwise it is downloaded only
            ' when F사용자등록 returns true, and OrElse skips that registration on a smart server.
            ' DoEvents lets the SIGN message paint before uni2007다운로드 runs.
            If verChk.MAIN업데이트체크() Then
                If x스마트서버 OrElse Initial.F사용자등록(verChk.p새버전 & Protect.Str(2733550) & verChk.p마이너버전 & Protect.Str(2733556), Protect.Str(2733570)) Then
                    util.SIGN(Protect.Str(2733576), 2, Protect.Str(2733598), False, False, True)
                    Application.DoEvents()

                    verChk.uni2007다운로드()
                End If
            End If

        End If

        ' This block runs once. The flag is set right after the 중계서버 thread starts, so later ticks
        ' never start a second one.
        If is최초쓰레드실행1회 = False Then

            '중계서버 접속확인-------------------------------------------------

            thread중계서버 = New Threading.Thread(AddressOf 중계서버)
            thread중계서버.Start()
            is최초쓰레드실행1회 = True

            '공통등록.폼---------------------------------------------------------------------------------

            Dim sCompName As String = svCOMPANY.Trim
            Dim sCompTel As String = svCOMPTEL.Trim
            ' The CompanyNew dialog opens when the company data looks incomplete and the service
            ' data is lacking too. The company data looks incomplete when the name is empty or one
            ' of two fixed values, or the number or phone is empty. The service data is lacking
            ' when the service name is a fixed value or the trimmed service phone has 7 characters
            ' or fewer. For example, an empty svCOMPNO with a 7-character service phone opens it.
            If (sCompName = Protect.Str(2733610) Or sCompName = Protect.Str(2733632) Or sCompName = "" Or svCOMPNO = "" Or svCOMPTEL = "") AndAlso (sv서비스상호.Trim = Protect.Str(2733648) Or sv서비스전화.Trim.Length <= 7) Then

                Dim dlgCompany As New CompanyNew
                dlgCompany.ShowDialog()
                dlgCompany.Dispose()

            End If

            ' Permission for this computer is dropped when 컴허용ID is set to a user other than the
            ' one logged in. This feeds the check just below.
            If 컴허용ID <> "" AndAlso 컴허용ID <> xID Then
                is컴허용 = False
            End If


            'MAC 검사
            If xID <> Protect.Str(2733654) AndAlso svMAC_PERMIT = 1 AndAlso is컴허용 = False Then
                ' After the message naming the host and xCPU, End stops the whole process
                ' immediately, without the normal form-closing events.
                MsgBox(Protect.Str(2733668) & Dns.GetHostName & Protect.Str(2733716) & xCPU, 16, Protect.Str(2733724))

                End
            End If


            ' QNAhelp is opened modelessly with help page 2578, after the message, when the config
            ' value is 0 and F업무도메인 returns something other than 1042.
            If cfg숫자(Protect.Str(2733748), Protect.Str(2733770), "") = 0 Then
                If F업무도메인() <> 1042 Then
                    MsgBox(Protect.Str(2733776), 16, Protect.Str(2733988))
                    Dim qna As New QNAhelp

                    qna.url = UtilWebService.url_Help(2578)
                    qna.Show()

                End If
            End If
        End If


        ' The code is copied and reset to 0 before the message box opens, so each reported error
        ' is handled once. Only code 1 has an action. Any other code is just cleared.
        If xErrorCritical.발생Code > 0 Then
            Dim nCode As Integer = xErrorCritical.발생Code
            xErrorCritical.발생Code = 0
            Select Case nCode
                Case 1
                    ' A Yes answer saves the setting as 1 and sets cfgFITEM_STAR to match in
                    ' memory.
                    If MsgBox(xErrorCritical.에러메시지, MsgBoxStyle.YesNo, xErrorCritical.에러제목) = MsgBoxResult.Yes Then
                        util.cfg(Protect.Str(2734020), 1)
                        cfgFITEM_STAR = 1

                    End If
            End Select

        End If


        ' This block also runs once, and only after xCPU and xID are known. Its flag is set first,
        ' so a failure inside the Try below is not retried on a later tick.
        If is중계서버에서회사정보읽기스레드시작 = False AndAlso xCPU <> "" AndAlso xID <> "" Then

            is중계서버에서회사정보읽기스레드시작 = True

            Dim CLOSE지점고정 As New C지점고정
            ' When F지점고정거래처코드 returns a positive code, the company label is read from
            ' DBUtil.GuraeRead for that code and passed through Label_Amp_And. Otherwise
            ' lb사용회사엄마_표시 fills it. Menu사용회사 then copies whatever the label ends up holding.
            If CLOSE지점고정.F지점고정거래처코드(x지점고정) > 0 Then
                n메인로고폼.lb사용회사.Text = Label_Amp_And(CStr(DBUtil.GuraeRead(Protect.Str(2734044), CLOSE지점고정.F지점고정거래처코드(x지점고정), False, False)))
            Else
                n메인로고폼.lb사용회사엄마_표시()
            End If

            ''< 메인]MENU 창 사업자명
            Menu사용회사.Text = n메인로고폼.lb사용회사.Text

            '서버에서 회사정보읽기

            If is호스트OK AndAlso IsNetworkConnected() Then
                ' Any exception in the server comparison is sent to F에러리포트 and the block is
                ' abandoned. No registration is made and no DB설치 message is shown.
                Try

                    Dim DB설치 As Boolean = True
                    Dim 신규등록 As Boolean = False
                    Dim 업로드네임 As Boolean = False

                    Dim DBNAME As String = ""
                    Dim S서버디비 As String = ""
                    Dim SJig As String = ""
                    Dim SOil As String = ""
                    Dim s종사업장 As String = ""
                    Dim sSangho As String = ""
                    Dim 통신중계1 As String = ""
                    Dim s거래처 As String = ""
                    Dim s지점명 As String = ""
                    Dim s추가1 As String = ""
                    Dim s추가2 As String = ""
                    Dim s추가3 As String = ""
                    Dim s추가4 As String = ""
                    Dim s추가5 As String = ""

                    Dim S버전 As String = ""
                    Dim S업로드네임 As String = ""

                    S버전 = VER_NO & Protect.Str(2734056) & VER_NO_SUB
                    S업로드네임 = DTOC(x서버시계, False, 0) & Protect.Str(2734062) & drLEFT(Format(x서버시계, Protect.Str(2734068)), 5)

                    Dim DBPATH As String = ""
                    If XDB = Protect.Str(2734088) Then
                        DBPATH = XDBDIR
                    Else
                        DBPATH = "" & cfgRead(Protect.Str(2734098), "", "") & Protect.Str(2734120) & cfgRead(Protect.Str(2734126), "", "")
                    End If

                    Dim sql_서버확인 = Protect.Str(2734150) & STRT(svCOMPANY, Protect.Str(2734270), "") & Protect.Str(2734276) & svCOMPNO & Protect.Str(2734308)


                    ' Only row 0 of the result is used, and each column passes through NullToStr
                    ' or NullToNum so database nulls turn into empty text or numbers.
                    dt_searchNews = UtilWebService.QryHome(sql_서버확인, True)


                    Dim n행수 As Integer

                    If dt_searchNews.Rows.Count > 0 Then '조회 되면 ...

                        n행수 = NullToNum(dt_searchNews.Rows(0)(Protect.Str(2734314)))
                        DBNAME = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734332)))
                        SJig = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734342)))

                        s거래처 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734364)))
                        S서버디비 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734374)))


                        s종사업장 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734390)))
                        통신중계1 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734408)))
                        SOil = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734426)))

                        sSangho = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734444)))
                        s지점명 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734464)))

                        s추가1 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734482)))
                        s추가2 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734498)))
                        s추가3 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734518)))
                        s추가4 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734536)))
                        s추가5 = NullToStr(dt_searchNews.Rows(0)(Protect.Str(2734556)))


                        ' s종사업장 decides DB설치. For one value, the first dt_drconfig row matching
                        ' the filter must equal xPaperDate. When no row matches, 필드 stays empty
                        ' and the check fails. For a second value, DB설치 is always false. The
                        ' RowFilter is left on dt_drconfig.DefaultView after this.
                        Select Case s종사업장

                            Case Protect.Str(2734578)

                                Dim 필드 As String = ""

                                dt_drconfig.DefaultView.RowFilter = Protect.Str(2734586)
                                If dt_drconfig.DefaultView.Count > 0 Then
                                    필드 = CStr(dt_drconfig.DefaultView(0)(Protect.Str(2734624)))
                                End If

                                If 필드 <> xPaperDate Then


                                    DB설치 = False
                                End If

                            Case Protect.Str(2734638)

                                DB설치 = False

                        End Select


                        ' The local work string is MAINWORK plus TRA of xUSERS. It gets one more
                        ' character from MAINWORK무키락 when that is set, and demo mode replaces it
                        ' entirely with MAINWORK데모.
                        Dim s메인업무 As String = MAINWORK & TRA(xUSERS, Protect.Str(2734646), Protect.Str(2734654), -1, -1)
                        If MAINWORK무키락 <> "" Then
                            s메인업무 = MAINWORK & TRA(xUSERS, Protect.Str(2734660), Protect.Str(2734668), -1, -1) & SUBS(MAINWORK무키락, 2, 1)
                        End If

                        Dim s서버업무 As String = SJig
                        If x데모용 Then
                            s메인업무 = MAINWORK데모
                        End If

                        ' Each side gets its first character replaced when s메인업무 starts with a
                        ' given character. This lines up the two strings before they are compared.
                        s서버업무 = StrIF(drLEFT(s메인업무, 1) = Protect.Str(2734674), Protect.Str(2734680) & SUBS(s서버업무, 2, 10000000), s서버업무)
                        s메인업무 = StrIF(drLEFT(s메인업무, 1) = Protect.Str(2734686), Protect.Str(2734692) & SUBS(s메인업무, 2, 10000000), s메인업무)

                        ' The upgrade flag is set when the work strings differ, when XDB differs
                        ' from s거래처, or when DBPATH differs from S서버디비, with the last two compared
                        ' ignoring case. It is also set when S버전 sorts above the equally long
                        ' start of DBNAME. For example, a 6-character S버전 is compared as text with
                        ' the first 6 characters of DBNAME.
                        If s메인업무 <> s서버업무 Or XDB.ToUpper <> s거래처.ToUpper Or DBPATH.ToUpper <> S서버디비.ToUpper Or 통신중계1 <> 통신중계1 Or SOil <> SOil Or sSangho <> sSangho Or s지점명 <> s지점명 Or s추가1 <> s추가1 Or s추가2 <> s추가2 Or s추가3 <> s추가3 Or s추가4 <> s추가4 Or s추가5 <> s추가5 Or S버전 > drLEFT(DBNAME, drLEN(S버전)) Then
                            업로드네임 = True
                        End If

                    Else
                        신규등록 = True

                    End If

                    ' The registration sends S버전 with one of two different suffixes, one for a
                    ' server record that is missing and one for a record that is out of date.
                    If 신규등록 Then
                        ''< 서버에 신규등록 >
                        Initial.F사용자등록(S버전 & Protect.Str(2734698), "")
                    ElseIf 업로드네임 Then
                        ''< 서버에 업그레이드 >
                        Initial.F사용자등록(S버전 & Protect.Str(2734716), "")
                    End If

                    ' When DB설치 is false, the message is shown, and the process ends unless
                    ' xJIGWON has one particular value.
                    If DB설치 = False Then
                        MsgBox(Protect.Str(2734736), MsgBoxStyle.OkOnly)
                        If xJIGWON <> Protect.Str(2734814) Then
                            End
                        End If
                    End If

                Catch ex As Exception
                    Call util.F에러리포트(Protect.Str(2734820), Protect.Str(2734870), False)
                End Try
            End If
        End If

        ' From here on this runs on every tick. A config value of 1 forces is호스트OK to false, which
        ' also turns off every later block that needs the host.
        If is중계서버에서회사정보읽기스레드시작 AndAlso xCPU <> "" AndAlso xID <> "" Then
            If cfg숫자(Protect.Str(2734904), Protect.Str(2734922), "") = 1 Then
                is호스트OK = False

            End If

            Dim smsg As String = ""

            If is호스트OK = False Then
                smsg = Protect.Str(2734928)
            End If

            If n메인로고폼.pn내비.Visible AndAlso n메인로고폼.pn내비.Height >= n메인로고폼.p광고회피_내비높이 Then
                ' The title follows the same nav-panel condition as the status bar. The long form
                ' adds x제품명, the host notice and the current year minus 1990.
                Me.Text = STRT(n메인로고폼.lb사용회사.Text, Protect.Str(2734950), Protect.Str(2734958))
            Else
                Me.Text = Protect.Str(2734964) & STRT(n메인로고폼.lb사용회사.Text, Protect.Str(2734970), Protect.Str(2734978)) & Protect.Str(2734984) & x제품명 & smsg & Protect.Str(2734992) & (Today.Year - 1990) & Protect.Str(2735000)
            End If
        End If


        ''< 첫시작 XMEMO 개인체크  

        If is금일첫XMEMO개인체크스레드실행중 = 0 AndAlso xCPU <> "" AndAlso is호스트OK AndAlso IsNetworkConnected() Then
            ' The flag is set even when cfgMEMO_POP is not 1. The personal memo reader is
            ' therefore tried once, and turning the setting on later has no effect until the flag
            ' is reset.
            is금일첫XMEMO개인체크스레드실행중 = True
            If cfgMEMO_POP = 1 Then
                oThreadMEMO_POPUP개인 = New Threading.Thread(AddressOf XMEMO.popup개인팝업대상_읽기)
                oThreadMEMO_POPUP개인.Start()
            End If
        End If


        ' The personal memo popup is shown here, on the UI thread that runs this timer, when the
        ' request flag is set. The flag is cleared first so it shows once per request.
        If is금일첫XMEMO개인팝업요청 Then
            is금일첫XMEMO개인팝업요청 = False
            XMEMO.popup개인팝업띄우기()
        End If


        ' AndAlso binds tighter than OrElse, so this runs when the first-of-day flag is false, or
        ' when no public check is running and the second of x서버시계 is 0, 20 or 40. Both flags are
        ' set whether or not a thread is started.
        If is금일첫XMEMO체크스레드실행중 = False OrElse isXMEMO공개체크스레드실행중 = False AndAlso (x서버시계.Second = 0 Or x서버시계.Second = 20 Or x서버시계.Second = 40) Then
            is금일첫XMEMO체크스레드실행중 = True
            isXMEMO공개체크스레드실행중 = True
            If cfgMEMO_POP = 1 Then
                oThreadMEMO_POPUP공개 = New Threading.Thread(AddressOf XMEMO.popup공개팝업대상_읽기)
                oThreadMEMO_POPUP공개.Start()
            End If
        End If

        If isXMEMO공개팝업요청 Then
            isXMEMO공개체크스레드실행중 = True
            isXMEMO공개팝업요청 = False
            XMEMO.popup공개팝업띄우기()
            isXMEMO공개체크스레드실행중 = False
        End If


        ''< 첫시작 전자계산서수신 체크 
        If is금일첫전자계산서수신체크스레드 AndAlso xCPU <> "" AndAlso is호스트OK AndAlso IsNetworkConnected() Then

            ' The flag is cleared before the config test, so the e-invoice check is tried at most
            ' once per run, even when it is switched off.
            is금일첫전자계산서수신체크스레드 = False

            If util.cfg숫자(Protect.Str(2735086), Protect.Str(2735108), "") = 0 Then
                oThread전자계산서 = New Threading.Thread(AddressOf F전자계산서수신체크)
                oThread전자계산서.Start()
            End If

        End If


        ' The result is read once. Cancel saves a config value and explains it, Yes opens eTaxPrn
        ' modally, and No does nothing more.
        If is금일첫전자계산서수신체크요망 AndAlso xCPU <> "" AndAlso is호스트OK AndAlso IsNetworkConnected() Then
            is금일첫전자계산서수신체크요망 = False

            Select Case MsgBox(x금일첫전자계산서수신체크결과 & Protect.Str(2735114), MsgBoxStyle.YesNoCancel, Protect.Str(2735190))
                Case MsgBoxResult.Cancel
                    util.cfg(Protect.Str(2735220), Protect.Str(2735242))
                    MsgBox(Protect.Str(2735248), MsgBoxStyle.Information, Protect.Str(2735360))
                Case MsgBoxResult.Yes

                    Dim tx As New eTaxPrn
                    tx.ShowDialog()
            End Select

        End If

        ''< 첫시작 QNA 체크------------------------------------------------------
        If is금일첫QNA AndAlso xCPU <> "" AndAlso is호스트OK AndAlso IsNetworkConnected() Then
            ' The flag is cleared first, so a web failure is reported through the Catch and not
            ' retried. When the demo name is empty or one of two fixed values, the service company
            ' name is sent instead.
            is금일첫QNA = False
            Try
                Dim 사용회사명 As String = "" & sv데모실상호.Trim

                If 사용회사명 = Protect.Str(2735388) Or 사용회사명 = "" Or 사용회사명 = "" Or 사용회사명.Trim = Protect.Str(2735404) Then
                    사용회사명 = sv서비스상호
                End If

                Dim qna_query = Protect.Str(2735410) & STRT(사용회사명, Protect.Str(2735534), "") & Protect.Str(2735540) & xCPU & Protect.Str(2735566)


                dt_searchNews = UtilWebService.QryHome(qna_query, True)

                ' With no rows, the QNAcheck dialog opens. When row 0 holds the expected value,
                ' cfgQNA becomes 1. Otherwise a second query sets cfgQNA to 1 or 0 by its row
                ' count, and both paths save the value. cfgQNA gates the ten-second QNA poll
                ' further down.
                If dt_searchNews.Rows.Count = 0 Then
                    Dim qna As New QNAcheck

                    qna.ShowDialog()
                Else
                    If dt_searchNews.Rows(0)(0) = Protect.Str(2735614) Then
                        cfgQNA = 1
                        util.cfg(Protect.Str(2735622), 1)
                    Else
                        qna_query = Protect.Str(2735632) & STRT(사용회사명, Protect.Str(2735822), "") & Protect.Str(2735828) & xCPU & Protect.Str(2735854)


                        dt_searchNews = UtilWebService.QryHome(qna_query, True)

                        If dt_searchNews.Rows.Count = 0 Then
                            cfgQNA = 0
                            util.cfg(Protect.Str(2735860), 0)
                        Else
                            cfgQNA = 1
                            util.cfg(Protect.Str(2735870), 1)
                        End If
                    End If


                End If


                ' DeskTop opens only for a LAN setup with one of two xJIGWON values, and only
                ' while the DTOC4 text of x가상시계 sorts at or below KEYLIMIT.
                If F랜용(True) And (xJIGWON = Protect.Str(2735880) Or xJIGWON = Protect.Str(2735886)) Then
                    If DTOC4(x가상시계, False) <= KEYLIMIT Then

                        F독립폼관리(New DeskTop, "", False, False)
                    End If
                End If

                If util.cfg숫자(Protect.Str(2735892), Protect.Str(2735916), "") = 1 Then

                    F독립폼관리(New XMEMO, "", False, True)
                End If


            Catch ex As Exception
                F에러리포트(Protect.Str(2735922) & ex.Message, Protect.Str(2736018), False)
            End Try


        End If

        ' This runs once per process after XDB is set. A config value of 1 starts POS, 2 starts
        ' the 운송장 program, 3 starts both, and any other value starts neither.
        If x포스자동실행 = False AndAlso XDB <> "" Then
            x포스자동실행 = True


            Select Case util.cfg숫자(Protect.Str(2736052), Protect.Str(2736066), "")
                Case 1
                    POSutil.F포스실행()
                Case 2
                    POSutil.F운송장실행(False)

                Case 3
                    POSutil.F포스실행()
                    POSutil.F운송장실행(False)
            End Select

            ' 예약거래 loads only today's alarms. It is shown modelessly when al당일대상autokey holds any
            ' entries, and disposed at once otherwise.
            If util.cfg숫자(Protect.Str(2736072), Protect.Str(2736096), "") = 1 Then
                If VIPnew유료(False) AndAlso ChkPass(Protect.Str(2736102), 84, "") Then
                    If XDB <> Protect.Str(2736110) Then

                        Dim dlg2 As New 예약거래
                        dlg2.is금일알람만 = True

                        dlg2.GTIT예약금일only읽기(True)

                        If dlg2.al당일대상autokey.Count > 0 Then

                            dlg2.Show()
                        Else
                            dlg2.Dispose()
                        End If
                    End If
                End If
            End If

            ' The adapter opens and closes the OleDb connection itself inside Fill. The query is
            ' built with today's DTOC4 text.
            If util.cfg숫자(Protect.Str(2736120), Protect.Str(2736138), "") = 1 AndAlso ChkPass(Protect.Str(2736144), 1, "") Then
                Dim conn As New OleDbConnection(ConnStr)
                Dim SQL = Protect.Str(2736152) & DTOC4(Today, False) & Protect.Str(2736322)
                Dim dAdapter As OleDbDataAdapter = New OleDbDataAdapter(SQL, conn)
                Dim tb_alaram As DataTable = New DataTable()

                dAdapter.Fill(tb_alaram)

                If tb_alaram.Rows.Count > 0 Then
                    Dim alarmTxt As String = ""


                    Dim i As Integer

                    ' At most five rows are written into the balloon, because the loop leaves
                    ' after appending index 4. When there are more, the total is added, so 8 rows
                    ' give five lines plus a note of 8.
                    For i = 0 To tb_alaram.Rows.Count - 1
                        Dim row As DataRow = tb_alaram.Rows(i)

                        If row(Protect.Str(2736328)) = 1 Then
                            alarmTxt = alarmTxt & Protect.Str(2736344)
                        Else
                            alarmTxt = alarmTxt & Protect.Str(2736352)
                        End If

                        alarmTxt = alarmTxt & Protect.Str(2736360) & prtASPACE(NullToStr((row(Protect.Str(2736366)))), 14, Protect.Str(2736378)) & TRG(row(Protect.Str(2736384)), xxPICGUM, Protect.Str(2736398)) & Protect.Str(2736404)

                        row = Nothing

                        If i >= 4 Then
                            Exit For
                        End If
                    Next

                    If tb_alaram.Rows.Count > 5 Then
                        alarmTxt = alarmTxt & Protect.Str(2736412) & tb_alaram.Rows.Count & Protect.Str(2736422)
                    End If

                    ' The balloon gets 10000 as its display time.
                    Call util.Notify풍선알림(NotifyIcon1, Protect.Str(2736428), Protect.Str(2736440), alarmTxt, 10000, True, ToolTipIcon.Info)
                End If
            End If
        End If

        ''< 첫시작 우라방 자동실행 -----------------------------------------------------

        If x우라방자동실행 = False AndAlso XDB <> "" Then
            ' PDAprint is opened at most once per process, and only when its config value is 1.
            x우라방자동실행 = True

            If util.cfg숫자(Protect.Str(2736458), Protect.Str(2736482), "") = 1 Then
                util.F독립폼관리(New PDAprint, "", False, False)
            End If
        End If


        ''< QNA 알림 
        If x질문과답변화면 = 0 AndAlso cfgQNA = 1 AndAlso xCPU <> "" AndAlso xID <> "" AndAlso is호스트OK AndAlso IsNetworkConnected() AndAlso x가상시계.Second Mod 10 = 0 Then

            ' This poll runs only on ticks where the second of x가상시계 is a multiple of 10, and a
            ' second skipped by a slow tick is simply missed. cfgQNA is set to 0 whenever a row is
            ' found and whenever an error occurs, and the value is saved, so polling stops until
            ' something sets cfgQNA back to 1.
            Dim server_msg As String = Protect.Str(2736488)
            Dim dt_QNA As System.Data.DataTable

            Dim 사용회사명 As String = "" & sv데모실상호.Trim

            If 사용회사명 = Protect.Str(2736502) Or 사용회사명 = "" Or 사용회사명 = "" Or 사용회사명.Trim = Protect.Str(2736518) Then
                사용회사명 = sv서비스상호
            End If

            Dim qna_query = Protect.Str(2736524) & STRT(사용회사명, Protect.Str(2736658), "") & Protect.Str(2736664) & xCPU & Protect.Str(2736690)
            Dim bToBeNext As Boolean = False

            Try

                dt_QNA = UtilWebService.QryHome(qna_query, True)

                If dt_QNA.Rows.Count = 0 Then
                    '전송할 글이 없다.
                Else
                    If MsgBox(Protect.Str(2736696), MsgBoxStyle.YesNo, Protect.Str(2736758) & dt_QNA.Rows(0)(Protect.Str(2736772))) = MsgBoxResult.Yes Then
                        bToBeNext = True
                    End If

                    cfgQNA = 0
                    util.cfg(Protect.Str(2736790), 0)

                    If bToBeNext Then
                        util.F독립폼관리(New QNAnew, "", False, False)
                    End If


                End If

            Catch ex As Exception
                ' 에러 리포트.
                F에러리포트(Protect.Str(2736800) & ex.Message, Protect.Str(2736842), False)
                cfgQNA = 0
                util.cfg(Protect.Str(2736876), 0)
            End Try

        End If '질문과답변화면 

        ''< 일정관리조회 ---------------------------------------------------------


        If is최초일정표시체크중 = False AndAlso xID <> "" Then
            ' The first pass loads x일정관리 from CSchedule for Now and clears the busy flag. If that
            ' load throws, the flag stays true, and this whole block never runs again in this
            ' process.
            is최초일정표시체크중 = True
            If x일정관리 Is Nothing Then
                Try

                    Dim ChkSchedule As New CSchedule

                    x일정관리 = ChkSchedule.F실시간알람읽기(Now)
                    is최초일정표시체크중 = False
                Catch ex As Exception
                    F에러리포트(Protect.Str(2736886) & ex.Message, Protect.Str(2736922), False)
                    is최초일정표시체크중 = True

                End Try

            Else

                ' Once loaded, the block acts on the first display or when the long time string
                ' ends in a fixed two-character value. That string follows the current culture's
                ' time format.
                If is최초일정표시 Or (drRIGHT(Now.ToLongTimeString, 2) = Protect.Str(2736956)) Then

                    Dim is필터갱신 As Boolean = False

                    ' The filter is rebuilt only on the time-string trigger, not on the first
                    ' display. is필터갱신 records this, and it decides below whether the combined
                    ' popup is shown.
                    If is최초일정표시 = 0 Then
                        '일정관리 Read
                        x일정관리.DefaultView.RowFilter = Protect.Str(2736964) & Format(Now, Protect.Str(2736984)) & Protect.Str(2736998) & DTOC4(Now, False) & Protect.Str(2737060) & Format(Now, Protect.Str(2737092)) & Protect.Str(2737106) & DTOC4(Now.AddDays(1), False) & Protect.Str(2737172)
                        is필터갱신 = True
                    End If

                    is최초일정표시 = False

                    If x일정관리.DefaultView.Count > 0 AndAlso cfg숫자(Protect.Str(2737180), Protect.Str(2737202), "") <> 1 Then

                        Dim 스케줄출력 As String = ""
                        Dim 스케줄출력_D1 As String = ""
                        Dim date_Search As String = ""
                        Dim timeCode As String = ""
                        x일정관리.DefaultView.Sort = Protect.Str(2737208)

                        Dim i As Integer

                        ' Rows are read through the sorted view. The date comes from the first 10
                        ' characters of one column and the time from 5 characters starting at
                        ' position 12 of another. Today's rows go into 스케줄출력 and all other rows go
                        ' into 스케줄출력_D1.
                        For i = 0 To x일정관리.DefaultView.Count - 1

                            Dim row As DataRowView = x일정관리.DefaultView(i)
                            date_Search = SUBS(row(Protect.Str(2737222)), 1, 10)
                            timeCode = SUBS(row(Protect.Str(2737236)), 12, 5)

                            '< 당일일정 스케줄출력 >-----------------------------------------------------
                            If date_Search = DTOC4(Now, False) Then

                                ' This timeCode is replaced by fixed text unless F특수업종(38) is
                                ' nonzero.
                                If timeCode = Protect.Str(2737250) And F특수업종(38) = 0 Then
                                    timeCode = Protect.Str(2737264)
                                End If

                                스케줄출력 = 스케줄출력 & timeCode & Protect.Str(2737276) & row(Protect.Str(2737282)) & Protect.Str(2737294)

                            Else '< 차기타임 스케줄출력 >--------------------------------------------------------

                                스케줄출력_D1 = 스케줄출력_D1 & timeCode & Protect.Str(2737302) & row(Protect.Str(2737308)) & Protect.Str(2737320)

                            End If

                            row = Nothing
                        Next

                        If 스케줄출력 <> "" Or 스케줄출력_D1 <> "" Then

                            Dim firstLetter As String = SUBS(cfgRead(Protect.Str(2737328), "", ""), 1, 1)
                            Dim tempStr As String = ""

                            ' Today's schedule alone goes to the balloon when the configured first
                            ' letter is one of two values. Otherwise both lists are shown, but
                            ' only on a filter refresh, and a MsgBox follows when the config value
                            ' is 0.
                            If 스케줄출력 <> "" AndAlso (firstLetter = Protect.Str(2737342) Or firstLetter = Protect.Str(2737348)) Then

                                tempStr = Format(Now, Protect.Str(2737354)) & Protect.Str(2737372) & YOIL(Now, False) & Protect.Str(2737378)


                                Call Notify풍선알림(NotifyIcon1, Protect.Str(2737398), tempStr, 스케줄출력, 10000, True, ToolTipIcon.Info)
                            Else

                                If is필터갱신 Then
                                    tempStr = Format(Now, Protect.Str(2737406)) & Protect.Str(2737424) & YOIL(Now, False) & Protect.Str(2737430)
                                    Call Notify풍선알림(NotifyIcon1, Protect.Str(2737442), tempStr, 스케줄출력 & 스케줄출력_D1, 10000, True, ToolTipIcon.Info)

                                    If cfg숫자(Protect.Str(2737450), Protect.Str(2737472), "") = 0 Then
                                        MsgBox(스케줄출력 & 스케줄출력_D1, MsgBoxStyle.Information, tempStr)
                                    End If

                                End If
                            End If
                        End If

                        is최초일정표시체크중 = False
                    Else
                        is최초일정표시체크중 = False
                    End If
                Else
                    is최초일정표시체크중 = False
                End If
            End If
        End If

        ''< 권한검사 
        If is권한갱신중 = False AndAlso xID <> "" AndAlso (x가상시계.Second Mod 31 = 0) AndAlso svDBTIMER = 2 Then
            ' The permission check runs when the second of x가상시계 is 0 or 31, svDBTIMER is 2 and no
            ' refresh is already running.
            Call menuGO.F권한검사()
        End If


        ' The command flag is cleared before Menu권한 runs, so one request rebuilds the menu
        ' permissions once.
        If x메인메뉴권한갱신명령 Then

            x메인메뉴권한갱신명령 = False
            Menu권한()

        End If


        ' The MDI area is adjusted on every tick that reaches the end.
        MainMdi창조정()



        ' These are forced on every completed tick, so a hidden Main becomes visible again within
        ' about a second.
        Me.Visible = True
        Me.ShowInTaskbar = True

        ' Turning the timer back on here lets the next Tick start only after this one has
        ' finished.
        tm_1sec.Enabled = True

    End Sub


End Class
