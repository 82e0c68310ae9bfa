Imports System.IO.File, System.Text
Imports System.Data.OleDb, System.Data.SqlClient

Imports FarPoint.Win.Spread
Imports System.Windows.Forms.SendKeys
Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' hzm makes the next timer tick focus the form once and clear itself. hzs is set by
    ''' fp_EditChange when a deposit column is typed into. 입금정보저장 returns at once while hzs is False
    ''' and clears it after it writes a matched row.
    ''' </summary>
    Private hzm, hzs As Boolean
    ''' <summary>
    ''' fp_EnterCell writes the entered column index here, and fp_EditModeOn reads it and then puts
    ''' it back to 0.
    ''' </summary>
    Private m_편집열 As Int32 '수정시 셀칼라변경

    ''' <summary>
    ''' iab(0) is passed to GuraeGet and XBROW. Once a postal code is set, iab is cut down to that
    ''' one element.
    ''' </summary>
    Dim iab() As String

#Region " User 작성 코드 "
    ''' <summary>
    ''' The answer is checked for "[d]" first, so it wins over anything in the question. A "[d]" in
    ''' the question alone returns an empty string. An "[e]...[/e]" pair in the question returns the
    ''' required-input message. An empty return means no blocking message.
    ''' </summary>
    Private Function 질문답변검사() As String
        Dim retS As String
        Dim s질문, s답변 As String
        retS = ""
        s질문 = tb질문.Text
        s답변 = tb답변.Text

        If drAT존재(s답변, "[d]") Then
            Return "[d]재생성[/d] 수체크 더이상 진행할수 없음."
        ElseIf drAT존재(s질문, "[d]") Then
            Return ""
        End If
        If drAT존재(s질문, "[a]") Then
            Return "[a]수정요청[/a] 수 체크 더이상 진행할수 없음."
        End If
        If drAT존재(s질문, "[e]", "[/e]") Then
            Return "[e]수정필요[/e] 해당사항 필수 입력값임."
        End If
        If drAT존재(s질문, "") Then
            Return ""
        End If
        If drAT존재(s답변, "") Then
            Return ""
        End If

        Return ""
    End Function
    Private Sub bt입금확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입금확인.Click
        ' The auto-refresh box is unchecked before the click is handed on to F입금매칭실행 with the same
        ' sender and arguments.
        ck자동갱신.Checked = False
        F입금매칭실행(sender, e)
    End Sub
    '------------------------------------------------------------------------------------------
    ' 1초에 한번식 ::: 레코드 읽드갸 필요할시
    '------------------------------------------------------------------------------------------
    Private Sub tm1Sec_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm1Sec.Tick
        Dim ConnHost As OleDbConnection

        ' This one-shot focus runs before the power-saving check, so it happens even in
        ' power-saving mode.
        If hzm Then
            hzm = False
            Me.Focus()
        End If

        ' In power-saving mode, none of the read, refresh or search requests below are checked on
        ' this tick.
        If Config.x절전모드 Then Exit Sub

        If Config.OCommMsgBank.is레코드읽기요청("급하게요청") Then
            Me.Focus()

            '=강제리드
            ConnHost = New OleDbConnection(Config.HostConnStr)
            ConnHost.Open()
            icp(ConnHost)
            ConnHost.Close()
        End If

        If Config.OCommMsgBank.is새로고침요청("급하게요청") Then
            Me.Focus()
            bt새로고침_Click(sender, e)
        End If
        '검색 재설정
        If Config.OCommMsgBank.상호검색_용지메신저용.Trim.Length > 0 Then
            ' The messenger's search text is copied into tb검색. It is then blanked in the bank, so
            ' the next tick does not apply it again.
            tb검색.Text = Config.OCommMsgBank.상호검색_용지메신저용
            Config.OCommMsgBank.상호검색_용지메신저용 = ""
            '=강제리드
            ConnHost = New OleDbConnection(Config.HostConnStr)
            ConnHost.Open()
            ' F주문목록읽기 gets the fresh connection and the fixed argument -4.
            F주문목록읽기(ConnHost, -4)
            ConnHost.Close()
            Me.Focus()
        End If


    End Sub

    Private Sub bt기타메뉴_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt기타메뉴.Click
        ' The menu pops up at the button's top-left corner.
        ctFAQ.Show(bt기타메뉴, New Point(0, 0))
    End Sub

    ''' <summary>
    ''' Writes grid deposit edits back into the FWD1 field of 용지주문고객. One host connection serves the
    ''' whole loop. For each row marked "-" in 입금관리, the stored FWD1 is decoded into ibd. The three
    ''' deposit cells overwrite their fields, and the text is re-encoded and saved.
    ''' </summary>
    Private Sub 입금정보저장(Optional ByVal bs As Boolean = True)
        Dim ConnHost As OleDbConnection
        Dim sSQL As String = ""
        Dim i입금일자 As Int32
        Dim DataAdp As OleDbDataAdapter
        Dim cmdBuild As OleDbCommandBuilder
        Dim TitDataSet As DataTable

        ' fp_LeaveCell and fp_Leave both call this. Checking the flag here keeps a plain cell move
        ' without edits from touching the database.
        If Not hzs Then
            Exit Sub
        End If

        ConnHost = New OleDbConnection(Config.HostConnStr)
        Try
            ConnHost.Open()

            For ir As Int32 = 0 To fpS.RowCount - 1 Step 1

                If fpS.Cells(ir, m_목록열위치.pos("입금관리", True, True)).Text = "-" Then

                    ' The 매체코드 cell text serves as the 입금일자 key. For example, "1203" builds the query
                    ' "Select * From [용지주문고객] Where 입금일자=1203".
                    i입금일자 = fpS.Cells(ir, m_목록열위치.pos("매체코드", True, True)).Text

                    sSQL = "Select * From [용지주문고객] Where 입금일자=" & i입금일자
                    DataAdp = New OleDbDataAdapter(sSQL, ConnHost)
                    ' The command builder makes an UPDATE from this single-table SELECT, so
                    ' DataAdp.Update can write the changed FWD1 back.
                    cmdBuild = New OleDbCommandBuilder(DataAdp)
                    TitDataSet = New DataTable
                    DataAdp.Fill(TitDataSet)

                    ' Only the first matching row is changed. If nothing matches, hzs stays set and
                    ' the next leave event tries again.
                    If TitDataSet.Rows.Count > 0 Then
                        With TitDataSet.Rows(0)

                            iau = NullToStr(.Item("FWD1"))

                            ' Decoding the stored text first means every field not overwritten below
                            ' keeps its stored value in the re-encoded FWD1.
                            ibd.Decoding(iau)
                            ibd.예금주 = fpS.Cells(ir, m_목록열위치.pos("예금주", True, True)).Text
                            ibd.입금일자4자리DOT = fpS.Cells(ir, m_목록열위치.pos("입금일자4자리DOT", True, True)).Text
                            ibd.입금액 = drVAL(fpS.Cells(ir, m_목록열위치.pos("입금액", True, True)).Text, True)
                            .Item("FWD1") = ibd.Encoding()
                            DataAdp.Update(TitDataSet)
                        End With
                        ' The loop does not test hzs, so later "-" rows are still written in the same
                        ' pass. icp runs after each write on the open connection.
                        hzs = False
                        icp(ConnHost)
                    End If

                End If
            Next

        Finally
            ConnHost.Close()
        End Try

    End Sub
    Private Sub fp_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        Dim xColumnIndex, xRowIndex As Int32

        xRowIndex = fpS.ActiveRowIndex
        xColumnIndex = fpS.ActiveColumnIndex

        Select Case xColumnIndex
            ' Typing in any of the three deposit columns blanks that row's 정보구분 cell and marks the
            ' grid as needing a save.
            Case m_목록열위치.pos("예금주", True, True), m_목록열위치.pos("입금일자4자리DOT", True, True), m_목록열위치.pos("입금액", True, True)
                fpS.Cells(xRowIndex, m_목록열위치.pos("정보구분", True, True)).Text = ""
                hzs = True
        End Select
    End Sub

    Private Sub fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        'View에서 한칸씩 오른쪽으로 옮기면애 New Location은 이벤트 프로시져에서 전달받은 arg로 얻지만
        'Old Location은 Enter-Leave순서상 Cell이동후에 발생하므로 알수가 없군??
        m_편집열 = e.Column
        ' Entering any cell turns on edit mode straight away. This raises EditModeOn, which reads
        ' the m_편집열 just set.
        fp.EditMode = True
    End Sub

    Private Sub fp_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
        입금정보저장(True)
    End Sub

    Private Sub fp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.Leave
        입금정보저장(True)
    End Sub

    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        Dim xxx As FarPoint.Win.Spread.CellType.GeneralEditor
        Select Case m_편집열
            ' Only the three deposit columns get the GreenYellow editor and keep the last cursor
            ' position.
            Case m_목록열위치.pos("예금주", True, True), m_목록열위치.pos("입금일자4자리DOT", True, True), m_목록열위치.pos("입금액", True, True)
                xxx = fp.EditingControl
                xxx.BackColor = Color.GreenYellow
                xxx.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.LastCursorPosition '복귀
        End Select
        ' The reset means a later EditModeOn without a fresh EnterCell only matches a deposit
        ' column that sits at index 0.
        m_편집열 = 0

    End Sub
    Private Sub bt용지승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt용지승인.Click

        Dim fRet As Boolean
        Dim i순번 As Int32
        Dim xConnOrder, Conn거래처, Conn기본 As OleDbConnection
        Dim XCmd As OleDbCommand
        Dim s매체방향 As String
        Dim GG As GuraeGet
        Dim ses, sSQL As String
        Dim oleDbDa As OleDbDataAdapter
        Dim xCmdBuilder As OleDbCommandBuilder
        Dim Tit거래처, TitInfo As DataTable
        Dim str주소1, str주소2, str주소3 As String
        Dim xbr As XBROW
        Dim strGuBun As String()


        ' With an empty grid, or a first column not selected in the active row, no branch runs.
        If fpS.RowCount = 0 Then Exit Sub
        Dim ir As Int32 = fpS.ActiveRowIndex
        If Not fpS.IsSelected(ir, 0) Then
            SIGN("", 2, "주문에서 승인시킬 고객을 선택하세요.", True, False, True)
            Exit Sub
        End If

        ' The 거래처 link id from fpAIS cell (4,1) is written before the branch is chosen.
        Dim sID As String = fpAIS.Cells(4, 1).Text   ' 거래처 연결정보
        write거래처정보(sID, "")

        ' The first four characters of the caption pick the branch. For example, "[x]용 발송승인하기"
        ' gives "[x]용" and "[x]량물 발송취소하기" gives "[x]량". The caption "주문발송" matches no branch.
        s매체방향 = drLEFT(bt용지승인.Text, 4)

        If s매체방향 = "[x]용" Then
            xConnOrder = New OleDbConnection(Config.HostConnStr)
            xConnOrder.Open()
            ' When F메시지등록 returns False, the connection is closed and ics is skipped.
            fRet = F메시지등록(xConnOrder)
            If Not fRet Then
                xConnOrder.Close()
                Exit Sub
            End If
            ics(xConnOrder, False)
            xConnOrder.Close()

            Exit Sub
        End If

        If s매체방향 = "[x]량" OrElse s매체방향 = "[x]공" Then

            ' This exact caption opens GuraeGet on the iab(0) record. Any other 량/공 caption
            ' appends a new record first and fills it in.
            If bt용지승인.Text = "[x]공량 처리 = 주문발송이력에 자동기장" Then
                GG = New GuraeGet("[x]용", CInt(iab(0)), 0, 0)

            Else  '전체정보를 모두 기장

                GG = New GuraeGet("[공]량겸용", 0, 0, 0)
                i순번 = GG.DbAppend(read거래처정보(""), "", "", "", "", "", "", 0)

                ' Conn기본 is never opened here, because OleDbDataAdapter.Fill and Update open and
                ' close a closed connection themselves.
                Conn기본 = New OleDbConnection(Config.ConnStr)
                sSQL = "" & i순번
                oleDbDa = New OleDbDataAdapter(sSQL, Conn기본)
                xCmdBuilder = New OleDbCommandBuilder(oleDbDa)
                Tit거래처 = New DataTable
                oleDbDa.Fill(Tit거래처)
                If Tit거래처.Rows.Count > 0 Then
                    With Tit거래처.Rows(0)
                        If read거래처정보("") = read거래처정보("") Then
                            .Item("") = read거래처정보("")
                            .Item("") = read거래처정보("")
                            .Item("") = read거래처정보("")

                            If CallByName(.Item(""), "", CallType.Get) <> "" Then
                                .Item("") = 1
                            End If

                            .Item("") = read거래처정보("")
                            .Item("") = read거래처정보("")
                            .Item("") = read거래처정보("")
                            .Item("") = read거래처정보("")
                            .Item("") = read거래처정보("")

                            If read거래처정보("") <> read거래처정보("") Then
                                .Item("") = "" & read거래처정보("")
                            End If

                        Else
                            .Item("") = read거래처정보("")
                            .Item("") = read거래처정보("")
                            .Item("") = read거래처정보("")

                        End If

                        .Item("") = read거래처정보("")

                    End With
                    oleDbDa.Update(Tit거래처)
                    ' If the lookup finds no row, GG is still the "[공]량겸용" instance made before
                    ' DbAppend.
                    GG = New GuraeGet("[공]량겸용", i순번, 0, 0)
                End If
            End If

            GG.MinimizeBox = False
            GG.ShowDialog()
            If GG.DialogResult = DialogResult.OK Then
                ' Index 0 of cb디엠발송지 copies tb우편번호1, and any other index copies tb우편번호2, into
                ' fpAIS cell (3,2).
                If GG.cb디엠발송지.SelectedIndex = 0 Then
                    fpAIS.Cells(3, 2).Text = GG.tb우편번호1.Text
                Else
                    fpAIS.Cells(3, 2).Text = GG.tb우편번호2.Text
                End If
            End If
            GG.Dispose()

            ' This test runs whether or not the dialog returned OK. Any non-blank postal code in
            ' the cell switches the caption to "주문발송".
            If fpAIS.Cells(3, 2).Text.Trim <> "" Then
                bt용지승인.Text = "주문발송"
                bt용지승인.Enabled = True
                bt용지승인.ForeColor = Color.Green
                iab = New String() {iab(0)}
            End If

            Exit Sub
        End If
        '--------------------------------------------------------------------------------------------
        If s매체방향 = "[품]절" Then
            xbr = New XBROW("[품]절해제", False, iab(0), "")
            ' Cancelling the XBROW dialog ends the click. Otherwise row 0, columns 0 to 2 of
            ' retArr are taken, and a first value such as "0" also stops here.
            If xbr.ShowDialog() <> DialogResult.OK Then xbr.Dispose() : Exit Sub
            strGuBun = New String() {xbr.retArr(0, 0), xbr.retArr(0, 1), xbr.retArr(0, 2)}
            xbr.Dispose()
            If CDbl(strGuBun(0)) <= 0 Then Exit Sub

            Conn거래처 = New OleDbConnection(Config.ConnStr)
            ses = "" & strGuBun(0)
            oleDbDa = New OleDbDataAdapter(ses, Conn거래처)

            TitInfo = New DataTable
            oleDbDa.Fill(TitInfo)

            ' The three values come from the first row the lookup returns and fill 고객명, 매체상호 and
            ' 매체번호.
            str주소1 = TitInfo.Rows(0).Item("")
            str주소2 = TitInfo.Rows(0).Item("")
            str주소3 = TitInfo.Rows(0).Item("")

            xConnOrder = New OleDbConnection(Config.HostConnStr)
            xConnOrder.Open()
            icp(xConnOrder)

            ' Re-decoding iau before setting 고객코드 makes 고객코드 the only field that changes in the
            ' new FWD1 text.
            ibd.Decoding(iau)
            ibd.고객코드 = strGuBun(0)
            iau = ibd.Encoding

            XCmd = xConnOrder.CreateCommand
            ' OleDb fills the "?" placeholders in the order the parameters are added, so the four
            ' AddWithValue calls must keep this order. Their names are not matched.
            XCmd.CommandText = "update [용지주문고객] set" &
                               " ③입금시 고객명 =?" &
                               ",③입금시 매체상호=?" &
                               ",③입금시 매체번호=?" &
                               ",④발송시 FWD1=?" &
                               " where 순번= " & m_작업번호
            XCmd.Parameters.AddWithValue("@고객명", str주소1)
            XCmd.Parameters.AddWithValue("@매체상호", str주소2)
            XCmd.Parameters.AddWithValue("@매체번호", str주소3)
            XCmd.Parameters.AddWithValue("@FWD1", iau)
            XCmd.ExecuteNonQuery()

            icp(xConnOrder)
            xConnOrder.Close()

            Exit Sub
        End If
    End Sub

    Private Sub iek()

        ' The method only acts while the button is enabled and its caption starts with "[x]용".
        ' Once it sets "[x]량물 발송취소하기", later calls return here, and a click takes the 량/공 branch.
        If Not (bt용지승인.Enabled And drLEFT(bt용지승인.Text, 4) = "[x]용") Then Exit Sub

        ' A positive PAPER chooses between the approved and cancel captions by is용지승인여부. Otherwise
        ' the green approve caption is shown.
        If ibd.PAPER > 0 Then
            If ibd.is용지승인여부 Then
                bt용지승인.Text = "[x]용지량물 승인완료"
                bt용지승인.ForeColor = SystemColors.ControlText
            Else
                bt용지승인.Text = "[x]량물 발송취소하기"
                bt용지승인.ForeColor = Color.Blue
            End If
        Else
            bt용지승인.Text = "[x]용 발송승인하기"
            bt용지승인.ForeColor = Color.Green
        End If

        If ibd.is입금여부 Then
            bt매출전표.Enabled = True
            ' A positive dNo shows the sales slip as a reissue. Only on this path can the tax
            ' invoice button be enabled, and it reads "재발행" only when VAT and SEQ are both
            ' positive.
            If ibd.dNo > 0 Then
                bt매출전표.Text = "재발행"
                bt매출전표.ForeColor = SystemColors.ControlText
                If read거래처정보("") <> "" Then
                    bt전자계산서.Enabled = True
                    If ibd.VAT > 0 And ibd.SEQ > 0 Then
                        bt전자계산서.Text = "재발행"
                        bt전자계산서.ForeColor = SystemColors.ControlText
                    Else
                        bt전자계산서.Text = "발행하기"
                    End If
                End If
            Else
                bt매출전표.Text = "발행하기"
                bt매출전표.ForeColor = Color.DeepPink
            End If
        Else
            ' With no deposit, the sales slip button is disabled, and the tax invoice button keeps
            ' its earlier state.
            bt매출전표.ForeColor = SystemColors.ControlText
            bt매출전표.Enabled = False
        End If

        ' This check runs last, so an empty 예금주 disables all four buttons whatever was set above.
        If ibd.예금주 = "" Then
            bt입금선택.Enabled = False
            bt용지승인.Enabled = False
            bt매출전표.Enabled = False
            bt전자계산서.Enabled = False
        End If


    End Sub

    Private Function idz() As String
        ' ian is split twice. Element 1 of the first split is split again, and element 0 of that
        ' result is cleaned by vbCr제거 and STRT, then trimmed.
        Dim 분할1() As String = drSPLIT(ian, "", 2, 1000)
        Dim 분할2() As String = drSPLIT(분할1(1), "", 2, 1000)
        Return STRT(vbCr제거(분할2(0)), "", "").Trim
    End Function

#End Region


End Class
