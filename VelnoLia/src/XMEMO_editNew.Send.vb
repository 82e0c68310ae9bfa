Imports System.Data.OleDb
Imports dznet2008.util
Imports System.IO
Imports System.Threading
Imports dznet2008.dzU2

Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Refreshes the state of the comment (덧글) and body (본문) context menus from form fields and
    ''' stored settings. It counts the recipients in p선택된사용자 whose entries begin with "%" as
    ''' excluded, and sets the visibility label from that count and from is공개. It enables
    ''' last-comment deletion from i내직전덧글키 and copies each 덧글 item's text, colour and check state onto
    ''' its 본문 twin. It also reads the window width, notice-sound and 대화시각표시 settings, and picks the
    ''' user's own comment colour. ctxDownload_Opening calls it every time the menu opens, so the
    ''' menu is rebuilt on each open.
    ''' </summary>
    Private Sub 메뉴상태변경() '메뉴 상태변경 
        Dim remain As Integer
        Dim 간단모드 As Boolean

        Dim 선택된사용자() As String
        선택된사용자 = Split(p선택된사용자, "|")


        Dim i As Integer

        ' Example: p선택된사용자 "kim|%lee|%park|" splits into "kim", "%lee", "%park" and "", so remain
        ' ends at 2 and the label reads "공개(2명 제외)". The empty trailing entry never counts.
        For i = 0 To 선택된사용자.Length - 1
            If 선택된사용자(i) Is Nothing = False Then
                If drLEFT(선택된사용자(i).Trim, 1) = "%" Then
                    remain = remain + 1

                End If
            End If
        Next


        ctm덧글_공개사용자표시2.Visible = True

        If remain > 0 Then

            ' This branch only runs when remain > 0, so p선택된사용자 is non-empty here. The text drops
            ' its last character and every "%". Example: "kim|%lee|" becomes "kim|lee".
            Dim 에러문자 As String
            에러문자 = SUBS(p선택된사용자, 1, p선택된사용자.Length - 1)
            에러문자 = STRT(에러문자, "%", "")

            ' Only the first 20 characters are kept before the suffix is added, so the second menu
            ' item stays short.
            If 에러문자.Length > 20 Then 에러문자 = drLEFT(에러문자, 20) & " 0"
            ctm덧글_공개사용자표시.Text = "공개(" & CType(remain, String) & "명 제외)"
            ctm덧글_공개사용자표시.ForeColor = Color.Blue
            ctm덧글_공개사용자표시2.ForeColor = Color.Blue
            ctm덧글_공개사용자표시2.Text = 에러문자

        Else
            ctm덧글_공개사용자표시2.Visible = False
            ctm덧글_공개사용자표시.Text = "공개"
            ctm덧글_공개사용자표시.ForeColor = Color.Red

        End If
        ' When is공개 is False this replaces the public or excluded text set above. The colour
        ' chosen above is kept.
        If is공개 = False Then
            ctm덧글_공개사용자표시.Text = "수신자지정" '주인이 지정한 메세지
        End If
        ctm덧글_직전덧글삭제2.Visible = False

        ' Deletion needs a positive i내직전덧글키, which is the key the delete handler removes. Both menu
        ' items share the same enabled state.
        ctm덧글_직전덧글삭제.Enabled = i내직전덧글키 > 0

        ctm덧글_직전덧글삭제2.Enabled = ctm덧글_직전덧글삭제.Enabled


        If i내직전덧글키 > 0 Then
            ctm덧글_직전덧글삭제2.Visible = True

            ctm덧글_직전덧글삭제.Text = "직전 덧글삭제"
            ctm덧글_직전덧글삭제2.Text = drLEFT(s내직전덧글, 20)
        Else
            ctm덧글_직전덧글삭제.Text = "직전 덧글삭제"
        End If


        ' The body menu mirrors the comment menu, so it must be updated after the comment items
        ' are final.
        ctm본문_본문게시자.Text = ctm덧글_본문게시자.Text
        ctm본문_본문게시자2.Text = ctm덧글_본문게시자2.Text

        ctm본문_공개사용자표시.Text = ctm덧글_공개사용자표시.Text
        ctm본문_공개사용자표시2.Text = ctm덧글_공개사용자표시2.Text
        ctm본문_공개사용자표시.ForeColor = ctm덧글_공개사용자표시.ForeColor
        ctm본문_공개사용자표시2.ForeColor = ctm덧글_공개사용자표시2.ForeColor


        ctm본문_공개사용자표시2.Visible = CType(remain > 0, Boolean)


        ctm본문_공개사용자표시.Enabled = is공개
        ctm본문_공개사용자표시2.Enabled = is공개

        ctm덧글_공개사용자표시.Enabled = is공개
        ctm덧글_공개사용자표시2.Enabled = is공개

        ctm본문보기.Enabled = auct = False

        Dim str해상도, str알림음 As String
        str해상도 = cfgRead("MemoWindowWidth", "", "")
        ' Only the exact value "400" selects the 4:3 entry. An empty or any other stored width
        ' falls to 16:9.
        If str해상도 = "400" Then
            ctm응답시간.Text = "응답시간(4:3)"
            ctm응답시간1.Checked = False
            ctm응답시간2.Checked = True
        Else
            ctm응답시간.Text = "응답시간(16:9)"
            ctm응답시간1.Checked = True
            ctm응답시간2.Checked = False

        End If


        str알림음 = cfgRead("MemoNoticeSoundFile", "", "").Trim


        ctm덧글_조용히.Checked = False
        ctm덧글_기본음.Checked = False
        ctm덧글_소리파일지정.Checked = False

        ' "nosound" means silent, and empty or "default" means the default sound. Any other value
        ' is treated as a sound file path.
        Select Case str알림음

            Case "nosound"

                ctm덧글_조용히.Checked = True
                ctm덧글_알림음.Text = "조용히"


            Case "", "default"
                ctm덧글_기본음.Checked = True
                ctm덧글_알림음.Text = "기본음"

            Case Else

                ' A path that no longer exists falls back to the default sound and leaves the
                ' method at once. On that call the body-menu mirroring and every later step are
                ' skipped.
                If IO.File.Exists(str알림음) = False Then ctm덧글_기본음.Checked = True : ctm덧글_알림음.Text = "기본음" : Exit Sub

                ctm덧글_소리파일지정.Checked = True
                ctm덧글_알림음.Text = "파일지정"
                ctm덧글_소리파일지정.Text = str알림음

        End Select
        ctm본문_조용히.Checked = ctm덧글_조용히.Checked
        ctm본문_기본음.Checked = ctm덧글_기본음.Checked
        ctm본문_소리파일지정.Checked = ctm덧글_소리파일지정.Checked
        ctm본문_알림음.Text = ctm덧글_알림음.Text
        ctm본문_소리파일지정.Text = ctm덧글_소리파일지정.Text

        간단모드 = cfgRead("대화시각표시", "", "") = "yes"
        If 간단모드 Then ctm덧글_대화시각표시.Checked = False Else ctm덧글_대화시각표시.Checked = True

        간단모드 = cfgRead("대화시각표시", "", "") = "no"
        ' This second read decides the final state. Only "no" leaves 대화시각표시 checked; "yes", empty
        ' or any other value leaves it unchecked.
        If 간단모드 Then ctm덧글_대화시각표시.Checked = True Else ctm덧글_대화시각표시.Checked = False

        ' a덧글사용자 and a덧글색상 are read as parallel arrays: the user's index in a덧글사용자 picks the colour in
        ' a덧글색상. A user not in a덧글사용자 gets the body text colour.
        i = Array.IndexOf(a덧글사용자, config.xID)

        If i > -1 Then
            ctm내덧글색상.ForeColor = a덧글색상(i)
        Else
            ctm내덧글색상.ForeColor = tb본문.ForeColor
        End If

        Dim 직전덧글읽은사람 As String
        직전덧글읽은사람 = s직전덧글읽은사람.Trim

        직전덧글읽은사람 = STRT(직전덧글읽은사람, "|", "")


        직전덧글읽은사람 = SUBS(직전덧글읽은사람, 1, 직전덧글읽은사람.Length - 1)


        ' This is the same 20-character cut as for the excluded-user label.
        If 직전덧글읽은사람.Length > 20 Then 직전덧글읽은사람 = drLEFT(직전덧글읽은사람, 20) & " 0"
        ' An empty result keeps the previous text, but both items are disabled below.
        If 직전덧글읽은사람.Length > 0 Then
            ctm직전덧글읽은사용자2.Text = 직전덧글읽은사람
        End If
        ctm직전덧글읽은사용자.Enabled = 직전덧글읽은사람.Trim <> ""
        ctm직전덧글읽은사용자2.Enabled = 직전덧글읽은사람.Trim <> ""

        ' The chat-window item shows only for a saved memo (autokey > 0) when is공개 is True.
        ctm대화창보기.Visible = CType(autokey > 0 And is공개 = True, Boolean)

    End Sub


    ''' <summary>
    ''' Runs on every tm100ms tick. Each flag is cleared before its action, so each request runs
    ''' once. Several requests raised in one tick are handled in the order written here.
    ''' </summary>
    Private Sub XMEMO_editNew_Timer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm100ms.Tick
        Dim 팝업닫기 As Boolean

        Dim 사용자전체보기중 As Boolean
        ' In power-save mode no flag is processed; flags stay set until a later tick.
        If config.x절전모드 Then Exit Sub


        ' This one-shot start flag cancels any pending aucv notice and sets audd, so the
        ' first-popup branch below runs in this same tick.
        If is최초팝업_알림금지 Then
            is최초팝업_알림금지 = False

            aucv = False
            audd = True

        End If


        ' Nothing below runs unless auei is True; flags set meanwhile stay pending.
        If auei Then

            If auda Or audb Then '-- 덧글 입력후에 ESC 또는 창최소화 버튼에 의해 창이 닫혔을때
                If auda Then pn팝업.Visible = True '-- 입력오류를 다시 띄운다.
                auda = False
                audb = False
                audc = True '-- 창을 닫으면 오류메시지도 닫는다.
            End If

            '이하 팝업 표시조건에 대해서

            If pn팝업.Visible Then

                ' 팝업닫기 starts False on each tick, so the panel hides only if this call sets it.
                auix(팝업닫기, 사용자전체보기중)


                ' Closing the panel sets aucz and aude. Their blocks come later in this method, so
                ' auio and the scroll to the last row run in the same tick.
                If 팝업닫기 Then
                    pn팝업.Visible = False
                    audc = False '오류메시지 한번 출력 예약
                    aucz = True
                    aude = True
                End If

            End If


            If aucv Then
                aucv = False
                ' The activating notice is shown only when this setting is exactly "yes"; the
                ' notice object is not kept.
                If cfgRead("SendMemoNoticeWindowActivate", "", "") = "yes" Then
                    '-- 알림창이 활성화되도록 한다.
                    Dim t As New clsTaskBarObj("", s최근덧글, s최근덧글보낸사람, 5000, Me)
                End If
            End If


            If aucw Then '콜백 타이머 약속
                aucw = False
                Dim t As New clsTaskBarObj("", "정보", s긴급메모, 3600000, Me)
            End If

            '최초팝업
            If audd Then
                audd = False

                ' auia(False) runs before the window flash is requested through the form's handle.
                auia(False)
                FlashForm(CInt(Handle))
            End If

            If aucz Then
                aucz = False
                auio()
            End If

            If aude Then
                aude = False
                ' An empty grid skips this step, since there is no last row to select.
                If fpS.RowCount > 0 Then
                    ' The cell selected is in the last row, in the column auer.pos returns for
                    ' "본문". That row is then centred in view.
                    fpS.SetActiveCell(fpS.RowCount - 1, auer.pos("본문", True, True))
                    fp.ShowRow(audg, fpS.RowCount - 1, FarPoint.Win.Spread.VerticalPosition.Center)

                End If
            End If

            If is저장됨 Then
                is저장됨 = False
                ' Focus returns to the cleared input box for the next comment.
                tb발신문자.Text = "" : tb발신문자.Focus()
            End If


        End If

    End Sub

    ''' <summary>
    ''' Reads a file into b사진원본 and posts an attachment comment through F덧글저장. The whole read happens
    ''' on the UI thread.
    ''' </summary>
    Private Sub AttachFileMake(ByVal FilenameX As String)

        ' s첨부파일명 is set before the size check, so a rejected file still replaces the stored name.
        s첨부파일명 = IO.Path.GetFileName(FilenameX)

        ' The limit is 11,000,000 bytes in decimal. Example: a file of 11,000,001 bytes is
        ' refused, while one of exactly 11,000,000 passes.
        If FileLen(FilenameX) > 11000000 Then
            SIGN("11메가 바이트 이상의 파일은 선택할수 없습니다.", 2, "오류", True, False, True)
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor '
        tb발신문자.Text = "파일을 읽고 있습니다."
        ' The status text and wait cursor are painted before the blocking read.
        Application.DoEvents()
        Dim fs As FileStream
        Dim r As StreamReader
        Try
            fs = New FileStream(FilenameX, FileMode.Open, FileAccess.Read, FileShare.Read)
            r = New StreamReader(fs)
            ' The buffer is sized to the whole file and filled in one Read call.
            b사진원본 = New Byte(fs.Length - 1) {}

            fs.Read(b사진원본, 0, fs.Length)

        Catch ex As Exception
            tb발신문자.Text = ""
            Cursor = Cursors.Arrow

            ' Any open or read failure clears the status, restores the cursor and posts nothing.
            MsgBox("파일을 사용중이므로 추가할수 없습니다." & vbCrLf & vbCrLf & "cpu 부하를 줄이면 해결되는 경우도 있습니다.")
            Exit Sub
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

        F덧글저장("파일을 첨부 : " & s첨부파일명, True)
        tb발신문자.Text = "" '입력중인문장 지우기
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Checks the size, shows s마지막저장글, and hands the path to a new thread running aujq. This method
    ''' returns without waiting for that thread.
    ''' </summary>
    Private Sub AttachFileSend(ByVal FilenameX As String)

        ' This is the same 11,000,000-byte limit as in AttachFileMake, checked before any thread
        ' starts.
        If FileLen(FilenameX) > 11000000 Then
            SIGN("11메가 바이트 이상의 파일은 선택할수 없습니다.", 2, "오류", True, False, True)
            Exit Sub
        End If

        tb발신문자.Text = s마지막저장글

        Application.DoEvents()


        ' The path is passed as the thread's start argument.
        Dim 소켓스레드 As New Thread(AddressOf AttachFileSend2)
        소켓스레드.Start(FilenameX)

    End Sub

    Private Sub AttachFileSend2(ByVal FilenameX As String) '-- 정적, 크기 검사후에 들어온다.

        '검사를 마친, 11메가 바이트 이하이고 & 새로운 파일이다.

        s첨부파일명 = IO.Path.GetFileName(FilenameX)

        Dim fs As FileStream
        Dim r As StreamReader
        Try
            fs = New FileStream(FilenameX, FileMode.Open, FileAccess.Read, FileShare.Read)
            r = New StreamReader(fs)
            b사진원본 = New Byte(fs.Length - 1) {}

            fs.Read(b사진원본, 0, fs.Length)


            ' The attachment comment is posted only after the read succeeds; on failure nothing is
            ' posted.
            F덧글저장("파일을 첨부 : " & s첨부파일명, True)
            tb발신문자.Text = "" '입력중인문장 지우기
            Exit Sub

        Catch ex As Exception
            tb발신문자.Text = ""
            Cursor = Cursors.Arrow

            MsgBox("해당 파일은 사용외이므로 첨부될수 없습니다.")
            Exit Sub
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

    End Sub


    Private Sub tb발신문자_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tb발신문자.DragDrop


        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim FILES() As String
            FILES = e.Data.GetData(DataFormats.FileDrop)

            Dim i As Integer
            ' Only the first dropped file is used; the loop exits after one pass.
            For i = 0 To FILES.Length - 1


                AttachFileSend(FILES(i))
                Exit For

            Next


        ElseIf e.Data.GetDataPresent(DataFormats.Text) Then

            ' Dropped text replaces the whole input rather than being inserted.
            tb발신문자.Text = CType(e.Data.GetData(DataFormats.Text), String)

        End If
    End Sub

    Private Sub tb발신문자_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tb발신문자.DragEnter


        '' view가 허용하는 데이터인지 체크한다.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            ' File drops and text drops are the two accepted kinds. Other data keeps the default
            ' effect, so the drop is refused.
            e.Effect = DragDropEffects.Copy

        ElseIf e.Data.GetDataPresent(DataFormats.Text) Then

            e.Effect = DragDropEffects.Copy

        End If
    End Sub

    Private Sub 파일올리기ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 파일올리기ToolStripMenuItem.Click
        Dim ofd = New OpenFileDialog
        ofd.InitialDirectory = config.XDIR
        ofd.Filter = "문서파일(*.*)|*.*"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Picked files take the same path as dropped ones, with the same size check and
            ' background thread.
            AttachFileSend(ofd.FileName)
        End If
    End Sub

    Private Sub DownloadClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Down00.Click, Down01.Click, Down02.Click, Down03.Click, Down04.Click, Down05.Click, Down06.Click, Down07.Click, Down08.Click, Down09.Click
        ' The item's text and its slot in aueq were filled by ctxDownload_Opening when the menu
        ' opened.
        Dim FILENAME As String = sender.Text
        ' Characters 5–6 of the name Down00…Down09 give the slot index, 0 to 9.
        Dim idx As Int32 = drVAL(SUBS(sender.Name, 5, 2), True)
        Dim FileContents As Image = Nothing


        If MsgBox("다음 파일을 읽기전용으로 읽습니다.", MsgBoxStyle.YesNo, FILENAME) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim db싸이트MemoFiles As OleDbConnection = New OleDbConnection(config.ConnStr)
        Dim cmd싸이트MemoFiles As OleDbDataAdapter
        Dim dt싸이트MemoFiles As System.Data.DataTable


        ' aueq(idx) holds the autokey of the attachment row shown in this slot.
        Dim sqlString As String = "select * from 싸이트MemoFiles where autokey=" & aueq(idx)
        cmd싸이트MemoFiles = New OleDbDataAdapter(sqlString, db싸이트MemoFiles)
        dt싸이트MemoFiles = New DataTable
        cmd싸이트MemoFiles.Fill(dt싸이트MemoFiles)



        If dt싸이트MemoFiles.Rows.Count > 0 Then

            Dim row As DataRow = dt싸이트MemoFiles.Rows(0)
            Try
                ' The stored bytes replace whatever b사진원본 held from earlier attachments.
                b사진원본 = CType(row("파일Byte"), Byte())
                Using fs As New MemoryStream(b사진원본, 0, b사진원본.Length)
                    fs.Write(b사진원본, 0, b사진원본.Length)
                End Using


                Dim 임시폴더 As String = IO.Path.GetFullPath(Application.StartupPath & "\APPTEMP").TrimEnd("\"c)
                Dim 저장경로 As String = IO.Path.GetFullPath(IO.Path.Combine(임시폴더, FILENAME))
                ' The joined path must stay inside APPTEMP under the start-up folder. A name such
                ' as "..\x" resolves outside it and is refused before anything is written.
                If Not 저장경로.StartsWith(임시폴더 & "\", StringComparison.OrdinalIgnoreCase) Then
                    MsgBox("파일 이름이 올바르지 않습니다.")
                    Exit Sub
                End If

                Dim di As DirectoryInfo = New DirectoryInfo(임시폴더)
                If Not di.Exists Then
                    di.Create()
                End If
                ' An existing file of the same name is overwritten.
                File.WriteAllBytes(저장경로, b사진원본)

                If MsgBox("다음 파일을 실행합니다.", MsgBoxStyle.YesNo, FILENAME) = MsgBoxResult.Yes Then
                    If ctm화면고정.Checked Then XMEMO.F창최소화(False)
                    ' The saved file is handed to explorer.exe to open. Any error here or while
                    ' saving goes to the catch below.
                    Process.Start("explorer.exe", String.Format("{0}", 저장경로))
                End If

            Catch ex As Exception
                MsgBox(ex.Message & " ... 확장자와 연결된 프로그램이 없거나 파일을 열수 없습니다. 관리자에게 문의 하십시요")
            End Try

            row = Nothing


        Else
            MsgBox("DataTable error....")
        End If

    End Sub

    ''' <summary>
    ''' Lists the files linked to the current memo (autokey) as download items, then refreshes the
    ''' rest of the menu.
    ''' </summary>
    Private Sub ctxDownload_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctm덧글팝업메뉴.Opening

        Dim db As OleDbConnection = New OleDbConnection(config.ConnStr)
        Dim DataAdapter As OleDbDataAdapter
        Dim dt As System.Data.DataTable

        Dim sqlString As String = "select * from 싸이트MemoFiles where  연결싸이트_autokey=" & autokey & " order by autokey "
        DataAdapter = New OleDbDataAdapter(sqlString, db)
        dt = New DataTable
        DataAdapter.Fill(dt)

        Dim i As Int32
        Dim FILENAME As String
        Dim fpas As Int32
        ' All slots are hidden first, so slots beyond the current file count do not keep stale
        ' names from an earlier opening.
        For i = 0 To auep.Length - 1
            auep(i).Visible = False
        Next

        For i = 0 To dt.Rows.Count - 1

            auep(i).Visible = True
            FILENAME = dt.Rows(i).Item("파일이름")
            fpas = drAT("#[", FILENAME, False)

            ' The text starts 7 characters after where "#[" is found in the stored name. The large
            ' count just takes the rest.
            auep(i).Text = SUBS(FILENAME, fpas + 7, 10000000)  '파일아이디~파일명 없앰

            aueq(i) = dt.Rows(i).Item("autokey")

            ' At most ten files are listed, matching Down00–Down09 and the aueq slots read by
            ' DownloadClick.
            If i = 9 Then Exit For '최대 10개

        Next


        ' The count shown is every linked row, even when more than ten exist.
        ctm파일내려받기.Enabled = dt.Rows.Count > 0
        ctm파일내려받기.Text = "파일내려받기 " & dt.Rows.Count

        메뉴상태변경()


    End Sub

    Private Sub ctm덧글_직전덧글삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm덧글_직전덧글삭제.Click, ctm덧글_직전덧글삭제2.Click
        ' The confirmation shows s내직전덧글, the text of the comment about to be deleted.
        If MsgBox(s내직전덧글 & vbCrLf + vbCrLf + "위의 문장을 지웁니다. 계속하시겠습니까?", MsgBoxStyle.YesNo, "덧글을 지웁니다.") = MsgBoxResult.No Then Exit Sub

        Dim db As OleDbConnection = New OleDbConnection(config.ConnStr)

        db.Open()

        Dim cmd As OleDbCommand
        cmd = db.CreateCommand

        ' Only the row whose key is i내직전덧글키 is removed; the menu item is enabled only when i내직전덧글키 > 0.
        cmd.CommandText = "delete * from 싸이트Memo where autokey=" & i내직전덧글키


        cmd.ExecuteNonQuery()

        db.Close()

        ' F덧글갱신(False) runs only after the delete has completed.
        F덧글갱신(False)


    End Sub


    Private Sub bt전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전송.Click

        ' Blank or whitespace-only input sends nothing.
        If tb발신문자.Text.Trim.Length = 0 Then Exit Sub

        Dim tmp_txt As String = tb발신문자.Text.Trim


        ' A red urgent label adds the "[긴급] " prefix once and resets to black, so urgency applies
        ' only to this message.
        If lb긴급.ForeColor.ToString = Color.Red.ToString Then
            tmp_txt = "[긴급] " & tmp_txt
            lb긴급.ForeColor = Color.Black
        End If


        ' Typed comments and attachment notices both post through F덧글저장.
        F덧글저장(tmp_txt, True)

    End Sub

    Private Sub tb발신문자_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb발신문자.TextChanged


        ' The button follows the same trimmed-length rule that bt전송_Click checks.
        If tb발신문자.Text.Trim.Length > 0 Then
            bt전송.Enabled = True
        Else
            bt전송.Enabled = False
        End If
    End Sub


    Private Sub ctm본문보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm본문보기.Click
        aufh()
    End Sub

    Private Sub 종료_덧글상태ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 종료_덧글상태ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub bt본문저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt본문저장.Click
        auhi()
    End Sub

End Class
