Imports System.IO
Imports System.Data.OleDb
Imports System.Threading
Imports System.ServiceProcess
Imports FarPoint.Win
Imports System.Data.SqlClient


Imports System.Management

Partial Public Class Desk통화관리창
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Desk call window handlers: menu items and buttons open separate management forms through
    ''' F독립폼관리, while a timer and the date picker drive the statistics refresh. F통계체크 queries the
    ''' local call log for the date in dt1 and the host database for staff totals, board posts,
    ''' notices, the training schedule and hotfix versions, storing the results in fields such as
    ''' jie, jhv, j라인별건수, jic, jhy, jhz, jia and jid. F직게상태표시 then draws those fields onto buttons and
    ''' status bar panels, and the StatusBar1 panel click also reads jhz, so both depend on a
    ''' refresh having filled them first. Most data handlers return at once when ed3.xDESINT111 is
    ''' False. Trainee mode and the state log are saved through svWrite, and the scraping menu
    ''' downloads, copies and launches a separate executable.
    ''' </summary>
    Private Sub bt기타메뉴_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt기타메뉴.Click
        ' Places the context menu to the right of the button: X is the button width plus 15 and Y
        ' is 15, both relative to bt기타메뉴.
        Me.ct기타메뉴.Show(bt기타메뉴, New Point(bt기타메뉴.Size.Width + 15, 15))
    End Sub
    Private Sub tb문자보내기_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb문자보내기.TextChanged
        ' Turns the text red once prtLEN reports more than 90, so 91 is red and 90 stays black;
        ' typing past the limit is not blocked.
        If prtLEN(tb문자보내기.Text) > 90 Then
            tb문자보내기.ForeColor = Color.Red
        Else
            tb문자보내기.ForeColor = Color.Black
        End If
    End Sub
    Private Sub ctm창고정_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm창고정.Click
        ' The handler flips Checked itself and mirrors the new value into TopMost, which pins the
        ' window above others.
        ctm창고정.Checked = Not ctm창고정.Checked
        Me.TopMost = ctm창고정.Checked
    End Sub
    Private Sub ctm프로그램실행시자동실행_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm프로그램실행시자동실행.Click
        ctm프로그램실행시자동실행.Checked = Not ctm프로그램실행시자동실행.Checked
    End Sub
    Private Sub StatusBar1_PanelClick(ByVal a As Object, ByVal b As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles StatusBar1.PanelClick
        ' jhz holds notice rows filled by F통계체크, highest 순번 first; the help form opens for the
        ' first row's 소스코드, and only when a refresh has filled jhz with at least one row.
        If jhz IsNot Nothing AndAlso jhz.Rows.Count > 0 Then
            Dim 도움말폼 As QNAhelp = New QNAhelp
            도움말폼.url = url_Help_staff(jhz.Rows(0)("소스코드"))
            도움말폼.is직원용 = True
            도움말폼.Show()
        End If
    End Sub
    Private Sub ctm직원게시판_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm직원게시판.Click
        F독립폼관리(New Desk직원게시판, "", False, False)
        Return
    End Sub
    Private Sub tm통화상태제공_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tm통화상태제공.Tick
    End Sub

    Private Sub F로그저장()
        ' Logging runs only when ed3.xDESINT111 is True; the same guard opens most data handlers
        ' below.
        If ed3.xDESINT111 = False Then Return
        Try
            ' Builds one tab-separated record: title, day label, clock, then
            ' text,colour,visibility triples for the two department buttons, text,visibility for
            ' the in-call label, and a text,fore,back entry per j라인버튼 button.
            Dim zSTR = ""
            zSTR += Text + vbTab
            zSTR += xDeskQNA_lb당일 + vbTab
            zSTR += sbp시계.Text + vbTab
            zSTR += bt고객지원부.Text + "," + ColorToString(bt고객지원부.BackColor) + "," + bt고객지원부.Visible.ToString + vbTab
            zSTR += bt영업부.Text + "," + ColorToString(bt영업부.BackColor) + "," + bt영업부.Visible.ToString + vbTab
            zSTR += lb통화중.Text + "," + lb통화중.Visible.ToString + vbTab

            For i = 0 To j라인버튼.Length - 1
                zSTR += j라인버튼(i).Text + "," + ColorToString(j라인버튼(i).ForeColor) + "," + ColorToString(j라인버튼(i).BackColor) + vbTab
            Next

            ' Saved under the key 로그; any exception is shown in a message box rather than
            ' rethrown.
            svWrite("로그", zSTR, False, "")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub Tm화면창축소시로그안보임_Tick(ByVal a As Object, ByVal b As System.EventArgs)
        ' Hides the log box whenever the form is 263 pixels high or less, so 263 hides it and 264
        ' shows it.
        tb로그박스.Visible = (Me.Height > 263)
    End Sub
    Private Sub ctm서비스메인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm직원QnA.Click
        F독립폼관리(New Desk서비스메신저, "", False, False)
    End Sub

    Private Sub ctm서비스현황_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm서비스현황.Click
        F독립폼관리(New DeskASstat(x서버시계), "", False, False)
    End Sub
    Private Sub ctm통화량분포_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm통화량분포.Click
        F독립폼관리(New DeskCallTraffic, "", False, False)
    End Sub
    Private Sub bt직게_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt직게.Click
        F독립폼관리(New Desk직원게시판, "", False, False)
    End Sub
    Private Sub F직게상태표시()
        ' Everything here is drawn only when is임시개인프로그램 is set; otherwise the method changes
        ' nothing.
        If is임시개인프로그램 Then
            ' jhy holds board posts marked within the last month; any such post turns the button
            ' blue with the count, so 3 posts show ▶▶▶3.
            If jhy.Rows.Count > 0 Then
                bt직게.ForeColor = Color.White
                bt직게.BackColor = Color.Blue
                bt직게.Text = "▶▶▶" & jhy.Rows.Count

            Else
                bt직게.ForeColor = SystemColors.ControlText
                bt직게.BackColor = SystemColors.Control
                bt직게.Text = "직게"
            End If

            If jhz.Rows.Count > 0 Then
                sbp직게공지.Text = jhz.Rows(0)("제목")
            Else
                sbp직게공지.Text = ""
            End If


            ' The tooltip is reconfigured on every call so hovering the status bar shows the
            ' current notice title.
            Me.ToolTip1.AutoPopDelay = 9000
            Me.ToolTip1.BackColor = System.Drawing.Color.Yellow
            Me.ToolTip1.InitialDelay = 50
            Me.ToolTip1.IsBalloon = True
            Me.ToolTip1.ReshowDelay = 100
            Me.ToolTip1.SetToolTip(Me.StatusBar1, sbp직게공지.Text)

            ' jie is the hours:minutes call total built by F통계체크.
            bt총통화합계.Text = jie


                ' Skipped when jic has no rows; with jhv 3 and a host sum of 40 the text is MISS,
                ' PSTR(3), then 건,40건,43%.
                If jic.Rows.Count > 0 Then sbp통계.Text = "MISS" + PSTR(jhv) + "건," & jic.Rows(0)(0) & "건," & (jhv + jic.Rows(0)(0)) & "%"

                If jia.Rows.Count > 0 Then
                    ' Shows the first 연수 schedule row's 일자 from SUBS position 3 onward plus 내용3,
                    ' or a fixed text when there are no rows.
                    bt교육잔여.Text = SUBS(jia.Rows(0)("일자"), 3, 10000000) + "." & jia.Rows(0)("내용3")
                Else
                    bt교육잔여.Text = "교육이없슴"
                End If

                ' jid carries the hotfix versions from F통계체크 and goes through STRT together with
                ' the 업데이트확인중 and ... texts.
                If is임시개인프로그램 Then sbp고객공개버전.Text = STRT(jid, "업데이트확인중", "...")


        Else
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread from the timer or directly from dt1_ValueChanged, one run at a time;
    ''' it only fills fields and reads dt1.Value, leaving all drawing to F직게상태표시.
    ''' </summary>
    Private Sub F통계체크()
        If ed3.xDESINT111 = False Then Return
        Dim a As OleDbDataAdapter
        Dim BAREBAR_CONN = New OleDbConnection(ConnStr)
        Dim CNCNCNNCN As OleDbConnection
        Dim sSQL As String
        Dim 임시 As Long
        Dim 시간 = 0, 분 = 0
        Try
            ' The call log table for the current year is named by appending cYY(Now.Year), and the
            ' rows are filtered to the date chosen in dt1.
            sSQL = "SELECT 통화시간,작업코드  FROM 출수신기록" & cYY(Now.Year) & " WHERE [년월일] = ?"
            a = New OleDbDataAdapter(sSQL, BAREBAR_CONN)
            a.SelectCommand.Parameters.AddWithValue("?", DTOC(dt1.Value, False, 0))
            jge = New DataTable
            a.Fill(jge)

            ' j라인별건수 and jhv are reset so each refresh counts from zero; jhv counts records whose
            ' 작업코드 appears in j라인코드, and j라인별건수(i) counts those matching j라인코드(i).
            arrIntFILL(j라인별건수, 0)
            jhv = 0
            For jff = 0 To jge.Rows.Count - 1
                임시 += jge.Rows(jff)("통화시간")
                jfh = Array.IndexOf(j라인코드, (jge.Rows(jff)("작업코드")))
                If jfh > -1 Then
                    j라인별건수(jfh) = j라인별건수(jfh) + 1 : jhv += 1
                End If
            Next
            시간 = Int(임시 / 3600) : 임시 -= 시간 * 3600
            분 = Int(임시 / 60) : 임시 -= 분 * 60
            ' Total seconds become hours and minutes, with leftover seconds dropped: 3725 gives 1
            ' hour with 125 left, then 2 minutes, so drSTR(1,2) and STRZERO(2,2) are joined with a
            ' colon.
            jie = drSTR(시간, 2) + ":" + STRZERO(분, 2)

        Catch ex As Exception

        Finally
            ' Errors in this half are swallowed, and the host queries below still run.
            BAREBAR_CONN.Close()
        End Try


        '총 통계
        CNCNCNNCN = New OleDbConnection(HostConnStr)
        Try
            CNCNCNNCN.Open()
            ' Sums 흥인동 over the staff rows for today, not for the dt1 date.
            sSQL = "SELECT SUM(흥인동) FROM 직원통계 WHERE [년월일]=?"
            jic = New DataTable
            a = New OleDbDataAdapter(sSQL, CNCNCNNCN)
            a.SelectCommand.Parameters.AddWithValue("?", DTOC4(Today, False))
            a.Fill(jic)

            sSQL = "SELECT * FROM 직원게시판 WHERE [공지표시] > ? ORDER BY 순번 DESC"
            jhy = New DataTable
            a = New OleDbDataAdapter(sSQL, CNCNCNNCN)
            ' A post counts while its 공지표시 is later than one month before today.
            a.SelectCommand.Parameters.AddWithValue("?", Today.AddMonths(-1))
            a.Fill(jhy)

            sSQL = "SELECT 제목,공지표시,소스코드 FROM 직원게시판 WHERE 비고='공지'  ORDER BY 순번 DESC"
            jhz = New DataTable
            a = New OleDbDataAdapter(sSQL, CNCNCNNCN)
            a.Fill(jhz)

            sSQL = "SELECT 구분,일자,내용3  FROM 일정 WHERE 구분2='연수' AND (구분='ZZPLANlality') ORDER BY 순번 DESC"
            jia = New DataTable
            a = New OleDbDataAdapter(sSQL, CNCNCNNCN)
            a.Fill(jia)

            Dim 업그레이드버전 = ""
            Dim 공조버전 = 0
            '핫픽스 업그레이드
            jib = New DataTable
            ' The inner query finds the highest 순번 among hotfix posts, and the outer query returns
            ' the hotfix rows whose 소스코드 points at that post, one per version type.
            a = New OleDbDataAdapter("select 비고,버전 from 고객게시판 where 분류='핫픽스' and 소스코드 in (
                select 순번 from 고객게시판 where 순번=(select MAX(순번) from 고객게시판 where 분류='핫픽스'))", CNCNCNNCN)
            a.Fill(jib)
            ' With no such rows the method returns here; Finally still closes the connection, but
            ' jid and 지금당일업데이트됨 are left unchanged.
            If jib.Rows.Count = 0 Then Exit Sub
            Dim 핫픽스뷰 As DataView = jib.DefaultView

            핫픽스뷰.RowFilter = "비고='업그레이드'"
            ' Only the first row for each 비고 is used, and a missing type keeps its default, so
            ' upgrade X with no 공조 row gives X,공조버전:0.
            If 핫픽스뷰.Count > 0 Then
                업그레이드버전 = 핫픽스뷰(0)("버전")
            End If


            핫픽스뷰.RowFilter = "비고='공조'"
            If 핫픽스뷰.Count > 0 Then
                공조버전 = 핫픽스뷰(0)("버전")
            End If

            핫픽스뷰 = Nothing
            jid = 업그레이드버전 + ",공조버전:" & 공조버전
        Catch ex As Exception
        Finally
            CNCNCNNCN.Close()
        End Try
        지금당일업데이트됨 = True

    End Sub
    Private Sub Tm통화분포_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tm직게체크30sec.Tick
        ' Refreshes only while jfl is True or the login menu item is enabled.
        If Not jfl AndAlso Not ctm로그인접속.Enabled Then Exit Sub
        ' Each tick starts a fresh thread kept in jhw, unless the one an earlier tick started is still
        ' running; that tick is then skipped, so two refreshes never fill the same fields at once.
        If jhw IsNot Nothing AndAlso jhw.IsAlive Then Exit Sub
        jhw = New System.Threading.Thread(New ThreadStart(AddressOf F통계체크))
        jhw.Start()
    End Sub

    Private Sub ctm회계테스트_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm회계테스트.Click
        menuGO.DrTAX부가세신고()
    End Sub

    Private Sub dt1_ValueChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles dt1.ValueChanged
        If ed3.xDESINT111 = False Then Exit Sub

        If jfl = False AndAlso ctm로그인접속.Enabled = False Then Exit Sub

        Dim 내부객체 As New OleDbConnection(ConnStr)
        ' The filter is read first, then F통계체크 runs on the UI thread once a refresh a timer tick
        ' started has finished, and F기존예약처리 reuses the same open connection; an error shows a
        ' message and skips the button colouring.
        Try
            내부객체.Open()
            '''''''''''''''''''''''''''''''''이부분은필터
            jgx = svRead(내부객체, "필터", False)
            ''''''''''''''''''''''''''''''''
            If jhw IsNot Nothing Then jhw.Join()
            F통계체크()
            F기존예약처리(내부객체)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        Finally
            내부객체.Close()
        End Try
        Dim DCDC As Integer
        For DCDC = 0 To j라인버튼.Length - 1

            ' The j라인버튼 button whose j라인대상번호 entry equals the saved filter turns green, and the others
            ' reset to default colours; the green branch leaves the fore colour as it was.
            If j라인대상번호(DCDC) = jgx Then
                j라인버튼(DCDC).BackColor = Color.Green
            Else
                j라인버튼(DCDC).BackColor = SystemColors.Control
                j라인버튼(DCDC).ForeColor = SystemColors.ControlText
            End If
        Next
        ' Passes the original sender and arguments on to F저장일자표시출력.
        F저장일자표시출력(a, b)
    End Sub
    Private Sub bt연수전환_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt연수전환.Click
        If ed3.xDESINT111 = False Then Exit Sub
        Dim DCDC As Integer
        Dim 찾기 As Integer
        Dim Localcn As OleDbConnection
        ' Finds the last row of j내선목록 whose column 2 equals xID; with no match 찾기 stays 0.
        For DCDC = 0 To UBound(j내선목록)
            If j내선목록(DCDC, 2) = xID Then 찾기 = DCDC
        Next
        Localcn = New OleDbConnection(ConnStr)
        Localcn.Open()
        ' A blue back colour, compared as text, means trainee mode is on, so the click clears jha,
        ' jgz and the stored 연수자ID; otherwise it sets jha to the found row and stores xID.
        If bt연수전환.BackColor.ToString = Color.Blue.ToString Then
            bt연수전환.BackColor = SystemColors.Control
            bt연수전환.ForeColor = SystemColors.ControlText
            jha = -1
            jgz = ""
            svWrite(Localcn, "연수자ID", "", False, "")
        Else
            bt연수전환.BackColor = Color.Blue
            bt연수전환.ForeColor = Color.White
            jha = 찾기
            jgz = xID
            svWrite(Localcn, "연수자ID", xID, False, "")
        End If
        Localcn.Close()
    End Sub
    Private Sub bt교유관리_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt교육잔여.Click
        ' The wait cursor covers building the training form and is restored afterwards.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        F독립폼관리(New Desk교육관리(0, "", 25), "", False, False)
        Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub ctm일정관리_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm일정관리.Click
        F독립폼관리(New Schedule, "", False, False)
    End Sub
    Private Sub ctm서비스메인_Click_1(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm서비스메인.Click
        F독립폼관리(New DeskTop, "", False, False)
        Return
    End Sub


    Private Sub Noti고객_BalloonTipClicked(ByVal a As Object, ByVal b As System.EventArgs) Handles Noti고객.BalloonTipClicked, Noti영업.BalloonTipClicked
        Me.Focus()
    End Sub
    Private Sub Noti고객_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles Noti고객.Click, Noti영업.Click
        Me.Focus()
    End Sub
    Private Sub Noti고객_CLOSED(ByVal a As Object, ByVal b As System.EventArgs) Handles Noti고객.BalloonTipClosed
        Noti고객.Visible = False
    End Sub


    Private Sub Noti영업_CLOSED(ByVal a As Object, ByVal b As System.EventArgs) Handles Noti영업.BalloonTipClosed
        Noti영업.Visible = False
    End Sub


    Private Sub ctm스크래핑테스트_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm스크래핑테스트.Click
        If ed3.xDESINT111 = False Then Exit Sub

        If C닷넷버전.닷넷46이상체크() = False Then Exit Sub

        Dim 신규119동작파일명 = XDIR & "Dr스크래핑119.exe"
        Dim 신규119프로세스 As Process = Nothing
        Dim 신규119프로세스들 As Process() = Process.GetProcessesByName("dr스크래핑119")

        If 신규119프로세스들.Length > 0 Then
            ' Declining the prompt cancels the whole launch.
            If MsgBox("신규서비스가 동작중이네요.프로세스를 종료하고 업그레이드하시겠습니까?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        End If


        Dim 업그레이드유무 As Boolean
        Try
            ' 업그레이드유무 is passed as the third argument and is read below to decide whether the exe
            ' is copied into dn_path; a download error is only shown, and the launch continues.
            F유틸다운로드("Dr스크래핑119.exe", 387848, 업그레이드유무, "", False)
            F유틸다운로드("Drutil.dll", 1, False, "", True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        If Directory.Exists(dn_path) = False Then Directory.CreateDirectory(dn_path)
        Dim 파일명 = "dr스크래핑119.exe"
        ' This check uses the bare file name, so it resolves against the current working
        ' directory, not XDIR.
        If File.Exists(파일명) = False Then MsgBox("신규스크래핑서비스가 존재하지않슴", MsgBoxStyle.Critical) : Exit Sub

        If 업그레이드유무 = True Then
            File.Copy(XDIR & 파일명, dn_path & 파일명, True)
        End If


        If File.Exists(신규119동작파일명) = False Then MsgBox("신규스크래핑118 파일이 없슴.", MsgBoxStyle.Critical) : Exit Sub
        ' The config path is encrypted with FEncry.F암호걸기 and passed as the only command-line
        ' argument to the XDIR executable.
        Dim tesss As String = FEncry.F암호걸기(config._Path, False)

        Diagnostics.Process.Start(신규119동작파일명, tesss)

    End Sub

    Private Sub ctm계좌조회ALDIS_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm계좌조회ALDIS.Click
        F독립폼관리(New J_CustTeltaDex, "", False, False)
    End Sub

    Private Sub bt244_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt244.Click
        AxLGUBaseOpenApi1.Pickup("on")
    End Sub

    Private Sub tmBlink원피스_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tmBlink원피스.Tick
        ' Each tick swaps the form background between pink and the default colour, compared as
        ' text, so the form blinks at the timer's interval.
        If BackColor.ToString = SystemColors.Control.ToString Then
            BackColor = Color.Pink
        Else
            BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub bt총통화합계_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt총통화합계.Click
      ' Sets the picker on n메인로고폼, not this form's dt1, to the current time.
      n메인로고폼.dt1.Value = Now
    End Sub
End Class
