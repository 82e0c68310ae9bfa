Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports System.Threading
Imports LormeLia.util
Partial Public Class xMEMO_talk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the popup menu captions and checks from current fields and config every time the
    ''' menu opens (see ctm덧글팝업메뉴_Opening), so the menu never shows stale settings.
    ''' </summary>
    Private Sub 팝업메뉴갱신()
        With Me
            ' Counts recipient lines whose trimmed text begins with ▶. For example, "▶A", "▶B",
            ' "note" gives i = 2 and a caption of "공개:2 ▼".
            Dim a() As String = Split(s수신자명단, vbCrLf)
            Dim i, j As Integer
            For j = 0 To a.Length - 1
                If a(j) Is Nothing = False Then
                    If util.drLEFT(a(j).Trim, 1) = "▶" Then
                        i += 1
                    End If
                End If
            Next

            ctm덧글_공개사용자표시2.Visible = False
            If i > 0 Then
                Dim buf As String = SUBS(s수신자명단, 1, s수신자명단.Length - 1)
                buf = STRT(buf, "【사번:", "")
                ' Long lists are cut to 20 characters plus "..." so the menu item stays narrow;
                ' the full list is still shown on click through ctm덧글_공개사용자표시_Click.
                If buf.Length > 20 Then buf = util.drLEFT(buf, 20) & "..."

                ctm덧글_공개사용자표시.Text = "공개:" & i & " ▼"
                ctm덧글_공개사용자표시.ForeColor = Color.Blue
                ctm덧글_공개사용자표시2.Text = buf
                ctm덧글_공개사용자표시2.Visible = True
            Else
                ctm덧글_공개사용자표시.Text = "공개 : 0 없음 ▼"
                ctm덧글_공개사용자표시.ForeColor = Color.Red
            End If

            ctm덧글_직전덧글삭제2.Visible = False
            ' With no own comment (n직전덧글번호 = 0), both delete items are disabled and the caption says
            ' there is nothing to delete.
            ctm덧글_직전덧글삭제.Enabled = n직전덧글번호 > 0
            ctm덧글_직전덧글삭제2.Enabled = ctm덧글_직전덧글삭제.Enabled
            If n직전덧글번호 > 0 Then
                ctm덧글_직전덧글삭제2.Visible = True
                ctm덧글_직전덧글삭제.Text = "삭제:"
                ctm덧글_직전덧글삭제2.Text = util.drLEFT(s직전덧글, 20)
            Else
                ctm덧글_직전덧글삭제.Text = "삭제 : 없음 ▼"
            End If

            ' Only the exact stored value "5000" counts as the short interval. The empty string
            ' written by ctm응답시간1_Click, or a missing key, shows "높음".
            Dim x응답대기시간값 As String = util.cfgRead("응답대기시간", "", "")
            If x응답대기시간값 = "5000" Then
                ctm응답시간.Text = "낮음 ▼"
                ctm응답시간1.Checked = False
                ctm응답시간2.Checked = True
            Else
                ctm응답시간.Text = "높음 ▼"
                ctm응답시간1.Checked = True
                ctm응답시간2.Checked = False
            End If

            Dim x알림음파일 As String = util.cfgRead("덧글알림음파일명", "", "").Trim
            ctm덧글_조용히.Checked = False
            ctm덧글_기본음.Checked = False
            ctm덧글_소리파일지정.Checked = False
            ' Three modes: "none" is quiet, "" or "default" is the basic sound, and any other
            ' value is a file path. A path that no longer exists is shown as the basic sound.
            Select Case x알림음파일
                Case "none"
                    ctm덧글_조용히.Checked = True
                    ctm덧글_알림음.Text = "조용히..."
                Case "", "default"
                    ctm덧글_기본음.Checked = True
                    ctm덧글_알림음.Text = "기본음..."
                Case Else
                    If IO.File.Exists(x알림음파일) = False Then
                        ctm덧글_기본음.Checked = True
                        ctm덧글_알림음.Text = "기본음..."
                    Else
                        ctm덧글_소리파일지정.Checked = True
                        ctm덧글_알림음.Text = "파일지정..."
                        ctm덧글_소리파일지정.Text = x알림음파일
                    End If
            End Select

            Dim x = util.cfgRead("덧글대화시각표시", "", "")
            If x = "Y" Then
                ctm덧글_대화시각표시.Checked = True
            Else
                ctm덧글_대화시각표시.Checked = False
            End If

            ' This second read decides the final state: only an explicit "N" leaves the item
            ' unchecked, so an unset key shows times.
            x = util.cfgRead("덧글대화시각표시", "", "")
            If x = "N" Then
                ctm덧글_대화시각표시.Checked = False
            Else
                ctm덧글_대화시각표시.Checked = True
            End If


            ' Looks up the current user's ID in the profile list loaded by 사용자색상로딩. If the ID is
            ' missing or the arrays are empty, IndexOf returns -1 and the caption falls back to
            ' black.
            Dim m = Array.IndexOf(a사번목록, config.xID)
            If m > -1 Then
                ctm내덧글색상.ForeColor = a사번색상(m)
            Else
                ctm내덧글색상.ForeColor = Color.Black
            End If


            x = s직전덧글읽은사람.Trim
            x = STRT(x, "【사번:", "")
            x = SUBS(x, 1, x.Length - 1)
            If x.Length > 20 Then
                x = util.drLEFT(x, 20) & "..."
            End If
            ' The reader items are hidden entirely when the reader list ends up empty after
            ' trimming and stripping.
            If x.Length > 0 Then
                ctm직전덧글읽은사용자2.Text = x
                ctm직전덧글읽은사용자.Visible = True
                ctm직전덧글읽은사용자2.Visible = True
            Else
                ctm직전덧글읽은사용자.Visible = False
                ctm직전덧글읽은사용자2.Visible = False
            End If
        End With
    End Sub

    Private Sub ctm덧글_공개사용자표시_Click(a As Object, b As EventArgs) Handles ctm덧글_공개사용자표시.Click, _
        ctm덧글_공개사용자표시2.Click
        ' A blank recipient list gets a notice instead of an empty message box.
        If s수신자명단.Trim.Length = 0 Then
            MsgBox("수신자명단이 없습니다!", vbInformation, "sender")
            Exit Sub
        End If

        Dim s = s수신자명단
        s = STRT(s, "【발신명단:", "")
        s = SUBS(s, 1, s.Length - 1)
        MsgBox(s, vbInformation, "sender")
    End Sub

    ''' <summary>
    ''' Runs the work queued by the boolean flags, always in this order: popup, window-open sound,
    ''' window-open output, flash, the 본문행작성 step, scroll, clear input. Each flag is cleared before
    ''' its action runs, so one request produces one action even if the action is slow. Nothing runs
    ''' while config.x절전모드 is set.
    ''' </summary>
    Private Sub tm100ms_Tick(a As Object, b As EventArgs) Handles tm100ms.Tick
        If config.x절전모드 Then Exit Sub

        Dim x팝업유지 As Boolean
        Dim x도착시간갱신 As Boolean

        ' On the first popup, the window-open sound request is dropped and a flash is queued
        ' instead. Because is최초팝업_알림금지 is cleared here, this happens only once.
        If is최초팝업_알림금지 Then
            '최초 팝업일 경우
            is최초팝업_알림금지 = False
            is창열림음요청 = False '창 열림음/창이 열릴때 소리나는 문제
            is창깜빡임요청 = True '창깜빡임

        End If

        ' Both is팝업표시요청 and is팝업확인요청 turn into is팝업확인대기, but only is팝업표시요청 makes the panel visible. Either way the
        ' popup check below then runs at least once.
        If auoc AndAlso (is팝업표시요청 = True Or is팝업확인요청 = True) Then
            If is팝업표시요청 = True Then
                pn팝업.Visible = True
            End If
            is팝업표시요청 = False
            is팝업확인요청 = False
            is팝업확인대기 = True
        End If

        ' If x팝업유지 is True after 스크롤상태확인, the panel is hidden, and both the 본문행작성 step and the scroll
        ' to the last row are queued for the same tick.
        If auoc AndAlso (pn팝업.Visible Or is팝업확인대기 = True) Then
            스크롤상태확인(x팝업유지, x도착시간갱신)
            If x팝업유지 Then
                pn팝업.Visible = False
                is팝업확인대기 = False
                is본문행작성요청 = True
                is마지막행이동요청 = True
            End If
        End If

        ' The open sound object is created only when the "창열림소리Y" config value is exactly "Y".
        If auoc AndAlso is창열림음요청 Then
            is창열림음요청 = False
            Dim t = util.cfgRead("창열림소리Y", "", "")
            If t = "Y" Then
                Dim f As New clsTaskBarObj("", s최신글작성자, auny, 10000, Me)
            End If
        End If

        If auoc AndAlso is창열림출력요청 Then
            is창열림출력요청 = False
            Dim f2 As New clsTaskBarObj("", "분류코드", aunz, 3600000, Me)
        End If

        If auoc AndAlso is창깜빡임요청 Then
            is창깜빡임요청 = False
            ' Calls 알림음재생 with False, so the alert sound plays only when the form is not active or
            ' is minimized.
            알림음재생(False)
            util.FlashForm(Me.Handle)
        End If

        If auoc AndAlso is본문행작성요청 Then
            is본문행작성요청 = False
            본문행작성()
        End If

        If auoc AndAlso is마지막행이동요청 Then
            is마지막행이동요청 = False
            ' An empty sheet is skipped, because SetActiveCell on row RowCount - 1 would then
            ' address row -1.
            If fpS.RowCount > 0 Then
                fpS.SetActiveCell(fpS.RowCount - 1, fp컬럼유틸.pos("단문", True, True))
                fp.ShowRow(aunb, fpS.RowCount - 1, FarPoint.Win.Spread.VerticalPosition.Center)
            End If
        End If

        If auoc AndAlso is입력지우기요청 Then
            is입력지우기요청 = False
            tb발신문자.Text = ""
            tb발신문자.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Files larger than 11,000,000 bytes are refused before anything else happens. For example, a
    ''' 12,000,000-byte file only shows the warning.
    ''' </summary>
    Private Sub 파일올리기(a As String)
        If FileLen(a) > 11000000 Then
            util.SIGN("파일크기초과-11메가이상파일은전송불가합니다! 원본 파일을 압축하거나 크기를 줄여주세요.", 2, "이란트와", True, False, True)
            Exit Sub
        End If

        tb발신문자.Text = aunn
        ' DoEvents lets the text box repaint with aunn before the worker thread starts.
        System.Windows.Forms.Application.DoEvents()

        ' The transfer runs in 파일올리기실행 on a separate thread, with the path as the thread's start
        ' parameter, so the UI stays responsive.
        Dim oThread As New System.Threading.Thread(AddressOf 파일올리기실행)
        oThread.Start(a)
    End Sub

    Private Sub 파일올리기실행(a As String)
        s올린파일명 = Path.GetFileName(a)
        Dim o As FileStream
        Dim r As StreamReader

        Try
            ' The file is opened read-only with FileShare.Read, so other programs can still read
            ' it while it is loaded.
            o = New FileStream(a, FileMode.Open, FileAccess.Read, FileShare.Read)
            r = New StreamReader(o)
            ReDim b첨부그림(0 To o.Length - 1)
            o.Read(b첨부그림, 0, o.Length)
            ' F수정 is called with the notice text and the file name only after the whole file is
            ' in b첨부그림. Any failure while opening or reading jumps to the Catch block, which clears
            ' the input and resets the cursor.
            F수정("빈 파일명을 입력하고 전송하세요.:" & s올린파일명, True)
            tb발신문자.Text = ""
        Catch ex As Exception
            tb발신문자.Text = ""
            Me.Cursor = Cursors.Arrow
            MsgBox("파일을 전송할 수 없습니다.", Nothing, Nothing)
            Exit Sub
        Finally
            If r IsNot Nothing Then r.Close()
            If o IsNot Nothing Then o.Close()

        End Try

    End Sub


    Private Sub tb발신문자_DragDrop(a As Object, b As DragEventArgs) Handles tb발신문자.DragDrop
        ' A file drop sends only the first dropped file through 파일올리기. A text drop replaces the
        ' input text instead of appending to it.
        If b.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim s() As String = b.Data.GetData(DataFormats.FileDrop)
            파일올리기(s(0))
        ElseIf b.Data.GetDataPresent(DataFormats.Text) Then
            tb발신문자.Text = b.Data.GetData(DataFormats.Text)
        End If
    End Sub

    Private Sub tb발신문자_DragEnter(a As Object, b As DragEventArgs) Handles tb발신문자.DragEnter
        ' The effect stays at its default for other formats, so only files and text can be
        ' dropped.
        If b.Data.GetDataPresent(DataFormats.FileDrop) Then
            b.Effect = DragDropEffects.Copy
        ElseIf b.Data.GetDataPresent(DataFormats.Text) Then
            b.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub 파일올리기ToolStripMenuItem_Click(a As Object, b As EventArgs) Handles 파일올리기ToolStripMenuItem.Click
        Dim f As New OpenFileDialog
        f.InitialDirectory = config.XDIR
        f.Filter = "모두(*.*)|*.*"
        If f.ShowDialog = DialogResult.OK Then
            파일올리기(f.FileName)
        End If
    End Sub

    Private Sub ctm덧글팝업메뉴_Opening(a As Object, b As System.ComponentModel.CancelEventArgs) Handles ctm덧글팝업메뉴.Opening
        팝업메뉴갱신()
    End Sub

    Private Sub ctm덧글_직전덧글삭제_Click(a As Object, b As EventArgs) Handles ctm덧글_직전덧글삭제.Click, _
        ctm덧글_직전덧글삭제2.Click
        ' Answering No stops before any connection is opened.
        Dim m = MsgBox(s직전덧글 & ": 삭제하시겠습니까?", vbYesNo, "삭제확인")
        If m = vbNo Then Exit Sub

        Dim OleCon As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        OleCon.Open()
        Try

        Dim OleCom As OleDb.OleDbCommand = OleCon.CreateCommand

        ' Deletes by the numeric key n직전덧글번호. xM덧글_talk로드(False) then runs so the menu state and the view
        ' reflect the deletion.
        OleCom.CommandText = "delete from xmemo_talk where key값 = " & n직전덧글번호
        OleCom.ExecuteNonQuery()

        Finally
            OleCon.Close()
        End Try

        xM덧글_talk로드(False)
    End Sub

    Private Sub bt전송_Click(a As Object, b As EventArgs) Handles bt전송.Click
        If tb발신문자.Text.Trim.Length = 0 Then Exit Sub

        Dim s As String
        s = tb발신문자.Text.Trim

        ' Compares by the string form of the colour, so only the named Color.Red matches. The
        ' urgent prefix is then added, and the label is reset to black, so urgency applies to a
        ' single send.
        Select Case lb긴급.ForeColor.ToString
            Case Color.Red.ToString
                s = vbCrLf & vbCrLf & "◇ 【긴급 발송_" & s
                lb긴급.ForeColor = Color.Black
        End Select
        Me.F수정(s, True)
    End Sub

    Private Sub tb발신문자_TextChanged(a As Object, b As EventArgs) Handles tb발신문자.TextChanged
        ' Keeps the send button disabled while the input is blank or whitespace, which matches the
        ' check in bt전송_Click.
        If tb발신문자.Text.Trim.Length > 0 Then
            bt전송.Enabled = True
        Else
            bt전송.Enabled = False
        End If
    End Sub

    Private Sub ctm종료_Click(a As Object, b As EventArgs) Handles ctm종료.Click
        Close()
    End Sub

    Private Sub ctm덧글바탕색상_Click(a As Object, b As EventArgs) Handles ctm덧글바탕색상.Click
        Dim c As New ColorDialog
        c.FullOpen = True
        c.AnyColor = True
        If c.ShowDialog = DialogResult.OK Then
            ' Saves the colour as a string through util.F컬러문자열생성 and then applies it at once
            ' through 배경색적용.
            util.cfg("덧글바탕색상", util.F컬러문자열생성(c.Color))
            배경색적용(c.Color)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds a사번목록 and a사번색상 from profiles whose 부가정보 is '1'. The colour comes from SUBS(비고e, 16,
    ''' 15), and util.F컬러변환 falls back to black. With zero rows both arrays are sized to index -1,
    ''' which makes them empty.
    ''' </summary>
    Private Sub 사용자색상로딩()
        Dim OleCon As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        Dim Ole As String

        Ole = "Select * from xuser_profile WHERE 부가정보 = '1'"
        Dim OleDa As New OleDb.OleDbDataAdapter(Ole, OleCon)
        Dim OleDs As New DataTable

        OleDa.Fill(OleDs)
        Dim color문자, 사번 As String
        Dim i As Integer
        ReDim a사번목록(OleDs.Rows.Count - 1)
        ReDim a사번색상(OleDs.Rows.Count - 1)
        For i = 0 To OleDs.Rows.Count - 1
            Dim r As DataRow
            r = OleDs.Rows(i)
            color문자 = util.SUBS(util.NullToStr(r("비고e")), 16, 15)
            사번 = r("사번")
            a사번목록(i) = 사번
            a사번색상(i) = util.F컬러변환(color문자, Color.Black)
        Next
    End Sub

    Private Sub ctm내덧글색상_Click(a As Object, b As EventArgs) Handles ctm내덧글색상.Click
        Dim c As New ColorDialog
        c.FullOpen = True
        c.AnyColor = True
        If c.ShowDialog = DialogResult.OK Then
            ' The new colour is saved first and the profile arrays reloaded before xM덧글_talk로드(False)
            ' runs, so the refresh sees the new colour. is본문행작성요청 then queues the 본문행작성 step for the
            ' next tick.
            XMEMO.profile내덧글색상(autokey, c.Color, Color.Black, True)
            사용자색상로딩()
            xM덧글_talk로드(False)
            is본문행작성요청 = True
        End If
    End Sub

    Private Sub 도움말ToolStripMenuItem_Click(a As Object, b As EventArgs) Handles 도움말ToolStripMenuItem.Click
        Dim o As New QNAhelp
        o.url = UtilWebService.url_Help(2474)
        o.Show()
    End Sub

    Private Sub 알림음재생(Optional a As Boolean = False)
        ' The sound plays when forced through a, or when the window is not active or is minimized.
        ' An active, visible window stays silent.
        If a OrElse (aumq = False OrElse WindowState = FormWindowState.Minimized) Then
            XMEMO_editNew.F알림음플레이()
        End If
    End Sub

    Private Sub ctm덧글_알림음_Click(a As Object, b As EventArgs) Handles ctm덧글_알림음.Click
        ' Flips the check mark and stores "on" or "off" under "덧글알림".
        ctm덧글_알림음.Checked = Not ctm덧글_알림음.Checked
        util.cfg("덧글알림", util.StrIF(ctm덧글_알림음.Checked, "on", "off"))
    End Sub

    Private Sub ctm응답시간1_Click(a As Object, b As EventArgs) Handles ctm응답시간1.Click
        ' Stores "" rather than "10000". 팝업메뉴갱신 treats any value other than "5000" as this setting.
        tm덧글갱신.Interval = 10000
        util.cfg("응답대기시간", "")
        ctm응답시간1.Checked = True
        ctm응답시간2.Checked = False
    End Sub

    Private Sub ctm응답시간2_Click(a As Object, b As EventArgs) Handles ctm응답시간2.Click
        tm덧글갱신.Interval = 5000
        util.cfg("응답대기시간", "5000")
        ctm응답시간1.Checked = False
        ctm응답시간2.Checked = True
    End Sub

    Private Sub ctm덧글_기본음_Click(a As Object, b As EventArgs) Handles ctm덧글_기본음.Click
        ' An empty value is read back by 팝업메뉴갱신 as the basic sound, the same as "default".
        util.cfg("덧글알림음파일명", "")
        XMEMO_editNew.F알림음플레이()
    End Sub

    Private Sub ctm덧글_조용히_Click(a As Object, b As EventArgs) Handles ctm덧글_조용히.Click
        util.cfg("덧글알림음파일명", "none")
    End Sub

    Private Sub ctm덧글_소리파일지정_Click(a As Object, b As EventArgs) Handles ctm덧글_소리파일지정.Click
        Dim OpenFileDlg As New OpenFileDialog
        OpenFileDlg.InitialDirectory = "C:\WINDOWS\Media"
        OpenFileDlg.Filter = "wav 음악파일(*.wav)|*.wav"
        If OpenFileDlg.ShowDialog = DialogResult.OK Then
            util.cfg("덧글알림음파일명", OpenFileDlg.FileName)
            XMEMO_editNew.F알림음플레이()
        End If
    End Sub

    ''' <summary>
    ''' Runs once: the timer disables itself, then minimizes the form unless is사이즈정상모드로열기 is set.
    ''' </summary>
    Private Sub tm최소화_Tick(a As Object, b As EventArgs) Handles tm최소화.Tick
        If config.x절전모드 Then Exit Sub

        tm최소화.Enabled = False

        If is사이즈정상모드로열기 = False Then
            WindowState = FormWindowState.Minimized
        End If
    End Sub

    Private Sub ctm덧글_대화시각표시_Click(a As Object, b As EventArgs) Handles ctm덧글_대화시각표시.Click
        ctm덧글_대화시각표시.Checked = Not ctm덧글_대화시각표시.Checked
        If ctm덧글_대화시각표시.Checked Then
            util.cfg("덧글대화시각표시", "Y")
        Else
            util.cfg("덧글대화시각표시", "N")
        End If
        xM덧글_talk로드(False)
    End Sub

    ''' <summary>
    ''' The size is applied only when both sides are at least 50 and fit the primary screen.
    ''' Otherwise only the location is set.
    ''' </summary>
    Public Function my폼조정(nTop As Int32, nLeft As Int32, nWidth As Int32, nHeight As Int32) As Boolean
        Dim nMaxWidth As Integer = Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Dim nMaxHeight As Integer = Windows.Forms.Screen.PrimaryScreen.Bounds.Height

        If nHeight < 50 Or nWidth < 50 Then GoTo skip1
        If Not (nMaxWidth < nWidth Or nMaxHeight < nHeight) Then
            'm창(ctln) 사이즈 조정
            Me.Size = New Size(nWidth, nHeight)
        End If
skip1:
        ' A position within 20 pixels of the right or bottom edge, or a negative one, resets to
        ' 0,0. For example, on a screen 1920 wide, nLeft = 1905 exceeds 1900 and the form moves to
        ' 0,0.
        If nMaxWidth - 20 < nLeft Or nMaxHeight - 20 < nTop Or nLeft < 0 Or nTop < 0 Then
            Me.Location = New Point(0, 0)
        Else
            Me.Location = New Point(nLeft, nTop)
        End If
    End Function

    Private Sub ctm직전덧글읽은사용자_Click(a As Object, b As EventArgs) Handles ctm직전덧글읽은사용자.Click, _
        ctm직전덧글읽은사용자2.Click
        ' Does nothing when the reader list is blank. Otherwise the list is passed through STRT
        ' and SUBS, as the menu caption is, and shown in full.
        If s직전덧글읽은사람.Trim = "" Then Exit Sub
        Dim s = STRT(s직전덧글읽은사람, "【사번:", "")
        s = SUBS(s, 1, s.Length - 1)
        MsgBox(s, vbInformation, "sender")
    End Sub
End Class
