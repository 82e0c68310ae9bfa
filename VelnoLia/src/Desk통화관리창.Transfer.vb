Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Threading
Imports System.Collections.Generic
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing

Partial Public Class Desk통화관리창
    Inherits System.Windows.Forms.Form

    Private j_int_순번 As Integer
    Private j_thread As Thread
    Private j_str_LG유플러스도메인아이디 As String
    Private j_str_LG유플러스도메인암호 As String
    Private j_str_LG유플러스데스크암호 As String
    Private j_arr_Conf_전화걸기(,) As Object
    Private j_arr_In_전화걸기() As Button
    Private j_arr_Conf_직원ID() As String
    Private j_Site_PhoneNoALL() As String
    Private j_Site_성명ALL() As String
    Private j_arr_Btn_고객지원부() As Button
    Private j_arr_Btn_영업부() As Button
    Private j_arr_Btn_삭제된번호() As Button
    Private j_arr_Conf_전화받을때검색적용기본값() As String
    Private j_arr_Conf_전화걸기_고객지원부() As String
    Private j_arr_Conf_전화걸기_영업부() As String
    Private j_arr_Conf_전화걸기_삭제된번호() As String
    Private j_bln_로그아웃버튼선택 As Boolean
    Private j_bln_환경세팅변경 As Boolean
    Private j_str설정_ID As String
    Private j_str_연습적용여부 As String
    Private j_int_요일역할_역할구분_순번 As Integer
    Private j_int_통화제한시분초 As Integer
    Private j_int_통화제한횟수 As Integer
    Private j_int_통화한도시선전역View As Integer
    Private j_int_통화한도회선전역View As Integer
    Private j_int_요일역할_역할구분 As Integer
    Private j_int_요일역할_요일구분_월금 As Integer
    Private j_int_근무제한종료_근무제한종료시간 As Integer
    Private j_int_최대응답제한종료_최대응답제한종료시간 As Integer
    Private j_bln_통화제한근무종료 As Boolean
    Private j_bln_서버연결상태메시지 As Boolean
    Private j_arr_Conf_연수적용기본값() As String
    Private j_str_연습조건 As String
    Private j_int_연습조건 As Integer

