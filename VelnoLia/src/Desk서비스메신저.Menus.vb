Imports VelnoLia.util
Imports VelnoLia.config

Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Start of the 30-second auto-refresh countdown; the one-second tick resets it after each
    ''' refresh and whenever auto-refresh is blocked.
    ''' </summary>
    Dim db_time As DateTime = Now
    ''' <summary>
    ''' Time elapsed since db_time, recomputed on every tick; it drives both the refresh trigger
    ''' and the countdown text on ck자동갱신.
    ''' </summary>
    Dim db_time_total As TimeSpan

    ''' <summary>
    ''' Set by ctm질문내용교정_Click from the selected row's id; 설문저장 uses it as its row key, so
    ''' menu-shortcut saves go to the row last read there.
    ''' </summary>
    Dim 현재선택지번호 As Integer
    ''' <summary>
    ''' Holds the two menu shortcut indices in memory, which 설문저장 then writes to the database.
    ''' </summary>
    Dim md서브 As COrderMsn


    Private Sub ctm신규전자충전WEB작성_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm신규전자충전WEB작성.Click
        If fpS.RowCount = 0 Then Return
        ' lb평균처리시간라벨.Enabled works as a busy flag: the one-second tick refreshes only while it
        ' is True, so every exit path below sets it back to True.
        ck자동갱신.Checked = False
        lb평균처리시간라벨.Enabled = False


        Dim index As Integer = fpS.ActiveRowIndex
        ' Both values come from the active row; the first is passed to XBROW as its third
        ' argument.
        Dim cur_쇼핑몰이름 As String = fpS.Cells(index, Me.hqk.pos("쇼핑몰번호", True, True)).Text
        Dim cur_주문번호 As String = fpS.Cells(index, Me.hqk.pos("외부주문번호", True, True)).Text


        Dim xBrow1 As New XBROW("전자충전권WEB작성", False, cur_쇼핑몰이름, "")
        If xBrow1.ShowDialog <> DialogResult.OK Then
            lb평균처리시간라벨.Enabled = True
            Return
        End If
        ' Only the first three columns of the first returned row are used; the first is the
        ' shop number looked up below.
        Dim xArr() As String = {xBrow1.retArr(0, 0), xBrow1.retArr(0, 1), xBrow1.retArr(0, 2)}
        ' A shop number of zero or less is taken as no selection, and the handler exits.
        If xArr(0) <= 0 Then
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        Dim dbConn As New OleDb.OleDbConnection(ConnStr)
        Dim sql As String
        sql = "" & _
        "SELECT * " & _
        "FROM 쇼핑몰 " & _
        "WHERE 쇼핑몰번호=?"

        Dim adapt As New OleDb.OleDbDataAdapter(sql, dbConn)
        ' OleDb binds parameters by position, so the single "?" gets the shop number converted
        ' to Double.
        adapt.SelectCommand.Parameters.AddWithValue("?", CDbl(xArr(0)))
        Dim croP As New DataTable
        adapt.Fill(croP)
        ' If no shop matches, the handler stops without opening anything.
        If croP.Rows.Count = 0 Then
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        Dim 접속주소 As String = "http://service.example/naver/"

        With croP.Rows(0)
            ' Three CRLF-separated lines: the shop login, the partner login and the current
            ' desk user id.
            Dim 전송아이디 As String = .Item("아이디") & vbCrLf & .Item("제휴사아이디") & vbCrLf & config.xID
            ' Six CRLF-separated lines; the last line carries four tab-separated fields,
            ' ending with config.short버전.
            Dim 전송정보 As String = .Item("쇼핑몰이름") & vbCrLf & _
            .Item("메디칼통합체크사") & vbCrLf & _
            .Item("제휴사코드") & vbCrLf & _
            .Item("쇼핑몰상세") & vbCrLf & _
            .Item("구매처1") & vbCrLf & _
            .Item("계좌번호2") & vbTab & _
            .Item("예금주2") & vbTab & _
            .Item("계좌번호1") & vbTab & config.short버전
            Dim 전송코드 As String = .Item("예금주1")
            Dim 전송연락처 As String = .Item("전화1") & "-" & .Item("전화2") & "-" & .Item("전화3")

            ' Each value is UTF-8 encoded and then Base64 encoded, so Korean text, CRLFs and
            ' tabs travel as plain characters in the query string.
            Dim b1() As Byte = System.Text.Encoding.UTF8.GetBytes(전송아이디)
            Dim param1Encoded As String = Convert.ToBase64String(b1)

            Dim b2() As Byte = System.Text.Encoding.UTF8.GetBytes(전송정보)
            Dim param2Encoded As String = Convert.ToBase64String(b2)

            Dim b3() As Byte = System.Text.Encoding.UTF8.GetBytes(전송코드)
            Dim param3Encoded As String = Convert.ToBase64String(b3)

            Dim b4() As Byte = System.Text.Encoding.UTF8.GetBytes(전송연락처)
            Dim param4Encoded As String = Convert.ToBase64String(b4)

            Dim 실행파일 As String = "explorer.exe"
            ' The four encoded values go out as param1 to param4 of one URL, which is handed
            ' to explorer.exe.
            System.Diagnostics.Process.Start(실행파일, 접속주소 & "?param1=" & param1Encoded & "&param2=" & param2Encoded & _
            "&param3=" & param3Encoded & _
            "&param4=" & param4Encoded)
        End With

        lb평균처리시간라벨.Enabled = True
    End Sub

    Private Sub tm1000ms컨트롤_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1000ms컨트롤.Tick

        ' Example: db_time was 12.3 s ago, so the elapsed time is under 30, no refresh
        ' happens, and the countdown further down shows 18.
        db_time_total = Now.Subtract(db_time)
        If db_time_total.TotalSeconds >= 30 Then
            ' 여기서 실행할 것
            db_time = Now
            ' db_time has already been reset, so in power-saving mode the countdown restarts
            ' and no refresh runs.
            If x절전모드 Then Return
            ' One-shot skip: the flag is consumed here, so only one 30-second cycle is
            ' skipped.
            If x서비스타이머_한번쉬기 Then
                x서비스타이머_한번쉬기 = False
                Return
            End If
            ' The secondary messenger timer is paused while F자동새로고침 runs and restarted afterwards,
            ' so its ticks cannot interleave with the refresh.
            Me.tm보조메신저요청.Stop()
            If ck자동갱신.Visible AndAlso ck자동갱신.Checked AndAlso bt저장.Visible = False AndAlso lb평균처리시간라벨.Enabled Then
                F자동새로고침()
            End If
            Me.tm보조메신저요청.Start()
            db_time = Now
        End If
        ' While any blocking condition holds, the countdown stays at its full 30 s, so a
        ' refresh comes a full period after the block clears, not at once.
        If ck자동갱신.Visible = False Or ck자동갱신.Checked = False Or bt저장.Visible Or lb평균처리시간라벨.Enabled = False Then
            db_time = Now
        End If

        ' CInt rounds to the nearest integer (banker's rounding on .5), e.g. 30 - 12.3 = 17.7
        ' gives 18; negative values are not displayed.
        Dim xTime As Integer = CInt(30 - db_time_total.TotalSeconds)
        If xTime >= 0 Then
            ck자동갱신.Text = ToTIME(xTime, False)
        End If

    End Sub

    Private Sub bt용지Msg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt용지Msg.Click
        vrm용지주문메신저(sender, e)
    End Sub

    Private Sub bt전자Msg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자Msg.Click
        vrm전자충전관리(sender, e)
    End Sub

    ''' <summary>
    ''' Removes everything before the "[교정]" marker from the selected question, saves it, and
    ''' refreshes through F선택행입력세팅.
    ''' </summary>
    Private Sub ctm질문내용교정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm질문내용교정.Click
        If fpS.RowCount = 0 Then Return

        Dim index As Integer = fpS.ActiveRowIndex
        ' Selection is checked on column 0 only, so the active row must be selected for the
        ' correction to run.
        If Not fpS.IsSelected(index, 0) Then
            SIGN("질문내용을 변환할 행을 선택하세요.", 2, "", True, False, True)
            Return
        End If

        '질문내용변환

        Dim dbConn As New OleDb.OleDbConnection(HostConnStr)
        현재선택지번호 = fpS.Cells(index, Me.hqk.pos("id", True, True)).Value
        ' The id read from the sheet is concatenated straight into the SQL.
        Dim sql As String = "" & _
        "SELECT * FROM 원장 WHERE ID=" & 현재선택지번호

        Dim adapt As New OleDb.OleDbDataAdapter(sql, dbConn)
        ' The command builder generates the UPDATE that adapt.Update runs; this needs the
        ' SELECT to return the table's key column.
        Dim cmd As New OleDb.OleDbCommandBuilder(adapt)
        Dim pRec_원장 As New DataTable
        Try
            adapt.Fill(pRec_원장)

            Dim 질문 As String = pRec_원장.Rows(0).Item("질문")
            ' If drAT returns 1 or less, the question is written back unchanged; otherwise
            ' SUBS keeps the text from that position onward.
            Dim posCor As Integer = drAT("[교정]", 질문, False)
            If posCor > 1 Then
                질문 = SUBS(질문, posCor, 10000000)
            End If
            pRec_원장.Rows(0).Item("질문") = 질문
            adapt.Update(pRec_원장)
            F선택행입력세팅()

        Catch ex As Exception
            ' Any failure, including an id with no row (Rows(0) throws), is reported together
            ' with the SQL text and is not rethrown.
            F에러리포트("[교정질문내용]_[" & sql & "] 분석중 오류발생. " & ex.Message, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' OK stores the chosen menu index in slot 1 and shows the quick-answer button; cancel
    ''' clears the slot to 0. Either way the slot is saved to the database.
    ''' </summary>
    Private Sub ctm메뉴바로가기안내1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm메뉴바로가기안내1.Click
        Dim xDialog As New MainMenuSelector
        lb평균처리시간라벨.Enabled = False

        ' The button is hidden while the dialog is open and stays hidden if the dialog is
        ' cancelled.
        bt상세도움말1.Visible = False
        If xDialog.ShowDialog = DialogResult.OK Then
            bt상세도움말1.Visible = True
            bt상세도움말1.Text = "빠른답변1"
            md서브.메뉴바로가기1 = xDialog.Returnindex '  메뉴바로가기1
            If Not Me.tb답변.ReadOnly Then
                ' The menu text is appended only while the answer box is editable, followed by
                ' a blank line.
                Me.tb답변.Text &= "☞" & xDialog.ReturnMenu & vbCrLf & vbCrLf
            End If
        Else
            md서브.메뉴바로가기1 = 0 '  메뉴바로가기1
        End If
        설문저장("메뉴바로가기1", md서브.메뉴바로가기1.ToString)
        lb평균처리시간라벨.Enabled = True
        xDialog.Dispose()
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow as shortcut 1, applied to slot 2 and bt상세도움말2.
    ''' </summary>
    Private Sub ctm메뉴바로가기안내2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm메뉴바로가기안내2.Click

        Dim xDialog As New MainMenuSelector
        lb평균처리시간라벨.Enabled = False
        bt상세도움말2.Visible = False
        If xDialog.ShowDialog = DialogResult.OK Then
            bt상세도움말2.Visible = True
            bt상세도움말2.Text = "빠른답변2"
            md서브.메뉴바로가기2 = xDialog.Returnindex
            If Not Me.tb답변.ReadOnly Then
                Me.tb답변.Text &= "☞" & xDialog.ReturnMenu & vbCrLf & vbCrLf
            End If
        Else
            md서브.메뉴바로가기2 = 0
        End If
        설문저장("메뉴바로가기2", md서브.메뉴바로가기2.ToString)
        lb평균처리시간라벨.Enabled = True
        xDialog.Dispose()
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Read-modify-write on the row's encoded 설문 value: decode it into a COrderMsn, change one
    ''' field, re-encode, save. The other fields survive because the full decoded object is
    ''' re-encoded.
    ''' </summary>
    Private Sub 설문저장(ByVal 항목 As String, ByVal 값 As String)
        Dim dbConn As New OleDb.OleDbConnection(HostConnStr)
        Dim sql As String
        sql = "SELECT * FROM 주문메신저 WHERE ID=" & 현재선택지번호
        Dim adapt As New OleDb.OleDbDataAdapter(sql, dbConn)
        Dim cmd As New OleDb.OleDbCommandBuilder(adapt)
        Dim croT As New DataTable
        Dim setenc As String
        Dim 설문 As COrderMsn
        Try
            adapt.Fill(croT)
            ' NullToStr turns a DB null into a string before decoding.
            setenc = NullToStr(croT.Rows(0).Item("설문"))
            설문 = New COrderMsn
            설문.Decoding(setenc)
            ' An unrecognised 항목 changes no field, but the value is still re-encoded and
            ' written back.
            Select Case 항목
                Case "메뉴바로가기1"
                    설문.메뉴바로가기1 = drVAL(값, True)
                Case "메뉴바로가기2"
                    설문.메뉴바로가기2 = drVAL(값, True)
            End Select
            setenc = 설문.Encoding()
            croT.Rows(0).Item("설문") = setenc
            adapt.Update(croT)
        Catch ex As Exception
            ' Errors, including a missing row, appear only as a message box; nothing is
            ' rethrown.
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub ctm푸쉬알람서비스_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm푸쉬알람서비스.Click
        ctm푸쉬알람서비스.Checked = Not ctm푸쉬알람서비스.Checked
    End Sub

    Private Sub ctm창고정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm창고정.Click
    End Sub

    Private Sub tm고객지원부_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm고객지원부.Tick

        Dim c As Color = bt고객지원부.ForeColor
        ' Colors are compared by their ToString text, so only the named ControlText system
        ' color counts as the resting state; any other color switches the button back to
        ' resting.
        If c.ToString = SystemColors.ControlText.ToString Then
            bt고객지원부.ForeColor = Color.White
            bt고객지원부.BackColor = Color.OrangeRed
        Else
            bt고객지원부.ForeColor = SystemColors.ControlText
            bt고객지원부.BackColor = Color.White
        End If

    End Sub

    Private Sub tm영업부_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm영업부.Tick

        Dim c As Color = bt영업부.ForeColor
        If c.ToString = SystemColors.ControlText.ToString Then
            bt영업부.ForeColor = Color.White
            bt영업부.BackColor = Color.OrangeRed
        Else
            bt영업부.ForeColor = SystemColors.ControlText
            bt영업부.BackColor = Color.White
        End If

    End Sub

    Private Sub Timer_2sec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_2sec.Tick

        ' Each button label shows its department's busy count as formatted by drSTR with width
        ' 2.
        bt고객지원부.Text = "고객지원부 " & drSTR(xBUSY고객지원부, 2)
        bt영업부.Text = "영업부 " & drSTR(config.xBUSY영업부, 2)

        ' 0 makes the button flash through tm고객지원부; 1 gives steady white on orange; any other
        ' value stops flashing and restores the normal colors.
        Select Case xBUSY고객지원부
            Case 0 : tm고객지원부.Enabled = True
            Case 1 : tm고객지원부.Enabled = False
                bt고객지원부.ForeColor = Color.White
                bt고객지원부.BackColor = Color.Orange
            Case Else : tm고객지원부.Enabled = False
                bt고객지원부.ForeColor = SystemColors.ControlText
                bt고객지원부.BackColor = Color.White
        End Select
        Select Case xBUSY영업부
            Case 0 : tm영업부.Enabled = True
            Case 1 : tm영업부.Enabled = False
                bt영업부.ForeColor = Color.White
                bt영업부.BackColor = Color.Orange
            Case Else : tm영업부.Enabled = False
                bt영업부.ForeColor = SystemColors.ControlText
                bt영업부.BackColor = Color.White
        End Select
        ' Only the desk user "m" broadcasts the lb당일 text, once every two seconds.
        If config.xID = "m" Then
            UDPSend(lb당일.Text)
        End If
    End Sub

    ''' <summary>
    ''' Sends one UDP datagram to a fixed endpoint on port 15000 and closes the client; no reply
    ''' is awaited.
    ''' </summary>
    Sub UDPSend(ByVal key As String)
        Dim sendBuff As Byte()
        Dim client10 As New System.Net.Sockets.UdpClient
        Dim addr As System.Net.IPAddress = System.Net.IPAddress.Parse("203.0.113.10")
        Dim endPoint10 As New System.Net.IPEndPoint(addr, 15000)
        ' ASCII encoding replaces any non-ASCII character with "?", so Korean text arrives as
        ' question marks.
        sendBuff = System.Text.Encoding.ASCII.GetBytes(key)
        client10.Send(sendBuff, sendBuff.Length, endPoint10)
        client10.Close()
    End Sub

    Private Sub ctm직원게시판_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm직원게시판.Click
        F독립폼관리(New Desk직원게시판, "", False, False)
    End Sub

    Private Sub 전자문서비교(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub bt택배관리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt택배관리.Click
        F독립폼관리(New Desk용지택배승인, "", False, False)
    End Sub

    Private Sub ctm세무법률상담전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm세무법률상담전송.Click

        Dim index As Integer

        index = fpS.ActiveRowIndex
        ' The id column's text is converted to Integer and passed to the admin page as the rg
        ' query value.
        Dim id호출변수 As Integer = fpS.Cells(index, hqk.pos("id", True, True)).Text
        Dim url As String = "http://admin.example/Adm/sms전송.aspx?command=33&rg=" & id호출변수

        System.Diagnostics.Process.Start("explorer.exe", url)
    End Sub

End Class
