Imports FarPoint.Win.Spread

Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

#Region "변수"
    ''' <summary>
    ''' Checked on every timer tick in tm1Sec창닫기_Tick, and the form closes on the first tick after this
    ''' becomes True.
    ''' </summary>
    Dim is창닫기예약 As Boolean

    ''' <summary>
    ''' Becomes True only after F덧글저장 commits a save.
    ''' </summary>
    Dim is저장됨 As Boolean
    ''' <summary>
    ''' Raw photo bytes. F덧글저장 saves them as-is and also makes the thumbnail from them, and Nothing
    ''' here leaves the thumbnail Nothing.
    ''' </summary>
    Dim b사진원본() As Byte
    ''' <summary>
    ''' Argument for a process that tm1Sec창닫기_Tick starts once and then clears, so an empty string means
    ''' nothing is waiting.
    ''' </summary>
    Dim audo As String
    ''' <summary>
    ''' Compared with the text passed to F덧글저장, and equal text skips the save entirely.
    ''' </summary>
    Dim s마지막저장글 As String

    ''' <summary>
    ''' Filled by F덧글색상읽기 as parallel arrays: each row's value goes into a덧글사용자, and the colour at the
    ''' same index goes into a덧글색상.
    ''' </summary>
    Dim a덧글사용자() As String
    Dim a덧글색상() As Color
    ''' <summary>
    ''' Set by F변경상태설정 when isMainChange is True and cleared with auek when the state is reset. Every
    ''' handler here passes False, so they set auek instead.
    ''' </summary>
    Dim auej As Boolean
    Dim auek As Boolean
#End Region

#Region " 본문 저장 "
    ''' <summary>
    ''' Returns True only when the insert commits. Unchanged text returns False without any database
    ''' work, and a failed clock sync returns False when showMessage is True.
    ''' </summary>
    Private Function F덧글저장(ByVal memoText As String, Optional ByVal showMessage As Boolean = True) As Boolean
        If memoText = s마지막저장글 Then Return False
        If Not util.F시계동기화(False, False) Then
            If showMessage = True Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811378), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811432))
                Return False
            End If
        End If

        ' Combines DTOC4 of the server clock, a separator and the first five characters of the
        ' formatted server time, so every client stamps saves from the same clock.
        Dim _n금일일자 As String = util.DTOC4(config.x서버시계, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811462) & util.drLEFT(Format(config.x서버시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811468)), 5)
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        Dim cmd As OleDb.OleDbCommand = conn.CreateCommand()
        Dim trans1 As OleDb.OleDbTransaction = Nothing

        Dim imgtmp As Image = Nothing
        Dim thumbnail() As Byte
        Try
            ' If b사진원본 is Nothing, b사진원본.Length throws here, and the Catch below leaves thumbnail as
            ' Nothing instead of stopping the save.
            Using M As New System.IO.MemoryStream(b사진원본, 0, b사진원본.Length)
                M.Write(b사진원본, 0, b사진원본.Length)
                M.Position = 0
                Dim srcImg As Image = Image.FromStream(M, True)
                ' Scales the photo to a fixed 77x60 before it is encoded as JPEG for the thumbnail
                ' column.
                imgtmp = XMEMO.ResizeImage(srcImg, New Size(77, 60), False)
                If srcImg IsNot imgtmp Then srcImg.Dispose()
            End Using

            Dim M2 As New System.IO.MemoryStream
            imgtmp.Save(M2, System.Drawing.Imaging.ImageFormat.Jpeg)

            thumbnail = M2.GetBuffer()
        Catch ex As Exception
            thumbnail = Nothing
        Finally
            If imgtmp IsNot Nothing Then imgtmp.Dispose()
        End Try

        ' The photo is decoded before the transaction starts, so a bad image can only drop the
        ' thumbnail and never rolls back the text.
        Try
            trans1 = conn.BeginTransaction() '트랜잭션 시작
            cmd.Transaction = trans1
            ' Declares five typed parameters and then assigns each one by name. OLE DB binds
            ' parameters by position, so the add order must match the placeholders in the SQL.
            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811488), OleDb.OleDbType.VarChar, 50)
            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811500), OleDb.OleDbType.VarChar, 50)
            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811516), OleDb.OleDbType.VarChar, 255)
            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811530), OleDb.OleDbType.VarChar, 4000)
            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811546), OleDb.OleDbType.Integer)

            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811562)).Value = config.xID
            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811574)).Value = _n금일일자
            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811590)).Value = ""
            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811604)).Value = memoText
            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811620)).Value = autokey
            cmd.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811636)

            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811800), OleDb.OleDbType.VarBinary)
            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811814)).Value = b사진원본
            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811828), OleDb.OleDbType.VarBinary)
            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811844)).Value = thumbnail

            ' For one particular database type, a missing photo is replaced by a one-byte array in
            ' both binary parameters instead of a null.
            If config.XDB = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811860) Then
                If b사진원본 Is Nothing Then
                    Dim buff(0) As Byte
                    buff(0) = CByte(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811870))
                    cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811876)).Value = buff
                    cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811890)).Value = buff
                End If
            End If

            ' Any failure from here to the commit goes to the Catch, which rolls back and shows
            ' the error only when showMessage is True.
            cmd.ExecuteNonQuery() 'select문 이 아니면 사용.
            trans1.Commit() '커밋  
            F덧글갱신(False)
            is저장됨 = True
            Return True
        Catch e As Exception
            trans1.Rollback()
            If showMessage = True Then
                MsgBox(e.Message & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811906))
            End If
            Return False
        Finally
            ' Runs on every exit path, including the early returns inside the Try, so the
            ' connection opened above is always closed.
            conn.Close()
        End Try

    End Function
