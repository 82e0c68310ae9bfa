Option Strict Off
Option Explicit On

Imports VelnoLia.MainUt
Imports System.Data.OleDb
Imports System.IO

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' hyx is compared with the row's 입력자 text in ctm삭제_Click; a restricted user may delete only
    ''' rows whose 입력자 equals it.
    ''' </summary>
    Dim hyx As String
    ''' <summary>
    ''' m_경과시간 holds the time elapsed since m_새로고침시각 and is recomputed on every timer tick.
    ''' </summary>
    Dim m_경과시간 As TimeSpan
    Dim ibp As String


    '위치전역
#Region "Window Action Form(창동작"

    ''' <summary>
    ''' Needs the clicked row to be selected in column 0, which fpS_CellClick arranges. The method
    ''' records m_작업번호 and fills xMAC복사 slots 0 to 3 with 품명, the cleaned 순번, 담당소비자 and 거래처전화번호, in
    ''' that order.
    ''' </summary>
    Private Sub 상호검색(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If fpS.RowCount = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim sMAC As String
        Dim iR As Integer = fpS.ActiveRowIndex

        If fpS.IsSelected(iR, 0) = False Then
            SIGN("제일 첫번째컬럼=상호에서[커서]클릭해주세요!!!", 2, , True, False, True)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        sMAC = fpS.Cells(iR, m_목록열위치.pos("순번", True)).Text
        ' Marker characters are stripped so that slot 1 holds the bare 순번. For example, "》12"
        ' becomes "12".
        sMAC = STRT(sMAC, "》", "")
        sMAC = STRT(sMAC, "↑")


        ' m_작업번호 is set here, so later image and deposit actions follow the row picked last.
        m_작업번호 = fpS.Cells(iR, m_목록열위치.pos("일련번호", True)).Value

        xMAC복사(0) = fpS.Cells(iR, m_목록열위치.pos("품명", True)).Text
        xMAC복사(1) = sMAC
        xMAC복사(2) = fpS.Cells(iR, m_목록열위치.pos("담당소비자", True)).Text
        xMAC복사(3) = fpS.Cells(iR, m_목록열위치.pos("거래처전화번호", True)).Text

        SIGN(xMAC복사(0) & " " & xMAC복사(3), 1, , False, False, True)
        x상담창_상호검색 = F순상호(xMAC복사(0))

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub 질문업체_상호검색(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm상호검색.Click

        Me.Cursor = Cursors.WaitCursor

        Dim sKsrch As String
        sKsrch = tb질문업체.Text

        ' Each tag is removed wherever it occurs in the text. The remaining text is handed to
        ' XBROW both as its tb검색 text and through F검색문자열, before DataLoad runs and before the
        ' dialog is shown modally.
        sKsrch = STRT(sKsrch, "(CTRL)", "")
        sKsrch = STRT(sKsrch, "《IMAGE》", "")
        sKsrch = STRT(sKsrch, "(색상바)", "")
        sKsrch = STRT(sKsrch, "[서비스이력]", "")
        sKsrch = STRT(sKsrch, "예약접수=", "")
        sKsrch = STRT(sKsrch, "Barcode=", "")
        sKsrch = STRT(sKsrch, "占", "")
        Dim F As New XBROW

        F.WORK = 열림폼번호()
        F.tb검색.Text = sKsrch
        F.F검색문자열(sKsrch) : F.F조회환경() : F.ItemForm() : F.DataLoad(False) : F.isLoad = True
        F.ShowDialog()

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Deletes one ms문의 row by 일련번호. The permission checks apply only when xJIGWON is non-empty.
    ''' The connection is closed on every early exit.
    ''' </summary>
    Private Sub ctm삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm삭제.Click
        Dim iR As Integer = fpS.ActiveRowIndex

        If fpS.IsSelected(iR, 0) = False Then
            SIGN("제일 첫번째컬럼=상호에서[커서]클릭해주세요!!!", 2, , True, False, True)
            Exit Sub
        End If
        Dim _iN As Integer
        Dim oConn As OleDbConnection
        Dim oCmd As OleDbCommand
        Dim SQL As String

        oConn = New OleDbConnection(HostConnStr)
        oConn.Open()

        icp(oConn)

        ' An empty xJIGWON skips all restrictions, and so does an ian that starts with one of the
        ' three listed names.
        If xJIGWON <> "" And Not DrLEFT(ian, 7) = "가나다라마" And Not DrLEFT(ian, 6) = "누리상사" And Not DrLEFT(ian, 6) = "바다상사" Then

            iah = fpS.Cells(iR, m_목록열위치.pos("문의내용", True)).Text
            ' The empty Then branch lets the delete continue when iap is "출력완료" or the entry's
            ' leading date is more than 30 days before x서버시계. For example, an entry dated 31 days
            ' back passes, while one dated 29 days back is refused unless it is printed.
            If iap = "출력완료" Or CTOD(DrLEFT(iah, 10)) < x서버시계.AddDays(-30) Then
            Else
                oConn.Close()
                MsgBox("정식삭제는 지원입력 후에 삭제가 가능합니다..." & " 권한관리 문의해 주세요!")
                Exit Sub
            End If

            ' This check runs only after the age rule has passed, so both must hold.
            If fpS.Cells(iR, m_목록열위치.pos("입력자", True)).Text <> hyx Then
                oConn.Close()
                MsgBox("자신이 입력건만 삭제 가능합니다....")
                Exit Sub
            End If
        End If
        ' The title shows the 1-based row position (iR + 1) and the 순번. Answering No closes the
        ' connection and stops.
        If MsgBox("삭제후[취소]불가능," & DrLEFT(ian, 20), vbYesNo, "존재확인 1/30=" & CStr(iR + 1) & " " & fpS.Cells(iR, m_목록열위치.pos("순번", True)).Text) = vbNo Then oConn.Close() : Exit Sub

        _iN = fpS.Cells(iR, m_목록열위치.pos("일련번호", True)).Value

        SQL = "DELETE FROM ms문의 WHERE 일련번호=" & CStr(_iN)
        oCmd = oConn.CreateCommand
        oCmd.CommandText = SQL
        oCmd.ExecuteNonQuery()

        F목록새로고침(oConn, -1)
        oConn.Close()

    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Pressing Enter runs bt검색_Click with the same sender and event arguments.
        If e.KeyCode = Keys.Enter Then bt검색_Click(sender, e)
    End Sub

    Private Sub 답변_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb답변.MouseHover, tb질문.MouseHover, fp.MouseHover


    End Sub

    Private Sub 답변_DEsk_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tb답변.MouseMove, tb질문.MouseMove, fp.MouseMove

        ' Any movement restarts the 30-second countdown, so auto-refresh never fires while the
        ' user is moving the mouse over these controls.
        m_새로고침시각 = Now

    End Sub

#End Region


    Private Sub tm1000ms컨트롤_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm1000ms컨트롤.Tick
        Dim so As String
        ' ibp is read and then cleared on every tick, so a value set between two ticks is acted on
        ' once.
        so = ibp

        If so = "전화거는중ⓑ① 555-0100" Then bt더미.Focus()
        ibp = ""

        m_경과시간 = Now.Subtract(m_새로고침시각)

        ' When 30 seconds have passed, m_새로고침시각 is reset first, so even the early exits below restart
        ' the countdown.
        If m_경과시간.TotalSeconds >= 30 Then
            m_새로고침시각 = Now
            If x절전모드 Then Exit Sub

            ' Typing sets this flag in the TextChanged handlers. The first expiry after an edit
            ' therefore only clears the flag, and a refresh can happen no earlier than the
            ' following expiry.
            If x서비스타이머_한번쉬기 = True Then x서비스타이머_한번쉬기 = False : Exit Sub
            ' F자동새로고침 runs only when auto-refresh is shown and checked and 저장보내기 is hidden.
            If (ck자동갱신.Visible = True AndAlso ck자동갱신.Checked = True) And bt저장보내기.Visible = False Then
                F자동새로고침()
            End If

            m_새로고침시각 = Now
        End If


        ' While auto-refresh is off or 저장보내기 is visible, m_새로고침시각 is pinned to now, so the label stays
        ' at 30 and no refresh triggers.
        If ck자동갱신.Visible = False Or ck자동갱신.Checked = False Or bt저장보내기.Visible = True Then
            m_새로고침시각 = Now
        End If

        Dim iR As Integer
        ' The value is converted to Integer with VB rounding: 12.4 seconds idle gives 17.6, which
        ' becomes 18. Negative results leave the label unchanged.
        iR = 30 - m_경과시간.TotalSeconds
        If iR >= 0 Then ck자동갱신.Text = ToTIME(iR, False)

    End Sub


    Private Sub 선택_문의_GOTFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb답변.GotFocus
        ' Switching the IME to Hangul on focus makes typing in the answer box start in Korean
        ' input.
        tb답변.ImeMode = System.Windows.Forms.ImeMode.Hangul
    End Sub

    ''' <summary>
    ''' Prints the question text through List1, which receives it in p출력내용.
    ''' </summary>
    Private Sub 출력내용_출력(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm용지주문서인쇄.Click

        Dim FO As New List1
        FO.p출력내용 = tb질문.Text
        Dim PD As New PrintDialog
        PD.Document = FO
        FO.Print()

    End Sub

    ''' <summary>
    ''' Reads the chosen file whole and stores it as a binary parameter in the 이미지 column of row
    ''' m_작업번호. Cancelling the dialog does nothing, and any exception is shown as a message.
    ''' </summary>
    Private Sub imgUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgUP.Click

        Dim FileUp As New OpenFileDialog()
        FileUp.InitialDirectory = XDIR
        FileUp.Filter = "BMP변환이미지(*.BMP)|*.BMP|All files (*.*)|*.*"
        If FileUp.ShowDialog() = DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor
            Try
                Dim filePath = FileUp.FileName
                Dim fStream As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim sRead As StreamReader = New StreamReader(fStream)
                Dim byteData() As Byte
                ' The upper bound is Length minus 1, so the array holds exactly Length bytes. A
                ' 1,024-byte file fills indexes 0 to 1023.
                ReDim byteData(fStream.Length - 1)
                fStream.Read(byteData, 0, fStream.Length)
                sRead.Close()

                Using connDB As New OleDbConnection(HostConnStr)
                    connDB.Open()
                    Dim strQuery As String
                    strQuery = "UPDATE ms문의 SET 이미지 = ? WHERE 일련번호=" & m_작업번호

                    Dim cmdExecute As New OleDbCommand(strQuery, connDB)
                    cmdExecute.Parameters.Add("@Image", OleDbType.Binary, byteData.Length).Value = byteData
                    cmdExecute.ExecuteNonQuery()
                    connDB.Close()
                End Using

            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub

            End Try
            Me.Cursor = Cursors.Arrow
            MsgBox("저장완료")
        End If
    End Sub

    ''' <summary>
    ''' Loads the 이미지 value of row m_작업번호 and decodes it as an Image before anything else happens. Data
    ''' that does not decode falls into the Catch and shows its message.
    ''' </summary>
    Private Sub imgDN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgDN.Click

        Try


            Dim connDB As New OleDbConnection(HostConnStr)
            connDB.Open()
            Dim strQuery As String
            strQuery = "Select 이미지 from ms문의 where 일련번호=" & m_작업번호


            Dim cmdExecute As New OleDbCommand(strQuery, connDB)
            Dim imgData As Byte() = TryCast(cmdExecute.ExecuteScalar, Byte())
            connDB.Close()
            Dim img As Image = Nothing
            If imgData Is Nothing Then
                MsgBox("저장된 이미지가 없습니다!")
                Exit Sub
            Else

                Using ms As New System.IO.MemoryStream(imgData, 0, imgData.Length)
                    ms.Write(imgData, 0, imgData.Length)
                    ms.Position = 0
                    img = Image.FromStream(ms, True)
                End Using
            End If

            Dim IMG변환 As String
            ' For m_작업번호 1503 the path is XDIR & "임시작업일정\1503.BMP", and each download for the same
            ' entry overwrites that file.
            IMG변환 = XDIR & "임시작업일정\" & CStr(m_작업번호) & ".BMP"

            System.IO.File.WriteAllBytes(IMG변환, imgData)
            Dim p = New Process()
            p.StartInfo.UseShellExecute = True
            p.StartInfo.FileName = "mspaint.exe"
            p.StartInfo.Arguments = IMG변환
            p.Start()

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub

        End Try

    End Sub

    Private Sub 거래처연결(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F As XBROW
        Dim iR As Integer = fpS.ActiveRowIndex

        ' Only rows whose 문의내용 starts with "《예약접수》" can be linked.
        If fpS.IsSelected(iR, 0) = False Or Not DrLEFT(fpS.Cells(iR, m_목록열위치.pos("문의내용", True)).Text, 6) = "《예약접수》" Then
            SIGN("예약접수 건에서[커서]클릭해주세요!!!", 2, , True, False, True)
            Exit Sub
        End If

        F = New XBROW("거래처", False, "", "")
        If F.ShowDialog() = DialogResult.OK Then
            Dim _iN As Integer
            Dim oCmd As OleDbCommand
            Dim s상호, s전화 As String
            Dim oConn As OleDbConnection
            Dim sRet() As String
            ' Row 0 of retArr holds the picked customer's id, 상호 and a third value. An id of 0 or
            ' less aborts without changing anything.
            sRet = New String() {CStr(F.retArr(0, 0)), CStr(F.retArr(0, 1)), CStr(F.retArr(0, 2))}
            If CDbl(sRet(0)) <= 0 Then Exit Sub

            s상호 = sRet(1)
            s전화 = CStr(DBUtil.GuraeRead("전화번호", CInt(sRet(0)), True, False))
            _iN = fpS.Cells(iR, m_목록열위치.pos("일련번호", True)).Value

            oConn = New OleDbConnection(HostConnStr)
            oConn.Open()
            oCmd = oConn.CreateCommand
            With oCmd
                ' OLE DB binds each ? by position, so the parameters must be added in the order
                ' 상호, then 전화번호.
                .CommandText = "UPDATE ms문의 SET 상호=?, 전화번호=? WHERE 일련번호=" & CStr(_iN)
                .Parameters.AddWithValue("@상호", s상호)
                .Parameters.AddWithValue("@전화번호", s전화)
            End With
            oCmd.ExecuteNonQuery()
            icp(oConn)
            oConn.Close()
        End If
    End Sub

    Private Sub 문자열열_제거(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm새로고침후수동갱신.Click
        ' This only flips the menu item's check mark.
        ctm새로고침후수동갱신.Checked = Not ctm새로고침후수동갱신.Checked
    End Sub

    Private Sub 서비스등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt서비스등록.Click
        상호검색(sender, e)
    End Sub



    Private Sub 답변_DeskaChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb답변.TextChanged

        x서비스타이머_한번쉬기 = True
        Dim s답변글 As String = tb답변.Text
        Dim _iL As Integer = prtLEN(s답변글)
        Dim _iUL As Integer = prtLEN(STRT(s답변글, "[서비스이력]", ""))
        ' The subtraction cancels out, so _iL ends up as the length without the [서비스이력] tags. Ten
        ' is then added to it.
        Dim _iNote As Integer = _iL - _iUL '주석은 제외
        _iL = _iL - _iNote
        _iL = _iL + 10 '[전송시]>>  삭제 후의  내용 붙혀지는 길이

        ' The text turns red only when tb휴대폰 has at least 10 characters and the adjusted length
        ' exceeds 80. For example, 75 characters without tags become 85, which turns the text red.
        If BooIF(tb휴대폰.Text.Length >= 10, True, False) And _iL > 80 Then
            tb답변.ForeColor = Color.Red

        Else

            tb답변.ForeColor = Color.Black


        End If

    End Sub

    Private Sub 입력_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb답변자.TextChanged, tb질문.TextChanged, tb검색.TextChanged
        x서비스타이머_한번쉬기 = True
    End Sub

    Private Sub fpS_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick

        If fpS.RowCount = 0 Then Exit Sub

        Dim iR, sC As Integer
        iR = e.Row
        sC = e.Column

        ' Forcing column 0 of the clicked row to be active and selected makes the IsSelected(iR,
        ' 0) checks in the other handlers pass after any cell click. DoEvents lets the grid
        ' repaint before the work below.
        fpS.SetActiveCell(iR, 0)
        fpS.AddSelection(iR, 0, 1, 1)
        Application.DoEvents()

        Dim _s순번 As String
        Dim _s내용 As String
        _s순번 = fpS.Cells(iR, m_목록열위치.pos("순번", True)).Text
        _s내용 = fpS.Cells(iR, m_목록열위치.pos("문의내용", True)).Text
        Dim oConn As New OleDbConnection(HostConnStr)
        Select Case sC
            Case m_목록열위치.pos("순번", True)

                ck자동갱신.Checked = False

                oConn.Open()

                icp(oConn)

                If _s순번.Trim.Length > 0 Then
                    상호검색(sender, e)
                End If

            ' Clicks in these columns and in 담당소비자 change neither auto-refresh nor the connection.
            Case m_목록열위치.pos("거래처전화", True), m_목록열위치.pos("분류", True), m_목록열위치.pos("상담일자", True), m_목록열위치.pos("입력자", True)
            Case m_목록열위치.pos("담당소비자", True)
            Case Else
                ck자동갱신.Checked = False
                oConn.Open()
                icp(oConn)
        End Select


        ' This check matches the six-character bracketed marker, like the check in
        ' 거래처연결.
        If DrLEFT(fpS.Cells(iR, m_목록열위치.pos("문의내용", True)).Text, 6) = "《예약접수》" Then

            icc(iR)
            If oConn.State <> ConnectionState.Open Then oConn.Open()
            icp(oConn)

        End If

        ' Close is harmless when no branch above opened the connection.
        oConn.Close()

    End Sub

    Private Sub fpS_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles fp.TextTipFetch
    End Sub

    Private Sub 질문_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb답변.MouseHover, tb질문.MouseHover
    End Sub

    Private Sub 계좌조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm계좌조회.Click
        F독립폼관리(New DeskTeltaDex, "", False, False)

        Exit Sub
    End Sub

    ''' <summary>
    ''' Fills config.OCommMsgBank from the row picked last (m_작업번호) and from read거래처정보. It then opens
    ''' DeskTeltaDex after all the fields are set.
    ''' </summary>
    Private Sub KTP계좌조회_자동입력(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm입금검색.Click

        If fpS.RowCount = 0 Then Exit Sub

        Dim iR As Integer = fpS.ActiveRowIndex

        If fpS.IsSelected(iR, 0) = False Then
            SIGN("제일 첫번째컬럼=상호에서[커서]클릭해주세요!!!", 2, , True, False, True)
            Exit Sub
        End If



        config.OCommMsgBank.Which메신저 = "카톡"
        config.OCommMsgBank.autokeyQNA = m_작업번호
        config.OCommMsgBank.계좌검색열_상호 = read거래처정보("상호") & "-" & read거래처정보("담당")
        config.OCommMsgBank.계좌시작일자요청 = read거래처정보("계좌조회시작일")

        config.OCommMsgBank.계좌검색열_품명 = idz()

        F독립폼관리(New DeskTeltaDex, "", False, False)

    End Sub

End Class
