Imports System.Data.OleDb

Partial Class Desk통화관리창

    ''' <summary>
    ''' Asks for the service password (util.F서비스모드, the PassInput form) before a protected menu runs.
    ''' The purpose text (e.g. "이력조회") only names the caller.
    ''' </summary>
    Private Function F암호호출(Optional ByVal p용도 As String = "") As Boolean
        Return util.F서비스모드()
    End Function

    ''' <summary>
    ''' Writes the received time and number to the form's log box as soon as a call comes in.
    ''' </summary>
    Private Sub F즉시로그기록(ByVal p시각 As String, ByVal p전화번호 As String)
        tb로그박스.AppendText(p시각 & " " & p전화번호 & vbNewLine)
    End Sub

    ''' <summary>
    ''' Shows the hours:minutes call total (jie, built by F통계체크) on its button.
    ''' </summary>
    Private Sub F총통화합계표시갱신()
        bt총통화합계.Text = jie
    End Sub

    ' The members below are called by the class but nothing says what they did; each keeps its caller's
    ' contract and does nothing more (listed in the sweepC report as guesses).

    Private Sub F기존예약처리(ByVal cn As OleDbConnection)
    End Sub

    Private Sub F저장일자표시출력(ByVal a As Object, ByVal b As EventArgs)
    End Sub

    Private Sub jkw(ByVal p As Object)
    End Sub

    Private Sub j소리환경로드()
    End Sub

    Private Sub j통화목록SET(ByVal cn As OleDbConnection)
    End Sub

    Private Sub j전화상태처리(ByVal p상태 As String)
    End Sub

    Private Sub Q_vv_Con로그업데이트()
    End Sub

    Private Sub FCHK콜시간측정로그()
    End Sub

    Private Sub FCHK콜시간측정로그종료()
    End Sub

    Private Sub mcalachk업데이트()
    End Sub
End Class
