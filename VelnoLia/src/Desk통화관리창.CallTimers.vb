#Region "Myform Option "

Imports System.IO.Ports
Imports System.Threading


Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Runtime.Serialization.Formatters.Binary



Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread

Imports System.ServiceProcess

Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Data.OleDb

Imports dznet.dzutil
Imports Microsoft.VisualBasic.Compatibility.VB6

#End Region

Partial Public Class Desk통화관리창
    Inherits System.Windows.Forms.Form

    Sub BUSY콜수계산()

        Dim 숫자_고객 As Integer, 숫자_영업 As Integer
        Dim nPOOL As Integer, nPOOL대기 As Integer

        nPOOL = lbBUSY고객지원부.Length
        nPOOL대기 = lbBUSY영업부.Length

        For i As Integer = 0 To lbBUSY고객지원부.Length - 1
            If lbBUSY고객지원부(i).ForeColor.ToString() <> SystemColors.ControlText.ToString() Then nPOOL = nPOOL - 1
            If lbBUSY고객지원부(i).BackColor.ToString() = 통화중색.ToString() Or lbBUSY고객지원부(i).BackColor.ToString() = 통화중색2.ToString() Then
                숫자_고객 = 숫자_고객 + 1
            End If
        Next
        For i As Integer = 0 To lbBUSY영업부.Length - 1
            If lbBUSY영업부(i).ForeColor.ToString() <> SystemColors.ControlText.ToString() Then nPOOL대기 = nPOOL대기 - 1
            If lbBUSY영업부(i).BackColor.ToString() = 통화중색.ToString() Or lbBUSY영업부(i).BackColor.ToString() = 통화중색2.ToString() Then
                숫자_영업 = 숫자_영업 + 1
            End If
        Next

        ' The available labels use this call's free counts (nPOOL, nPOOL대기) plus this call's busy
        ' count; config.xBUSY고객지원부 and config.xBUSY영업부 still hold the previous call's free counts
        ' here, as they are overwritten only further down. The Integer sums reach Text through VB's
        ' implicit conversion.
        lb통화가능고객.Text = nPOOL + 숫자_고객
        lb통화가능영업.Text = nPOOL대기 + 숫자_영업
        lb통화가능전체.Text = nPOOL + nPOOL대기 + 숫자_고객 + 숫자_영업

        lb통화중.Text = 숫자_고객 + 숫자_영업
        lb통화대기.Text = nPOOL + nPOOL대기

        ' The free counts are stored only after the labels are drawn, so every later step in this
        ' method (button captions, visibility, the Select Case) uses the fresh values. Example: 5
        ' support labels with 2 non-default ForeColors give nPOOL = 3.
        config.xBUSY고객지원부 = nPOOL
        config.xBUSY영업부 = nPOOL대기


        Dim d1 As TimeSpan
        Dim 대기 As TimeSpan

        ' 대기STARTIME(0) is reset to Now in the Case 1 and Case Else branches below, so d1 keeps
        ' growing only while no one is free. After more than 5 seconds of that, the support
        ' caption gets a "!" prefix.
        d1 = Now.Subtract(대기STARTIME(0))
        If d1.TotalSeconds > 5 Then
            bt고객지원부.Text = "! 고객지원부 " + drSTR(config.xBUSY고객지원부, 2)
        Else
            bt고객지원부.Text = "  고객지원부 " + drSTR(config.xBUSY고객지원부, 2)
        End If

        대기 = Now.Subtract(대기STARTIME(1))
        ' 대기STARTIME(1) is never reset in this method, so the "!" on the sales caption depends on
        ' wherever else that slot is set.
        If 대기.TotalSeconds > 5 Then
            bt영업부.Text = "! 영업부   " + drSTR(config.xBUSY영업부, 2)
        Else
            bt영업부.Text = "  영업부   " + drSTR(config.xBUSY영업부, 2)
        End If

        ' A team button stays shown while anyone in that team is on a call, or while its free
        ' count has dropped to 1 or below.
        bt고객지원부.Visible = 숫자_고객 > 0 Or config.xBUSY고객지원부 <= 1
        bt영업부.Visible = 숫자_영업 > 0 Or config.xBUSY영업부 <= 1
        lb통화중.Visible = (숫자_고객 + 숫자_영업) > 0

        Me.Text = STRT(bt고객지원부.Text, "콜", "") + "  " + _
                STRT(bt영업부.Text, "콜", "") + "  " + _
                사무실명 + " 고정:" & config.cfg영업고정코드 & " [통화관리]"

        ' The branch is chosen by the total free staff across both teams. With 0 free, the warning
        ' balloon, the red blink and both blink timers start. With exactly 1 free, the buttons
        ' turn gold. With 2 or more, everything returns to system colours.
        Select Case config.xBUSY고객지원부 + config.xBUSY영업부
            Case 0
                '알림풍선 Noti
                Notify풍선알림(Noti고객, "☎ 모든 직원 통화종료", "  - 고객지원부  " + vbTab + "", _
                                  "  - 영업부    " + vbTab + ToTIME(CLng(d1.TotalSeconds), False).Trim(), 30000, False, ToolTipIcon.Warning)
                Call 자동알림.F자동Blink적(True, nBlink간격, nBlink적색, nBlink적횟수, True)

                ' This only clears a pending text-message request, and only under these
                ' conditions. Nothing is sent here.
                If 자동알림.is문자발생요청 And (is영업대기알림 Or g발신번호 = "15227840") Then
                    자동알림.is문자발생요청 = False
                End If
                tmBlink영업.Enabled = True
                tmBlink고객.Enabled = True

            Case 1
                Notify풍선알림OFF(Noti고객)
                Call 자동알림.F자동Blink황(False, 0, 0, 0, False)
                대기STARTIME(0) = Now
                tmBlink영업.Enabled = False
                tmBlink고객.Enabled = False
                bt고객지원부.ForeColor = Color.White
                bt고객지원부.BackColor = Color.Gold
                bt영업부.ForeColor = bt고객지원부.ForeColor
                bt영업부.BackColor = bt고객지원부.BackColor
            Case Else
                Notify풍선알림OFF(Noti고객)
                Call 자동알림.F자동Blink황(False, 0, 0, 0, False)
                Call 자동알림.F자동Blink적(False, 0, 0, 0, False)
                대기STARTIME(0) = Now
                tmBlink영업.Enabled = False
                tmBlink고객.Enabled = False
                bt고객지원부.ForeColor = SystemColors.ControlText
                bt고객지원부.BackColor = SystemColors.Control
                bt영업부.ForeColor = bt고객지원부.ForeColor
                bt영업부.BackColor = bt고객지원부.BackColor
        End Select
    End Sub

    Private Function Fcall통화시간(ByVal s As Long, ByVal Label_ As Integer) As String
        Dim hr As Integer, mm As Integer

        ' The seconds are split into hours, minutes and remaining seconds. Example: s = 3725 gives
        ' hr = 1, then s = 125, mm = 2, s = 5. A label in a busy colour shows total minutes and
        ' seconds (62:05, with the minutes padded to 3). Any other label shows hours and minutes
        ' (1:02).
        hr = Int(s / 3600)
        s = s - hr * 3600
        mm = Int(s / 60)
        s = s - mm * 60

        If lbl상태(Label_).BackColor.ToString() = 통화중색.ToString() OrElse lbl상태(Label_).BackColor.ToString() = 통화중색2.ToString() Then
            Return drSTR(hr * 60 + mm, 3) + ":" + STRZERO(s, 2)
        Else
            Return drSTR(hr, 2) + ":" + STRZERO(mm, 2)
        End If
    End Function

    Private Sub tm2sec상태읽기_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm2sec상태읽기.Tick
        ' Ticks do nothing while the window is hidden.
        If is화면숨김 Then Exit Sub

        g실시간콜인지 = False
        If AxLGUBaseOpenApi1.IsConnected = True Then
            Call CtiConnect()
        ElseIf ctichecking중 = False Then
            ctithread = New System.Threading.Thread(AddressOf CtiChecking)
            ctithread.Start()
            ctichecking중 = True

        End If


    End Sub

    Private Sub tmBlink고객_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmBlink고객.Tick
        ' Each tick flips the button between white on OrangeRed and the system colours. The
        ' current state is read by comparing ForeColor strings, so the blink depends on the
        ' ForeColor being exactly ControlText when off.
        If bt고객지원부.ForeColor.ToString() = SystemColors.ControlText.ToString() Then
            bt고객지원부.ForeColor = Color.White

            bt고객지원부.BackColor = Color.OrangeRed
        Else
            bt고객지원부.ForeColor = SystemColors.ControlText
            bt고객지원부.BackColor = SystemColors.Control
        End If

    End Sub

    Private Sub tmBlink영업_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmBlink영업.Tick
        If bt영업부.ForeColor.ToString() = SystemColors.ControlText.ToString() Then
            bt영업부.ForeColor = Color.White
            bt영업부.BackColor = Color.OrangeRed
        Else
            bt영업부.ForeColor = SystemColors.ControlText
            bt영업부.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub bt과거검색이력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt과거검색이력.Click
        ct최근검색처.Show(bt과거검색이력, New Point(18, 0))
    End Sub

    Private Sub ct최근검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm최근검색1.Click, ctm최근검색2.Click, ctm최근검색3.Click, ctm최근검색4.Click, ctm최근검색5.Click, ctm최근검색6.Click, ctm최근검색7.Click, ctm최근검색8.Click, ctm최근검색9.Click, ctm최근검색10.Click
        ' The part of the chosen menu entry's text from position 21 onward is copied into the
        ' received-number box. The sender is read late-bound as an Object.
        tb수신전화번호.Text = SUBS(sender.Text, 21, 10000000)
    End Sub

    Private Sub ctm초기설정()
        ' The list order fixes the index mapping: index 0 is ctm최근검색1 and is the newest entry,
        ' index 9 is the oldest.
        mnu최근검색.Add(ctm최근검색1)
        mnu최근검색.Add(ctm최근검색2)
        mnu최근검색.Add(ctm최근검색3)
        mnu최근검색.Add(ctm최근검색4)
        mnu최근검색.Add(ctm최근검색5)
        mnu최근검색.Add(ctm최근검색6)
        mnu최근검색.Add(ctm최근검색7)
        mnu최근검색.Add(ctm최근검색8)
        mnu최근검색.Add(ctm최근검색9)
        mnu최근검색.Add(ctm최근검색10)

        Dim j As Integer, ar() As String
        ' The saved string is split on "-" into ten parts. Each part becomes one menu item's text,
        ' so slot j on disk is menu item j.
        ar = drSPLIT(cfgRead("#PRE-SEARCH-NUMBER", "", ""), "-", 10, 1000)
        For j = 0 To 9
            mnu최근검색(j).Text = ar(j)
        Next

    End Sub

    Private Sub ctm최근검색_add(ByVal 고객명 As String, ByVal tel전화번호 As String)
        Dim cTEMP As String
        cTEMP = 고객명 + "   (" + tel전화번호.Replace("-", "")
        ' Nothing changes when the entry equals the current top item or the number is blank. This
        ' avoids duplicating a repeated search at the top.
        If ctm최근검색1.Text = cTEMP Or tel전화번호.Trim = "" Then Exit Sub

        ' Entries shift down one place and the tenth is dropped, so the list always holds ten
        ' items. The whole list is then re-saved joined by "-" with a trailing "-", the same
        ' format ctm초기설정 reads back.
        For i As Integer = 9 To 1 Step -1
            mnu최근검색(i).Text = mnu최근검색(i - 1).Text
        Next
        ctm최근검색1.Text = cTEMP

        Dim j As Integer
        Dim r As String = ""
        For j = 0 To 9
            r &= mnu최근검색(j).Text & "-"
        Next
        cfg("#PRE-SEARCH-NUMBER", r)

    End Sub

    Private Sub Q_vv_Con로그(ByVal conn As System.Data.OleDb.OleDbConnection, Optional ByVal isforce As Boolean = False)

        Dim gap As TimeSpan = Now.Subtract(goSTARTTIMER)
        ' Unless forced, the query runs at most once per 60 seconds. The timer is reset before
        ' querying, so a failing query is also not retried until the next minute.
        If isforce = False AndAlso gap.TotalSeconds < 60 Then Exit Sub


        goSTARTTIMER = Now


        Dim SQL As String
        SQL = "SELECT sum(지급콜시간) as 지급콜시간 ,count(*) as 지급콜수,지급자 FROM vv_Con로그  WHERE 지급시간>='" _
            & cYY(Now.Year) & " 00:00:00' AND 지급시간<='" _
            & CByte(24) & " 23:59:59' AND 지급일자='" & DTOC(dt1.Value, False, 0) & "' group by 지급자"

        Dim cmd As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(SQL, conn)
        dt통화로그 = New DataTable

        Dim hr As Integer, mm As Integer
        Dim s As Long

        Try
            cmd.Fill(dt통화로그)

            ' Per-person counts are cleared before refilling. Each grouped result row whose 지급자
            ' appears in 인원로그지급콜수목록 adds its 지급콜수 to that person's slot. Rows with unknown names are
            ' skipped for counting, but their time still goes into the sum.
            arrIntFILL(인원로그지급콜수, 0)
            nTOTALLOG지급콜수 = 0
            For nRow = 0 To dt통화로그.Rows.Count - 1
                s = s + dt통화로그.Rows(nRow)("지급콜시간")
                nPos = Array.IndexOf(인원로그지급콜수목록, dt통화로그.Rows(nRow)("지급자"))

                If nPos > -1 Then
                    인원로그지급콜수(nPos) += CInt(dt통화로그.Rows(nRow)("지급콜수"))
                    nTOTALLOG지급콜수 = nTOTALLOG지급콜수 + CInt(dt통화로그.Rows(nRow)("지급콜수"))

                End If


            Next
            ' The summed seconds become an hours:minutes string, using the same split as
            ' Fcall통화시간. Example: 7380 s gives "2:03".
            hr = Int(s / 3600)
            s = s - hr * 3600
            mm = Int(s / 60)
            s = s - mm * 60
            통화누적시간 = drSTR(hr, 2) + ":" + STRZERO(mm, 2)

        Catch ex As Exception
            ' Query or conversion errors are shown in a message box and the earlier values stay in
            ' place.
            Call MsgBox(ex.Message, MsgBoxStyle.OkOnly, "- Q_vv_Con로그")
        End Try

    End Sub

    Private Sub tm1sec통화시간표시_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm1sec통화시간표시.Tick

        If is화면숨김 Then Exit Sub

        ' A pending calendar-reset request resets dt1 to today and ends this tick early. The label
        ' refresh waits until the next second.
        If config.x통화관리창달력갱신요청 Then
            config.x통화관리창달력갱신요청 = False
            dt1.Value = Today
            Exit Sub
        End If

        sbp시계.Text = Format(config.x가상시계, "yyyy-MM-dd ") + YOIL(config.x가상시계, False) + " " + Format(config.x가상시계, "hh:mm") + StrIF(config.x가상시계.Hour >= 12, " PM", " AM")

        If 원피스콜신규 Then
            원피스콜신규 = False
            Call Q_vv_Con로그업데이트()

        End If


        ' bt244 being red is the signal for an incoming call from that caller. The alert keeps
        ' being re-raised every second while it stays red. It is turned off only once, when the
        ' colour changes and tmBlink원피스 is still running.
        If bt244.BackColor.ToString = Color.Red.ToString() Then
            Notify풍선알림(Noti원피스, "㈜ 원피스 콜 알림", " ", " " + 원피스발신자 + "님으로부터 전화왔습니다. ", 10000, False, ToolTipIcon.Warning)
            Call 자동알림.F자동Blink황(True, nBlink간격, nBlink황색, nBlink황횟수, True)
            tmBlink원피스.Enabled = True
        Else
            If tmBlink원피스.Enabled = True Then
                Notify풍선알림OFF(Noti원피스)
                Call 자동알림.F자동Blink황(False, 0, 0, 0, False)
                tmBlink원피스.Enabled = False
                BackColor = SystemColors.Control
            End If
        End If


        Dim 고객명 As String, 내선번호 As String
        Dim gap As TimeSpan
        Dim is대기알림 As Boolean

        내선번호 = ""


        ' The total is rebuilt from the per-person counts on every tick. Only labels whose
        ' name-derived part is non-empty are counted.
        nTOTALLOG지급콜수 = 0
        For nIdx = 0 To lbl상태.Length - 1

            고객명 = SUBS(lbl상태(nIdx).Name, 3, 10000000)
            gap = Now.Subtract(lbl상태시작(nIdx))

            내선번호 = StrIF(인원로그지급콜수(nIdx) > 0, 인원로그지급콜수(nIdx).ToString, "")
            ' Status markers are looked up in the main form's Spread in priority order: full
            ' lunch, then first-half lunch (until 12 o'clock), then second-half lunch (from 13
            ' o'clock), then meeting. Only when none match is the elapsed call time shown.
            If FSCAN(config.n메인로고폼.Fp, "고객지원부" + 지급인원목록(nIdx), True, 0) > -1 Then
                lbl상태(nIdx).Text = 지급인원목록(nIdx) + "      점심식사"
            ElseIf FSCAN(config.n메인로고폼.Fp, "고객지원부점심" + 지급인원목록(nIdx), True, 0) > -1 And Now.Hour <= 12 Then
                lbl상태(nIdx).Text = 지급인원목록(nIdx) + 내선번호 + "     점심1/2"
            ElseIf FSCAN(config.n메인로고폼.Fp, "고객지원부휴식" + 지급인원목록(nIdx), True, 0) > -1 And Now.Hour >= 13 Then
                lbl상태(nIdx).Text = 지급인원목록(nIdx) + 내선번호 + "     점심2/2"
            ElseIf FSCAN(config.n메인로고폼.Fp, "고객지원부회의" + 지급인원목록(nIdx), True, 0) > -1 Then
                lbl상태(nIdx).Text = 지급인원목록(nIdx) + 내선번호 + "       회의"
            Else
                lbl상태(nIdx).Text = 지급인원목록(nIdx) + 내선번호 + "    " + Fcall통화시간(CLng(gap.TotalSeconds), nIdx).Trim
            End If


            If 고객명 = "" Then
            Else
                nTOTALLOG지급콜수 = nTOTALLOG지급콜수 + 인원로그지급콜수(nIdx)
            End If

            ' Purple labels with an empty name show only the elapsed time. A "내근" label shows the
            ' first "|"-separated field of the selected 판매원미등록 entry, and only when an index is
            ' selected.
            If lbl상태(nIdx).BackColor.ToString() = Color.Purple.ToString() Then
                If 고객명 = "" Then
                    lbl상태(nIdx).Text = "        " + Fcall통화시간(CLng(gap.TotalSeconds), nIdx).Trim
                End If
            Else
                If 고객명 = "내근" Then
                    If 판매원정보인덱스 > -1 Then
                        lbl상태(nIdx).Text = drSPLIT(판매원미등록(판매원정보인덱스, 0).Text, "|", 2, 1000)(0) + "  " + Fcall통화시간(CLng(gap.TotalSeconds), nIdx).Trim
                    End If
                End If
            End If

            ' For the label matching g발신번호, once a busy call runs past n측정통화시간 seconds, the form
            ' is flashed and the time is logged. With 속도조절 on, this happens only while a watched
            ' team has no one free. The GoTo skips the end-of-measurement call, which otherwise
            ' runs every tick whenever measurement is enabled.
            If 고객명 = g발신번호 Then
                If n측정통화시간 > 0 AndAlso n측정최대시간 > 0 Then
                    If gap.TotalSeconds > n측정통화시간 Then
                        If lbl상태(nIdx).BackColor.ToString() = 통화중색.ToString() OrElse
                            lbl상태(nIdx).BackColor.ToString = 통화중색2.ToString() Then

                            is대기알림 = (config.xBUSY고객지원부 = 0 AndAlso is고객대기알림) Or (config.xBUSY영업부 = 0 AndAlso is영업대기알림)

                            If is속도조절 = False OrElse (is속도조절 AndAlso is대기알림) Then
                                FlashForm(Handle)
                                n측정시간값 = CLng(gap.TotalSeconds)
                                Call FCHK콜시간측정로그()
                                g콜속도체크 = True
                            End If
                            GoTo CHK_통화속도
                        End If
                    End If
                    Call FCHK콜시간측정로그종료()
                End If

            End If
