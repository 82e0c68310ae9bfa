Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True while the note view is shown (F본문수정해제) and False in reply view (F본문수정모드).
    ''' </summary>
    Dim 본문편집 As Boolean
    Dim 키입력허용 As Boolean
    Dim 키입력시간 As Boolean
    Dim 덧글작성시화면갱신 As Boolean
    ''' <summary>
    ''' Gates 읽음기록 and is passed on to XMEMO.F읽음기록. Key presses and 덧글전송버튼비활성화 set it; 본문입력중_타이머해지
    ''' and a restore to Normal clear it.
    ''' </summary>
    Dim 마지막수정 As Boolean
    Dim 수신거부 As Boolean
    Dim 메모구분 As Integer
    ''' <summary>
    ''' Millisecond stamp from util.ToMiliSECOND, set by 본문입력중_타이머해지 and used by 덧글전송버튼비활성화 to
    ''' measure elapsed time.
    ''' </summary>
    Dim 마지막읽음시간 As Long
    Dim mode본문 As Integer
    Dim 대화창타이틀 As String
    Dim 최초화면타이틀 As String
    Dim 대화창데이터 As DataTable
    Dim 폼로딩완료 As Boolean
    ''' <summary>
    ''' When True at closing, the user is asked whether to save before the window closes.
    ''' </summary>
    Dim 본문변경됨 As Boolean
    Dim 스레드 As Threading.Thread

    ''' <summary>
    ''' Last window state seen. It starts as Normal, the enum's default, so the first minimize after
    ''' Load is reported as a change.
    ''' </summary>
    Dim 창상태 As FormWindowState

    Private 덧글글씨크기조절스크립트() As ToolStripMenuItem

    ''' <summary>
    ''' Windows Forms raises no state-change event, so a state change is found by comparing against
    ''' the cached 창상태 on each client-size change. Before 폼로딩완료 no comparison is made, so state
    ''' changes during Load are ignored.
    ''' </summary>
    Protected Overrides Sub OnClientSizeChanged(ByVal e As System.EventArgs)
        If 폼로딩완료 Then
            If Me.WindowState <> 창상태 Then
                창상태 = Me.WindowState
                OnWindowStateChanged(e)
            End If
        End If
        ' The base call still raises ClientSizeChanged for other handlers, and it runs after the
        ' state check.
        MyBase.OnClientSizeChanged(e)
    End Sub

    ''' <summary>
    ''' Only Normal has an effect. It clears 마지막수정, so 읽음기록 writes nothing until a key press or
    ''' 덧글전송버튼비활성화 sets the flag again.
    ''' </summary>
    Protected Sub OnWindowStateChanged(ByVal e As System.EventArgs)
        Select Case 창상태
            Case FormWindowState.Minimized
            Case FormWindowState.Normal
                마지막수정 = False
        End Select
    End Sub

    Private Sub 읽음기록()
        ' No write happens unless the flag is set, the memo has a key and the reply table has
        ' rows. Plain Or evaluates every operand.
        If 마지막수정 = False Or Me.autokey = 0 Or 대화창데이터.Rows.Count = 0 Then Exit Sub
        ' A new connection is made on each call and closed in Finally, even when Open or the write
        ' fails. Errors are reported through F에러리포트 and are not rethrown.
        Dim xConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        Try
            xConn.Open()
            XMEMO.F읽음기록(마지막수정, xConn, autokey)
        Catch ex As Exception
            util.F에러리포트("XMEMO.읽음기록" + ex.Message, "XMEMO_editNew.읽음기록", False)
        Finally
            xConn.Close()
        End Try
    End Sub

    Private Sub 덧글전송버튼비활성화(ByVal sender As System.Object, ByVal e As System.EventArgs)
        마지막수정 = True
        ' Elapsed milliseconds since 마지막읽음시간. For example, if 본문입력중_타이머해지 ran 30 ms earlier, 30
        ' falls inside 1–49, the flag is cleared and 읽음기록 exits. At 50 ms or more, or a
        ' non-positive gap, the record is written.
        Dim 경과시간 As Long = util.ToMiliSECOND(Now()) - 마지막읽음시간
        If 경과시간 > 0 And 경과시간 < 50 Then
            마지막수정 = False
        End If
        읽음기록()
    End Sub

    ''' <summary>
    ''' The flag is cleared before 읽음기록 runs, so this call only stamps the time and writes nothing.
    ''' </summary>
    Private Sub 본문입력중_타이머해지(ByVal sender As System.Object, ByVal e As System.EventArgs)
        마지막수정 = False
        마지막읽음시간 = util.ToMiliSECOND(Now())
        읽음기록()
    End Sub

    Private Sub XMEMO_editNew_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    ''' <summary>
    ''' Aborts only a thread that was created. Both close paths in FormClosing call this.
    ''' </summary>
    Public Sub kill스레드()
        If Not 스레드 Is Nothing Then
            스레드.Abort()
        End If
    End Sub

    Private Sub XMEMO_editNew_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20536) Then Exit Sub
        ' When config.x종료 is set, only the thread is stopped. There is no save prompt and XMEMO제거
        ' is skipped.
        If config.x종료 Then
            kill스레드()
            Exit Sub
        End If

        ' While 키입력허용 is True the window closes with no prompt, no XMEMO제거 call and no thread
        ' stop.
        If 키입력허용 Then
            Exit Sub
        ElseIf 본문변경됨 Then
            ' Yes saves through the same handler as Ctrl+S and then continues closing. No discards
            ' the edits. Cancel keeps the window open.
            Select Case MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809652), MsgBoxStyle.YesNoCancel, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809668))
                Case MsgBoxResult.Yes
                    ctm저장만하고닫기_Click(sender, e)
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If

        ' When both settings hold, the close is cancelled and reported, even after the user
        ' answered the save prompt.
        If config.isXMEMO공개체크스레드실행중 And config.cfgMEMO_POP = 1 Then
            util.F에러리포트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809676), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809748), False)
            e.Cancel = True
            Exit Sub
        End If

        ' Reached only when the close is not cancelled. The memo is removed from XMEMO by key and
        ' type, and then the thread is stopped.
        XMEMO.XMEMO제거(Me.autokey, 메모구분)
        kill스레드()

    End Sub

    ''' <summary>
    ''' On losing focus, the selection is collapsed and focus returns to the body. With is사이즈정상모드로열기
    ''' the window is forced to Normal, which clears 마지막수정 through OnClientSizeChanged.
    ''' </summary>
    Private Sub Form1_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        tb본문.SelectionLength = 0
        Me.tb본문.Focus()
        If Me.is사이즈정상모드로열기 Then
            Me.WindowState = FormWindowState.Normal
        End If
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated can fire before Load finishes, so no refresh happens until setup is complete.
        If 폼로딩완료 = False Then Exit Sub
        화면갱신(True, False)


    End Sub

    ''' <summary>
    ''' Any key marks the memo as touched. Escape closes through FormClosing, so the unsaved-edit
    ''' prompt still applies. Ctrl+A selects the whole body and Ctrl+S runs the save-and-close
    ''' handler.
    ''' </summary>
    Private Sub 본문입력중_또는_입력경과시간(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        마지막수정 = True
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.A
                    Me.tb본문.SelectAll()
                Case Keys.S
                    ctm저장만하고닫기_Click(sender, e)
            End Select
        End If

    End Sub

    Private Sub XMEMO_editNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20540) Then
            ' KeyPreview lets the form's key handlers see keys before the focused control does.
            KeyPreview = True
            덧글글씨크기조절스크립트 = {Down00, Down01, Down02, Down03, Down04, Down05, Down06, Down07, Down08, Down09}
            F덧글작성_버튼조절()
            본문편집 = True
            Me.Text = config.xID + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809782)
            최초화면타이틀 = Me.Text
            bt전송.Enabled = False
            lb덧글_종료.Visible = False
            lb본문_종료.Visible = False
            pn팝업.Visible = False
            pn팝업.BackColor = Color.White
            lb팝업메시지.BackColor = Color.White

            ' Other settings and a first refresh run before content is loaded, and the refresh's
            ' second argument is True only here.
            Call F기타설정()

            화면갱신(False, True)
            ' A new memo starts empty and takes the saved appearance string. With b화면갱신시 False,
            ' the fixed-screen option is never checked on this path.
            If Me.autokey > 0 Then
                F화면출력(True)
            Else
                tb본문.Text = ""
                F본문꾸미기(util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809794), "", ""), False)
            End If
            ' The reply timer polls every 5 s when the saved setting matches, and every 10 s
            ' otherwise.
            Dim 덧글갱신Interval설정 As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809810), "", "")
            If 덧글갱신Interval설정 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809826) Then
                tm덧글갱신.Interval = 5000
            Else
                tm덧글갱신.Interval = 10000
            End If
            ' mode본문 is 0 when the setting matches and 1 otherwise. Mode 1 checks the pin menu
            ' item and adds a viewport to fp.
            mode본문 = util.IntIF(util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809832), "", "") = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809854), 0, 1)

            ctm본문공지글상단고정.Checked = mode본문 = 1
            If ctm본문공지글상단고정.Checked Then
                fp.AddViewport(1, 2)
            End If

            Me.tb본문.SelectionStart = 0
            F본문수정해제()
            F공지글포맷출력(False)
            폼로딩완료 = True
            tm덧글갱신.Enabled = True
            창크기변경(sender, e)
            If isXMEMO즉시대화요청 Then
                F즉시대화시작()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads a fixed-position settings string: font at 2–31, base colour at 32–46, size at 47–64,
    ''' opacity at 66–68, text colour at 69–83 and option flags at 84–86. An empty string gives a
    ''' light yellow base and full opacity, and returns before any resize.
    ''' </summary>
    Private Sub F본문꾸미기(ByVal str As String, ByVal b화면갱신시 As Boolean)

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20544) Then
            Dim 창사이즈 As String
            Dim 창투명도 As String
            Dim 창바탕색 As String
            Dim 창글씨체 As String
            If str = "" Then
                F바닥셋팅색변경(Color.LightYellow)
                TrackBar1.Value = 100
                Me.Opacity = 1
                Exit Sub
            Else
                창사이즈 = ""
                창투명도 = ""
                창바탕색 = ""
                창글씨체 = ""
                Me.tb본문.Font = util.F폰트변환(util.SUBS(str, 2, 30), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809860), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809868))
                F바닥셋팅색변경(util.F컬러변환(util.SUBS(str, 32, 15)))
                창사이즈 = util.SUBS(str, 47, 18)
                ' A blank size field is replaced with a default string, so my폼조정 always gets
                ' parsed values.
                If 창사이즈.Trim.Length = 0 Then 창사이즈 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809874)
                ' Opacity outside 10–100 becomes 100. For example, "050" gives 50 and Opacity 0.5,
                ' while "005" gives 5, which becomes 100.
                Dim a As Integer = CInt(util.drVAL(util.SUBS(str, 66, 3), True))
                a = util.IntIF(a < 10 Or a > 100, 100, a)
                TrackBar1.Value = a
                Me.Opacity = a / 100

                창바탕색 = util.SUBS(str, 69, 15)
                If 창바탕색 = "" Then
                    F배경글씨색변경(Color.Black)
                Else
                    F배경글씨색변경(util.F컬러변환(창바탕색))
                End If
                Me.ctm간단한화면.Checked = util.BooIF(util.SUBS(str, 84, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809914), True, False)
                Me.ctm화면고정.Checked = util.BooIF(util.SUBS(str, 85, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809920) AndAlso b화면갱신시, True, False)
                Me.ctm스크롤바.Checked = util.BooIF(util.SUBS(str, 86, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809926), True, False)
            End If
            ' The size field is split at characters 1–4, 5–8, 9–13 and 14–18. For a new memo the
            ' first two arguments get +10 and +120, so "00400" at 9–13 passes 410.
            If Me.autokey = 0 Then
                my폼조정(CInt(util.drVAL(util.SUBS(창사이즈, 9, 5), True) + 10), CInt(util.drVAL(util.SUBS(창사이즈, 14, 5), True) + 120), CInt(util.drVAL(util.SUBS(창사이즈, 5, 4), True)), CInt(util.drVAL(util.SUBS(창사이즈, 1, 4), True)))
            Else
                my폼조정(CInt(util.drVAL(util.SUBS(창사이즈, 9, 5), True)), CInt(util.drVAL(util.SUBS(창사이즈, 14, 5), True)), CInt(util.drVAL(util.SUBS(창사이즈, 5, 4), True)), CInt(util.drVAL(util.SUBS(창사이즈, 1, 4), True)))
            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns to note view: the body panel is shown, the reply panel is hidden, the initial title
    ''' is restored and the body's colours are reapplied.
    ''' </summary>
    Private Sub F본문수정해제()
        본문편집 = True
        pn본문.Visible = True
        pn덧글.Visible = False
        Me.Text = 최초화면타이틀
        F배경글씨색변경(tb본문.ForeColor)
        F바닥셋팅색변경(tb본문.BackColor)
    End Sub
    ''' <summary>
    ''' Switches to reply view only for a saved memo. The title changes only when 대화창타이틀 is not
    ''' empty.
    ''' </summary>
    Private Sub F본문수정모드()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20548) Then Exit Sub
        If Me.autokey = 0 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3809932))
        Else

            수신거부 = True
            본문편집 = False
            pn본문.Visible = False
            pn덧글.Visible = True
            키입력시간 = True
            덧글작성시화면갱신 = True
            Call F배경글씨색변경(tb본문.ForeColor)
            Call F바닥셋팅색변경(tb본문.BackColor)
            If 대화창타이틀 <> "" Then Me.Text = 대화창타이틀
        End If
    End Sub


End Class
