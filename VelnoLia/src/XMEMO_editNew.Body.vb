Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.IO

Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the memo and returns True only after the transaction commits. It returns False
    ''' when the body is blank, the user declines the public warning, the server clock can't be
    ''' synced, or the database step throws. An autokey above zero takes the edit path;
    ''' otherwise a new row is inserted and its key is read back into autokey.
    ''' </summary>
    Private Function F글입력() As Boolean
        Dim trxn As OleDbTransaction

        ' Trim makes a body of only spaces or line breaks count as empty, so nothing is
        ' written for it.
        If (tb본문.Text.Trim.Length = 0) Then
            MsgBox("메모 내용을 입력해주세요")
            tb본문.Focus()
            Return False
        End If


        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection

        Dim slist As String
        ' The confirmation text uses "(없음)" when no users were chosen. Otherwise it removes
        ' every "</공개:>" marker from the stored selection and drops the final character with
        ' SUBS(1, Length - 1).
        If p선택된사용자 = "" Then
            slist = "(없음)"
        Else
            slist = p선택된사용자
            slist = util.STRT(slist, "</공개:>", "")
            slist = util.SUBS(slist, 1, slist.Length - 1)
        End If


        ' The warning appears only for a public memo. Answering No returns before the layout
        ' or the database is touched.
        If ck공개.Checked Then
            If MsgBox(slist & "에게 메모가 공개됩니다 계속하시겠습니까?", MsgBoxStyle.YesNo, "경고") = MsgBoxResult.No Then
                Return False
            End If
        End If


        ' The timestamp is built from config.x서버시계, so a failed sync aborts before any write
        ' rather than saving with an unsynced time.
        If util.F시계동기화(False, False) = False Then
            MsgBox("아무래도 DrNet서버에 접속할수 없어서 시계를 동기화하지 못했습니다" & vbCrLf & "잠시후 다시 글을 작성해 보세요", MsgBoxStyle.Information, "서버시간동기화 실패")
            Return False
        End If

        ' WDATETIME is the DTOC4 date, a space, and the first five characters of the formatted
        ' time. The title code below slices characters 1–10 as the date and 12–16 as the time,
        ' so DTOC4 must yield exactly ten characters.
        Dim WDATETIME As String = util.DTOC4(config.x서버시계, False) & " " & util.drLEFT(Format(config.x서버시계, "HH:mm:ss"), 5)


        Dim strSQL1 As String
        Dim strSQL2 As String
        Dim sDisplay As String = ""

        ' sDisplay is a positional record. It holds an A/B public flag, the font string, back
        ' colour padded to 15, height 4, width 4, top 5, left 5, a Y/N popup flag, a 3-digit
        ' trackbar value, fore colour padded to 15, and three Y/N menu flags. For example, an
        ' opaque white back colour gives "255-255-255-255", exactly 15 characters. Order and
        ' widths must stay in step with whatever parses this field.
        sDisplay = sDisplay + util.StrIF(ck공개.Checked, "A", "B")
        sDisplay = sDisplay + util.F폰트문자열생성(tb본문.Font)
        sDisplay = sDisplay + util.ASPACE(tb본문.BackColor.A & "-" & tb본문.BackColor.R & "-" & tb본문.BackColor.G & "-" & tb본문.BackColor.B, 15)
        sDisplay = sDisplay + util.drSTR(Me.Height, 4)
        sDisplay = sDisplay + util.drSTR(Me.Width, 4)
        sDisplay = sDisplay + util.drSTR(Me.Top, 5)
        sDisplay = sDisplay + util.drSTR(Me.Left, 5)
        sDisplay = sDisplay + util.StrIF(ck팝업.Checked, "Y", "N")
        sDisplay = sDisplay + util.STRZERO(TrackBar1.Value, 3)
        sDisplay = sDisplay + util.ASPACE(tb본문.ForeColor.A & "-" & tb본문.ForeColor.R & _
                  "-" & tb본문.ForeColor.G & "-" & tb본문.ForeColor.B, 15)

        sDisplay = sDisplay + util.StrIF(ctm간단한화면.Checked, "Y", "N")
        sDisplay = sDisplay + util.StrIF(ctm화면고정.Checked, "Y", "N")
        sDisplay = sDisplay + util.StrIF(ctm스크롤바.Checked, "Y", "N")

        ' The layout is stored locally before the database work, so it persists even if the
        ' save below fails.
        util.cfg("글작성창환경설정", sDisplay)


        ' OleDb fills the ? markers in the order the parameters are added below, not by their
        ' names, so the Add calls must follow the column order.
        cn = New OleDbConnection(config.ConnStr)
        strSQL2 = "INSERT INTO [XMEMO] (작성자ID,  작성일자, 표시될것, 내용, RTF, p선택된사용자 , XREPLY  , 사진, 사진작은것 , 첨부파일, 첨부파일실명) " + _
            "VALUES  (?, ?, ?, ?, ?, ?,?, ?, ?, ?, ?)"

        strSQL1 = "INSERT INTO [XMEMOS] (XMEMO_KEY, 게시자ID, 이벤트, 작성일자) " & "VALUES  (" & autokey

        Dim t이전autokey As Integer = autokey
        Try

            cn.Open()
            cmd = cn.CreateCommand

            ' One transaction covers the inserts and the MAX key read, so a failure at any
            ' step rolls all of them back.
            trxn = cn.BeginTransaction
            cmd.Transaction = trxn

            cmd.Parameters.Add("작성자ID", OleDbType.VarChar, 50).Value = config.xID
            cmd.Parameters.Add("작성일자", OleDbType.VarChar, 50).Value = WDATETIME
            cmd.Parameters.Add("표시될것", OleDbType.VarChar, 255).Value = sDisplay
            cmd.Parameters.Add("내용", OleDbType.VarChar, 4000).Value = tb본문.Text
            ' An RTF string longer than the 4000-character parameter is stored as empty,
            ' leaving only the plain text in 내용 for long formatted memos.
            cmd.Parameters.Add("RTF", OleDbType.VarChar, 4000).Value = util.StrIF(tb본문.Rtf.Length > 4000, "", tb본문.Rtf)
            cmd.Parameters.Add("선택된사용자", OleDbType.VarChar, 4000).Value = p선택된사용자
            cmd.Parameters.Add("XREPLY", OleDbType.Integer).Value = 0
            cmd.Parameters.Add("사진", OleDbType.VarBinary).Value = mem사진
            cmd.Parameters.Add("사진작은것", OleDbType.VarBinary).Value = mem사진작은것

            ' For an MDB database with no photo, both photo parameters receive a one-byte
            ' array holding 32 in place of Nothing.
            If config.XDB = "MDB" AndAlso mem사진 Is Nothing Then
                Dim bString(0) As Byte
                bString(0) = CByte("&H20")
                cmd.Parameters.Item("사진").Value = bString
                cmd.Parameters.Item("사진작은것").Value = bString
            End If


            ' The edit path reuses the same command and parameter values. When the body
            ' changed, it adds a second XMEMO row with empty author and content, date "수정" and
            ' XREPLY set to autokey. That row keeps the current display, RTF and photo values.
            ' btDelete_Click removes such rows together with the memo.
            If autokey > 0 Then
                '글 수정
                cmd.CommandText = strSQL1
                cmd.ExecuteNonQuery()

                If m본문수정됨 Then
                    cmd.CommandText = strSQL2
                    cmd.Parameters.Item("작성자ID").Value = ""
                    cmd.Parameters.Item("작성일자").Value = "수정"
                    cmd.Parameters.Item("내용").Value = ""
                    cmd.Parameters.Item("XREPLY").Value = autokey
                    cmd.ExecuteNonQuery()
                End If
            Else

                '글 새로 작성
                cmd.CommandText = strSQL2
                cmd.ExecuteNonQuery()

                ' The new key is read as MAX(XMEMO_KEY) inside the same transaction. After the
                ' commit it is added to the three config lists together, so the key, the form and
                ' the state array grow in step.
                cmd.CommandText = "SELECT MAX(XMEMO_KEY) FROM [XMEMO] "
                autokey = cmd.ExecuteScalar

            End If
            trxn.Commit()
            If t이전autokey = 0 Then
                config.XMEMO_오픈된autokey.Add(autokey)
                config.XMEMO_오픈된Form.Add(Me)
                config.XMEMO_오픈된상태.Add(New Object() {Nothing, autokey, "", "", ""})
            End If
        Catch ex As Exception
            ' If cn.Open or BeginTransaction fails, trxn is still Nothing and the rollback is
            ' skipped. The Finally block still closes the connection after Exit Function.
            If trxn IsNot Nothing Then trxn.Rollback()
            autokey = t이전autokey
            MsgBox("DB저장중 문제발생")
            F글입력 = False
            Exit Function
        Finally
            cn.Close()
        End Try

        ' The title shows the author, the time from characters 12–16 after (우), the date from
        ' characters 1–10 after (작), and the weekday YOIL derives from that date.
        Me.Text = config.xID & " (우) " & util.SUBS(WDATETIME, 12, 5) & " (작) " & util.SUBS(WDATETIME, 1, 10) & " (" & util.YOIL(util.CTOD(WDATETIME), False) & ")"
        ctm덧글_본문게시자.Text = config.xID
        ctm덧글_본문게시자2.Text = util.SUBS(WDATETIME, 1, 10) & "  " & util.YOIL(util.CTOD(util.SUBS(WDATETIME, 1, 10)), False) & "  " & util.SUBS(WDATETIME, 12, 5)


        m창제목 = Me.Text
        m게시자ID = config.xID
        m공개여부 = ck공개.Checked

        ' The reloads run only after the commit, so they read the row just saved, including a
        ' freshly assigned autokey.
        F글읽기(False)
        F첨부파일읽기(False)
        F인크리멘트(False, True)   ''글을 쓴 후에는 리로드하기 전에도 버튼을 불 껐다 켰다 하지 못하게 합니다.

        ' The refresh request is raised only on a successful save.
        config.xXMEMOS갱신요청 = True
        Return True
    End Function

    ''' <summary>
    ''' Opens a separate editor window and leaves this form unchanged.
    ''' </summary>
    Private Sub btNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt본문추가.Click
        Dim frmM As New XMEMO_editNew
        frmM.Show()
    End Sub

    Private Sub btDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt본문삭제.Click
        ' A memo that was never saved is simply closed, with no confirmation and no database
        ' call.
        If autokey = 0 Then
            Me.Close()
            Return
        End If
        If MsgBox("원본메모를 삭제합니다 계속하시겠습니까?", MsgBoxStyle.YesNo, "경고") = MsgBoxResult.No Then Return

        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim XSQL As String

        cn = New OleDbConnection(config.ConnStr)
        cn.Open()
        cmd = cn.CreateCommand
        ' One statement removes the memo and every row whose XREPLY points at it, such as the
        ' "수정" rows written by F글입력.
        XSQL = "DELETE FROM [XMEMO] WHERE XMEMO_KEY = " & autokey & "    OR XREPLY = " & autokey
        cmd.CommandText = XSQL
        cmd.ExecuteNonQuery()
        cn.Close()

        ' After deletion the list refresh flag is raised and F인크리멘트 runs before the form
        ' closes.
        util.SIGN("메모가 삭제되었습니다.", 1, "정보", True, False, True)
        config.xXMEMOS갱신요청 = True
        F인크리멘트(False, True)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Only the first dropped file is used. An image becomes the memo photo; any other file
    ''' replaces the whole body with its text instead of inserting it.
    ''' </summary>
    Private Sub tb본문_DragDrop(ByVal sender As System.Object, ByVal e As DragEventArgs) Handles tb본문.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim MyFiles() As String
            ' Get the array of filenames.
            MyFiles = e.Data.GetData(DataFormats.FileDrop)

            If util.IsValidImage(MyFiles(0)) Then
                F웹에디터사진(MyFiles(0))
            Else
                tb본문.Text = My.Computer.FileSystem.ReadAllText(MyFiles(0))
            End If

        ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
            tb본문.Text = e.Data.GetData(DataFormats.Text)
        ElseIf e.Data.GetDataPresent(DataFormats.Rtf) Then
            tb본문.Rtf = e.Data.GetData(DataFormats.Rtf)
        End If
    End Sub

    ''' <summary>
    ''' DragDrop only fires if DragEnter sets an effect. Data that is neither files, text nor
    ''' RTF keeps DragDropEffects.None and is refused.
    ''' </summary>
    Private Sub tb본문_DragEnter(ByVal sender As System.Object, ByVal e As DragEventArgs) Handles tb본문.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
            '드래그된 데이타가 텍스트일 경우 복사할수 있다
        ElseIf e.Data.GetDataPresent(DataFormats.Rtf) Then
            e.Effect = DragDropEffects.Copy
            '드래그된 데이타가 텍스트일 경우 복사할수 있다
        End If
    End Sub



    Private Sub tb본문_LinkClicked(ByVal sender As System.Object, ByVal e As LinkClickedEventArgs) Handles tb본문.LinkClicked
        Dim 링크 As Uri = Nothing
        If Not Uri.TryCreate(e.LinkText, UriKind.Absolute, 링크) Then
            If Not Uri.TryCreate("http://" & e.LinkText, UriKind.Absolute, 링크) Then Exit Sub
        End If
        ' Only http, https, ftp and mailto addresses are handed to the shell; any other scheme
        ' is ignored.
        If 링크.Scheme = Uri.UriSchemeHttp OrElse 링크.Scheme = Uri.UriSchemeHttps OrElse _
           링크.Scheme = Uri.UriSchemeFtp OrElse 링크.Scheme = Uri.UriSchemeMailto Then
            System.Diagnostics.Process.Start(링크.AbsoluteUri)
        End If

    End Sub

    Private Sub tb본문_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb본문.SelectionChanged
    End Sub

    Private Sub tb본문_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb본문.TextChanged
        ' m로딩완료 keeps the form's own loading from counting as a user edit. After loading, each
        ' change calls F인크리멘트(True, True).
        If m로딩완료 = False Then Exit Sub
        F인크리멘트(True, True)
    End Sub

    Private Sub ck공개_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck공개.CheckedChanged
        If m로딩완료 = False Then Exit Sub
        ' A public memo shows its checkbox in red as a visual warning.
        If ck공개.Checked Then ck공개.ForeColor = Color.Red Else ck공개.ForeColor = Color.Black
        F인크리멘트(True, True)
    End Sub

    Private Sub ck팝업_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck팝업.CheckedChanged
        If m로딩완료 = False Then Exit Sub
        F인크리멘트(True, True)
    End Sub


    Private Sub bt본문사진올리기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt본문사진올리기.Click
        Dim t As New OpenFileDialog
        t.InitialDirectory = config.XDIR
        t.Filter = "그림파일(*.bmp,*.gif,*.jpg)|*.bmp;*.gif;*.jpg"
        ' Choosing a file requires IsValidImage to pass as well as the dialog filter.
        ' Cancelling while a photo is loaded instead offers to remove it.
        If t.ShowDialog = DialogResult.OK Then
            If util.IsValidImage(t.FileName) = False Then
                MsgBox("그림파일은 BMP,GIF,JPG 인것만...")
                Exit Sub
            End If
            F웹에디터사진(t.FileName)
        ElseIf mem사진 Is Nothing = False Then
            If MsgBox("사진을 지울까요??", MsgBoxStyle.YesNo, "경고") = MsgBoxResult.Yes Then
                mem사진 = Nothing
                pb사진보기.Visible = False
                F인크리멘트(True, True)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Decodes mem사진 into img사진 and makes a 77×60 thumbnail with XMEMO.ResizeImage. The
    ''' thumbnail is saved as JPEG into mem사진작은것. Any exception clears both arrays, so an
    ''' undecodable file leaves no photo rather than half of one.
    ''' </summary>
    Private Sub dbImage2Binary()
        Try
            Using fileStream As New MemoryStream(mem사진, 0, mem사진.Length)
                fileStream.Write(mem사진, 0, mem사진.Length)
                fileStream.Position = 0
                img사진 = Image.FromStream(fileStream, True)
                img사진작은것 = XMEMO.ResizeImage(img사진, New System.Drawing.Size(77, 60), False)
                Dim fileStream2 As New MemoryStream
                img사진작은것.Save(fileStream2, ImageFormat.Jpeg)

                mem사진작은것 = fileStream2.GetBuffer
            End Using
        Catch ex As Exception
            mem사진 = Nothing
            mem사진작은것 = Nothing
        End Try
    End Sub

    Private Sub 본문사진올리기ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 본문사진올리기ToolStripMenuItem.Click
        bt본문사진올리기_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reads the whole file into mem사진 before converting it. For example, a 2048-byte file
    ''' gives New Byte(2047), indexes 0 to 2047. dbImage2Binary handles its own errors, so the
    ''' change mark and preview still run after a decode failure. Errors here show "파일 오류" and
    ''' skip the rest.
    ''' </summary>
    Private Sub F웹에디터사진(ByVal 파일경로 As String)

        Try
            Using fs As New FileStream(파일경로, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim str As New StreamReader(fs)
                mem사진 = New Byte(CInt(fs.Length - 1)) {}
                '                         ~~~~~~~~~~~~~~ 파일의 크기
                fs.Read(mem사진, 0, fs.Length)
            End Using
            dbImage2Binary()

            F인크리멘트(True, True)

            F웹에디터사진보이기()


        Catch ex As Exception
            MsgBox("파일 오류")
        End Try
    End Sub


    Private Sub ctm덧글_게시자클릭(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm덧글_본문게시자.Click, ctm덧글_본문게시자2.Click
        ' When the reply pane is hidden, clicking the author or date items does nothing.
        ' Otherwise the sheet jumps to the body column and scrolls the body row to the top.
        If m덧글창숨김 = False Then
            fpS.SetActiveCell(0, mCol.pos("본문", True, True))
            fp.ShowRow(0, m본문행, FarPoint.Win.Spread.VerticalPosition.Top)
        End If
    End Sub

    Private Sub 도움말ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 도움말ToolStripMenuItem.Click, ctm본문_도움말.Click
        Dim q As New QNAhelp
        q.url = UtilWebService.url_Help(2474)
        q.Show()

    End Sub


    Private Sub ctm본문팝업메뉴_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctm본문팝업메뉴.Opening
        저장ToolStripMenuItem.Enabled = m본문수정됨 Or m덧글수정됨
        ctm본문_알림음.Checked = util.cfg숫자("메모알림음", "Y", "") = 0

        ctm본문_공개사용자지정선택.Enabled = ck공개.Checked
        ctm덧글_공개사용자지정선택.Enabled = ck공개.Checked
        F버튼색()

    End Sub

    Private Sub 공개사용자지정선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm본문_공개사용자지정선택.Click, ctm덧글_공개사용자지정선택.Click
        ' The dialog starts from the current selection. Only OK copies the new list back and
        ' marks the memo changed; Cancel leaves it untouched.
        Dim f As New XMEMO_Invite
        f.p선택된사용자 = p선택된사용자
        If f.ShowDialog() = DialogResult.OK Then
            p선택된사용자 = f.p선택된사용자
            F인크리멘트(True, True)
            MsgBox("메모 공개설정이 변경되었습니다")
        End If
    End Sub

    Private Sub Tm본문_Tick(Optional ByVal aFlashed As Boolean = False)
        ' Unless aFlashed is True, no sound plays while the form is active and not minimized.
        ' An active minimized form or an inactive form does play it.
        If aFlashed = False Then
            If m활성화됨 Then
                If WindowState <> FormWindowState.Minimized Then Exit Sub
            End If
        End If
        F알림음플레이()
    End Sub
    ''' <summary>
    ''' Shared, so it can be called without an editor instance. "NONE" or "N" stays silent, "",
    ''' "STAR" or "Y" use the chimes path, and any other value is treated as a sound file path. A
    ''' missing file gives a 30 ms beep at 392 Hz, and playback errors are reported instead of
    ''' thrown.
    ''' </summary>
    Public Shared Sub F알림음플레이()
        Dim 파일경로 As String
        Dim 설정값 As String = util.cfgRead("메모알림음", "", "").Trim

        파일경로 = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Windows), "Media\chimes.wav")

        Select Case 설정값
            Case "NONE", "N"
                Exit Sub
            Case "", "STAR", "Y"

                If File.Exists(파일경로) = False Then
                    Console.Beep(392, 30)
                    Exit Sub
                End If
            Case Else
                If File.Exists(설정값) = False Then
                    Console.Beep(392, 30)
                    Exit Sub
                End If
                파일경로 = 설정값
        End Select

        Try
            My.Computer.Audio.Play(파일경로)
        Catch ex As Exception
            util.F에러리포트("메모 알림음 플레이 오류:" & ex.Message, "XMEMO_editNew.F인크리멘트()", False)
        End Try

    End Sub
    Private Sub 알림음설정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm본문_알림음.Click, ctm덧글_알림음.Click
        ' Flips the check mark and stores Y or N under 메모알림음.
        ctm본문_알림음.Checked = Not ctm본문_알림음.Checked
        util.cfg("메모알림음", util.StrIF(ctm본문_알림음.Checked, "Y", "N"))

    End Sub

    Private Sub ctm응답시간1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm응답시간1.Click
        ' Sets reply refresh to 10 seconds and stores an empty 메모주기. The two speed items are
        ' kept mutually exclusive by setting both checks.
        Me.tm덧글갱신.Interval = 10000
        util.cfg("메모주기", "")
        ctm응답시간1.Checked = True
        ctm응답시간2.Checked = False
    End Sub

    Private Sub ctm응답시간2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm응답시간2.Click
        ' Sets reply refresh to 5 seconds and stores "빠름" under 메모주기.
        Me.tm덧글갱신.Interval = 5000
        util.cfg("메모주기", "빠름")
        ctm응답시간1.Checked = False
        ctm응답시간2.Checked = True
    End Sub
End Class