CHK_통화속도:

            ' The Admin label only copies the caller name onto bt244.
            If 고객명 = "Admin" Then

                bt244.Text = 원피스발신자
            End If

        Next
        lb총콜수.Text = PSTR(nTOTALLOG지급콜수)


        ' mcalachk업데이트 is started on a new thread at most about once per minute. A new thread is
        ' created each time without waiting for the previous one.
        gap = Now.Subtract(goSTARTTIMER_OBJ)
        If gap.TotalMinutes > 1 Then
            goSTARTTIMER_OBJ = Now
            newthread_OBJ = New System.Threading.Thread(AddressOf mcalachk업데이트)
            newthread_OBJ.Start()
        End If

    End Sub


    Private Sub BTT전화걸기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전화걸기.Click
        ' CTI 전화걸기

        AxLGUBaseOpenApi1.Click2Call(STRT(tb전화번호.Text.ToString, "+", ""), "", "") ' LGU 전화걸기 소스

    End Sub


    ''' <summary>
    ''' The number shown is taken from the button's own name, so renaming a button changes what it
    ''' enters.
    ''' </summary>
    Private Sub bt숫자버튼_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt200.Click, bt209.Click, bt208.Click, bt207.Click, bt206.Click, bt205.Click, bt204.Click, bt203.Click, bt202.Click, bt201.Click, bt230.Click, bt231.Click, bt232.Click, bt211.Click, bt233.Click, bt210.Click, bt213.Click, bt212.Click, bt238.Click, bt237.Click, bt236.Click, bt242.Click, bt234.Click, bt240.Click, bt241.Click, bt239.Click, bt235.Click, bt243.Click, bt245.Click
        Dim bt As Button = CType(sender, Button)
        Dim 번호 As String = SUBS(bt.Name, 3, 10000000)

        tb전화번호.Text = 번호

    End Sub

    ''' <summary>
    ''' A right-click fills the number box and answers that line through the telephony control.
    ''' bt244 is in this handler but not in the Click list, so a left click on it does nothing here.
    ''' </summary>
    Private Sub bt숫자버튼_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt200.MouseDown, bt209.MouseDown, bt208.MouseDown, bt207.MouseDown, bt206.MouseDown, bt205.MouseDown, bt204.MouseDown, bt203.MouseDown, bt202.MouseDown, bt201.MouseDown, bt230.MouseDown, bt231.MouseDown, bt232.MouseDown, bt211.MouseDown, bt233.MouseDown, bt210.MouseDown, bt213.MouseDown, bt212.MouseDown, bt238.MouseDown, bt237.MouseDown, bt236.MouseDown, bt242.MouseDown, bt234.MouseDown, bt240.MouseDown, bt241.MouseDown, bt239.MouseDown, bt235.MouseDown, bt244.MouseDown, bt243.MouseDown, bt245.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim bt As Button = CType(sender, Button)
            Dim tel전화번호 As String = SUBS(bt.Name, 3, 10000000)

            tb전화번호.Text = tel전화번호
            AxLGUBaseOpenApi1.Pickup(tb전화번호.Text.ToString)  ' LGU 받기 소스

        End If

    End Sub

End Class
