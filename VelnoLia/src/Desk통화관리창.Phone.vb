Imports System.Math
Imports AxLGUBASEOPENAPILib

Partial Public Class Desk통화관리창
    Inherits System.Windows.Forms.Form

    Dim jft As String
    Dim j내선목록 As Object(,)                '내선 목록: 버튼, 내선번호, 아이디 ...
    Dim j옵션설정, j화면설정값 As String              '화면 설정값, 그중 19번째 문자부터
    Dim j라인별건수 As Integer()                '라인별 건수
    Dim j라인별내선번호 As String()                 '라인별 내선번호
    Dim jfh, jhv As Integer
    Dim jhc, jid, jie As String
    Dim jge, jhy, jhz, jia, jib, jic As DataTable
    Dim jfl, jgs, jgt, jgu As Boolean
    Dim jfm, jfo, jgw, jgz, jhb, jhd As String
    Dim j화면설정키 As String = "통화관리창"    '화면 설정키 (j화면설정값)
    Dim j화면설정기본값 As String = ""              '화면 설정 기본값
    Dim j라인별이름, j라인별비고 As String()            '라인별 이름, 비고 (j내선목록 3, 5열)
    Dim jgg, jgh As Button()
    Dim jgk, jgl As String()            '상태 코드 목록
    Dim jha, jhf As Integer
    Dim jhw As System.Threading.Thread
    ''' <summary>
    ''' The arrays j라인버튼, j라인대상번호, j라인코드, j색변경시각 and j라인색 are indexed in parallel by line n: j라인버튼 holds the
    ''' line's button, j라인대상번호 the number written as the call's target, j라인코드 the code compared with
    ''' cfg영업고정코드, j색변경시각 the moment the button last took a new colour, and j라인색 that colour as a
    ''' string.
    ''' </summary>
    Dim j라인버튼 As Button()
    Dim j라인대상번호 As String()
    Dim j라인코드 As Integer()
    Dim j색변경시각 As Date()
    Dim j라인색 As String()
    Dim jgi As Button()
    Dim jgv As Boolean
    Dim jgx As String
    ''' <summary>
    ''' j울림색 is the ringing colour and j연결색 the connected (UP) colour; a change away from either of
    ''' them is what triggers a call log.
    ''' </summary>
    Dim j울림색 As Color
    Dim j연결색 As Color

    ''' <summary>
    ''' On login the parser runs once with an empty string before any real status list arrives; the
    ''' login message is logged only when ck상태 is checked, while every other event is always logged.
    ''' </summary>
    Private Sub 전화바구니_SendEtcEvent(ByVal sender As Object, ByVal e As _DLGUBaseOpenApiEvents_SendEtcEventEvent)
        Dim str이벤트 As String = e.bstrEventValue.ToString
        If str이벤트 = "GUBASE_OPENAPI_LOGIN_OK" Then
            F전화번호파싱("")
            If ck상태.Checked Then tb로그박스.AppendText(e.bstrEventValue.ToString & " 실행되었습니다." & vbCrLf)
        Else
            tb로그박스.AppendText(e.bstrEventValue.ToString & " 실행되었습니다." & vbCrLf)
        End If
    End Sub


    Private Sub 전화바구니_SendRingEvent(ByVal sender As Object, ByVal e As _DLGUBaseOpenApiEvents_SendRingEventEvent)
        Dim arrStr1 As String() = Nothing
        Dim arrStr2 As String() = Nothing
        Dim str이벤트 As String = e.bstrRingEvent.ToString

        tb로그박스.AppendText(e.bstrRingEvent.ToString & " 실행되었습니다." & vbCrLf)

        ' The event text must contain ": " so that index 1 exists; for example "A: 0212345678,B"
        ' gives "0212345678,B" and then the first comma field "0212345678" as the caller.
        arrStr1 = drSPLIT(str이벤트, ": ", 2, 1000)
        arrStr2 = drSPLIT(arrStr1(1), ",", 2, 1000)
        '여기에다가 ctm전화받을때검색의 체크여부 검사
        If ctm전화받을때검색.Checked Then Exit Sub
        F수신로그처리(arrStr2(0))
    End Sub

    Private Sub 전화바구니_SendChannelList(ByVal sender As Object, ByVal e As _DLGUBaseOpenApiEvents_SendChannelListEventEvent)
        Dim arrStr1 As String() = Nothing
        Dim arrStr2 As String() = Nothing
        Dim str이벤트 As String = e.bstrChannelList.ToString

        tb로그박스.AppendText(e.bstrChannelList.ToString & " 실행되었습니다." & vbCrLf)

        arrStr1 = drSPLIT(str이벤트, ": ", 2, 1000)
        arrStr2 = drSPLIT(arrStr1(1), ",", 2, 1000)
        '여기에다가 ctm전화받을때검색의 체크여부 검사
        If ctm전화받을때검색.Checked Then F수신로그처리(arrStr2(0))
    End Sub

    '전화바구니_SendSMSEvent
    Private Sub 전화바구니_SendSMSEvent(ByVal sender As Object, ByVal e As _DLGUBaseOpenApiEvents_SendSMSEventEvent)
        tb로그박스.AppendText("SMS Arrived :::: " & e.bstrSMSValue.ToString & " 실행되었습니다." & vbCrLf)
    End Sub

    ''' <summary>
    ''' Numbers of four characters or fewer are ignored; otherwise the receipt time from x가상시계 is
    ''' shown, the call is logged at once, and with ck자동 checked the lookup follows without a click.
    ''' </summary>
    Private Sub F수신로그처리(ByVal pFromPhone As String)
        If pFromPhone.Length <= 4 Then Exit Sub
        tb수신전화번호.Text = pFromPhone
        lb수신시각.Text = DTOC4(x가상시계, False) & " " & Format(x가상시계, "HH:mm:ss")
        F즉시로그기록(lb수신시각.Text, tb수신전화번호.Text)
        If ck자동.Checked Then F선택된전화번호로전화걸기()
    End Sub


    Private Sub 전화바구니_SendChannelOutEvent(ByVal sender As Object, ByVal e As _DLGUBaseOpenApiEvents_SendChannelOutEventEvent)
    End Sub

    Private Sub Answer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전화받기.Click
        AxLGUBaseOpenApi1.Answer()
    End Sub

    Private Sub HangUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전화끊기Hangup.Click
        ' Every click calls both HangUp and HangUpDst, one after the other.
        AxLGUBaseOpenApi1.HangUp()
        AxLGUBaseOpenApi1.HangUpDst()
    End Sub

    Private Sub StopRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopRecord.Click
        AxLGUBaseOpenApi1.StopRecord()
    End Sub


    Private Sub F전화걸기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전화걸기.Click
        ' The typed number passes through STRT with "\" and an empty string before dialing,
        ' whereas Pickup below gets the raw text.
        AxLGUBaseOpenApi1.Click2Call(STRT(tb전화번호.Text.ToString, "\", ""), "", "")
    End Sub

    Private Sub bt당겨받기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt당겨받기Pickup.Click
        AxLGUBaseOpenApi1.Pickup(tb전화번호.Text.ToString)
    End Sub

    Private Sub bt보류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hold.Click
        AxLGUBaseOpenApi1.Hold()
    End Sub


    Private Sub Unhold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unhold.Click
        AxLGUBaseOpenApi1.Unhold()
    End Sub

    Private Sub StartRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartRecord.Click
        AxLGUBaseOpenApi1.StartRecord()
    End Sub


    Private Sub 버튼수신조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처검색.Click
        ' Same four-character guard as F수신로그처리, so a manual lookup logs the call again and then
        ' hands the number on.
        If tb수신전화번호.Text.Trim.Length <= 4 Then Exit Sub
        F즉시로그기록(lb수신시각.Text, tb수신전화번호.Text)
        F선택된전화번호로전화걸기()
    End Sub

    Private Sub F선택된전화번호로전화걸기()

        ' Peer status is refreshed first; then, unless the number is empty or "00000000", a
        ' two-element array of number and "자동수신" or "수동수신" is stored in the shared x상담창_전화검색.
        F상태강제조회()
        If tb수신전화번호.Text = "" Or tb수신전화번호.Text = "00000000" Then Exit Sub
        Dim ar전화번호(1) As String
        ar전화번호(0) = tb수신전화번호.Text
        ar전화번호(1) = StrIF(ck자동.Checked, "자동수신", "수동수신")
        x상담창_전화검색 = ar전화번호

    End Sub

    Private Sub F상태조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상태.Click
        ' Works only while connected; it sets jgv and requests both peer status and peer info for
        ' jft, whereas F상태강제조회 requests status alone.
        If AxLGUBaseOpenApi1.IsConnected = False Then Exit Sub
        jgv = True
        AxLGUBaseOpenApi1.GetStatusPeers(jft, "")
        AxLGUBaseOpenApi1.GetPeerInfo(jft)
    End Sub


    Private Sub F상태강제조회()
        If AxLGUBaseOpenApi1.IsConnected = False Then Exit Sub
        AxLGUBaseOpenApi1.GetStatusPeers(jft, "")
    End Sub


    Private Sub F이전순간색깔따라즉시로그기록(ByVal n As Integer, ByVal b수동 As Boolean)
        ' Only lines whose j라인코드 code equals cfg영업고정코드 are written; any other line still sets
        ' xHas통화시간방금기록됨, so the call counts as handled without a row.
        If cfg영업고정코드 = j라인코드(n) Then
            DebugToFile("ix진행중의방향(ix) = " & n & "기록되어야함 cfg영업고정코드=" & cfg영업고정코드 & " ix진행중의방향(ix)=" & j라인코드(n), False)
        Else
            DebugToFile("ix진행중의방향(ix)이 영업은 아닌뎅..아마도 특수화일것이다... 실 로그기록은 일어나지 않는다", False)
            xHas통화시간방금기록됨 = True
            Exit Sub
        End If
        Dim s대상전화번호 As String = j라인대상번호(n)
        Dim str시각 As String = SUBS(j라인버튼(n).Name, 3, 10000000)
        ' The duration runs from j색변경시각(n), when the line entered its previous colour, to now, and
        ' the Integer conversion rounds: 3.4 s becomes 3 and is skipped, while 3.6 s becomes 4 and
        ' is recorded.
        Dim td전화끊은시각 As TimeSpan = Now.Subtract(j색변경시각(n))
        Dim 끊음통화시간 As Integer = td전화끊은시각.TotalSeconds
        If 끊음통화시간 <= 3 Or tb수신전화번호.Text.Trim.Length = 0 Then
            DebugToFile("너무짧거나..수신전화번호가 없는 전화... 여기로 찍혔을리가 만은데...아떤 넘이 쑈를 했군...몇초간 했나? " & 끊음통화시간, False)
            Exit Sub
        End If
        Dim conDB As New OleDb.OleDbConnection(ConnStr)
        Dim cmdDB As OleDb.OleDbCommand

        Dim TIOSHEET As New TIOSHEET
        conDB.Open()

        ' F신규번호 issues the new sheet number on the already open connection for the server date;
        ' the helper is disposed, but the connection stays open for the insert.
        Dim ix As Integer
        Try
            ix = TIOSHEET.F신규번호(conDB, DTOC(x서버시계, False, 0), "", "", True)
        Catch
            conDB.Close()
            Throw
        Finally
            TIOSHEET.Dispose()
        End Try
        cmdDB = conDB.CreateCommand
        cmdDB.Parameters.Add("@TIOsheet", OleDb.OleDbType.Integer).Value = ix
        cmdDB.Parameters.Add("@TIOdeal", OleDb.OleDbType.Integer).Value = 0
        cmdDB.Parameters.Add("@TIOdate", OleDb.OleDbType.VarChar, 8).Value = DTOC(x서버시계, False, 0)
        cmdDB.Parameters.Add("@TIOtime", OleDb.OleDbType.Integer).Value = 1915
        ' The worker is xDeskTop거래처코드 when it is positive, otherwise 80276.
        cmdDB.Parameters.Add("@TIOworker", OleDb.OleDbType.Integer).Value = IntIF(xDeskTop거래처코드 > 0, xDeskTop거래처코드, 80276)
        cmdDB.Parameters.Add("@TIOkind", OleDb.OleDbType.Integer).Value = xKIND.AS입 '영업 vs 수리실
        Dim oleMemo As OleDb.OleDbParameter
        oleMemo = cmdDB.Parameters.Add("@TIOmemo", OleDb.OleDbType.VarChar, 255)
        ' The memo reads target number, name part, caller, "[착신]" date and time, then 통화시간 with
        ' the duration, ending in ")수동클릭발신:)" when b수동 is true, which happens when the previous
        ' colour was the ringing colour.
        oleMemo.Value = s대상전화번호 & ")" & str시각 & ")" & tb수신전화번호.Text & ") [착신] " & DTOC(x가상시계, False, 0) & " " & Format(x가상시계, "HH:mm") & ") 통화시간:" & ToTIME(끊음통화시간, False) & "" & StrIF(b수동, ")수동클릭발신:)", ":)")
        cmdDB.Parameters.Add("@TIOsec", OleDb.OleDbType.Decimal).Value = 끊음통화시간
        cmdDB.Parameters.Add("@TIOminute", OleDb.OleDbType.Decimal).Value = 1 + 0
        cmdDB.Parameters.Add("@TIOamtcash", OleDb.OleDbType.Decimal).Value = 끊음통화시간
        cmdDB.Parameters.Add("@TIOamtcard", OleDb.OleDbType.Decimal).Value = 0 + 0

        cmdDB.Parameters.Add("@TIOcode", OleDb.OleDbType.Integer).Value = j라인코드(n)
        cmdDB.Parameters.Add("@TIOetc", OleDb.OleDbType.Integer).Value = 0
        cmdDB.Parameters.Add("@gubun", OleDb.OleDbType.Decimal).Value = 0

        cmdDB.Parameters.Add("@TODAY", OleDb.OleDbType.VarChar, 255).Value = TimeStamp()
        cmdDB.Parameters.Add("@CONTACT", OleDb.OleDbType.Integer).Value = 0

        ' The table name takes a yearly suffix from cYY of the server year, and REPL("?,",15) plus
        ' "?" gives 16 positional placeholders, so the order of the Parameters.Add calls above
        ' must match the column list exactly.
        cmdDB.CommandText = "INSERT INTO TIOSHEET" & cYY(x서버시계.Year) & " (TIOsheet, TIOdeal, TIOdate, TIOtime, TIOworker, TIOkind, TIOmemo, TIOsec, TIOminute, TIOamtcash, " & _
                                "TIOamtcard, TIOcode, TIOetc, gubun, today, contact) VALUES(" & _
                                REPL("?,", 15) & "?);"
        ' The handled flag is set only when the insert succeeds; a failure is reported and shown,
        ' and the connection is closed in either case.
        Try
            cmdDB.ExecuteNonQuery()
            xHas통화시간방금기록됨 = True
        Catch ex As Exception
            F에러리포트("[경고] TIOSHEET에 creating 시도중:" & ex.Message, "F시각1번째_통화로그", False)
            MsgBox(ex.Message & ": TIOSHEET에 새로운로그를 기록시도중에러발생")
        Finally
            conDB.Close()
        End Try

    End Sub

    Private Sub F전화번호파싱(ByVal p As String)
        ' Each comma-separated entry is matched to a button by comparing its first three
        ' characters with SUBS(j라인버튼(n).Name, 3, 3); nCnt marks which buttons matched at least one
        ' entry.
        Dim ar As String() = drSPLIT(p, ",", 20, 1000)
        Dim s앞3글자 As String
        Dim nCnt As Decimal()
        Dim ss As String = ""
        ReDim nCnt(j라인버튼.Length - 1)
        AFILL(nCnt, 0D)
        For ix As Integer = 0 To ar.Length - 1
            s앞3글자 = drLEFT(ar(ix), 3)
            For n As Integer = 0 To j라인버튼.Length - 1
                If s앞3글자 = SUBS(j라인버튼(n).Name, 3, 3) Then
                    nCnt(n) = 1
                    ' The keywords are tested as substrings in the order RINGING, UP, DOWN, so the
                    ' first hit decides; DOWN turns green instead of purple when the line's number
                    ' equals jgx, and any other entry turns red.
                    If drAT("RINGING", ar(ix), False) > 0 Then
                        j라인버튼(n).BackColor = j울림색
                        j라인버튼(n).ForeColor = Color.White
                    ElseIf drAT("UP", ar(ix), False) > 0 Then
                        j라인버튼(n).BackColor = j연결색
                        j라인버튼(n).ForeColor = Color.White
                    ElseIf drAT("DOWN", ar(ix), False) > 0 Then
                        j라인버튼(n).BackColor = Color.Purple
                        j라인버튼(n).ForeColor = Color.White
                        If j라인대상번호(n) = jgx Then j라인버튼(n).BackColor = Color.Green

                    Else
                        j라인버튼(n).BackColor = Color.Red
                        j라인버튼(n).ForeColor = Color.White
                    End If
                End If
                ' This check runs for every button on every entry. A non-red change is stored in
                ' j라인색 and j색변경시각, and if the previous colour was ringing or UP the finished call is
                ' logged first. Red leaves both untouched, so a later colour is compared with the
                ' colour before red. Example: UP at 10:00:00 and then DOWN at 10:00:07 log 7
                ' seconds with b수동 False.
                If j라인색(n) <> j라인버튼(n).BackColor.ToString Then ' 상태가 변경되었으면
                    If j라인버튼(n).BackColor.ToString <> Color.Red.ToString Then
                        If j라인색(n) = j울림색.ToString Or j라인색(n) = j연결색.ToString Then '겉으로 보기에는 서로 다른색으로 변했지만.
                            F이전순간색깔따라즉시로그기록(n, j라인색(n) = j울림색.ToString)
                        End If
                        j색변경시각(n) = Now()
                        j라인색(n) = j라인버튼(n).BackColor.ToString
                    End If

                End If
            Next
        Next

        For ix As Integer = 0 To j라인버튼.Length - 1
            ' Buttons that no entry matched go back to system colours while j라인색 keeps the old
            ' colour, so the next parse that has any entry sees a change, and a line that had been
            ' ringing or UP is logged then.
            If nCnt(ix) = 0 Then '대상 전화번호에 준비라인이 하나도 없을때 즉 다른 대상번화는 활발한데. 우리 번호만 리스트에 빠진경우
                j라인버튼(ix).BackColor = SystemColors.Control
                j라인버튼(ix).ForeColor = SystemColors.ControlText
            End If
        Next

        For nx As Integer = 0 To jgi.Length - 1
            ' The buttons in jgi are dimmed to silver on every parse.
            jgi(nx).ForeColor = Color.Silver
        Next
        For n As Integer = 0 To j라인대상번호.Length - 1
            '변신! here comes the 'health style changer'?!!
            If FSCAN(n메인로고폼.Fp, "검사" & j라인대상번호(n), True, 0) > -1 Or _
             FSCAN(n메인로고폼.Fp, "DDD" & j라인대상번호(n), True, 0) > -1 And Now.Hour <= 12 Or _
            FSCAN(n메인로고폼.Fp, "MMM" & j라인대상번호(n), True, 0) > -1 And Now.Hour >= 13 Then
                j라인버튼(n).ForeColor = Color.LightGray
            End If
            ' The total button turns black when n메인로고폼.dt1 shows today's date and red otherwise,
            ' and the total display is refreshed after the loop.
            If DTOC(n메인로고폼.dt1.Value, False, 0) = DTOC(Today, False, 0) Then '인스턴스 변수가 오늘 날짜이면..
                bt총통화합계.ForeColor = Color.Black
            Else
                bt총통화합계.ForeColor = Color.Red
            End If
        Next
        F총통화합계표시갱신()
    End Sub


End Class
