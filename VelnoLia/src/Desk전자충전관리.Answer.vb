Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Elapsed time since inh, recomputed on every tick and used for both the 30-second check and
    ''' the countdown text.
    ''' </summary>
    Dim 경과시간 As TimeSpan
    ''' <summary>
    ''' Previous poll snapshot of idx and emailAddr; F변경확인조회 compares it row by row with ioh, the latest
    ''' poll, and then replaces it with a copy of ioh.
    ''' </summary>
    Dim 이전폴링표 As DataTable
    Dim ioh As DataTable
#End Region

#Region " 실행 "
    ''' <summary>
    ''' Saves the answer (is추가모드 False) or a new question (is추가모드 True), then delivers 답변am by mail or text
    ''' according to 답변at, reloads the list and re-arms auto refresh. The database write and the
    ''' sending are separate steps, so a send happens after the row is stored.
    ''' </summary>
    Private Sub F답변저장전송()
        If Not config.bDEBUG Then
            If Not F접근권한(4008) Then Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim com As OleDbCommand
        Dim conn As New OleDbConnection(HostConnStr)
        conn.Open()
        com = conn.CreateCommand
        ' Keep the order of the Add calls aligned with the placeholder order in both statements
        ' below, since OleDb parameters are matched by position; portal and eMethod come last.
        With com
            .Parameters.Add("@id", OleDbType.VarChar, 50)
            .Parameters.Add("@writer", OleDbType.VarChar, 50)
            .Parameters.Add("@emailAddr", OleDbType.VarChar, 50)
            .Parameters.Add("@subj", OleDbType.VarChar, 3000)
            .Parameters.Add("@content", OleDbType.VarChar, 3000)
            .Parameters.Add("@stCode1", OleDbType.VarChar, 50)
            .Parameters.Add("@stCode2", OleDbType.VarChar, 50)
            .Parameters.Add("@stCode3", OleDbType.VarChar, 50)
            .Parameters.Add("@stCode4", OleDbType.VarChar, 50)
            .Parameters.Add("@mainNo", OleDbType.VarChar, 50)
            .Parameters.Add("@subNo", OleDbType.VarChar, 50)
            .Parameters.Add("@memberNum", OleDbType.VarChar, 50)
            .Parameters.Add("@portal", OleDbType.Integer, 50)
            .Parameters.Add("@eMethod", OleDbType.Integer, 50)
            .Parameters("@id").Value = 질문입력시간
            .Parameters("@writer").Value = 답변자
            .Parameters("@emailAddr").Value = 답변업체
            .Parameters("@subj").Value = iow
            .Parameters("@content").Value = 답변am.Trim
            .Parameters("@stCode1").Value = 질문qid
            .Parameters("@stCode2").Value = 질문업체
            .Parameters("@stCode3").Value = 질문자
            .Parameters("@stCode4").Value = 답변at
            .Parameters("@mainNo").Value = ipb
            .Parameters("@subNo").Value = 답변업체정보
            .Parameters("@memberNum").Value = 요청정보
            .Parameters("@portal").Value = 0 '0 = 질문답변 포털사이트
            .Parameters("@eMethod").Value = 0 '0 = 메일, 1 = 문자발송
        End With
        Try
            If (is추가모드 = False) Then '답변 저장
                ' ansDay is stamped from the server-side date expression StrGetDate, not from the
                ' client clock.
                com.CommandText = "update EMailQuestion set ansDay=(" & StrGetDate & "),id=@id,writer=@writer,emailAddr=@emailAddr,subj=@subj,content=@content,stCode1=@stCode1,stCode2=@stCode2,stCode3=@stCode3,stCode4=@stCode4,mainNo=@mainNo,subNo=@subNo," & _
                    "memberNum=@memberNum where idx=" & CStr(현재주문순번)
                com.ExecuteNonQuery()
            Else '질문 저장
                com.CommandText = "insert into EMailQuestion (id,writer,emailAddr,regDay,subj,content,stCode1,stCode2,stCode3,stCode4,mainNo,subNo,memberNum,portal) " & _
                    "values(@id,@writer,@emailAddr,(" & StrGetDate & "),@subj,@content,@stCode1,@stCode2,@stCode3,@stCode4,@mainNo,@subNo,@memberNum,@portal); SELECT SCOPE_IDENTITY()"
                ' The identity is read in the same batch as the insert, so it stays in scope; the
                ' result is stored in 현재주문순번.
                현재주문순번 = CInt(com.ExecuteScalar())
            End If
        Catch chu As Exception
            ' After an error the connection is closed and the method returns, so nothing is sent
            ' and the list is not reloaded.
            Me.Cursor = Cursors.Arrow : MsgBox(chu.Message) '※필요코드 
            conn.Close() : Return
        End Try
        conn.Close()
        시리얼번호 = 0
        태그값 = 0
        ' Mail goes out only for 답변at "1", an address longer than 3 characters, and a positive drAT
        ' result for "@". Line breaks in 답변am become <br> in the HTML body.
        If 답변at = "1" And 고객이메일정보.Length > 3 And drAT("@", 고객이메일정보, False) > 0 Then
            Dim xcc As String = ""
            If 시리얼번호 > 0 Then
                xcc = xcc & "<div><div><b>" & url_Help(시리얼번호) & "</b></div><div><img src=" & Chr(34) & url_Help_images() & "logo.gif" & Chr(34) & "></div></div>"
            End If
            If 태그값 > 0 Then
                xcc = xcc & "<div><div><b>" & url_Help(태그값) & "</b></div><div><img src=" & Chr(34) & url_Help_images() & "logo.gif" & Chr(34) & "></div></div>"
            End If
            F메일송신("Dr.Net답변", 고객이메일정보, "답변 이메일입니다.", "<div style='font-size:9pt;'>" & STRT(답변am, vbCrLf, "<br>") & xcc, "", False) '유틸파일 안에 존재
        End If
        ' Text goes out only for 답변at "2" with a number of at least 10 characters. Subjects
        ' starting with "SMS: " get the raw answer; other subjects are passed through prtASPACE
        ' with 80 and " ▶ ".
        If 답변at = "2" And 고객휴대전화.Length >= 10 Then
            If drLEFT(iow, 5) = "SMS: " Then
                F공지문자발송({고객휴대전화}, "답변 문자입니다." & vbLf & 답변am, "", "", "답변문자발송", False)
            Else
                ' A red answer box sends only the heading, without the answer text; colors are
                ' compared through their ToString forms.
                If tb답변.ForeColor.ToString = Color.Red.ToString Then
                    F공지문자발송({고객휴대전화}, prtASPACE("답변 문자입니다.", 80, " ▶ "), "", "", "답변문자발송", False)
                Else
                    F공지문자발송({고객휴대전화}, prtASPACE("답변 문자입니다." & vbLf & 답변am, 80, " ▶ "), "", "", "답변문자발송", False)
                End If
            End If
        End If
        F목록새로고침(-1)
        ' Auto refresh resumes only when its checkbox is visible, that is, when F편집모드 last ran with
        ' False.
        ck자동갱신.Checked = ck자동갱신.Visible
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Esc closes the form and marks the key as handled, so no other control receives it.
    ''' </summary>
    Private Sub Desk전자충전관리_KeyDown(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim key As System.Windows.Forms.Keys = b.KeyCode
        If key = Keys.Escape Then
            b.Handled = True
            Me.Close()
        End If
    End Sub
    Private Sub bt새로고침_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt새로고침.Click
        is강제갱신 = True
        F목록새로고침(-1)
        ' Parsed as Checked = (menu.Checked = False) And Visible: auto refresh restarts unless the
        ' "refresh then manual" menu item is ticked. The active row is then scrolled to the
        ' vertical center.
        ck자동갱신.Checked = ctm새로고침후수동갱신.Checked = False And ck자동갱신.Visible
        Dim xrw As Integer = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then Return
        fp.ShowRow(0, xrw, FarPoint.Win.Spread.VerticalPosition.Center)
    End Sub
    ''' <summary>
    ''' One-second tick driving the 30-second poll. It skips a poll under power-saving mode, and it
    ''' consumes a one-shot skip flag by clearing it.
    ''' </summary>
    Private Sub tm1000ms컨트롤_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tm1000ms컨트롤.Tick
        If Not config.bDEBUG Then
            If F접근권한(4012) = False Then Return
        End If
        경과시간 = VB.Now.Subtract(inh)
        If 경과시간.TotalSeconds >= 30 Then
            inh = VB.Now
            If config.x절전모드 Then Return
            If config.x서비스타이머_한번쉬기 Then config.x서비스타이머_한번쉬기 = False : Return
            ' Polls only while auto refresh is visible and checked and the save button is hidden,
            ' so the list is never reloaded under an answer being edited.
            If ck자동갱신.Visible = True AndAlso ck자동갱신.Checked = True And bt저장보내기.Visible = False Then F변경확인조회()
            inh = VB.Now
        End If
        ' While polling is off, inh follows the clock, so the countdown stays at 30 instead of
        ' firing immediately when polling is re-enabled.
        If ck자동갱신.Visible = False Or ck자동갱신.Checked = False Or bt저장보내기.Visible Then inh = VB.Now
        ' Example: 12.4 s elapsed gives CInt(17.6) = 18 shown. At 30.7 s the value is -1, so the
        ' text keeps its last value.
        Dim x As Integer = CInt(30 - 경과시간.TotalSeconds)
        If x >= 0 Then ck자동갱신.Text = ToTIME(x, False)
    End Sub
    ''' <summary>
    ''' Cheap poll that reads only idx and emailAddr of open inquiries, and calls the full reload
    ''' F목록새로고침(-1) only when the set or order changed. A database error leaves 이전폴링표 unchanged and skips
    ''' the reload.
    ''' </summary>
    Private Sub F변경확인조회()
        If Not config.bDEBUG Then
            If F접근권한(4016) = False Then Return
        End If
        Dim i As Integer, xreturn As Boolean
        Dim xsql As String = "select idx,emailAddr from EMailQuestion where stCode2='전자충전관리' and stCode3='답변요청' and stCode4='접수' and replyNum=0 order by idx desc"
        Try
            ioh = QryHome(xsql, True)
        Catch ex As System.Data.OleDb.OleDbException
            Return
        End Try
        If ioh.Rows.Count > 0 OrElse (이전폴링표 IsNot Nothing AndAlso 이전폴링표.Rows.Count > 0) Then
            ' Both tables are sorted by idx descending, so a position-by-position comparison is
            ' enough. For example, [105,104] becoming [106,105,104] differs in count and triggers
            ' a reload.
            If ioh.Rows.Count = 이전폴링표.Rows.Count Then
                For i = 0 To ioh.Rows.Count - 1
                    If ioh.Rows(i)("idx") <> 이전폴링표.Rows(i)("idx") OrElse ioh.Rows(i)("emailAddr") <> 이전폴링표.Rows(i)("emailAddr") Then xreturn = True : Exit For
                Next
            Else
                xreturn = True
            End If
        End If
        이전폴링표 = ioh.Copy
        If xreturn Then F목록새로고침(-1)
    End Sub
    ''' <summary>
    ''' True enters editing: the phrase list is enabled and the refresh controls are hidden, which
    ''' also stops polling in tm1000ms컨트롤_Tick. False makes the text boxes read-only and paints the answer box in
    ''' the configured skin color.
    ''' </summary>
    Private Sub F편집모드(ByVal a As Boolean)
        If Not config.bDEBUG Then
            If F접근권한(4020) = False Then Return
        End If
        cb자주사용.Enabled = a : ck자동갱신.Visible = Not a : bt새로고침.Visible = Not a
        If a = False Then
            With tb질문
                .ReadOnly = True
            End With
            tb답변자.ReadOnly = True : tb답변.ReadOnly = True
        End If
        If a Then
            tb답변.BackColor = Color.White
        Else
            If config.cfgFCOLOR = 0 Then
                tb답변.BackColor = SystemColors.Control
            Else
                tb답변.BackColor = util_Farpoint.YellowSkin.CellBackColor
            End If
        End If
        tb답변자.BackColor = tb답변.BackColor
    End Sub
    Private Sub cb자주사용_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles cb자주사용.SelectedIndexChanged
        If is로드완료 Then
            If cb자주사용.SelectedIndex >= 0 Then
                ' Appends the chosen phrase on a new line and puts the caret at Length - 1.
                tb답변.Text += vbCrLf + cb자주사용.Items(cb자주사용.SelectedIndex)
                tb답변.SelectionStart = tb답변.Text.Length - 1 : tb답변.Focus()
            End If
        End If
    End Sub
    Private Sub dt1_ValueChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles dt1.ValueChanged
        If is로드완료 Then
            F목록새로고침(-1)
        End If
    End Sub
    ''' <summary>
    ''' Opens the WS_ITEM picker on category 110. When an item number greater than 0 is returned and
    ''' the answer box is editable, the item's 구분 text is appended in brackets; the dialog is
    ''' disposed in every case.
    ''' </summary>
    Private Sub ctm단문FAQ_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm단문FAQ.Click
        If Not config.bDEBUG Then
            If Not F접근권한(4024) Then Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim WS As New WS_ITEM("", False)
        WS.Now대분류코드 = 110
        Dim rtn As Integer
        If WS.ShowDialog = DialogResult.OK Then
            rtn = CInt(WS.retArr(0, 0))
            If rtn > 0 Then
                If tb답변.ReadOnly = False Then
                    tb답변.Text &= vbCrLf & "[" & NullToStr(ItemRead("구분", rtn, False, False)) & "]" & vbCrLf
                    tb답변.SelectionStart = tb답변.Text.Length - 1 : tb답변.Focus()
                End If
            End If
        End If
        WS.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub irm(ByVal a As Object, ByVal b As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Copies the active row's 사번, cleaned 업체, 상호 and 현대번호 into config.xMAC복사 slots 0 to 3 and sets
    ''' 현재주문순번 from 고유번호. ㈜ is removed and (농) becomes a double quote.
    ''' </summary>
    Private Sub F업체정보복사(ByVal a As Object, ByVal b As System.EventArgs)
        If Not config.bDEBUG Then
            If Not F접근권한(4028) Then Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim xrw As Integer = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then Me.Cursor = Cursors.Arrow : Return
        Dim x상호 As String = fpS.Cells(xrw, fpS유틸.pos("업체", True, True)).Text
        x상호 = STRT(x상호, "㈜", "")
        x상호 = STRT(x상호, "(농)", Chr(34))
        현재주문순번 = CInt(fpS.Cells(xrw, fpS유틸.pos("고유번호", True, True)).Value)
        config.xMAC복사(0) = fpS.Cells(xrw, fpS유틸.pos("사번", True, True)).Text
        config.xMAC복사(1) = x상호 '업체,가맹점명
        config.xMAC복사(2) = fpS.Cells(xrw, fpS유틸.pos("상호", True, True)).Text
        config.xMAC복사(3) = fpS.Cells(xrw, fpS유틸.pos("현대번호", True, True)).Text
        SIGN(config.xMAC복사(0), 1, "상호 복사", False, False, True)
        config.x상담창_상호검색 = F순상호(config.xMAC복사(0))
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Cleans the asking company name by substituting each listed token with an empty string, then
    ''' opens XBROW modally in "검" mode with that text. "]) " is removed before "]" so that the
    ''' trailing space also goes.
    ''' </summary>
    Private Sub ctm상호검색_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm상호검색.Click
        If Not config.bDEBUG Then
            If F접근권한(4032) = False Then Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim xss As String = tb질문업체.Text
        ' Example: "(학교ABC/DEF]" loses "(학교", then "]", then "/", leaving "ABCDEF".
        xss = STRT(xss, "학교)", "")
        xss = STRT(xss, "(학교", "")
        xss = STRT(xss, "Net.", "")
        xss = STRT(xss, "]) ", "")
        xss = STRT(xss, "]", "")
        xss = STRT(xss, "[", "")
        xss = STRT(xss, "/", "")
        Dim xc As New XBROW
        xc.WORK = "검"
        xc.tb검색.Text = xss
        xc.F검색문자열(xss)
        xc.F조회환경()
        xc.ItemForm()
        xc.DataLoad(False)
        xc.isLoad = True
        xc.ShowDialog()
        xc.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Deletes the active EMailQuestion row after confirmation and reloads. Column 0 of that row
    ''' must be selected first.
    ''' </summary>
    Private Sub ctm삭제_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm삭제.Click
        If Not config.bDEBUG Then
            If F접근권한(4036) = False Then Return
        End If
        Dim xrw As Integer = fpS.ActiveRowIndex
        If fpS.IsSelected(xrw, 0) = False Then SIGN("문자답변을 블럭 선택 후 실행해주세요.", 2, "문자답변 자료 삭제", True, False, True) : Return
        F선택행읽기()
        ' Users other than "a" face limits unless the subject starts with one of the listed
        ' prefixes; 질문입력시간 is overwritten here with the row's 작성일 text.
        If config.xJIGWON <> "a" And drLEFT(iow, 7) <> "goodbye" And drLEFT(iow, 6) <> "se_out" And drLEFT(iow, 6) <> "re_out" And drLEFT(iow, 6) <> "re_ins" Then
            질문입력시간 = fpS.Cells(xrw, fpS유틸.pos("작성일", True, True)).Text
            ' Passes for text entries (답변at "2") or rows written more than 30 days before the
            ' server clock; a non-text row written 29 days earlier is refused.
            If 답변at = "2" Or CTOD(drLEFT(질문입력시간, 10)) < config.x서버시계.AddDays(-30) Then '2 = SMS
            Else
                MsgBox("한달 경과 하지않는 문자입력자료는 삭제하실 수 없습니다.") : Return
            End If
            If fpS.Cells(xrw, fpS유틸.pos("자료", True, True)).Text <> inc Then
                MsgBox("질문,답변 자료는 삭제하실 수 없습니다." & vbLf & "해당 자료를 확인해주세요.") : Return
            End If
        End If
        ' The prompt shows the first 20 characters of the subject, the one-based row number and
        ' the recipient.
        If MsgBox("해당자료가 삭제 됩니다." & vbLf & vbLf & drLEFT(iow, 20), MsgBoxStyle.YesNo, "선택 " & CStr(xrw + 1) & "번째 행" & vbLf & fpS.Cells(xrw, fpS유틸.pos("받는사람", True, True)).Text) = MsgBoxResult.No Then Return
        Dim xidx As Integer = CInt(fpS.Cells(xrw, fpS유틸.pos("고유번호", True, True)).Value)
        Dim xcc As String = "delete from EMailQuestion where idx=" & CStr(xidx)
        Dim xreturn As Boolean = NoneQryHome(xcc, "")
        F목록새로고침(-1)
    End Sub
#End Region

#Region " 모드 "
    ''' <summary>
    ''' Enter in the search box runs F검색실행 with the same sender and arguments.
    ''' </summary>
    Private Sub tb검색_KeyUp(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        If b.KeyCode = Keys.Enter Then F검색실행(a, b)
    End Sub
    ''' <summary>
    ''' Hovering over the question, the answer or the grid restarts the 30-second countdown, so the
    ''' list does not reload while the user is reading.
    ''' </summary>
    Private Sub tb질문_MouseHover(ByVal a As Object, ByVal b As System.EventArgs) Handles tb답변.MouseHover, tb질문.MouseHover, fp.MouseHover
        inh = VB.Now
    End Sub
#End Region

End Class
