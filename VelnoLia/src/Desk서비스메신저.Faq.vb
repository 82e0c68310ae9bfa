Imports System.Net
Imports System.Web

Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

    Dim hqf As DataTable, hqg As DataTable
    Dim 이전조회표, 화면조회표, 읽은조회표 As DataTable     '조회 자료: 이전, 화면용 사본, 읽은 자료
    Dim 검색조건절 As String                  '검색 조건절
    Dim 마지막조회시각 As DateTime                '마지막 조회 시각
    Dim hrk() As String
    Dim hrp As COrderMsn

    ''' <summary>
    ''' Fetches the request history into hqg, compares it with the snapshot in hqf, and then always
    ''' replaces the snapshot. The list is reloaded through fn커서(-1) only when something differs.
    ''' For example, 5 old rows against 6 new rows is a change. So is 5 against 5 where one row
    ''' differs in either compared column. An empty fetch leaves bChange False but still stores the
    ''' empty copy.
    ''' </summary>
    Private Sub sub업체의뢰_처리이력()
        If RS(3444) = False Then Exit Sub

        Dim SQL업체의뢰_이력 As String = Q(768494)
        Try
            hqg = UtilWebService.QryHome(SQL업체의뢰_이력, True)
        Catch oledbErr As System.Data.OleDb.OleDbException
            F에러리포트(Q(768710) & oledbErr.Message & Q(768760) & SQL업체의뢰_이력, Q(768766), False)
            ' Leaving here keeps the previous hqf snapshot, so the next successful fetch is
            ' compared against it.
            Exit Sub
        End Try

        Dim bChange As Boolean
        If hqg.Rows.Count > 0 Then
            ' hqf must already hold a table here, since its row count is read whenever the fetch
            ' returns rows.
            If hqg.Rows.Count = hqf.Rows.Count Then
                Dim I As Integer
                For I = 0 To hqg.Rows.Count - 1
                    ' Rows are matched by index, so the same rows in a different order also count
                    ' as a change.
                    If hqg.Rows(I).Item(Q(768800)) <> hqf.Rows(I).Item(Q(768818)) OrElse _
                       hqg.Rows(I).Item(Q(768836)) <> hqf.Rows(I).Item(Q(768844)) Then
                        bChange = True : Exit For
                    End If
                Next
            Else
                bChange = True
            End If
        End If

        ' A copy is kept so that the next fetch assigned to hqg cannot alter the snapshot used for
        ' comparison.
        hqf = hqg.Copy()
        If bChange Then
            fn커서(-1)
        End If
    End Sub
    ''' <summary>
    ''' Posts a job type and the given body, each URL-encoded, as form fields through
    ''' WebClient.UploadValues. The reply bytes are decoded as UTF-8. Any failure, network or
    ''' server, is reported in a message box instead of being thrown.
    ''' </summary>
    Private Sub fsMessage(ByVal msgBody As String)
        If RS(3448) Then Exit Sub

        Dim URL字串 As String = Q(768852)
        Dim 작업구분 As String = Q(768978)
        작업구분 = HttpUtility.UrlEncode(작업구분)
        Dim 메세지内容 As String = HttpUtility.UrlEncode(msgBody)

        ' Using disposes the WebClient even when UploadValues throws.
        Using webService As New System.Net.WebClient()
            Dim values As New System.Collections.Specialized.NameValueCollection()
            values.Add(Q(768992), 작업구분)
            values.Add(Q(769008), 메세지内容)
            Try
                Dim apiResult = webService.UploadValues(URL字串, Q(769020), values)
                Dim enc As New System.Text.UTF8Encoding()
                Dim jSon As String = enc.GetString(apiResult)
                Dim pp As String = ""
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub
    Private Sub sub수정적용事_수정증적()
    End Sub
    ''' <summary>
    ''' Switches the window between an editable state (True) and a view state (False). True enables
    ''' the canned-answer combos, shows the menu shortcut items, hides manual refresh and paints the
    ''' answer white. False makes the three text boxes read-only, shows refresh and takes the answer
    ''' color from config. Passing True never clears ReadOnly.
    ''' </summary>
    Private Sub fs수정적용Btn토글(ByVal bool As Boolean)
        If RS(3452) Then Exit Sub


        cb단답형.Enabled = bool
        cb고정답변.Enabled = bool
        ' The "=" comparisons bind tighter than And. The auto-refresh box is therefore visible
        ' only in the view state and only outside 보조창 mode.
        ck자동갱신.Visible = bool = False And is보조창모드 = False

        bt새로고침.Visible = bool = False

        ctm메뉴바로가기안내1.Visible = bool = True
        ctm메뉴바로가기안내2.Visible = bool = True

        If bool = False Then
            tb질문.ReadOnly = True : tb답변자.ReadOnly = True : tb답변.ReadOnly = True

        End If
        If bool = True Then
            tb답변.BackColor = Color.White
        ElseIf config.cfgFCOLOR = 0 Then
            tb답변.BackColor = SystemColors.Control
        Else
            tb답변.BackColor = YellowSkin.CellBackColor
        End If
        ' The answerer box always mirrors the answer box background chosen above.
        tb답변자.BackColor = tb답변.BackColor
    End Sub
    Private Sub cb단답형_selectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb단답형.SelectedIndexChanged
        ' hpy False suppresses this handler, so filling the combo before hpy is set appends
        ' nothing.
        If hpy = False Then Exit Sub
        If cb단답형.SelectedIndex >= 0 Then
            ' Each selection appends to the existing answer rather than replacing it.
            tb답변.Text &= Q(769032) + cb단답형.Items(cb단답형.SelectedIndex)
            tb답변.SelectionStart = tb답변.Text.Length - 1 : tb답변.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Works in two modes keyed on lb첨부파일. With the label empty it lets the user pick a file to
    ''' attach, only when bt저장 is visible. Otherwise it downloads the stored attachment to FTo,
    ''' copies it to FCheck and offers to open it.
    ''' </summary>
    Private Sub bt첨부파일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt첨부파일.Click
        If RS(3456) Then Exit Sub


        ' is추가모드 False means sub첨부경로 has not run yet, so it runs before the paths below are built.
        If is추가모드 = False Then sub첨부경로()
        Dim FCheck As String, FTo As String, FFrom As String

        ' The remote file name uses hql, which ctmMAC복사_Click sets from the active sheet row.
        Dim Ftp파일 As String = Q(769040) & hql & Q(769050)

        Dim vFolder As New System.IO.DirectoryInfo(Application.StartupPath & Q(769062))

        FFrom = Q(769086)
        FTo = Q(769114)
        FCheck = FFrom & tb질문업체.Text.Trim & Q(769166)

        Dim paraOpenFile As New System.Windows.Forms.OpenFileDialog()
        paraOpenFile.InitialDirectory = FFrom

        '폴더 없으면 만들기 =====================    
        If vFolder.Exists = False Then vFolder.Create()
        Dim myWeb As New WebClient

        If lb첨부파일.Text.Trim = "" Then
            If bt저장.Visible = False Then
                MsgBox(Q(769178))
            Else

                paraOpenFile.Filter = Q(769226) & tb질문업체.Text.Trim & Q(769240) & tb질문업체.Text.Trim & Q(769256)
                ' The label stays disabled while the dialog is open and is re-enabled whichever
                ' way the dialog closes.
                lb평균처리시간라벨.Enabled = False
                If paraOpenFile.ShowDialog = DialogResult.OK Then
                    lb첨부파일.Text = paraOpenFile.FileName
                Else
                    ' Cancelling clears the label, which returns the button to the pick mode on
                    ' the next click.
                    lb첨부파일.Text = ""
                End If
                lb평균처리시간라벨.Enabled = True
                hrd = Q(769268)
            End If
        Else

            Me.Cursor = Cursors.WaitCursor
            Try
                ' Old copies are deleted first because File.Copy without overwrite throws if
                ' FCheck exists. File.Delete raises no error for a missing file.
                System.IO.File.Delete(FTo)
                System.IO.File.Delete(FCheck)

                myWeb.DownloadFile(Q(769290) & Ftp파일, FTo)
                System.IO.File.Copy(FTo, FCheck)
            Catch MyErr As Exception
                MsgBox(MyErr.Message)
            End Try
            Me.Cursor = Cursors.Arrow

            ' The prompt appears even when the download failed, with FCheck as its caption.
            If MsgBox(Q(769374), MsgBoxStyle.YesNo, FCheck) = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start(Q(769412), Q(769440))
            End If
        End If
        myWeb.Dispose()

    End Sub

    Private Sub bt닷넷FAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt닷넷FAQ.Click
        ctm닷넷FAQ_Click(sender, e)
    End Sub

    Private Sub bt닷넷FAQ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt닷넷FAQ2.Click
        ctm닷넷FAQ2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A date change reloads the list through fn커서(-1) once hpy is set.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        If hpy = False Then Exit Sub
        fn커서(-1)
    End Sub

    Private Sub bt상세도움말1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세도움말1.Click
        If RS(3460) Then Exit Sub

        Dim second핸들 As Integer
        ' A positive menu shortcut index on hrp takes precedence over the help number in the
        ' label.
        If hrp.메뉴바로가기1 > 0 Then
            Dim xREF As String = config.F인덱스to메뉴(hrp.메뉴바로가기1)
            MainMenuExcuter(xREF)

            Exit Sub
        End If
        ' The label value picks the target. Zero shows a message, a positive number opens url_Help
        ' for it, and a negative one is made positive and appended to another address. For
        ' example, -42 becomes 42.
        If drVAL(lb상세도움말1.Text, True) = 0 Then MsgBox(Q(769466)) : Exit Sub
        second핸들 = CInt(drVAL(lb상세도움말1.Text, True))
        Dim viewFAQ As New QNAhelp
        If second핸들 > 0 Then
            viewFAQ.url = UtilWebService.url_Help(second핸들)
            viewFAQ.Show()
        Else
            second핸들 = CInt(ABS(second핸들))
            viewFAQ.url = Q(769492) & second핸들
            viewFAQ.Show()
        End If
    End Sub

    Private Sub bt상세도움말2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세도움말2.Click
        If RS(3464) Then Exit Sub

        Dim second핸들 As Integer
        ' Same order as the first help button, using the second shortcut and label.
        If hrp.메뉴바로가기2 > 0 Then
            Dim xREF As String = config.F인덱스to메뉴(hrp.메뉴바로가기2)
            MainMenuExcuter(xREF)
            Exit Sub
        End If
        If drVAL(lb상세도움말2.Text, True) = 0 Then MsgBox(Q(769610)) : Exit Sub
        second핸들 = CInt(drVAL(lb상세도움말2.Text, True))
        Dim viewFAQ As New QNAhelp
        If second핸들 > 0 Then
            viewFAQ.url = UtilWebService.url_Help(second핸들)
            viewFAQ.Show()
        Else
            second핸들 = CInt(ABS(second핸들))
            viewFAQ.url = Q(769636) & second핸들
            viewFAQ.Show()
        End If
    End Sub

    Private Sub ctm단문FAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm단문FAQ.Click
        ' Unlike the other handlers, this one proceeds only when RS(3468) is True.
        If RS(3468) = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim DLG As New WS_ITEM("", False)
        DLG.Now대분류코드 = 110
        lb평균처리시간라벨.Enabled = False
        If DLG.ShowDialog() = DialogResult.OK Then
            ' The first cell of retArr holds the chosen item number; zero or less appends nothing.
            Dim item_seq As Integer = CInt(DLG.retArr(0, 0))
            If item_seq > 0 Then
                ' Text is appended only while the answer is editable, so view mode ignores the
                ' selection.
                If tb답변.ReadOnly = False Then
                    tb답변.Text &= Q(769754) & NullToStr(ItemUT.ItemRead(Q(769762), item_seq, False, False)) & Q(769776)
                    tb답변.SelectionStart = tb답변.Text.Length - 1 : tb답변.Focus()
                End If
            End If
        End If
        lb평균처리시간라벨.Enabled = True
        DLG.Dispose()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm닷넷FAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm닷넷FAQ.Click
        If RS(3472) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim DLG As New DeskFAQ()
        DLG.a메뉴모음 = hrk
        lb평균처리시간라벨.Enabled = False
        ' The help button is hidden while choosing and becomes visible again only on OK. After a
        ' cancel it stays hidden and its label is cleared.
        bt상세도움말1.Visible = False
        If DLG.ShowDialog() = DialogResult.OK Then
            bt상세도움말1.Visible = True
            bt상세도움말1.Text = Q(769788)

            ' The title is appended only when TRA produced a non-empty label from ret_id.
            lb상세도움말1.Text = TRA(DLG.ret_id, Q(769806), Q(769824), -1, -1)
            If lb상세도움말1.Text.Trim <> "" Then
                If tb답변.ReadOnly = False Then
                    tb답변.Text &= Q(769830) & DLG.ret_제목
                End If
            End If
        Else
            lb상세도움말1.Text = ""
        End If
        lb평균처리시간라벨.Enabled = True
        DLG.Dispose()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm닷넷FAQ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm닷넷FAQ2.Click
        If RS(3476) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim DLG As New DeskFAQ()
        DLG.a메뉴모음 = hrk
        lb평균처리시간라벨.Enabled = False
        ' Mirrors ctm닷넷FAQ_Click but fills the second help button and label.
        bt상세도움말2.Visible = False
        If DLG.ShowDialog() = DialogResult.OK Then
            bt상세도움말2.Visible = True
            bt상세도움말2.Text = Q(769858)

            lb상세도움말2.Text = TRA(DLG.ret_id, Q(769876), Q(769894), -1, -1)
            If lb상세도움말2.Text.Trim <> "" Then
                If tb답변.ReadOnly = False Then
                    tb답변.Text &= Q(769900) & DLG.ret_제목
                End If
            End If
        Else
            lb상세도움말2.Text = ""
        End If
        lb평균처리시간라벨.Enabled = True
        DLG.Dispose()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm윈FAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm윈FAQ.Click
        If RS(3480) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim DLG As New DeskWinFaq()

        DLG.a메뉴모음 = hrk

        lb평균처리시간라벨.Enabled = False
        If DLG.ShowDialog() = DialogResult.OK Then
            ' A Windows FAQ choice fills the first label from cid and sets the second through TRA
            ' with 0, so both help targets change together.
            lb상세도움말1.Text = TRA(DLG.cid, Q(769928), Q(769946), -1, -1)
            lb상세도움말2.Text = TRA(0, Q(769952), Q(769970), -1, -1)
            If lb상세도움말1.Text.Trim <> "" Then
                If tb답변.ReadOnly = False Then
                    tb답변.Text &= Q(769976) & DLG.c제목
                End If
            End If
        Else
            ' Cancelling clears both labels, so both help buttons report that no reference is set.
            lb상세도움말1.Text = ""
            lb상세도움말2.Text = ""
        End If
        lb평균처리시간라벨.Enabled = True
        DLG.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cb검색조건_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb검색조건.SelectedIndexChanged
    End Sub
    Private Sub ctmMAC복사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmMAC복사.Click
        If RS(3484) Then Exit Sub

        Dim I As Integer
        ' ActiveRowIndex is read before the row-count check but is used only after it.
        I = fpS.ActiveRowIndex

        If fpS.RowCount = 0 Then Exit Sub

        ' Columns are found by name through hqk.pos, so the sheet column order can change. hql set
        ' here also chooses the file that bt첨부파일_Click downloads.
        hql = CInt(fpS.Cells(I, hqk.pos(Q(769984), True, True)).Value)

        ' The three identifiers are kept in config.xMAC복사 and then passed joined to SIGN.
        config.xMAC복사(0) = fpS.Cells(I, hqk.pos(Q(770002), True, True)).Text
        config.xMAC복사(1) = fpS.Cells(I, hqk.pos(Q(770010), True, True)).Text
        config.xMAC복사(2) = fpS.Cells(I, hqk.pos(Q(770018), True, True)).Text

        SIGN(config.xMAC복사(0) & Q(770028) & config.xMAC복사(1) & Q(770034) & config.xMAC복사(2), 1.5D, Q(770040), True, False, True)
    End Sub
End Class
