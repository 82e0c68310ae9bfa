Imports System.Data.OleDb
Imports System.Text
Imports System.Net
Imports System.Net.Sockets

Partial Public Class SMS_kt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key of the customer linked to the current caller, where 0 means none; the context menu, the
    ''' edit and lookup screens and the ledger all refuse to act on 0.
    ''' </summary>
    Dim nCustKey As Integer
    ''' <summary>
    ''' Caller number passed to GuraeGet.F거래처입력 when a customer record is created for an unknown
    ''' caller.
    ''' </summary>
    Dim sTel As String
    ''' <summary>
    ''' Stays False during form setup so that change handlers (the 80-character option and the
    ''' day-count list) do not reload or recalculate before the screen is ready.
    ''' </summary>
    Dim is로드완료 As Boolean
    Dim is안서비스 As Boolean
    ''' <summary>
    ''' Caller-ID text shared by the socket host and client: the host sends it to every peer that
    ''' connects, and the client compares what it receives against it to decide whether to reload
    ''' the call list.
    ''' </summary>
    Dim g_CID_Snapshot_Data As String
    Dim 업체로그인정보 As String
    Dim 업체로그인비밀번호 As String
    ''' <summary>
    ''' True from the moment a grid cell enters edit mode until F수정SAVE has written that edit back.
    ''' </summary>
    Dim B키입력 As Boolean
    ''' <summary>
    ''' Stream that F소켓클라이언트 reads from; it must already be connected, and is소켓연결 set, before that
    ''' method does anything.
    ''' </summary>
    Dim ns클라이언트 As NetworkStream
    Dim is소켓연결 As Boolean
    Dim s호스트 As String

    ''' <summary>
    ''' Turns a call-result code into a description; only codes 1 to 4 are named, and any other
    ''' code, for example 7, falls through to the unknown text with the number appended.
    ''' </summary>
    Public Function F호수신전화결과(ByVal nCallResult As Integer) As String
        '수신전화결과 1:응답, 2: 응답 후에는 전화 끊음, 전화건 사람이 그만둠, 3: 상담원 없음, 전화끊음, 부재중 메시지없음, 4: 사용중 5:폰다운 6: 불법접근 7: 일치하는 코드없음, 8: CID스트링 이상, 30. 소켓내보내기 실패, 40: PORT NO 변환실패, 50: LCS스트링 이상, 60: 일종의 오류
        Select Case nCallResult
            Case 1
                Return "통화가 정상적으로 연결되어 응답된 경우"
            Case 2
                Return "전화가 연결되기 전에 전화건 사람이 포기하고 끊음  "
            Case 3
                Return "사무실에서 전화가 왔으나, 상담원 없이 전화가 끊음."
            Case 4
                Return "사무실에서 통화 중으로 거부됨.  "
            Case Else
                ' The number is appended after an opening bracket that is never closed, so a
                ' result of 9 reads as the unknown text followed by 9.
                Return "알수 없는 경우  (결과번호==>" & nCallResult
        End Select
    End Function
    ''' <summary>
    ''' Explains a login result code: the login-specific codes are matched first, and only then does
    ''' the common table get a chance.
    ''' </summary>
    Public Function F로그인에러반환(ByVal nResult As Integer, Optional ByVal nSebu As Integer = 0, Optional ByVal pWork As String = "") As String
        '0:정상, -100301:아이디 혹은 비밀번호 잘못, -100302:ID 혹은 Password가 너무 짥거나, 최대길이를 넘는경우(영문, 숫자 혼용)
        '-100303:로그인 아이디로 차단 되어 있는 경우 -200102:서비스에 등록되지 않은 사용자 (pSebu==1:지역매체사, pSebu==0:대학원사용자)
        '-210102:사용이 불가한 사용자
        Select Case nResult
            Case 0
                Return "정상"
            Case -100301
                Return "아이디 혹은 비밀번호 잘못"
            Case -100302
                Return "ID 혹은 Password가 너무 짥거나, 최대길이를 넘는경우(영문, 숫자 혼용)"
            Case -100303
                Return "로그인 아이디로 차단 되어 있는 경우"
            Case -200102
                Return "서비스에 등록되지 않은 사용자" & nSebu
            Case -210102
                Return "사용이 불가한 사용자(전화번호, 혹은 아이디 사용불가)"
            Case Else
                ' Any other code from -100401 up to -100101 goes to F공통에러반환; for example -100304
                ' with nSebu 95 returns the slot-length message showing 95 bytes. Codes -100301 to
                ' -100303 never get this far, because the cases above keep their login meanings
                ' even though the common table reads them differently.
                If nResult <= -100101 And nResult >= -100401 Then
                    Return F공통에러반환(nResult, nSebu)
                End If
                Return "알 수 없는 에러 코드 [" & nResult
        End Select
    End Function

    ''' <summary>
    ''' Describes error codes shared by all service calls; nSebu is folded into the text only for
    ''' the message-length and send-count cases, and pWork is not used.
    ''' </summary>
    Public Function F공통에러반환(ByVal nResult As Integer, Optional ByVal nSebu As Integer = 0, Optional ByVal pWork As String = "") As String
        Select Case nResult
            '0:정상, -100101:세션이 끊겨 있습니다.-로그인 해주시기 바랍니다.
            '-100102:비정상적인 접속경로 입니다.(서버패킷, 클라이언트 패킷 암호화 불일치)
            '-100201:API 프로토콜 사용이 불가 아이피 입니다.
            '-100301:클라이언트 버전이 틀립니다.시스템 관리자에게 문의하세요.
            '-100302:서버에 설정된 방화벽 규칙에 허용 IP 가 아닙니다.시스템 관리자에게 문의하세요.
            '-100303:메시지 또는 합이 1 byte 이상입니다. 해당 값의 유무를 확인하세요.
            '-100304:메시지 길이가 slot(90byte) 길이를 초과하였습니다! [ &nSebu & byte]
            '-100401:SMS/URL 발송 건수를 초과하였습니다[ &nSebu & 건]
            Case 0
                Return "정상"
            Case -100101
                Return "세션이 끊겨 있습니다.-로그인 해주시기 바랍니다."
            Case -100102
                Return "비정상적인 접속경로 입니다.(서버패킷, 클라이언트 패킷 암호화 불일치)"
            Case -100201
                Return "API 프로토콜 사용이 불가 아이피 입니다.  " & vbCrLf
            Case -100301
                Return "클라이언트 버전이 틀립니다.  시스템 관리자에게 문의하세요."
            Case -100302
                Return "서버에 설정된 방화벽 규칙에 허용 IP 가 아닙니다. 시스템 관리자에게 문의하세요."
            Case -100303
                Return "메시지 또는 합이 1 byte 이상입니다. 해당 값의 유무를 확인하세요."
            Case -100304
                Return "메시지 길이가 (" & nSebu & "byte), slot(90byte) 길이를 초과, -80Byte초과시 비할인입니다."
            Case -100401
                Return "SMS/URL 발송 건수를 초과하였습니다! (" & nSebu & "건많음, 등록앱 IP 수를 많게 하면 바로 해결됨"
            Case Else
                Return "알것없는 코드문제"
        End Select
    End Function

    Private Sub bt메뉴_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt메뉴.Click
        ' Opens the context menu at a small offset inside the button; ContextMenu1_Popup enables
        ' or disables its items first.
        ContextMenu1.Show(bt메뉴, New Point(15, 15))
    End Sub

    Private Sub ctm수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm수정.Click
        If nCustKey = 0 Then Exit Sub
        Dim oFrm As Form
        ' Opens the customer screen for the linked key in "SMS" mode as a modal dialog.
        oFrm = MainUt.F거래처화면("SMS", nCustKey, 0, 0)
        oFrm.MinimizeBox = False
        oFrm.ShowDialog()
    End Sub

    Private Sub ctm추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm추가.Click
        ' Stops early when util.is데모용량범위내 rejects adding a temporary customer.
        If Not util.is데모용량범위내("신규거래처임시추가", "") Then Exit Sub
        Dim o As Object = New GuraeGet("SMS_kt 자동고객정보입력", 0, 0, 0)

        ' Creates the customer record straight away from the caller's number, and a positive key
        ' means the insert worked.
        nCustKey = o.F거래처입력("", sTel)

        If nCustKey > 0 Then
            '수정으로 변환
            o = MainUt.F거래처화면("SMS", nCustKey, 0, 0)
            o.is이미열려있는화면 = False
            o.ShowDialog()
            If o.DialogResult = Windows.Forms.DialogResult.OK Then
                o.F입력완료()
                ' On OK the entry is finalized and the whole call list is reloaded, so
                ' the new name shows against the call.
                CID읽기DB()
            Else
                '취소로 돌아간경우
                Dim y1 As New OleDbConnection(config.ConnStr)
                y1.Open()
                Dim c As OleDbCommand = y1.CreateCommand
                ' On cancel the record inserted above is deleted again and the key reset, so
                ' abandoning the dialog leaves no half-filled customer behind.
                c.CommandText = "DELETE FROM Client_INFO where nAutoKey = " & nCustKey
                c.ExecuteNonQuery()
                y1.Close()

                nCustKey = 0
            End If
        End If
    End Sub

    Private Sub ctm조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm조회.Click
        If nCustKey = 0 Then Exit Sub
        Dim oFrm As Form
        oFrm = MainUt.F거래처화면("SMS", nCustKey, 0, 0)
        oFrm.MinimizeBox = False
        oFrm.ShowDialog()
    End Sub

    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        ' All customer-related items depend on a linked customer, so they are greyed out together
        ' whenever nCustKey is 0.
        If nCustKey = 0 Then
            ctm조회.Enabled = False
            ctm수정.Enabled = False
            ctm거래처원장.Enabled = False
            ctm매출입력.Enabled = False
            ctm주문입력.Enabled = False
        Else
            ctm조회.Enabled = True
            ctm수정.Enabled = True
            ctm거래처원장.Enabled = True
            ctm매출입력.Enabled = True
            ctm주문입력.Enabled = True
        End If
    End Sub

    Private Sub ctm거래처원장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처원장.Click
        If nCustKey = 0 Then Exit Sub
        Dim o As New GURMAN
        o.mCust = nCustKey
        o.MinimizeBox = False
        o.ShowDialog()
    End Sub

    Private Sub ctm매출입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm매출입력.Click
        Dim o As Form
        ' Reuses an open sales sheet whose key combines a title with ILUTIL.aComKind원본(2), and
        ' builds a new TIOSHEET for this customer only when none is open.
        o = menuGO.F폼존재("TIOSHEET", "판매일보" & ILUTIL.aComKind원본(2) & "")
        If o Is Nothing Then
            o = New TIOSHEET(3, Me.nCustKey)
        End If
        ' When the QIDDLE "환경" setting is 0 the sheet opens inside the main MDI window; otherwise
        ' it stays a free-standing window.
        If util.cfg숫자("QIDDLE", "환경", "") = 0 Then
            o.MdiParent = config.n메인폼 '간단한 창이 나오도록 하는 것이 나을 듯
        End If
        o.WindowState = FormWindowState.Normal
        o.Show()
        o.Focus()
    End Sub

    Private Sub ctm주문입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm주문입력.Click
        Dim o As Form
        ' Works like the sales entry above, but looks up the sheet keyed with aComKind원본(7) and
        ' creates TIOSHEET with 8.
        o = menuGO.F폼존재("TIOSHEET", "매입창" & ILUTIL.aComKind원본(7) & "")
        If o Is Nothing Then
            o = New TIOSHEET(8, Me.nCustKey)
        End If
        If util.cfg숫자("QIDDLE", "환경", "") = 0 Then
            o.MdiParent = config.n메인폼 '간단한 창이 나오도록 하는 것이 나을 듯
        End If
        o.WindowState = FormWindowState.Normal
        o.Show()
        o.Focus()
    End Sub

    Public Sub F소켓호스트()
        Try
            ' Listens on port 8000 at the first address that s호스트 resolves to.
            Dim host As IPAddress = Dns.Resolve(s호스트).AddressList(0)
            Dim listener As New TcpListener(host, 8000)
            listener.Start()

            ' This loop has no exit apart from an exception, so the calling thread is blocked for
            ' as long as the host runs.
            While True
                AddUserMsg("Waiting for a connection... @ " & host.ToString)
                ' Each peer is served once: it gets the current snapshot in the system default
                ' encoding, and then both the stream and the socket are closed.
                Dim socket As Socket = listener.AcceptSocket()
                Dim ns As NetworkStream = New NetworkStream(socket)
                Try
                    Dim byt_Data As Byte()
                    byt_Data = System.Text.Encoding.Default.GetBytes(g_CID_Snapshot_Data)
                    ns.Write(byt_Data, 0, byt_Data.Length)
                    ns.Flush()
                    AddUserMsg("SocketHost Sent = " & g_CID_Snapshot_Data)
                Catch ioEx As System.IO.IOException
                    AddUserMsg("SocketHost Send Failed " & ioEx.Message)
                Finally
                    ns.Close()
                    socket.Close()
                End Try
            End While
        Catch ex As SocketException
            ' 10048 is the Winsock "address already in use" code, raised when a second host tries
            ' to take port 8000 on this machine; other socket errors end the host with their
            ' error code logged.
            If ex.ErrorCode = 10048 Then
                AddUserMsg("소켓은 한번만 물릴 수 있습니다.")
            Else
                AddUserMsg("SocketHost Close " & ex.ErrorCode)
            End If
        End Try
    End Sub

    '클라이언트 시작
    Public Sub F소켓클라이언트()
        ' Does nothing until a connection has been marked as open.
        If Not is소켓연결 Then Exit Sub

        Dim Replay As String = ""
        Try
            AddUserMsg("Waiting for a SOCKET-CLIENT connection... ")

            ' Reads until the host closes the stream and decodes the bytes read with the same
            ' default encoding the host used.
            Dim msRead As New System.IO.MemoryStream()
            ns클라이언트.CopyTo(msRead)
            Replay = System.Text.Encoding.Default.GetString(msRead.ToArray())
            AddUserMsg("SocketClient Received = " & Replay & "->ascii:")
            ' Only a change in the received text triggers a reload of the call list; the new text
            ' then becomes the stored snapshot, so an identical later broadcast is ignored.
            If Replay <> g_CID_Snapshot_Data Then
                CID읽기DB()
                g_CID_Snapshot_Data = Replay
            End If
        Catch ex As SocketException
            ' 10061 is the Winsock "connection refused" code; both branches only log the message.
            If ex.ErrorCode = 10061 Then
                AddUserMsg("Ready1 Server Connection Close")
            Else
                AddUserMsg("Ready2 Server Connection Close " & ex.ErrorCode)
            End If
        End Try
    End Sub

    Private Sub ctm예비용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm예비용.Click
        If util.F서비스모드() Then
            Me.Size = New Size(1000, 700)
        End If
    End Sub

    Private Sub bt재로그인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt재로그인.Click
        ' When util.drAT finds the stored login info inside the login-state text, the user is told
        ' they are already logged in and no dialog is shown.
        If util.drAT("업체로그인정보", txtLoginStateText.Text, False) > 0 Then
            util.SIGN("프로그램입장.", 2, "이미 로그인되어 있습니다", True, False, True)
            Return
        End If

        Dim sms로그인창 As New SMSlogin
        ' The login dialog receives the same service flag that this form holds.
        sms로그인창.is안서비스 = is안서비스
        sms로그인창.ShowDialog()

        If sms로그인창.DialogResult = Windows.Forms.DialogResult.OK Then
            '멤버변수에 설정
            Me.업체로그인정보 = sms로그인창.pAnn전화번호
            Me.업체로그인비밀번호 = sms로그인창.pAnn패스워드

            F인증()
        End If
    End Sub

    ''' <summary>
    ''' Turns all the messaging inputs on or off as a single group.
    ''' </summary>
    Private Sub ambz(ByVal isOn As Boolean)
        tb전달내용.Enabled = isOn
        bt다시쓰기.Enabled = isOn
        bt1건미리보기.Enabled = isOn
        ck80자초과복수전송.Enabled = isOn
        tb휴대폰번호.Enabled = isOn
        tb발신전화콜백.Enabled = isOn
        bt송신.Enabled = isOn
        bt문자일괄발송.Enabled = isOn
        bt번호추가.Enabled = isOn
    End Sub

    ''' <summary>
    ''' Turns all the caller-ID controls, including the call grid, on or off as a single group.
    ''' </summary>
    Public Sub CIDOnOff(ByVal isOn As Boolean)
        bt위치코드1.Enabled = isOn
        cb위치1.Enabled = isOn
        bt전화1.Enabled = isOn
        tb전화걸기1.Enabled = isOn
        bt거래표입력.Enabled = isOn
        bt발신자정보초기화.Enabled = isOn
        ctm자동갱신.Enabled = isOn
        bt전화2.Enabled = isOn
        tb전화걸기2.Enabled = isOn
        bt주문서입력.Enabled = isOn
        FpItem.Enabled = isOn
    End Sub

    Private Sub ck80자초과복수전송_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck80자초과복수전송.CheckedChanged
        If Not is로드완료 Then Exit Sub
        ' Re-runs the message box's Leave handling so the text is rechecked under the new setting,
        ' but only after loading has finished.
        전달내용_TextChanged(sender, e)
    End Sub

    Private Sub bt다시쓰기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다시쓰기.Click
        tb전달내용.Text = ""
        tb전달내용.Focus()

    End Sub

    Private Sub ctm메시지숨기기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm메시지숨기기.Click
        ctm메시지숨기기.Checked = Not ctm메시지숨기기.Checked
    End Sub

    Private Sub ctm자동갱신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm자동갱신.Click
        ctm자동갱신.Checked = Not ctm자동갱신.Checked
    End Sub

    ''' <summary>
    ''' Changing the number of days reloads the call list once the form has finished loading.
    ''' </summary>
    Private Sub cb읽을날짜수_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb읽을날짜수.SelectedIndexChanged
        If Not is로드완료 Then Exit Sub
        CID읽기DB()
    End Sub

    Private Sub lstitem_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.EditModeOff
        F수정SAVE()
    End Sub

    ''' <summary>
    ''' Writes the edited name and address of the active grid row back to stream123; columns 0 and 1
    ''' (call ID and caller number) identify the row, and columns 5 and 6 hold the new values.
    ''' </summary>
    Private Sub F수정SAVE()
        If lstitem.RowCount = 0 Then Exit Sub
        Dim nRow As Integer = lstitem.ActiveRowIndex
        Dim nCallID As String = lstitem.Cells(nRow, 0).Text
        Dim sCallerNo As String = lstitem.Cells(nRow, 1).Text
        Dim nDate As String = lstitem.Cells(nRow, 2).Text
        Dim nSecond As Integer = util.drVAL(lstitem.Cells(nRow, 4).Text, True)
        Dim sName As String = util.STRT(lstitem.Cells(nRow, 5).Text, "", "")  '읽을날 " "
        Dim sAddress As String = util.STRT(lstitem.Cells(nRow, 6).Text, "", "")

        Dim cnn As OleDbConnection
        Dim cmd As OleDbCommand
        cnn = New OleDbConnection(config.ConnStr)
        cnn.Open()
        cmd = cnn.CreateCommand

        ' OleDb binds "?" placeholders by position, not by name, so the four AddWithValue calls
        ' below must stay in the same order as the placeholders.
        cmd.CommandText = "UPDATE stream123 SET scaller_name = ?, scaller_address = ? WHERE nCallID = ? AND sCaller1 = ?"
        cmd.Parameters.AddWithValue("@scaller_name", sName)
        cmd.Parameters.AddWithValue("@scaller_address", sAddress)
        cmd.Parameters.AddWithValue("@nCallID", nCallID)
        cmd.Parameters.AddWithValue("@sCaller1", sCallerNo)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed update is only shown to the user; the connection is still closed and the
            ' edit flag still cleared.
            MsgBox(ex.Message)
        End Try

        cnn.Close()

        B키입력 = False
    End Sub

    '수정할 자료읽기
    Private Sub lstitem_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpItem.EnterCell
        ' When a row is entered, its name and address cells are refilled from the stored sDang1
        ' text, so whatever the grid showed is replaced by the database value.
        If lstitem.RowCount = 0 Then Exit Sub
        Dim nRow As Integer = lstitem.ActiveRowIndex
        Dim nCallID As String = lstitem.Cells(nRow, 0).Text
        Dim sCallerNo As String = lstitem.Cells(nRow, 1).Text
        Dim cnn As OleDbConnection
        cnn = New OleDbConnection(config.ConnStr)
        Dim dt As New DataTable
        Try
            Dim da As New OleDbDataAdapter("SELECT sDang1 from stream123 where nCallID = ? AND sCaller1 = ?", cnn)
            da.SelectCommand.Parameters.AddWithValue("@nCallID", nCallID)
            da.SelectCommand.Parameters.AddWithValue("@sCaller1", sCallerNo)
            ' Fill opens and closes the connection itself, which is why the code never calls Open
            ' or Close here.
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If dt.Rows.Count > 0 Then
            Dim ss As String = util.NullToStr(dt.Rows(0)("sDang1"))
            ' sDang1 is split on a double space; the first piece goes into the name column and the
            ' second into the address column.
            Dim ooo() As String = util.drSPLIT(ss, "  ", 2, 1000)
            lstitem.Cells(nRow, 5).Text = ooo(0)
            lstitem.Cells(nRow, 6).Text = ooo(1)
        End If
    End Sub

    Private Sub lstitem_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.EditModeOn
        ' Highlights the editor while a cell is being edited and sets B키입력, which F수정SAVE clears
        ' once the edit has been saved.
        Dim oBox As FarPoint.Win.Spread.CellType.GeneralEditor = CType(FpItem.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
        oBox.BackColor = Color.GreenYellow
        oBox.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)

        B키입력 = True

    End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        CID읽기DB()
    End Sub

    Private Sub bt대량SMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt대량SMS.Click
        ' Opens the bulk messaging screen through util.F독립폼관리.
        util.F독립폼관리(New SMSimg, "", False, False)
    End Sub

    Private Sub cb위치1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb위치1.SelectedIndexChanged
        tb발신전화콜백.Text = cb위치1.Text
    End Sub

End Class