#End Region

#Region " EVENT - SUB - FUNCTION "
    Private Sub tb발신문자_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tb발신문자.DoubleClick
        aude = True
    End Sub

    ''' <summary>
    ''' Plain Enter sends through auhd. Shift+Enter returns early and leaves the key to the text
    ''' box.
    ''' </summary>
    Private Sub tb발신문자_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tb발신문자.KeyDown
        If e.KeyCode <> Keys.Enter Then Return
        If e.Shift = True Then Return
        bt전송_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Sets the background of the body area from newColor. A non-blank colour stored in config then
    ''' replaces newColor for the grid and for every control after it.
    ''' </summary>
    Private Sub F바닥셋팅색변경(ByVal newColor As Color)
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20564) Then Return
        pn콘트롤탑.BackColor = newColor
        pn콘트롤바틈.BackColor = newColor
        bt대화.BackColor = newColor

        bt본문사진올리기.BackColor = newColor
        bt본문삭제.BackColor = newColor
        bt본문저장.BackColor = newColor
        bt본문추가.BackColor = newColor
        lb본문_종료.BackColor = newColor

        tb본문.BackColor = newColor
        bt덧글보기.BackColor = newColor
        pb사진보기.BackColor = newColor

        pn본문입력부.BackColor = newColor

        Dim _s뷰사용자바탕색 As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811948), "", "")
        ' F컬러변환 gets newColor as a fallback. After this line newColor holds the configured colour,
        ' so pn덧글, bt전송 and lb덧글_종료 follow the grid rather than the body.
        If _s뷰사용자바탕색.Trim.Length > 0 Then newColor = util.F컬러변환(_s뷰사용자바탕색, newColor)
        fpS.DefaultStyle.BackColor = newColor
        fpS.GrayAreaBackColor = newColor : fp.FocusRenderer = New SolidFocusIndicatorRenderer(newColor, 0)

        pn덧글.BackColor = newColor
        bt전송.BackColor = newColor
        lb덧글_종료.BackColor = newColor

    End Sub

    ''' <summary>
    ''' Sets only text colours. The body buttons are left out, unlike the background routine.
    ''' </summary>
    Private Sub F배경글씨색변경(ByVal newColor As Color)
        pn콘트롤탑.ForeColor = newColor
        pn콘트롤바틈.ForeColor = newColor
        bt대화.ForeColor = newColor

        tb본문.ForeColor = newColor
        bt덧글보기.ForeColor = newColor
        pb사진보기.ForeColor = newColor

        pn본문입력부.ForeColor = newColor

        lb본문_종료.ForeColor = newColor
        lb덧글_종료.ForeColor = newColor
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.ValueChanged
        If auei = False Then Return
        ' The track bar value is a percentage, so 80 gives an opacity of 0.8.
        Me.Opacity = TrackBar1.Value / 100
        F변경상태설정(True, False)
    End Sub

    ''' <summary>
    ''' Does nothing while config.x절전모드 is True. Otherwise it starts any queued process once,
    ''' clearing audo, then closes if is창닫기예약 is set.
    ''' </summary>
    Private Sub tm1Sec창닫기_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tm1Sec창닫기.Tick
        If config.x절전모드 = True Then Return
        If auei = True Then
            If audo <> "" Then
                Diagnostics.Process.Start(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811964), audo)
                audo = ""
            End If
        End If
        If is창닫기예약 = True Then
            Close()
        End If
        ' Stopping and starting again resets the timer so the next tick comes a full interval
        ' later.
        tm1Sec창닫기.Stop() : tm1Sec창닫기.Start()
    End Sub

    ''' <summary>
    ''' Passing False resets both change flags and greys out the save button, for example after a
    ''' successful save.
    ''' </summary>
    Private Sub F변경상태설정(ByVal changed As Boolean, Optional ByVal isMainChange As Boolean = True)
        If changed = True Then '화면변화가 있을때
            If isMainChange Then auej = True Else auek = True
            bt본문저장.ForeColor = Color.Red : bt본문저장.Enabled = True
        Else
            auej = False : auek = False
            bt본문저장.ForeColor = Color.Black : bt본문저장.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it is a generic "something changed" handler wired up elsewhere.
    ''' </summary>
    Private Sub aufz(ByVal sender As Object, ByVal e As EventArgs)
        If auei = False Then Return
        F변경상태설정(True, False)
    End Sub

    Private Sub 창크기변경(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20568) Then Return
        ' Setting other forms' WindowState raises their own resize events. The shared config flag
        ' makes those nested calls return at once.
        If auei = False Or config.XMEMO_editNew_Resize이벤트금지 = True Then Return
        Try
            config.XMEMO_editNew_Resize이벤트금지 = True
            Dim dd As Form = sender
            ' Only Minimized and Normal are passed on to the other windows, and Maximized is not.
            Select Case dd.WindowState
                Case FormWindowState.Minimized
                    ' Assumes config.XMEMO_오픈된상태 and config.XMEMO_오픈된Form are index-aligned. Rows
                    ' whose fifth column matches the key are treated as memo windows.
                    For index = 0 To config.XMEMO_오픈된상태.Count - 1

                        If config.XMEMO_오픈된상태(index)(4) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3811992) Then
                            Dim dd2 As XMEMO_editNew
                            dd2 = config.XMEMO_오픈된Form(index)
                            dd2.WindowState = FormWindowState.Minimized
                        End If
                    Next
                Case FormWindowState.Normal
                    For index = 0 To config.XMEMO_오픈된상태.Count - 1

                        If config.XMEMO_오픈된상태(index)(4) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812004) Then
                            Dim dd2 As XMEMO_editNew
                            dd2 = config.XMEMO_오픈된Form(index)
                            dd2.WindowState = FormWindowState.Normal
                        End If
                    Next
            End Select
        Catch e2 As Exception
            util.F에러리포트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812016) & e2.Message, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812074), False)
        Finally
            config.XMEMO_editNew_Resize이벤트금지 = False
        End Try
    End Sub

    Private Sub ctm본문글씨체_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm본문글씨체.Click
        Dim dd As New FontDialog
        If dd.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            tb본문.Font = dd.Font
            F변경상태설정(True, False)
        End If


    End Sub

    ''' <summary>
    ''' Saves the comment font to config and sets aucz instead of changing this window directly.
    ''' </summary>
    Private Sub ctm덧글글씨체_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm덧글글씨체.Click
        Dim dd As New FontDialog
        If dd.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812108), util.F폰트문자열생성(dd.Font))
            aucz = True
        End If
    End Sub

    Private Sub ctm본문_바탕색_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm본문_바탕색.Click
        Dim dd As New ColorDialog
        dd.FullOpen = True '원색바탕전체사용
        dd.AnyColor = True '사용자색깔사용가능
        If dd.ShowDialog = Windows.Forms.DialogResult.OK Then
            F바닥셋팅색변경(dd.Color)
            F변경상태설정(True, False)
        End If
    End Sub

    Private Sub ctm덧글바탕색상_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm덧글바탕색상.Click
        Dim dd As New ColorDialog
        dd.FullOpen = True '원색바탕전체사용
        dd.AnyColor = True '사용자색깔사용가능
        If dd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The colour is stored first, then F바닥셋팅색변경 is applied again with the body's current
            ' colour, so only parts that read the stored setting can change.
            util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812120), util.F컬러문자열생성(dd.Color))
            F바닥셋팅색변경(tb본문.BackColor)
            F변경상태설정(True, False)
        End If
    End Sub

    Private Sub ctm본문_글씨색_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm본문_글씨색.Click

        Dim dd As New ColorDialog
        dd.FullOpen = True '원색바탕전체사용
        dd.AnyColor = True '사용자색깔사용가능
        If dd.ShowDialog = Windows.Forms.DialogResult.OK Then
            F배경글씨색변경(dd.Color)
            F변경상태설정(True, False)
        End If
    End Sub

    ''' <summary>
    ''' DataAdapter.Fill opens and closes the connection itself. Zero rows turns both arrays into
    ''' empty arrays, because the upper bound is -1.
    ''' </summary>
    Private Sub F덧글색상읽기()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(20572) Then Return
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        Dim _sql As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812136)
        Dim dataAdapter As New OleDb.OleDbDataAdapter(_sql, conn)
        Dim dt As New DataTable()
        dataAdapter.Fill(dt)

        Dim _sUserSpace As String = ""

        ReDim a덧글사용자(dt.Rows.Count - 1)
        ReDim a덧글색상(dt.Rows.Count - 1)
        For index = 0 To dt.Rows.Count - 1
            With dt.Rows(index)
                ' Takes the colour text from a fixed-position substring of the column. When it
                ' cannot be converted, the body text colour is used as the fallback.
                _sUserSpace = util.SUBS(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812198))), 16, 15)
                a덧글사용자(index) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812216))
                a덧글색상(index) = util.F컬러변환(_sUserSpace, Me.tb본문.ForeColor)
            End With
        Next
    End Sub

    Private Sub ctm내덧글색상_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm내덧글색상.Click
        Dim dd As New ColorDialog
        dd.FullOpen = True '원색바탕전체사용
        dd.AnyColor = True '사용자색깔사용가능
        If dd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Saves the user's own comment colour for this memo, then F덧글색상읽기 reloads the colour
            ' table so the new colour is shown straight away.
            XMEMO.profile내덧글색상(autokey, dd.Color, Me.tb본문.ForeColor, True)
            F덧글색상읽기()
            aucz = True
        End If
    End Sub

    ''' <summary>
    ''' Layout only. Click handlers and ctm화면고정_Click change Checked, so setting it from code updates the
    ''' layout without marking the memo as changed.
    ''' </summary>
    Private Sub ctm간단한화면_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ctm간단한화면.CheckedChanged
        If ctm간단한화면.Checked Then
            pn콘트롤탑.Visible = False
            pn콘트롤바틈.Visible = False
        Else
            pn콘트롤탑.Visible = True
            pn콘트롤바틈.Visible = True
        End If
    End Sub

    Private Sub ctm간단한화면_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm간단한화면.Click
        ctm간단한화면.Checked = Not ctm간단한화면.Checked
        F변경상태설정(True, False)
    End Sub

    ''' <summary>
    ''' A pinned window has no border or title bar, so the close labels are shown instead. TopMost
    ''' changes here only for a memo with autokey &gt; 0.
    ''' </summary>
    Private Sub ctm화면고정_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ctm화면고정.CheckedChanged
        If ctm화면고정.Checked Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            lb덧글_종료.Visible = True
            lb본문_종료.Visible = True
            If autokey > 0 Then Me.TopMost = True
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            lb덧글_종료.Visible = False
            lb본문_종료.Visible = False
            If autokey > 0 Then Me.TopMost = False
        End If
    End Sub

    Private Sub ctm화면고정_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm화면고정.Click
        ' auhi is checked only when turning pinning on. Turning it off always goes ahead.
        If ctm화면고정.Checked = False Then '고정상태가 아닐대
            If auhi() = False Then Return '사용할수 있는 지 체크
        End If
        ctm화면고정.Checked = Not ctm화면고정.Checked
        ' Pinning turns scrollbars off and compact view on, and these property changes raise ctm스크롤바_CheckedChanged
        ' and ctm간단한화면_CheckedChanged to apply them.
        If ctm화면고정.Checked Then
            ctm스크롤바.Checked = False
            ctm간단한화면.Checked = True
        End If
        Me.TopMost = ctm화면고정.Checked
    End Sub

    Private Sub 종료XToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 종료XToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ctm창최소화_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm창최소화.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Menu save takes the same path as the save button handler, bt본문저장_Click.
    ''' </summary>
    Private Sub 저장ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 저장ToolStripMenuItem.Click
        bt본문저장_Click(sender, e)
    End Sub

    Private Sub ctm스크롤바_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ctm스크롤바.CheckedChanged
        If ctm스크롤바.Checked Then
            tb본문.ScrollBars = RichTextBoxScrollBars.Vertical
        Else
            tb본문.ScrollBars = RichTextBoxScrollBars.None
        End If
    End Sub
    Private Sub ctm스크롤바_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm스크롤바.Click
        ctm스크롤바.Checked = Not ctm스크롤바.Checked
        F변경상태설정(True, False)
    End Sub
    ''' <summary>
    ''' Four menu items share this handler. It removes one marker string from the shared-user list
    ''' with util.STRT, then cuts the result to Length - 1 characters before showing it.
    ''' </summary>
    Private Sub ctm본문_공개사용자표시_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm본문_공개사용자표시.Click, ctm덧글_공개사용자표시.Click, ctm덧글_공개사용자표시2.Click, ctm본문_공개사용자표시2.Click
        If Me.p선택된사용자.Trim.Length = 0 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812226), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812252))
        Else
            Dim _s선택된사용자 As String = Me.p선택된사용자
            _s선택된사용자 = util.STRT(_s선택된사용자, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812270), "")
            _s선택된사용자 = util.SUBS(_s선택된사용자, 1, _s선택된사용자.Length - 1)
            MsgBox(_s선택된사용자, MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3812276))
        End If
    End Sub

#End Region

End Class
