Imports System.Data.OleDb
Imports VelnoLia.MainUt
Imports FarPoint.Win.Spread
Imports VelnoLia.Ett
Imports dzWebClient
Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode flag read by DB_Msn_Save: False updates the answer on the MsnDB row, True inserts a
    ''' MsnMemo row instead; the answer button resets it to False.
    ''' </summary>
    Private hyz As Boolean  '모드변경
    Private hza As Boolean  '내부강제변경 불가질문 answe
    ''' <summary>
    ''' When True, the next Msn_Save sets iap to "Y", which enables the email and text message, and
    ''' then clears this flag so only that one save sends them.
    ''' </summary>
    Private m_답변자동접수 As Boolean '답변자동접수
    ''' <summary>
    ''' The FAQ combo and the date picker handlers ignore changes while this is False.
    ''' </summary>
    Private hzo As Boolean '마우스이동 선택변경
    Private hzr As Boolean
    ''' <summary>
    ''' Snapshot of the status-100 rows from the previous Check_Update, compared row by row with hzy
    ''' to detect list changes.
    ''' </summary>
    Private hzx As DataTable '관련테이블
    Private hzy As DataTable '관련테이블
    ''' <summary>
    ''' Job id of the inquiry being answered, read from the grid; after a memo insert it holds the
    ''' new MsnMemo identity.
    ''' </summary>
    Private m_작업번호 As Integer
    Private iaf As Integer
    Private iag As Integer
    Private iah As String
    Private iaj As String
    Private ial As String
    Private iam As String
    Private ian As String
    Private iao As String
    Private iap As String
    Private iaq As String
    Private iar As String
    Private ias As String
    Private iat As String
    Private iav As String
    Private iay As String
    Private iaz As String
    Private ibc As String
    ''' <summary>
    ''' Column locator: pos maps a column name to its index in fpS, so code keeps working if grid
    ''' columns move.
    ''' </summary>
    Private m_목록열위치 As fp유틸

    Friend WithEvents cb자주사용 As System.Windows.Forms.ComboBox
    Friend WithEvents tb답변자 As System.Windows.Forms.TextBox
    Friend WithEvents tb답변 As System.Windows.Forms.TextBox
    Friend WithEvents tb질문 As System.Windows.Forms.TextBox
    Friend WithEvents bt수정답하기 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents ck자동갱신 As System.Windows.Forms.CheckBox
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ctm새로고침후수동갱신 As System.Windows.Forms.MenuItem
    Friend WithEvents fpAIS As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Takes over the selected inquiry. It checks the current answerer and Coop state, records this
    ''' staff member as answerer and unlocks the answer boxes. It writes the template answer through
    ''' Answer_Save but sends nothing.
    ''' </summary>
    Private Sub bt수정답하기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt수정답하기.Click
        If SecAUTH(RS.Paper) = False Then Return
        If fpS.RowCount = 0 Then Return
        Dim n As Integer
        n = fpS.ActiveRowIndex
        ' The active row must also be selected, so a cursor merely resting on a row does not start
        ' an answer.
        If fpS.IsSelected(n, 0) = False Then
            SIGN(bt수정답하기.Text + " Enter버튼을 누르세요.", 2, "답변", True, False, True)
            Exit Sub
        End If

        Dim mCn As New OleDbConnection(HostConnStr)
        mCn.Open()

        Call Expr_Set(mCn)
        ' The job id comes from the grid, not from a field, so it always matches the row the user
        ' picked.
        m_작업번호 = fpS.Cells(n, m_목록열위치.pos("fld", True, True)).Value
        ' dbid is bound as a parameter while the integer job id is joined into the SQL text.
        Dim Cmd = "SELECT Coop,답변자 FROM MsnDB WHERE dbid=? And Jobid=" & m_작업번호
        Dim dA As New OleDbDataAdapter(Cmd, mCn)
        dA.SelectCommand.Parameters.AddWithValue("@dbid", ibc)
        Dim dT As New DataTable
        Try
            dA.Fill(dT)
        Catch ex As Exception
            mCn.Close()
            Call F에러리포트("[" & Cmd & "]" & vbLf & ex.Message, "에러", False)
            Return
        End Try

        If dT.Rows.Count > 0 Then
            '만약 답변자가 배정되어있다면 이사유자가 우선순위
            iar = xJIGWON명
            Dim Dr1 As DataRow = dT.Rows(0)
            ' Coop "1" is a cooperative question and "2" already has an answer; each asks before
            ' continuing. For "0", the prompt appears only when another answerer already owns the
            ' inquiry.
            If Dr1.Item("Coop") = "1" Then
                '협조질문
                If MsgBox("협조답변을 입력하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then mCn.Close() : Exit Sub
            ElseIf Dr1.Item("Coop") = "0" Then
                '일반답변
                If iar <> Dr1.Item("답변자") Then
                    If MsgBox(Dr1.Item("답변자") + " 님이 본건에 대하여 답변하였습니다." + vbCrLf _
                       + "답변을 다시 입력하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then mCn.Close() : Exit Sub
                End If
            ElseIf Dr1.Item("Coop") = "2" Then
                If MsgBox("기존답변을 입력하시겠습니까?", MsgBoxStyle.YesNo, "알림") = MsgBoxResult.No Then mCn.Close() : Exit Sub
            End If
            tb답변자.Text = iar

            Dim mCmd = mCn.CreateCommand
            ' Stores the new answerer in 답변자p before any answer exists, so the claim is visible to
            ' others at once.
            mCmd.CommandText = "Update MsnDB Set 답변자p=? Where JobId=" & m_작업번호
            mCmd.Parameters.AddWithValue("@답변자", iar)
            mCmd.ExecuteNonQuery()

            ' Marks the grid row locally as done in blue without reloading, so the screen changes
            ' at once.
            fpS.Cells(n, m_목록열위치.pos("상태", True, True)).Text = "완료"
            fpS.Cells(n, m_목록열위치.pos("상태", True, True)).BackColor = Color.Blue
            fpS.Cells(n, m_목록열위치.pos("상태", True, True)).ForeColor = Color.White
            fpS.Cells(n, m_목록열위치.pos("답변자", True, True)).Text = iar
            Dr1 = Nothing
        End If
        tb질문.ReadOnly = True
        tb답변자.ReadOnly = False
        tb답변.ReadOnly = False
        ' Clearing hyz makes the later save an update of this MsnDB row rather than a memo insert.
        hyz = False
        hza = False
        s_fc2(False) '-모드포커스
        ' aLast False writes the template answer to MsnDB only; sending waits for the save button.
        Call Answer_Save(mCn, False)
        mCn.Close()
        tb답변.Focus()
    End Sub
    ''' <summary>
    ''' Replaces the answer box with a fixed template and writes it to MsnDB.답변 for job m_작업번호. It does
    ''' nothing if the answer grid is empty or the answer box is read-only.
    ''' </summary>
    Private Sub Answer_Save(ByVal mCn As OleDbConnection, ByVal aLast As Boolean)
        If SecAUTH(RS.Paper) = False Then Return
        If fpAIS.RowCount = 0 Or tb답변.ReadOnly Then
            Exit Sub
        End If

        ' A non-empty 예금주 on the order selects the bank-deposit wording; otherwise the
        ' pending-deposit wording is used.
        If ibd.예금주 <> "" Then
            iao = "무통장입금시 예금주를 확인 후 입금 바랍니다. 입금확인은 최대 2일 소요 됩니다."
        Else
            iao = "무통장입금 대기시 답변은 다음에서 확인하세요."
        End If

        ' Inquiries whose accumulated text starts with the Naver tag get the phone-consultation
        ' notice put in front of the template.
        If drLEFT(ian, 5) = "[네이버]" Then
            iao = "▶네이버 접수건에 대한 답변은  전화상담 진행시에만 가능합니다." + iao
        End If

        tb답변.Text = iao
        Dim mCmd = mCn.CreateCommand
        mCmd.CommandText = "update MsnDB set 답변=? where JobId=" & m_작업번호
        mCmd.Parameters.AddWithValue("@답변", iao)
        mCmd.ExecuteNonQuery()
        ' The event-style overload opens its own connection, so a second connection is in use
        ' while the caller's is still open.
        If aLast Then Msn_Save(New Object, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Save-and-send button; it owns the connection for the duration of the save.
    ''' </summary>
    Private Sub Msn_Save(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장보내기.Click
        Dim mCn As New OleDbConnection(HostConnStr)
        mCn.Open()
        Call Msn_Save(mCn)
        mCn.Close()
    End Sub

    ''' <summary>
    ''' Both the answerer name and the answer must be non-empty before anything is written; the
    ''' focus moves to the first empty box.
    ''' </summary>
    Private Sub Msn_Save(ByVal mCn As OleDbConnection)
        If SecAUTH(RS.Paper) = False Then Return
        If tb답변자.Text.Trim = "" Then
            MsgBox("답변자 성함을 입력하세요.")
            tb답변자.Focus()
            Exit Sub
        End If
        If tb답변.Text.Trim = "" Then
            MsgBox("답변을 입력하세요.")
            tb답변.Focus()
            Exit Sub
        End If
        iar = tb답변자.Text
        iao = tb답변.Text
        ' Example: with m_답변자동접수 True, iap becomes "Y" and m_답변자동접수 returns to False, so a second save right
        ' after sends nothing.
        If m_답변자동접수 Then
            iap = "Y"
            m_답변자동접수 = False '접수만 처리하거나 포커스이동
        Else
            iap = "N"
        End If
        DB_Msn_Save(mCn)

    End Sub

    Private Sub DB_Msn_Save(ByVal mCn As OleDbConnection)
        '(1)partC 수정-------------------------------------------------------'
        If SecAUTH(RS.Paper) = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim mCmd = mCn.CreateCommand
        ' OLE DB binds the ? markers by position, not by name, so each statement below puts the
        ' parameters it needs in the order of its markers before it runs.
        mCmd.Parameters.Add("@jobid", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@m_id", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@m_name", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@m_script", OleDbType.VarChar, 3000)
        mCmd.Parameters.Add("@m_bigo", OleDbType.VarChar, 3000)
        mCmd.Parameters.Add("@m_hphone", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@m_ophone", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@m_email", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@Coop", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@m_bamount", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@m_pamount", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@m_postn", OleDbType.VarChar, 50)
        mCmd.Parameters.Add("@Qaskill", OleDbType.Integer, 50)
        mCmd.Parameters.Add("@Answr16", OleDbType.Integer, 50)

        '수정임
        mCmd.Parameters.Item("@jobid").Value = iah
        mCmd.Parameters.Item("@m_id").Value = iaq
        mCmd.Parameters.Item("@m_name").Value = iar
        mCmd.Parameters.Item("@m_script").Value = ian   '내용누적
        mCmd.Parameters.Item("@m_bigo").Value = iao.Trim    '입력폼값
        mCmd.Parameters.Item("@m_hphone").Value = iaj
        mCmd.Parameters.Item("@m_ophone").Value = ial
        mCmd.Parameters.Item("@m_email").Value = iam
        mCmd.Parameters.Item("@Coop").Value = iap
        mCmd.Parameters.Item("@m_bamount").Value = ias
        mCmd.Parameters.Item("@m_pamount").Value = iat
        mCmd.Parameters.Item("@m_postn").Value = iav '단문FAQ제목
        '임시값
        mCmd.Parameters.Item("@Qaskill").Value = 0 '질문0,답변1
        mCmd.Parameters.Item("@Answr16").Value = 0  '답변저장인경우 파라미터읽기

        Dim E As Exception

        Try
            ' Answer mode sets status 100 and stamps the write time from StrGetDate in the SQL
            ' text; memo mode inserts a memo and reads its identity into m_작업번호.
            If hyz = False Then
                mCmd.CommandText = "UPDATE MsnDB SET 답변자=?,답변=?,Coop=?,상태=100,COMPANYNAME=?,DBCOOP=?,답변작성시간=" + StrGetDate + " WHERE Jobid=" & m_작업번호
                With mCmd.Parameters
                    Dim 순서 = {.Item("@m_name"), .Item("@m_bigo"), .Item("@Coop"), .Item("@m_email"), .Item("@m_postn")}
                    .Clear() : .AddRange(순서)
                End With
                mCmd.ExecuteNonQuery() '업무메세지내역에 답변달기
            Else
                mCmd.CommandText = "insert into MsnMemo(Msn_ID,작성자,내용,작성시간) values (?,?,?," + StrGetDate + ")"
                With mCmd.Parameters
                    Dim 순서 = {.Item("@jobid"), .Item("@m_name"), .Item("@m_bigo")}
                    .Clear() : .AddRange(순서)
                End With
                mCmd.ExecuteNonQuery()
                mCmd.CommandText = "SELECT @@IDENTITY"
                m_작업번호 = CInt(mCmd.ExecuteScalar())
            End If
        Catch E

            ' A failed write restores the cursor, shows the error and stops before any
            ' notification is sent.
            Me.Cursor = Cursors.Arrow
            MsgBox(E.Message)
            Return
        End Try

        iaf = 0 '접수관련
        iag = 0 '설치쿠폰

        '(5)답변타입 자동접수 및 문자
        Dim brr() As String
        ' The email goes only when iap is "Y", iaz is longer than three characters and drAT
        ' returns a positive value for "^" in it; line breaks in the answer become <br>.
        If iap = "Y" And iaz.Length > 3 And drAT("^", iaz, False) > 0 Then '접수문자
            Dim S1 As String = ""
            If iaf > 0 Then S1 = S1 + " - " + url_Help(iaf) + "<img src=" + url_Help_images() + "></a>"
            If iag > 0 Then S1 = S1 + " - " + url_Help(iag) + "<img src=" + url_Help_images() + "></a>"
            F메일송신("helpdesk@mail.example", iaz, "[답변수신또는필독]질문에대한 답변 입니다.", "<table><tr><td>" + STRT(iao, vbCrLf, "<br>") + S1, "", False)
        End If

        ' A text message needs iap "Y" and a phone value of at least 10 characters.
        If iap = "Y" And iay.Length >= 10 Then
            If drLEFT(ian, 5) = "[네이버]" Then
                brr = {iay}
                F공지문자발송(brr, "[네이버] " + iao, "", "", "Naver", False)
            Else
                ' Red answer text selects the change-order message instead of the answer itself;
                ' both are passed through prtASPACE with a limit of 80.
                If tb답변.ForeColor.ToString = Color.Red.ToString Then
                    brr = {iay}
                    F공지문자발송(brr, prtASPACE("변경접수건입니다.", 80, "ChgOrd"),
                                            "", "", "ChgOrd", False)
                Else
                    brr = {iay}
                    F공지문자발송(brr, prtASPACE("[접수] " + iao, 80, "End"), "", "", "End", False)
                End If

            End If

        End If
        '------------------------------------------------------------------
        '마지막으로 전체 업데이트후
        F목록새로고침(mCn, -1)

        ' Auto-refresh comes back on only where its box is visible, which s_ModeSet allows only
        ' when aRead is False.
        ck자동갱신.Checked = ck자동갱신.Visible
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
    Private Sub bt새로고침_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        ' Sets hzr before the list is reloaded.
        hzr = True
        Dim mCn As New OleDbConnection(HostConnStr)
        mCn.Open()
        Call F목록새로고침(mCn, -1)
        mCn.Close()
        ' Parsed as (menu unchecked) And visible: with the "manual after refresh" menu checked,
        ' auto-refresh stays off.
        ck자동갱신.Checked = ctm새로고침후수동갱신.Checked = False And ck자동갱신.Visible
        Dim pos = fpS.ActiveRowIndex
        ' An empty sheet has no row to scroll to, so it stops here; otherwise the active row
        ' scrolls to the top.
        If fpS.RowCount = 0 Then Exit Sub
        fp.ShowRow(0, pos, VerticalPosition.Top)
    End Sub

    ''' <summary>
    ''' Polls for status-100 inquiries and reloads the list only when their ids or states differ
    ''' from the previous poll, which avoids redrawing on every tick.
    ''' </summary>
    Private Sub Check_Update()
        Dim dA As OleDbDataAdapter
        Dim mCn As OleDbConnection
        Dim Cmd As String
        Dim ea As OleDbException
        Dim i As Integer
        Dim SameFlag As Boolean
        If SecAUTH(RS.Paper) = False Then Exit Sub

        mCn = New OleDbConnection(HostConnStr)
        ' Newest first, so a new inquiry shifts every row and is caught by the positional
        ' comparison.
        Cmd = "SELECT jobid,답변자,Coop,상태 FROM MsnDB WHERE  상태='100' order by 작성시간 desc"
        Try
            mCn.Open()
            dA = New OleDbDataAdapter(Cmd, mCn)
            ' On a database error the poll returns at once, leaving hzx unchanged.
            hzy = New DataTable
            dA.Fill(hzy)
        Catch ea1 As OleDbException
            ea = ea1
            mCn.Close()
            Return
        End Try
        If hzy.Rows.Count > 0 Then
            ' A different row count means a change without comparing rows; SameFlag True means
            ' "reload".
            If hzy.Rows.Count = hzx.Rows.Count Then
                For i = 0 To hzy.Rows.Count - 1
                    If hzy.Rows(i).Item("jobid") <> hzx.Rows(i).Item("jobid") OrElse hzy.Rows(i).Item("상태") <> hzx.Rows(i).Item("상태") Then
                        SameFlag = True
                        Exit For
                    End If
                Next
            Else
                SameFlag = True
            End If
        End If
        ' The copy becomes the baseline for the next poll, even when nothing changed.
        hzx = hzy.Copy
        If SameFlag Then
            Call F목록새로고침(mCn, -1)
        End If
        mCn.Close()
    End Sub
    ''' <summary>
    ''' aRead True enables the FAQ combo and hides refresh controls. aRead False locks all three
    ''' text boxes and shows auto-refresh and refresh.
    ''' </summary>
    Private Sub s_ModeSet(ByVal aRead As Boolean)
        If SecAUTH(RS.Paper) = False Then Exit Sub

        cb자주사용.Enabled = aRead
        ck자동갱신.Visible = (aRead = False)
        bt새로고침.Visible = (aRead = False)

        If aRead = False Then
            tb질문.ReadOnly = True
            tb답변자.ReadOnly = True
            tb답변.ReadOnly = True
        End If
        If aRead Then
            tb답변.BackColor = System.Drawing.Color.White
        Else
            ' The read-only background follows the color setting: 0 uses the system control color,
            ' anything else the grid's yellow skin.
            If cfgFCOLOR = 0 Then
                tb답변.BackColor = System.Drawing.SystemColors.Control
            Else
                tb답변.BackColor = util_Farpoint.YellowSkin.CellBackColor
            End If
        End If
        ' The answerer box always takes the answer box's color.
        tb답변자.BackColor = tb답변.BackColor
    End Sub

    Private Sub cb자주사용_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb자주사용.SelectedIndexChanged
        If hzo = False Then Exit Sub
        If cb자주사용.SelectedIndex >= 0 Then
            ' Appends the chosen FAQ on a new line behind a [FAQ] tag and puts the caret near the
            ' end for further typing.
            tb답변.Text += vbLf + "[FAQ]" + cb자주사용.Items(cb자주사용.SelectedIndex)
            tb답변.SelectionStart = tb답변.Text.Length - 1
            tb답변.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A date change reloads the list for the new date.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        If hzo = False Then Exit Sub
        Dim mCn As New OleDbConnection(HostConnStr)
        mCn.Open()
        Call F목록새로고침(mCn, -1)
        mCn.Close()

    End Sub

    Private Sub ctm단문FAQ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm단문FAQ.Click
        If SecAUTH(RS.Paper) = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim frmDialog = New WS_ITEM("", False)
        ' Category 110 limits the dialog to short-FAQ items.
        frmDialog.Now대분류코드 = 110 '고정코드
        Dim Dr As DialogResult = frmDialog.ShowDialog
        If Dr = Windows.Forms.DialogResult.OK Then
            ' The first cell of the dialog's result holds the chosen item code; zero or less means
            ' nothing was picked.
            Dim DBCodeS As Integer = frmDialog.retArr(0, 0)
            If DBCodeS > 0 Then
                If tb답변.ReadOnly = False Then
                    ' Only the item's title is appended, and only while the answer box is
                    ' editable.
                    tb답변.Text += vbLf + NullToStr(ItemRead("제목", DBCodeS, False, False)) + vbLf
                    tb답변.SelectionStart = tb답변.Text.Length - 1
                    tb답변.Focus()
                End If
            End If
        End If
        ' The dialog is disposed whether or not the user confirmed.
        frmDialog.Dispose()
        Me.Cursor = Cursors.Arrow
        Return
    End Sub

    Private Sub NoAction_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

End Class
