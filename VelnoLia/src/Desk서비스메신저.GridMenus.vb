Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

    Dim hpy As Boolean
    Dim hrc As String

    ''' <summary>
    ''' Grid clicks route by column: the column positions come from hqk.pos with the header name, so
    ''' a moved column still maps to the right branch; every branch except the ignored ones turns
    ''' 자동갱신 off first so a refresh does not overwrite what was just loaded.
    ''' </summary>
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If fpS.RowCount = 0 Then Exit Sub
        Dim r As Integer = e.Row
        Dim c As Integer = e.Column
        Dim s고객번호 As String
        Dim s업체명 As String
        Dim drd As Desk서비스메신저

        ' Selects the clicked row at column 0 and lets DoEvents repaint it before any slow search
        ' or window opening starts below.
        fpS.SetActiveCell(r, 0)
        fpS.AddSelection(r, 0, 1, 1)
        Application.DoEvents()

        s고객번호 = fpS.Cells(r, hqk.pos("고객번호", True, True)).Text
        s업체명 = fpS.Cells(r, hqk.pos("업체명", True, True)).Text

        Select Case c
            ' Last-answer column: load the row into the input area, then register the service only
            ' when the row has a non-blank customer number.
            Case hqk.pos("마지막답변", True, True)
                ck자동갱신.Checked = False
                F입력내용세팅()
                If s고객번호.Trim.Length > 0 Then
                    bt서비스등록_click1(sender, e)
                End If
            Case hqk.pos("업체명", True, True)
                ck자동갱신.Checked = False
                ' Rows with no customer number or marked 구입고객 go to shop-name linking instead of a
                ' search.
                If s고객번호.Trim.Length = 0 Or s고객번호 = "구입고객" Then
                    Call ctm이지팩스_쇼핑몰상호등록_Click(sender, e)
                Else

                    ' Only the main window spawns a search window; a window opened here has
                    ' is보조창모드 True, so clicking 업체명 inside it does nothing more.
                    If is보조창모드 = False Then
                        SIGN(s고객번호, 1, "새로운 새창에서 업체명검색", False, False, True)
                        Application.DoEvents()
                        Me.Cursor = Cursors.WaitCursor


                        config.is보조메신저_창닫기 = False
                        drd = New Desk서비스메신저
                        drd.is보조창모드 = True
                        ' Opens a secondary window preset to search by customer number (mode -2,
                        ' per the existing comment).
                        drd.p초기검색모드 = -2  '업체명
                        drd.tb검색.Text = s고객번호
                        drd.Show()
                        drd.Focus()

                        drd.Cursor = Cursors.Arrow
                        Me.Cursor = Cursors.Arrow
                    End If
                End If
            Case hqk.pos("연락처", True, True)
                ck자동갱신.Checked = False
                ' Contact column: opens a secondary window searching the 업체명 text in mode -3,
                ' regardless of is보조창모드.
                SIGN(s업체명, 1, "새로운 새창에서 팩스ID검색", False, False, True)
                Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor


                config.is보조메신저_창닫기 = False
                drd = New Desk서비스메신저
                drd.is보조창모드 = True
                drd.p초기검색모드 = -3  '팩스ID
                drd.tb검색.Text = s업체명
                drd.Show()
                drd.Focus()

                drd.Cursor = Cursors.Arrow
                Me.Cursor = Cursors.Arrow
            ' Clicks on these columns leave 자동갱신 and the input area as they were.
            Case hqk.pos("경과초", True, True), hqk.pos("자동알림", True, True), hqk.pos("1건이후", True, True)
                '무시
            Case Else
                ck자동갱신.Checked = False
                F입력내용세팅()
        End Select

        ' Runs after the Select for every column, including the ignored ones, so a server-notice
        ' row is cleared and reloaded wherever it is clicked.
        If drLEFT(fpS.Cells(r, hqk.pos("도움말", True, True)).Text, 5) = "#서버알림#" Then
            ck자동갱신.Checked = False
            F알림해제처리(r)
            F입력내용세팅()  '갱신
        End If
    End Sub

    Private Sub fp_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles fp.TextTipFetch

    End Sub

    Private Sub tb답변_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb답변.GotFocus
        tb답변.ImeMode = Windows.Forms.ImeMode.Hangul
    End Sub

    Private Sub ctm서비스현황_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm서비스현황.Click
        Call F독립폼관리(New DeskASstat(config.x서버시계), "", False, False)
    End Sub


    ''' <summary>
    ''' Appends the chosen canned answer to tb답변; hpy False makes the handler a no-op.
    ''' </summary>
    Private Sub cb고정답변_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb고정답변.SelectedIndexChanged

        If hpy = False Then Exit Sub
        If cb고정답변.SelectedIndex < 0 Then Exit Sub

        ' Index 53 and above appends "(item)" followed by an empty "(" ")" block to fill in; lower
        ' indexes put "(item)" on a new line and end with a blank line, e.g. item "A" at index 2
        ' adds CRLF "(A)" CRLF CRLF.
        If cb고정답변.SelectedIndex >= 53 Then
            tb답변.Text += "(" & cb고정답변.Items(cb고정답변.SelectedIndex) & ")" + vbCrLf + "(" & vbCrLf + ")" + vbCrLf
        Else
            tb답변.Text += vbCrLf & "(" & cb고정답변.Items(cb고정답변.SelectedIndex) & ")" + vbCrLf + vbCrLf
        End If

        ' Places the caret one character before the end of the appended text; the text is never
        ' empty here because something was just appended.
        tb답변.SelectionStart = tb답변.Text.Length - 1
        tb답변.Focus()
    End Sub


    Private Sub ctm용지주문서인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm용지주문서인쇄.Click
        Dim li As New List1
        ' The question text is handed to List1 and printed at once through its own Print call.
        li.p출력내용 = tb질문.Text

        Dim pd As PrintDialog = New PrintDialog
        pd.Document = li
        li.Print()
    End Sub

    Private Sub ctm전자인증서만료일검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전자인증서만료일검색.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim t1 As String
        Dim t2 As String
        Dim q As String
        Dim s고객명 As String
        Dim s업체명 As String
        Dim nr As Integer
        Dim r_server As Integer
        Dim ds As DataTable
        Dim cn As System.Data.OleDb.OleDbConnection
        Dim db As System.Data.OleDb.OleDbDataAdapter
        Dim Commandb As System.Data.OleDb.OleDbCommandBuilder

        r_server = fpS.ActiveRowIndex
        s고객명 = fpS.Cells(r_server, hqk.pos("고객명", True, True)).Text
        ' The 연락처 cell is read, not 업체명; t1 takes its text from character 9 for 10 characters and
        ' t2 regroups it 3-2-5 with dashes, e.g. "1234567890" becomes "123-45-67890", which is the
        ' 관리번호 matched below.
        s업체명 = fpS.Cells(r_server, hqk.pos("연락처", True, True)).Text
        t1 = SUBS(s업체명, 9, 10)
        t2 = SUBS(t1, 1, 3) & "-" & SUBS(t1, 4, 2) & "-" & SUBS(t1, 6, 5)

        ' Only contact text that drLEFT reports as starting with the certificate marker is looked
        ' up.
        If drLEFT(s업체명, 7) <> "전자인증서:" Then
            MsgBox("전자인증서만료일이 없습니다")
            Exit Sub
        End If
        cn = New OleDb.OleDbConnection(HostConnStr)
        q = "SELECT * FROM 고객DB WHERE 업체명=? AND 관리번호=?"
        db = New OleDb.OleDbDataAdapter(q, cn)
        ' OleDb binds ? placeholders by position, so the parameters must be added in the order 업체명
        ' then 관리번호.
        db.SelectCommand.Parameters.AddWithValue("@업체명", s고객명)
        db.SelectCommand.Parameters.AddWithValue("@관리번호", t2)
        ' The command builder supplies the UPDATE used by db.Update at the end from the SELECT *
        ' query.
        Commandb = New OleDb.OleDbCommandBuilder(db)
        ds = New DataTable

        Try
            db.Fill(ds)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' The customer row must match both name and dashed number before anything is downloaded.
        If ds.Rows.Count = 0 Then
            MsgBox("불일치", MsgBoxStyle.Critical, t2 + " : " + s고객명)
            Exit Sub
        End If


        ' The old local copy is deleted first, so the Exists check below only succeeds if this
        ' download wrote the file; download errors are swallowed and reported through that check.
        IO.File.Delete(XDIR + "kwear.ref")
        Dim ftp As New k_FTP("ftp.example", "FTP_USER", "FTP_PASSWORD", "/", 1630)
        Try
            ftp.ChangeDirectory(t1)
            ftp.DownloadFile("kwear.ref", XDIR + "kwear.ref", False)
        Catch ex As Exception

        End Try

        If IO.File.Exists(XDIR + "kwear.ref") = False Then
            MsgBox("다운로드되지않음", MsgBoxStyle.Critical, t1 + " : " + s고객명)
            Exit Sub
        End If

        Dim sr As New System.IO.StreamReader(XDIR & "kwear.ref")

        ' The key file is read as two lines: the first is shown in the prompt, the second is the
        ' value compared with and stored into 키등록일.
        Dim F키인증서만료일 = sr.ReadLine()
        Dim F전자인증서만료일 = sr.ReadLine()
        sr.Close()

        Dim msg As String

        ' Equal values mean the record is already current: only a SIGN notice is shown and nothing
        ' is written.
        If NullToStr(ds.Rows(0).Item("키등록일")) = F전자인증서만료일 Then
            SIGN(F전자인증서만료일 & ":new", 2, "키정보", True, False, True)
            Exit Sub
        End If

        msg = t1 & "키정보 업데이트?" & F키인증서만료일 & vbCrLf & vbCrLf & "현재기록된  키인증서만료일:" & NullToStr(ds.Rows(0).Item("키등록일")) & vbCrLf & "신규확인된키인증서만료일:" & F전자인증서만료일
        If MsgBox(msg, MsgBoxStyle.YesNo, "업데이트여부확인") = MsgBoxResult.No Then
            Exit Sub
        End If


        nr = ds.Rows(0).Item("고객번호")
        ' Only 키등록일 is changed in the first matched row, and db.Update writes that single change
        ' back.
        ds.Rows(0).Item("키등록일") = F전자인증서만료일

        Try
            db.Update(ds)
        Catch ex As Exception
            MsgBox("예외상황 발생", MsgBoxStyle.Critical, "전자인증서만료일 업데이트오류")
        End Try


    End Sub

    ''' <summary>
    ''' Stores a chosen JPG as the question attachment of the 서비스DB row whose 고객번호 equals hql,
    ''' replacing any earlier one.
    ''' </summary>
    Private Sub imgUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgUP.Click
        Dim fd As New System.Windows.Forms.OpenFileDialog
        fd.InitialDirectory = XDIR
        fd.Filter = "jpg사진등록(질문확인시 보여집니다)(*.jpg)|*.jpg"

        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor

            Try

                Dim strBookPath = fd.FileName
                Dim blobBinaryData As Byte()
                Dim tbFile As System.IO.FileStream
                Dim sr As System.IO.StreamReader
                tbFile = New System.IO.FileStream(strBookPath, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
                sr = New System.IO.StreamReader(tbFile)
                Try
                    ' ReDim takes the upper bound, so Length - 1 gives an array exactly as long as the
                    ' file.
                    ReDim blobBinaryData(tbFile.Length - 1)
                    tbFile.Read(blobBinaryData, 0, tbFile.Length)
                Finally
                    sr.Close()
                End Try

                ' Insert the blob binary data
                Dim cn As OleDb.OleDbConnection
                cn = New OleDb.OleDbConnection(config.HostConnStr)
                Try
                    cn.Open()
                    Dim sql As String
                    sql = "UPDATE 서비스DB SET 질문첨부파일=@blob WHERE 고객번호=" & hql
                    Dim cmd As New OleDb.OleDbCommand(sql, cn)
                    ' The binary parameter is sized to the file length so the whole byte array is
                    ' sent.
                    cmd.Parameters.Add("@blob", OleDb.OleDbType.Binary, blobBinaryData.Length).Value = blobBinaryData
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try

            Catch ex As Exception

                ' The cursor is reset in both the failure and success paths so the form never
                ' stays in the wait state.
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub

            End Try

            Me.Cursor = Cursors.Arrow
            MsgBox("질문첨부파일등록완료")
        End If
    End Sub

    ''' <summary>
    ''' Reads back the attachment stored by imgUP for the same hql, saves it under XDIR and opens it
    ''' full screen in the Windows image viewer; the label is disabled meanwhile and re-enabled on
    ''' every path, including errors.
    ''' </summary>
    Private Sub imgDN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgDN.Click
        lb평균처리시간라벨.Enabled = False

        Try

            'Connect to the DB
            Dim cn As New OleDb.OleDbConnection(HostConnStr)
            cn.Open()

            ' Get the blob Data
            Dim sql As String
            sql = "SELECT 질문첨부파일 FROM 서비스DB WHERE 고객번호=" & hql
            Dim cmd As New OleDb.OleDbCommand(sql, cn)
            Dim JOUN_FILE() As Byte = TryCast(cmd.ExecuteScalar, Byte())
            cn.Close()

            Dim Image As System.Drawing.Image = Nothing

            ' No matching row or an empty column gives Nothing; Exit Try skips straight to re-enabling the label.
            If JOUN_FILE Is Nothing Then
                MsgBox("첨부파일없음")
                Exit Try
            End If

            Using ms As New System.IO.MemoryStream(JOUN_FILE, 0, JOUN_FILE.Length)
                ms.Write(JOUN_FILE, 0, JOUN_FILE.Length)
                ms.Position = 0
                ' Image.FromStream with validation throws on bytes that are not an image, so the
                ' catch reports it and no file is written or opened.
                Image = System.Drawing.Image.FromStream(ms, True)
            End Using

            ' The file name includes hql, so each customer's attachment gets its own file and a
            ' later view of the same customer overwrites it.
            Dim s사진파일명 = XDIR & "서비스메신저첨부파일_" & hql & ".jpg"
            System.IO.File.WriteAllBytes(s사진파일명, JOUN_FILE)
            Dim p As New System.Diagnostics.Process
            p.StartInfo.UseShellExecute = True
            p.StartInfo.FileName = "rundll32.exe"
            p.StartInfo.Arguments = System.Environment.SystemDirectory & "\shimgvw.dll,ImageView_Fullscreen " & s사진파일명
            p.Start()

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try

        lb평균처리시간라벨.Enabled = True
    End Sub

    ''' <summary>
    ''' Links a customer picked in XBROW to the question in the active row by rewriting its 업체명,
    ''' 관리번호, 고객번호 and 상세 columns in 서비스DB.
    ''' </summary>
    Private Sub ctm이지팩스_쇼핑몰상호등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm이지팩스_쇼핑몰상호등록.Click
        If fpS.RowCount = 0 Then Exit Sub

        lb평균처리시간라벨.Enabled = False
        Dim r_server As Integer

        r_server = fpS.ActiveRowIndex
        Dim s업체명 = fpS.Cells(r_server, hqk.pos("업체명", True, True)).Text

        ' The active row must be selected at column 0 and its 업체명 must begin with 구입고객 or 기타고객;
        ' otherwise the user is told to pick a customer first.
        If fpS.IsSelected(r_server, 0) = False Or (drLEFT(s업체명, 6) <> "구입고객" And drLEFT(s업체명, 5) <> "기타고객") Then
            SIGN("먼저 고객선택해주세요", 2, "이지팩스고객사명 설정", True, False, True)
            lb평균처리시간라벨.Enabled = True
            Exit Sub


        End If

        Dim xA As New XBROW("0고객번호,40고객명,80쇼핑몰상호", False, "", "")

        If xA.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The first picked row of the dialog gives the number, name and shop name in the
            ' column order of the XBROW spec.
            Dim sp() As String = {xA.retArr(0, 0), xA.retArr(0, 1), xA.retArr(0, 2)}
            ' A picked number of zero or less cancels without changing anything.
            If sp(0) <= 0 Then
                lb평균처리시간라벨.Enabled = True
                Exit Sub
            End If
            Dim s상호 As String
            Dim s관리번호 As String
            Dim 고객번호 As String
            Dim it95 As Integer
            Dim b As Boolean
            Dim s As String
            Dim 고객M As COrderMsn
            s상호 = sp(1)
            s관리번호 = GuraeRead("관리번호", sp(0), True, False)
            고객번호 = GuraeRead("고객번호", sp(0), False, False)
            ' The question number is taken before F입력내용세팅 runs so the UPDATE targets the row that
            ' was active when the menu was used.
            it95 = fpS.Cells(r_server, hqk.pos("질문번호", True, True)).Value
            F입력내용세팅()
            고객M = New COrderMsn
            고객M.Decoding(hrc)
            고객M.고객코드 = STRZERO(sp(0), 7)
            ' hrc is decoded, given the picked number formatted by STRZERO to width 7 as 고객코드, and
            ' re-encoded so 상세 carries the new code.
            hrc = 고객M.Encoding()
            s = "UPDATE 서비스DB SET 업체명=?,관리번호=?,고객번호=?,상세=? WHERE 질문번호=?"
            Try
                Using cn As New OleDb.OleDbConnection(config.HostConnStr)
                    cn.Open()
                    Using cmd As New OleDb.OleDbCommand(s, cn)
                        ' If(x, "") turns Nothing into an empty string before binding; parameters
                        ' are added in the same order as the ? marks.
                        cmd.Parameters.AddWithValue("@업체명", If(s상호, ""))
                        cmd.Parameters.AddWithValue("@관리번호", If(s관리번호, ""))
                        cmd.Parameters.AddWithValue("@고객번호", If(고객번호, ""))
                        cmd.Parameters.AddWithValue("@상세", If(hrc, ""))
                        cmd.Parameters.AddWithValue("@질문번호", it95)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
                b = True
            Catch ex As Exception
                b = False
            End Try

            If b = False Then
                MsgBox("예외상황 발생", MsgBoxStyle.Critical, "쇼핑몰상호 업데이트오류")
            End If

            ' Reloads the input area after the update attempt, whether or not it succeeded.
            F입력내용세팅()
        End If

        lb평균처리시간라벨.Enabled = True
    End Sub


    Private Sub ctm새로고침후수동갱신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm새로고침후수동갱신.Click
        ' Only flips the menu check mark; nothing else in this handler reacts to it.
        ctm새로고침후수동갱신.Checked = Not ctm새로고침후수동갱신.Checked
    End Sub

    Private Sub bt서비스등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt서비스등록.Click
        ' Delegates to bt서비스등록_click1, the same routine the grid's last-answer column calls.
        bt서비스등록_click1(sender, e)
    End Sub

    ''' <summary>
    ''' Resets the input area for writing a notice: all question details are blanked, the answer is
    ''' attributed to the current staff member, and only the question and answer boxes stay
    ''' editable.
    ''' </summary>
    Private Sub bt공지쓰기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt공지쓰기.Click
        lb평균처리시간라벨.Enabled = False
        lb상세도움말1.Text = ""
        lb상세도움말2.Text = ""
        lb첨부파일.Text = ""
        tb질문.Text = ""


        hrd = ""
        hqq = ""
        ' Concatenating with "" makes hqt a string even if config.xCPU is not one.
        hqt = "" & config.xCPU
        hqm = 0
        hqn = 0

        bt등급.Text = ""
        bt등급.ForeColor = Color.Red

        lb사용제품.Text = ""
        lb사용제품.ForeColor = Color.Red

        gb입력.Text = ""

        tb질문업체.Text = hqq
        tb질문업체정보.Text = ""
        tb질문.Text = ""
        tb답변.Text = ""

        hqy = config.xJIGWON명
        ' hqv is filled with a fixed masked value instead of customer data.
        hqv = "**********"
        hqz = config.xJIGWON명

        tb답변자.Text = hqz

        tb질문.ReadOnly = False
        tb답변자.ReadOnly = True
        tb답변.ReadOnly = False

        tb질문.Focus()

        ' is추가모드 and is질문수정 are both set before F폼활성화(False) is called, so they are already in place
        ' when that call runs.
        is추가모드 = True
        is질문수정 = True
        F폼활성화(False)

        lb평균처리시간라벨.Enabled = True
    End Sub
End Class