#Region "버튼처리"
    '문자보내기
    Private Sub bt문자보내기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt문자보내기.Click
        ' Both the number and the message must be non-blank after trimming, or nothing is sent.
        If (tb전화번호.Text.Trim = "") Or (tb문자보내기.Text.Trim = "") Then
            Exit Sub
        End If

        Dim str문자Body As String = tb문자보내기.Text.Trim

        ' The message body is sent trimmed, but the number goes to F서비스센터문자발송 exactly as typed,
        ' including any surrounding spaces.
        Call MainUt.F서비스센터문자발송(tb전화번호.Text, str문자Body, "", "", "", False)

        ' Only the request is confirmed here; delivery is not checked before this notice appears.
        util.SIGN("SMS결과", 2, "문자전송 요청했습니다. 송수신현황_조회하세요", False, False, True)
    End Sub

    ''' <summary>
    ''' Looks up the trimmed extension by exact match in j_Site_PhoneNoALL and returns the name at
    ''' the same index of the parallel array j_Site_성명ALL. It returns an empty string when the
    ''' extension is not found, and the first match wins when an extension appears twice.
    ''' </summary>
    Private Function F내선번호을성명으로(ByVal str내선번호 As String) As String
        Dim 위치 As Integer = Array.IndexOf(j_Site_PhoneNoALL, str내선번호.Trim)
        If 위치 > -1 Then
            F내선번호을성명으로 = j_Site_성명ALL(위치)
        Else
            F내선번호을성명으로 = ""
        End If
    End Function
    '즉시이관
    Private Sub bt즉시이관_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt즉시이관.Click
        If tb전화번호.Text.Trim = "" Then
            Exit Sub
        End If

        ' The number is passed untrimmed, so a value with only surrounding spaces passes the blank
        ' check above but reaches Transfer with those spaces.
        AxLGUBaseOpenApi1.Transfer(tb전화번호.Text.ToString)

    End Sub
    '통화후이관
    Private Sub bt통화후이관_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt통화후이관.Click
        If tb전화번호.Text.Trim = "" Then
            Exit Sub
        End If

        AxLGUBaseOpenApi1.AtXfer(tb전화번호.Text.ToString)
    End Sub
    '고객지원부
    Private Sub bt고객지원부_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt고객지원부.Click
        Dim btn As Button
        Dim s내선번호 As String
        Dim arr내선번호 As String = ""

        ' Unlike the sales button, this builds a list of names rather than extensions, and an
        ' unknown extension contributes an empty entry, for example "Kim;;Lee".
        For i As Integer = 0 To j_arr_Btn_고객지원부.Length - 1
            btn = j_arr_Btn_고객지원부(i)
            ' The extension is the part of the button's Name that util.SUBS returns from position
            ' 3 on.
            s내선번호 = F내선번호을성명으로(util.SUBS(btn.Name, 3, 10000000))
            arr내선번호 = arr내선번호 + s내선번호 + ";"
        Next

        ' Every entry is followed by ';', so keeping all but the last character removes the
        ' trailing separator, for example "A;B;" becomes "A;B".
        arr내선번호 = util.drLEFT(arr내선번호, arr내선번호.Length - 1)

        tb전화번호.Text = arr내선번호
    End Sub
    '영업부
    Private Sub bt영업부_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt영업부.Click
        Dim btn As Button
        Dim s내선번호 As String
        Dim arr내선번호 As String = ""

        ' j_arr_Btn_영업부 is filled by F환경초기화, so this reflects the sales list as it stood at the
        ' last settings reload.
        For i As Integer = 0 To j_arr_Btn_영업부.Length - 1
            btn = j_arr_Btn_영업부(i)
            s내선번호 = util.SUBS(btn.Name, 3, 10000000)
            ' Each raw extension is wrapped in angle brackets, for example extensions 201 and 202
            ' become "<201>;<202>".
            arr내선번호 = arr내선번호 + "<" + s내선번호 + ">;"
        Next

        arr내선번호 = util.drLEFT(arr내선번호, arr내선번호.Length - 1)

        tb전화번호.Text = arr내선번호
    End Sub
    '녹취리스트
    Private Sub ctm녹취리스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm녹취리스트.Click
        ' The range is the whole day picked in dt1, written as 14-digit yyyyMMddHHmmss stamps from
        ' 000000 to 235959.
        AxLGUBaseOpenApi1.GetRecordList(0, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "")
    End Sub

    Private Sub ctm통화시간시분만표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm통화시간시분만표시.Click
        ctm통화시간시분만표시.Checked = Not ctm통화시간시분만표시.Checked
    End Sub
    '통화이력조회도메인수신
    Private Sub ctm통화이력조회도메인수신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm통화이력조회도메인수신.Click
        ' The second argument selects the direction: 0 is received and 1 is dialed, as noted at
        ' the personal queries. The first argument is 0 for these unguarded queries and 1 for the
        ' password-guarded ones.
        AxLGUBaseOpenApi1.GetCallHistory(0, 0, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "")
    End Sub

    '통화이력조회도메인발신
    Private Sub ctm통화이력조회도메인발신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm통화이력조회도메인발신.Click
        AxLGUBaseOpenApi1.GetCallHistory(0, 1, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "")
    End Sub

    '통화이력조회도메인건수
    Private Sub ctm통화이력조회도메인건수_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm통화이력조회도메인건수.Click
        ' Direction 9 is used by the count queries, which also pass "000001" as the last argument.
        AxLGUBaseOpenApi1.GetCallHistory(0, 9, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "000001")
    End Sub

    '통화이력조회개인수신
    Private Sub ctm통화이력조회개인수신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm통화이력조회개인수신.Click
        ' The personal history is queried only after F암호호출 with "이력조회" returns True.
        If F암호호출("이력조회") = True Then   '0:수신 1:발신
            AxLGUBaseOpenApi1.GetCallHistory(1, 0, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "")
            AxLGUBaseOpenApi1.GetCallHistory(1, 0, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "")
        End If
    End Sub

    '통화이력조회개인발신
    Private Sub ctm통화이력조회개인발신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm통화이력조회개인발신.Click
        If F암호호출("이력조회") = True Then   '0:수신 1:발신
            AxLGUBaseOpenApi1.GetCallHistory(1, 1, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "")
            AxLGUBaseOpenApi1.GetCallHistory(1, 1, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "")
        End If
    End Sub

    '통화이력조회개인건수
    Private Sub ctm통화이력조회개인건수_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm통화이력조회개인건수.Click
        If F암호호출("이력조회") = True Then   '0:수신 1:발신
            AxLGUBaseOpenApi1.GetCallHistory(1, 9, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "아직,건수 방식 조회는 지원이 아닌듯합니다.")
            AxLGUBaseOpenApi1.GetCallHistory(1, 9, Format(dt1.Value, "yyyyMMdd") + "000000", Format(dt1.Value, "yyyyMMdd") + "235959", "아직,건수 방식 조회는 지원이 아닌듯합니다.")
        End If
    End Sub

    Private Sub ctm로그인접속_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm로그인접속.Click
        ' Login proceeds only when util.DATAREAD문자 returns True for the domain ID key.
        If util.DATAREAD문자("LG유플러스도메인아이디", j_str_LG유플러스도메인아이디) = False Then
            Exit Sub
        End If


        ' Each click creates a new thread for LoginServer, and the field keeps only the most
        ' recent one.
        j_thread = New Thread(AddressOf Th_LG_DESK_서버접속)
        j_thread.Start()

    End Sub
    Private Sub Th_LG_DESK_서버접속()
        ' A blank domain ID ends the thread without contacting the server.
        If j_str_LG유플러스도메인아이디.Trim.Length = 0 Then Exit Sub
        AxLGUBaseOpenApi1.LoginServer(j_str_LG유플러스도메인아이디.Trim, j_str_LG유플러스도메인암호, j_str_LG유플러스데스크암호)
    End Sub

    Private Sub ctm로그아웃끊기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm로그아웃끊기.Click
        ' Logout re-enables the login menu and stops the one-second call-time timer, so the
        ' display stops updating until the next login.
        j_bln_로그아웃버튼선택 = True
        Me.AxLGUBaseOpenApi1.DisconnectServer()
        ctm로그인접속.Enabled = True
        tm1sec통화시간표시.Enabled = False

    End Sub

    '회의실 통화연결
    Private Sub bt회의실연결_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt회의실연결.Click
        AxLGUBaseOpenApi1.Click2Call("0000", "", "")
    End Sub

    ''' <summary>
    ''' Does nothing once j_bln_통화제한근무종료 is True. Otherwise it runs the tick handler once directly,
    ''' then stops and restarts the timer so the full interval counts again from now.
    ''' </summary>
    Private Sub F통화제한시간전화살아있음표시()
        If j_bln_통화제한근무종료 = True Then Exit Sub
        tm통화제한시간int_Tick(New Object, New System.EventArgs)
        tm통화제한시간int.Stop()
        tm통화제한시간int.Start()
    End Sub
    Private Sub tm통화제한시간int_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm통화제한시간int.Tick

    End Sub

    ''' <summary>
    ''' Clears the work-limit flag and disables the interval timer, which lets F통화제한시간전화살아있음표시 act
    ''' again.
    ''' </summary>
    Private Sub F통화제한시간Timer종료()
        j_bln_통화제한근무종료 = False
        tm통화제한시간int.Enabled = False
    End Sub

    Private Sub ctm전화받을때검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전화받을때검색.Click
        ctm전화받을때검색.Checked = Not ctm전화받을때검색.Checked
    End Sub
    ''' <summary>
    ''' Uses the caller's connection if one is given; otherwise it opens its own and closes only
    ''' that one in Finally.
    ''' </summary>
    Private Sub F환경초기화(Optional ByVal Conn As System.Data.OleDb.OleDbConnection = Nothing)
        Dim Conn내부 As System.Data.OleDb.OleDbConnection
        If Conn Is Nothing Then
            Conn내부 = New System.Data.OleDb.OleDbConnection(config.ConnStr)
            Conn내부.Open()
        Else
            Conn내부 = Conn
        End If
        ' Stays True while settings are rebuilt and is cleared only at the end. If reading fails,
        ' it is cleared and the error goes to the caller without recomputing the limits and button groups.
        j_bln_환경세팅변경 = True
        Dim lst버튼 As List(Of Button)
        Dim str연수조건 As String
        Dim S내선번호 As String
        Try
            config.ini.F공통처리초기화읽기("", True)

            j_str설정_ID = util.cfgRead("LG유플러스도메인아이디", "", "")
            j_str_연습적용여부 = util.cfgRead("연습적용여부", "", "")
            str연수조건 = util.cfgRead("연습조건", "", "")

            ' When the setting is missing, the default list has two entries, "U:RR" and "U:NN".
            j_arr_Conf_연수적용기본값 = util.drSPLIT(util.cfgRead("연습조건적용기본값", "U:RR,U:NN", ""), ",", 0, 1000)
            Try
                ' Round-robin: each reload takes the entry at the current index and advances it,
                ' wrapping to 0. With two entries, successive reloads pick index 0, 1, 0 and so
                ' on. Any index error is swallowed.
                j_str_연습조건 = j_arr_Conf_연수적용기본값(j_int_연습조건)
                j_int_연습조건 = j_int_연습조건 + 1
                If j_int_연습조건 >= j_arr_Conf_연수적용기본값.Length Then
                    j_int_연습조건 = 0
                End If
            Catch ex As Exception

            End Try


            ' The three ';' sections are read by position: 0 is customer support, 1 is sales and 2
            ' is deleted numbers. Each section is a '||'-separated list of extensions.
            j_arr_Conf_전화받을때검색적용기본값 = util.drSPLIT(util.cfgRead("전화받을때검색", "", ""), ";", 3, 1000)
            j_arr_Conf_전화걸기_고객지원부 = util.drSPLIT(j_arr_Conf_전화받을때검색적용기본값(0), "||", 0, 1000)
            j_arr_Conf_전화걸기_영업부 = util.drSPLIT(j_arr_Conf_전화받을때검색적용기본값(1), "||", 0, 1000)
            j_arr_Conf_전화걸기_삭제된번호 = util.drSPLIT(j_arr_Conf_전화받을때검색적용기본값(2), "||", 0, 1000)


        Catch ex As Exception
            j_bln_환경세팅변경 = False
            Throw
        Finally
            If Conn Is Nothing Then
                Conn내부.Close()
            End If
        End Try

        ' The "연습조건" setting is a comma list whose positions 0 to 8 are read below.
        Dim arr저장() As String = util.drSPLIT(str연수조건, ",", 20, 1000)
        j_int_통화제한시분초 = util.drVAL(arr저장(0), True)
        j_int_통화제한횟수 = util.drVAL(arr저장(1), True)

        ' Stored values under 10 become 60, then everything is multiplied by 1000. A stored 5
        ' becomes 60000 and a stored 300 becomes 300000, which the summary at 362 divides by 60000
        ' to show as 1 and 5 minutes.
        j_int_통화제한시분초 = util.IntIF(j_int_통화제한시분초 < 10, 60, j_int_통화제한시분초) * 1000     '콤보에서 분단위로 선택
        j_int_통화제한횟수 = util.IntIF(j_int_통화제한횟수 < 10, 60, j_int_통화제한횟수) * 1000

        j_int_통화한도시선전역View = util.drVAL(arr저장(2), True)
        j_int_통화한도회선전역View = util.drVAL(arr저장(3), True)

        j_int_요일역할_역할구분 = util.drVAL(arr저장(4), True)
        j_int_요일역할_요일구분_월금 = util.drVAL(arr저장(5), True)
        j_int_근무제한종료_근무제한종료시간 = util.drVAL(arr저장(6), True)
        j_int_최대응답제한종료_최대응답제한종료시간 = util.drVAL(arr저장(7), True)
        ' A stored 0 means False; any other number means True.
        j_bln_서버연결상태메시지 = util.BooIF(util.drVAL(arr저장(8), True) = 0, False, True)

        ' Both timer intervals change only when both limits are positive; otherwise the previous
        ' intervals stay. Seconds become milliseconds, so a stored 1800 gives 1800000.
        If j_int_근무제한종료_근무제한종료시간 > 0 AndAlso j_int_최대응답제한종료_최대응답제한종료시간 > 0 Then
            '근무제한시간
            Me.tm통화제한시간Start.Interval = j_int_근무제한종료_근무제한종료시간 * 1000       '몇분 후 근무제한 끝날건지
            Me.tm통화제한시간int.Interval = j_int_최대응답제한종료_최대응답제한종료시간 * 1000     '최대응답시간 경과했는지 보기 위함
        End If


        If j_str_연습적용여부.Trim.Length > 0 Then '조건 : 연수로 설정되어 있으면
            Me.bt연수전환.BackColor = System.Drawing.Color.Blue
            Me.bt연수전환.ForeColor = System.Drawing.Color.White

            ' The last row whose column 2 equals the setting wins, because later matches overwrite
            ' the index. If no row matches, j_int_요일역할_역할구분_순번 keeps its earlier value.
            For j_int_순번 = 0 To j_arr_Conf_전화걸기.GetUpperBound(0)
                If j_arr_Conf_전화걸기(j_int_순번, 2) = j_str_연습적용여부 Then
                    j_int_요일역할_역할구분_순번 = j_int_순번
                End If
            Next
        Else
            Me.bt연수전환.BackColor = System.Drawing.SystemColors.Control
            Me.bt연수전환.ForeColor = System.Drawing.SystemColors.ControlText
        End If
        ' A button joins the customer support group when its extension is in that list and not in
        ' the deleted list. If no button qualifies, the previous group array is kept.
        If j_arr_Conf_전화걸기_고객지원부.Length > 0 Then
            lst버튼 = New List(Of Button)
            For j_int_순번 = 0 To j_arr_In_전화걸기.Length - 1
                S내선번호 = util.SUBS(j_arr_In_전화걸기(j_int_순번).Name, 3, 10000000)
                If Array.IndexOf(j_arr_Conf_전화걸기_고객지원부, S내선번호) > -1 AndAlso Array.IndexOf(j_arr_Conf_전화걸기_삭제된번호, S내선번호) = -1 Then
                    lst버튼.Add(j_arr_In_전화걸기(j_int_순번))
                End If
            Next
            If lst버튼.Count > 0 Then j_arr_Btn_고객지원부 = lst버튼.ToArray
        End If
        ' Sales uses the same rule, so a number listed in both departments appears in both groups
        ' unless it is also listed as deleted.
        If j_arr_Conf_전화걸기_영업부.Length > 0 Then
            lst버튼 = New List(Of Button)
            For j_int_순번 = 0 To j_arr_In_전화걸기.Length - 1
                S내선번호 = util.SUBS(j_arr_In_전화걸기(j_int_순번).Name, 3, 10000000)
                If Array.IndexOf(j_arr_Conf_전화걸기_영업부, S내선번호) > -1 AndAlso Array.IndexOf(j_arr_Conf_전화걸기_삭제된번호, S내선번호) = -1 Then
                    lst버튼.Add(j_arr_In_전화걸기(j_int_순번))
                End If
            Next
            If lst버튼.Count > 0 Then j_arr_Btn_영업부 = lst버튼.ToArray
        End If

        ' The deleted group takes every listed button, regardless of department.
        If j_arr_Conf_전화걸기_삭제된번호.Length > 0 Then
            lst버튼 = New List(Of Button)
            For j_int_순번 = 0 To j_arr_In_전화걸기.Length - 1
                S내선번호 = util.SUBS(j_arr_In_전화걸기(j_int_순번).Name, 3, 10000000)     '내선번호
                If Array.IndexOf(j_arr_Conf_전화걸기_삭제된번호, S내선번호) > -1 Then
                    lst버튼.Add(j_arr_In_전화걸기(j_int_순번))
                End If
            Next
            If lst버튼.Count > 0 Then j_arr_Btn_삭제된번호 = lst버튼.ToArray
        End If

        j_bln_환경세팅변경 = False
    End Sub

    ''' <summary>
    ''' Requires the password. A reload error is shown in a message box, and the summary below is
    ''' then not shown.
    ''' </summary>
    Private Sub 내선전화새로고침ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm동작환경.Click
        If (F암호호출() = False) Then Exit Sub
        Dim conn As System.Data.OleDb.OleDbConnection
        conn = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Try
            conn.Open()
            Call F환경초기화(conn)
        Catch ex As Exception
            MsgBox(ex.Message, , "메신저오류")
            Exit Sub
        Finally
            conn.Close()
        End Try

        Dim strView As String = "빈바탕화면:" + Chr(13)
        strView += "　조건:초기공백(엔터키 입력 후 적용)" + Chr(13)
        ' The two limits are stored in milliseconds, so dividing by 60000 shows minutes.
        strView += "　근무제한시간 : " & j_int_통화제한시분초 / 60000.0 & "분" + Chr(13) + "　최대응답시간 : " & j_int_통화제한횟수 / 60000.0 & "분" + Chr(13)

        strView += "통화별고객이력조회:" + Chr(13)
        strView += "　조건:채팅한글별5줄" + Chr(13)
        strView += "　화면열기 간격 : " & j_int_통화한도시선전역View & "," & j_int_통화한도회선전역View & Chr(13)

        strView += "내선표시정보:" + Chr(13)
        strView += "　조건:콤보로표시 " + Chr(13)
        strView += "　지점대표번호 역할구분:" & j_int_요일역할_역할구분 & Chr(13) + "　요일역할_요일구분_월금:" & j_int_요일역할_요일구분_월금 & Chr(13)
        ' These two values are kept in seconds, so dividing by 60 shows minutes.
        strView += "　근무제한종료_근무제한종료시간:" & j_int_근무제한종료_근무제한종료시간 / 60.0 & ","
        strView += "　최대응답제한종료_최대응답제한종료시간:" & j_int_최대응답제한종료_최대응답제한종료시간 / 60.0 & Chr(13)
        strView += "　서버연결상태메시지:" & j_bln_서버연결상태메시지 & Chr(13)

        MsgBox(strView, MsgBoxStyle.Information, "작업환경")
    End Sub
    Private Sub ctm메신저전담직원지정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm메신저전담직원지정.Click
        ' Only a 3-character entry is accepted as an extension.
        If (Me.tb전화번호.Text.Trim.Length <> 3) Then
            MsgBox("이-메신저 지정하고자 하는 대상자의 내선번호를 입력후 직원 메신저지정을 선택하세요")
            Exit Sub
        End If

        Dim nPose As Integer = Array.IndexOf(j_Site_PhoneNoALL, Me.tb전화번호.Text.Trim)
        If nPose = -1 Then
            MsgBox("이-설정Code에서 점3비 부터 비고(대지점번호등)칸에 必! 이K-메신저 전담직원으로 지정 의 문구가 있어야 한다.")
            Exit Sub
        End If

        ' j_arr_Conf_직원ID is indexed in parallel with j_Site_PhoneNoALL. This overwrites
        ' j_str설정_ID, which F환경초기화 had set from the domain ID setting, and saves it under
        ' "메신저전담직원".
        j_str설정_ID = j_arr_Conf_직원ID(nPose)
        Initial.svWrite("메신저전담직원", j_str설정_ID, False, "")

    End Sub

#End Region
End Class
