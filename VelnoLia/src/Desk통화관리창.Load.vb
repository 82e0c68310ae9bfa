Option Strict Off
Option Explicit On


Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Desk통화관리창
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Restores the window's size, position and option flags from a saved fixed-width settings
    ''' string, then builds parallel arrays that tie each exchange button to its extension code,
    ''' caption, command name and number. It subscribes to the OpenAPI control's events and loads
    ''' the call list over a short-lived OLE DB connection before handing off to j통화관리창_로드. A login
    ''' result of ACCEPT re-runs the login connect. Any other login result, except one containing
    ''' TRUNKNAME, is parsed into an extension-and-line status string and starts the call-time
    ''' timer. Command results carrying PHONESTATUS go to j전화상태처리, and network and command errors are
    ''' written to the log box.
    ''' </summary>
    Private Sub j폼로드(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        CheckForIllegalCrossThreadCalls = False

        jfo = cfgRead("폼크기위치", "", "")

        j전화.초기화()
        j전화.F녹색제어(0)
        stNOW = Now

        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg가변창바탕색
            Call F버튼색상처리(BackColor, {bt거래처검색})
        End If


        j화면설정값 = cfgRead(j화면설정키, j화면설정기본값, "")
        ' A blank stored value is replaced by the default string j화면설정기본값, so the fixed-offset parsing
        ' below always has text to read.
        If j화면설정값.Trim = "" Then
            j화면설정값 = j화면설정기본값
        End If


        ' The settings string is fixed-width: height at offset 1 (4 chars), width at 5 (4), X at 9
        ' (5) and Y at 14 (5).
        Dim nX = drVAL(SUBS(j화면설정값, 9, 5), True)
        Dim nY = drVAL(SUBS(j화면설정값, 14, 5), True)
        Dim nW = drVAL(SUBS(j화면설정값, 5, 4), True)
        Dim nH = drVAL(SUBS(j화면설정값, 1, 4), True)
        Call F폼조정_독립(Me, nX, nY, nW, nH, False)


        ' Everything from offset 19 onward is the option block. Its first five characters go to
        ' jfm, and single flag characters follow at offsets 6 to 10.
        j옵션설정 = SUBS(j화면설정값, 19, 10000000)

        Call j소리환경로드()

        jfm = SUBS(j옵션설정, 1, 5).Trim

        ck자동.Checked = BooIF(SUBS(j옵션설정, 6, 1) = ENV(161), True, False)
        ctm통화시간시분만표시.Checked = BooIF(SUBS(j옵션설정, 7, 1) = ENV(167), True, False)
        ctm전화받을때검색.Checked = BooIF(SUBS(j옵션설정, 8, 1) = ENV(173), True, False)
        ' Unlike the other flags, this box is checked when the stored character differs from the
        ' ENV value. The same state then drives TopMost.
        ctm창고정.Checked = BooIF(SUBS(j옵션설정, 9, 1) <> ENV(179), True, False)
        ctm프로그램실행시자동실행.Checked = BooIF(SUBS(j옵션설정, 10, 1) = ENV(185), True, False)
        Me.TopMost = ctm창고정.Checked

        j이벤트연결()

        ' Each row is button, extension code, caption, command name, number and an empty string.
        ' The loop below splits the columns into parallel arrays indexed by row.
        j내선목록 = {
            {bt200, "200", "받는전화경로", "내선전화", 5, ""},
            {bt201, "201", "내선전화3", "내선전화3", 87, ""},
            {bt202, "202", "내선전화4", "내선전화4", 41, ""},
            {bt203, "203", "내선전화5", "내선전화5", 1003, ""},
            {bt204, "204", "내선전화6", "내선전화6", 19, ""},
            {bt205, "205", "내선전화7", "내선전화7", 3, ""},
            {bt206, "206", "내선전화8", "내선전화8", 37, ""},
            {bt207, "207", "내선전화9", "내선전화9", 29, ""},
            {bt208, "208", "내선전화10", "내선전화10", 1004, ""},
            {bt209, "209", "내선전화11", "내선전화11", 36, ""},
            {bt210, "210", "내선전화12", "내선전화12", 73, ""},
            {bt230, "230", "DEFENC", "DEFENC", 7, ""},
            {bt231, "231", "DEFENC", "DEFENC", 6, ""},
            {bt232, "232", "SCHEDULE", "SCHEDULE", 9, ""},
            {bt211, "211", "녹음시작", "RECON", 62, ""},
            {bt212, "212", "녹음종료", "RECOFF", 60, ""},
            {bt213, "213", "녹음청취", "NGTK", 2010, ""},
            {bt233, "233", "녹음중지", "NGSTP", 52, ""},
            {bt236, "236", "보류", "HOLD", 26, ""},
            {bt237, "237", "보류복귀", "RCVHOLD", 54, ""},
            {bt238, "238", "2차보호시작", "DEFSTART", 78, ""},
            {bt239, "239", "2차보호종료", "DEFEND", 61, ""},
            {bt240, "240", "2차보호음악", "DEFMUSIC", 91, ""},
            {bt235, "235", "2차보호멘트", "SYSMMT0", 0, ""},
            {bt241, "241", "2차보호멘트청취", "DEFPLAY", 92, ""},
            {bt234, "234", "주녹음시작", "MONRECON", 0, ""},
            {bt242, "242", "주녹음종료", "MONRECOFF", 10, ""},
            {bt243, "243", "녹음새로시작", "NEWRECON", 2009, ""},
            {bt244, "244", "말하기", "MIC", 6, ""},
            {bt245, "245", "말하기취소", "MICOFF", 41, ""}}

        j라인버튼 = New Button(j내선목록.GetUpperBound(0)) {}
        ' Every parallel array is sized to the row count so that a single index jff addresses the
        ' same button in all of them.
        ReDim j색변경시각(j라인버튼.Length - 1), j라인색(j라인버튼.Length - 1), j라인대상번호(j라인버튼.Length - 1)

        ReDim j라인별건수(j라인버튼.Length - 1), j라인코드(j라인버튼.Length - 1), j라인별내선번호(j라인버튼.Length - 1), j라인별이름(j라인버튼.Length - 1), j라인별비고(j라인버튼.Length - 1)

        For jff = 0 To j내선목록.GetUpperBound(0)
            j라인버튼(jff) = j내선목록(jff, 0)
            j라인별내선번호(jff) = j내선목록(jff, 1)
            j라인버튼(jff).Text = j내선목록(jff, 2)
            j라인대상번호(jff) = j내선목록(jff, 2)
            j라인별이름(jff) = j내선목록(jff, 3)

            j라인별비고(jff) = j내선목록(jff, 5)

            j라인코드(jff) = j내선목록(jff, 4)
            ' Per-button counters start at zero, text at empty and timestamps at load time.
            j라인별건수(jff) = 0
            j라인색(jff) = ""
            j색변경시각(jff) = Now()
        Next

        jgg = {bt200, bt201, bt202, bt203, bt204, bt205, bt206, bt207, bt208, bt209, bt212, bt213,
                bt233, bt234, bt244, bt245}


        jgh = {bt211, bt230, bt231, bt232, bt233, bt234}

        jgi = {bt235, bt236, bt237, bt238, bt239,
        bt240, bt241, bt242}


        ' The connection is used only to fill the call list. Finally closes it whether or not
        ' loading fails, and an error is shown without stopping the load.
        Dim cnDB As New OleDb.OleDbConnection(ConnStr)
        Try
            cnDB.Open()
            j통화목록SET(cnDB)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, ENV(350))
        Finally
            cnDB.Close()
        End Try

        stNOW_통화시간(0) = Now()
        stNOW_통화시간(1) = Now()


        ' j기본창 is set before j통화관리창_로드 runs, so that routine sees the window as already
        ' initialised.
        j기본창 = True
        j통화관리창_로드(sender, e)

    End Sub

    Private Sub j이벤트연결()
        AddHandler AxLGUBaseOpenApi1.SendNetworkErrorEvent, AddressOf j네트워크오류
        AddHandler AxLGUBaseOpenApi1.SendEtcEvent, AddressOf 전화바구니_SendEtcEvent
        AddHandler AxLGUBaseOpenApi1.SendLoginResultEvent, AddressOf j로그인결과
        AddHandler AxLGUBaseOpenApi1.SendChannelListEvent, AddressOf 전화바구니_SendChannelList
        AddHandler AxLGUBaseOpenApi1.SendRingEvent, AddressOf 전화바구니_SendRingEvent
        AddHandler AxLGUBaseOpenApi1.SendCmdErrorEvent, AddressOf j명령오류
        AddHandler AxLGUBaseOpenApi1.SendChannelOutEvent, AddressOf 전화바구니_SendChannelOutEvent
        AddHandler AxLGUBaseOpenApi1.SendCommandResultEvent, AddressOf j명령결과
        AddHandler AxLGUBaseOpenApi1.SendSMSEvent, AddressOf 전화바구니_SendSMSEvent
    End Sub


    ''' <summary>
    ''' The result text is always logged first. After that, exactly one of three branches runs,
    ''' keyed on the substrings ACCEPT and TRUNKNAME.
    ''' </summary>
    Private Sub j로그인결과(ByVal eventSender As System.Object, ByVal eventArgs As AxLGUBASEOPENAPILib._DLGUBaseOpenApiEvents_SendLoginResultEventEvent)

        Dim mbstrResult As String
        mbstrResult = eventArgs.bstrLoginResult.ToString()
        tb로그박스.AppendText(mbstrResult & vbNewLine)

        ' Login Result가 ACCEPT 인경우 로그인 유지
        If (drAT("ACCEPT", mbstrResult, False) > 0) Then
            ctm로그인접속.Enabled = True
            ctm로그인접속_Click(eventSender, New EventArgs)
        ElseIf (drAT("TRUNKNAME", mbstrResult, False) > 0) Then

        Else


            Dim L(), W() As String
            Dim nPhoneNumber As String
            Dim nLiner As String

            ' Element 1 of each split is the text after the marker. nLiner keeps only the part
            ' before the first comma, so "EXTEN:12,..." gives "12".
            L = drSPLIT(mbstrResult, "TELNUMBER:", 2, 1000)
            W = drSPLIT(mbstrResult, "EXTEN:", 2, 1000)
            nLiner = drSPLIT(W(1), ",", 2, 1000)(0)

            nPhoneNumber = "내선"

            ' The first three characters after TELNUMBER: form the extension code. jhf is that
            ' code's row in j라인별내선번호, which makes j라인대상번호(jhf) the matching button caption.
            jhc = drLEFT(L(1), 3)
            jhd = nLiner
            jhf = Array.IndexOf(j라인별내선번호, jhc)
            jhb = If(jhf > -1, j라인대상번호(jhf), "")


            ' Membership in jgk or jgl decides the label and which one of the three flags jgs, jgt
            ' or jgu is raised.
            If Array.IndexOf(jgk, jhc) > -1 Then
                jgs = True
            ElseIf Array.IndexOf(jgl, jhc) > -1 Then  '내선대기
                nPhoneNumber = "내선대기"
                jgt = True
            Else
                nPhoneNumber = "내선전화"
                jgu = True
            End If
            jgw = nPhoneNumber & ":" & jhc & "줄 " & jhb & " " & nLiner

            ctm로그인접속.Enabled = False

            tm1sec통화시간표시.Enabled = True
        End If

    End Sub


    Private Sub j명령결과(ByVal eventSender As System.Object, ByVal eventArgs As AxLGUBASEOPENAPILib._DLGUBaseOpenApiEvents_SendCommandResultEventEvent)

        Dim mbstrResult As String
        mbstrResult = eventArgs.bstrCommandResult.ToString()

        ' Raw command results are echoed only when jgv is set. The unknown-format message below is
        ' logged regardless.
        If jgv Then tb로그박스.AppendText(eventArgs.bstrCommandResult.ToString & vbNewLine)


        If drAT("PHONESTATUS", mbstrResult, False) > 0 Then
            Dim L() As String
            ' The text after "PHONESTATUS " is handed to j전화상태처리. Results without that marker reach
            ' only the log.
            L = drSPLIT(mbstrResult, "PHONESTATUS ", 2, 1000)
            j전화상태처리(L(1))

            If ck상태.Checked Then tb로그박스.AppendText(eventArgs.bstrCommandResult.ToString & "  (phone status bitmask)" & vbNewLine)
        Else
            tb로그박스.AppendText(eventArgs.bstrCommandResult.ToString & ": UnKnown 포멧입니다." & vbNewLine)
        End If


    End Sub

    Private Sub j네트워크오류(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' The server connection is dropped before the event text is logged.
        AxLGUBaseOpenApi1.DisconnectServer()

        tb로그박스.AppendText("서버 접속결과와 연결상태 :" + eventArgs.ToString + vbNewLine)

    End Sub

    ' OpenApi 에러코드 리턴
    Private Sub j명령오류(ByVal eventSender As System.Object, ByVal eventArgs As AxLGUBASEOPENAPILib._DLGUBaseOpenApiEvents_SendCmdErrorEventEvent)
        ' Each error is both shown in the log box and passed to F에러리포트, prefixed with the
        ' control's name.
        tb로그박스.AppendText(eventArgs.bstrMsgValue.ToString & vbNewLine)
        F에러리포트(AxLGUBaseOpenApi1.Name & ":" & eventArgs.bstrMsgValue.ToString, Me.Name, False)
    End Sub

End Class
