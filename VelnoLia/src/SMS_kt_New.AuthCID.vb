Imports FarPoint.Win.Spread

Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed unchanged, together with sLOGPOT, sLOGID and sLOGPW, to AxKTPCBizX1.Login in F인증;
    ''' sLOGID also filters the message query when ctm전체ID보기 is unchecked.
    ''' </summary>
    Dim nLOGTYPE As Integer
    Dim sLOGPOT As String
    ''' <summary>
    ''' Taken from column 1 of the clicked row; 0 means no customer is linked, and the click handler
    ''' then clears the customer panel instead of calling amim.
    ''' </summary>
    Dim nSMSH_CUSTH As Integer
    Dim sMOBILE_TEL_1 As String
    ''' <summary>
    ''' Whole activity log, newest line first; AddUserMsg rebuilds it and copies it into txtUserMsg.
    ''' </summary>
    Dim sUserMsgAll As String
    ''' <summary>
    ''' One-shot request flag read by tmCID읽기DB; the timer clears it before querying, so each
    ''' request runs the query once.
    ''' </summary>
    Dim bCID읽기 As Boolean
    Dim sLOGID As String
    Dim sLOGPW As String
    Dim nUse거래 As Integer
    ''' <summary>
    ''' Set to a marker string while a lookup or grid refill is running and reset to empty
    ''' afterwards.
    ''' </summary>
    Dim NowDSPL As String
    ''' <summary>
    ''' While True, CID읽기DB only logs a message and returns.
    ''' </summary>
    Dim bBUSY As Boolean

    ''' <summary>
    ''' Both numbers need at least 8 characters; the call then goes from the selected registered
    ''' phone to the number in tb전화걸기2.
    ''' </summary>
    Private Sub bt전화2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전화2.Click
        If Not bLogin Then Exit Sub
        If tb전화걸기2.TextLength < 8 Then
            MessageBox.Show("입력된 전화번호자리수를 확인요망")
            Exit Sub
        End If
        Dim onTel As String = If(cb등록전화.SelectedItem Is Nothing, "", cb등록전화.SelectedItem.ToString)
        If onTel.Length < 8 Then
            MessageBox.Show("전화번호형식  입력")
            Exit Sub
        End If
        Dim b As Integer = AxKTPCBizX1.SendCTC(onTel, tb전화걸기2.Text)
        ' Only the listed failure codes show a message; 200 and any unlisted code return silently.
        Select Case b
            Case 200
            Case 2000
                MessageBox.Show("사용권한 없음")
            Case 3000
                MessageBox.Show("비정상적인 파라미터 값들")
            Case 4004
                MessageBox.Show("인증되지 않은 상태 -- 로그인 부터")
            Case 4101
                MessageBox.Show("잘못된 발신번호")
            Case 4102
                MessageBox.Show("잘못된 수신번호")
            Case 4103
                MessageBox.Show("등록이 허용되지 않은 번호")
            Case 4104
                MessageBox.Show("다른 회선 사용중")
        End Select

    End Sub

    ''' <summary>
    ''' Only checks that a registered phone is chosen; with one chosen, nothing further happens.
    ''' </summary>
    Private Sub bt전화선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전화선택.Click
        If util.LEN(cb등록전화.Text) < 1 Then
            MsgBox("선택된 주번호가 없습니다." & vbCrLf & "체크박스를 클릭하세요", vbInformation, "안내")
            Exit Sub

        End If

    End Sub
    ''' <summary>
    ''' Logs in with the stored type and credentials and shows the result on bt로그인상태. An unlisted
    ''' code leaves the button's previous text, and the log line then repeats that old text beside
    ''' the new code.
    ''' </summary>
    Sub F인증()
        Dim n로그인응답 As Integer = AxKTPCBizX1.Login(nLOGTYPE, sLOGPOT, sLOGID, sLOGPW)
        Select Case (n로그인응답)
            Case 200
                bt로그인상태.Text = "정상로그인"
                Exit Select
            Case 301
                bt로그인상태.Text = "이미로그인상태"
                bAlreayLogined = True
                Exit Select
            Case 401
                bt로그인상태.Text = "ID가 없음"
                Exit Select
            Case 402
                bt로그인상태.Text = "Password가 다름"
                Exit Select
            Case 405
                bt로그인상태.Text = "DS등록된 단말기 아님"
                Exit Select
            Case 407
                bt로그인상태.Text = "전화사용 중지됨(미납)"
                Exit Select
            Case 408
                bt로그인상태.Text = "User인증 실패"
                Exit Select
            Case 1000
                bt로그인상태.Text = "트래픽초과로 인해 로그인실패"
                Exit Select
            Case 1001
                bt로그인상태.Text = "LGT-CTC서버 내부 오류로 인해 로그인실패"
                Exit Select
            Case 1502
                bt로그인상태.Text = "OFCS 서비스 구성 없음."
                Exit Select
            Case 1503
                bt로그인상태.Text = "시작,종료시간을 벗어나 대기중입니다. 잠시후 재 로그인시도요망"
                Exit Select
            Case 1504
                bt로그인상태.Text = "서비스지역을 벗어나셨습니다. 서비스지역 안으로 이동후 로그인시도요망"
                Exit Select
            Case 1505
                bt로그인상태.Text = "대기중입니다. 잠시후 로그인시도요망"
                Exit Select
            Case 1506
                bt로그인상태.Text = "서비스 지역판단을 위해, 기지국 재 수신중입니다. 잠시후 로그인요망"
                Exit Select
            Case 1507
                bt로그인상태.Text = "서비스 지역판단을 위해, 기지국 재 수신중입니다. BTS정보 불충분 수신요망"
                Exit Select
            Case 1700
                bt로그인상태.Text = "DS에서 auth flag가 없음"
                Exit Select
            Case 1701
                bt로그인상태.Text = "VGW Server에서 auth flag가 없음"
                Exit Select
            Case 1702
                bt로그인상태.Text = "DB없이는 로그인할 수 없음."
                Exit Select
            Case 0
                bt로그인상태.Text = "인증에러"
                Exit Select
        End Select
        ' Lets the button repaint with the status before the log line is added.
        Application.DoEvents()

        AddUserMsg("(로그인상태) " & n로그인응답 & " -- " & bt로그인상태.Text)

    End Sub
    ''' <summary>
    ''' Prepends one timestamped line to the log, using config.x서버시계 for the time. An exact match of
    ''' this message clears the log first, so it starts a fresh log.
    ''' </summary>
    Public Function AddUserMsg(ByVal sUserMsg As String)

        If sUserMsg = "GetCallerInfo() 호출 - 전화번호 리턴" Then

            sUserMsgAll = ""
        End If
        sUserMsgAll = "" & Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss") & "  " & sUserMsg & vbCrLf & sUserMsgAll
        txtUserMsg.Text = sUserMsgAll
    End Function
    ''' <summary>
    ''' Reformats a compact 14-character stamp by fixed 1-based positions, e.g. "YYYYMMDDhhmmss"
    ''' becomes "YYYY-MM-DD hh:mm:ss"; shorter input gives short or empty pieces.
    ''' </summary>
    Function F시각처리(ByVal nSTR As String) As String
        F시각처리 = util.SUBS(nSTR, 1, 4) & "-" & util.SUBS(nSTR, 5, 2) & "-" & util.SUBS(nSTR, 7, 2) & " " & util.SUBS(nSTR, 9, 2) & ":" & util.SUBS(nSTR, 11, 2) & ":" & util.SUBS(nSTR, 13, 2)

    End Function
    ''' <summary>
    ''' Splits a digit-only number after the area code: "02" uses two digits, anything else three. A
    ''' 7-digit remainder splits 3-4, other lengths 4-rest. Example: "0212345678" gives
    ''' "02-1234-5678" and "0311234567" gives "031-123-4567". The large length argument takes the
    ''' rest of the string.
    ''' </summary>
    Function F전화처리(ByVal nSTR As String) As String
        Dim s지역번호 As String
        Dim s전화번호 As String

        If util.SUBS(nSTR, 1, 2) = "02" Then
            s지역번호 = util.SUBS(nSTR, 1, 2)
            s전화번호 = util.SUBS(nSTR, 3, 10000000)
            If s전화번호.Length = 7 Then
                F전화처리 = s지역번호 & "-" & util.SUBS(s전화번호, 1, 3) & "-" & util.SUBS(s전화번호, 4, 10000000)
            Else
                F전화처리 = s지역번호 & "-" & util.SUBS(s전화번호, 1, 4) & "-" & util.SUBS(s전화번호, 5, 10000000)
            End If
            Exit Function
        End If

        s지역번호 = util.SUBS(nSTR, 1, 3)
        s전화번호 = util.SUBS(nSTR, 4, 10000000)
        If s전화번호.Length = 7 Then
            F전화처리 = s지역번호 & "-" & util.SUBS(s전화번호, 1, 3) & "-" & util.SUBS(s전화번호, 4, 10000000)
        Else
            F전화처리 = s지역번호 & "-" & util.SUBS(s전화번호, 1, 4) & "-" & util.SUBS(s전화번호, 5, 10000000)
        End If

    End Function
    ''' <summary>
    ''' Opens a non-modal help window at the URL returned for id 1180.
    ''' </summary>
    Private Sub bt안서비스도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt안서비스도움말.Click
        Dim frm As New QNAhelp
        frm.url = UtilWebService.url_Help(1180)
        frm.Show()

    End Sub

    ''' <summary>
    ''' Copies the clicked row into the phone, dial and memo boxes. FpItem_CellClick reads column 5
    ''' as the phone and column 1 as the customer id, so these must match how CID읽기DB fills the
    ''' grid.
    ''' </summary>
    Private Sub FpItem_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        If lstitem.RowCount = 0 Then Exit Sub
        Dim nr As Integer
        nr = e.Row
        nSMSH_CUSTH = CInt(util.drVAL(lstitem.Cells(nr, 1).Text, True))
        sMOBILE_TEL_1 = lstitem.Cells(nr, 5).Text
        tb휴대폰번호.Text = lstitem.Cells(nr, 5).Text
        tb전화걸기1.Text = lstitem.Cells(nr, 5).Text
        tb수신처메모.Text = lstitem.Cells(nr, 3).Text

        ' No customer: reset the selection and empty the recent-deals grid so nothing stale stays
        ' on screen.
        If nSMSH_CUSTH = 0 Then
            nUse거래 = 0
            lb선택거래처.Text = "업체지정안됨"
            tb거래처정보.Text = sMOBILE_TEL_1
            Fp최근거래S.RowCount = 0

            Exit Sub
        End If
        ' NowDSPL marks the lookup as click-driven for the duration of amim.
        NowDSPL = "번호클릭업체1"
        amim(nSMSH_CUSTH)
        ' A right-click also makes column 0 of that row the active, selected cell, after the
        ' lookup has run.
        If e.Button = MouseButtons.Right Then

            lstitem.SetActiveCell(nr, 0)
            lstitem.AddSelection(nr, 0, 1, 1)

        End If
        NowDSPL = ""
    End Sub
    Private Sub tmCID읽기DB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmCID읽기DB.Tick
        ' Clearing the flag before the query means a failed query is not retried until the flag is
        ' set again.
        If Not bCID읽기 Then Exit Sub
        bCID읽기 = False
        CID읽기DB()
    End Sub

    ''' <summary>
    ''' Reloads lstitem from the message table, newest first, starting from the date chosen in
    ''' cb읽을날짜수 and optionally limited to the logged-in id.
    ''' </summary>
    Sub CID읽기DB()
        If bBUSY Then
            AddUserMsg("조회중")
            Exit Sub
        End If

        AddUserMsg("SMS TABLE DB 조회")
        Dim s수신처전체() As String
        Dim myConnection As New OleDb.OleDbConnection(config.ConnStr)
        Dim strSql As String
        Dim s조회시작일 As String
        Dim DS As New DataTable
        Dim Ix As Integer
        Dim sTEL As String
        Dim sWHERE As String
        Dim ex As Exception
        Dim adapter As OleDb.OleDbDataAdapter
        ' Index 2 or more means that many days back (index 3 gives today minus 3 days), index 1
        ' means today, and index 0 means 1 January of config.svSTARTYEAR.
        If cb읽을날짜수.SelectedIndex >= 2 Then
            s조회시작일 = util.DTOC4(Today.AddDays(cb읽을날짜수.SelectedIndex * -1), False)
        ElseIf cb읽을날짜수.SelectedIndex = 1 Then
            s조회시작일 = util.DTOC4(Today, False)
        Else
            s조회시작일 = config.svSTARTYEAR & "-01-01 00:00:00.000"
        End If
        sWHERE = ""
        ' The id is passed as a positional OLE DB parameter ("?") rather than placed in the SQL
        ' text; a Nothing sLOGID is sent as "".
        If ctm전체ID보기.Checked = False Then
            sWHERE = " and RECV_IDX = ?"
        End If
        ' XDB "2" reads SMSH_INIT_OUT; any other value reads SMSH_CONTINUE rows with SEND_REG=1.
        ' Both sort by their index column, descending. SMSH_INIT_OUT's customer, time and message
        ' come under SMSH_CONTINUE's names, the ones the loop below reads.
        If config.XDB = "2" Then
            strSql = "Select RECV_STRING,REG_TEL1_IDX AS SEND_CUSTH,REG_TEL1,SEND_IDX,RECV_TIME AS SEND_TIME,RECV_MESSAGE AS SEND_MSG,SEND_COUNT,LAST_TIME" + vbCrLf
            strSql = strSql + " FROM SMSH_INIT_OUT" + vbCrLf
            strSql = strSql + " WHERE RECV_TIME  >='" & s조회시작일 & "' " + sWHERE
            strSql = strSql + " ORDER BY SMSH_INIT_OUT_IDX desc"
        Else
            strSql = "Select SEND_IDX,SEND_CUSTH,SEND_IDX,SEND_TIME,SEND_MSG,SEND_COUNT,LAST_TIME" + vbCrLf
            strSql = strSql + " FROM SMSH_CONTINUE" + vbCrLf
            strSql = strSql + " WHERE SEND_REG=1" + vbCrLf
            strSql = strSql + " and SEND_TIME  >='" & s조회시작일 & "' " + sWHERE
            strSql = strSql + " ORDER BY SMSH_CONTINUE_IDX desc"
        End If

        Try
            adapter = New OleDb.OleDbDataAdapter(strSql, myConnection)
            If sWHERE <> "" Then adapter.SelectCommand.Parameters.AddWithValue("RECV_IDX", If(sLOGID, ""))
            adapter.Fill(DS)
        Catch ex
            MsgBox(ex.Message)
            Exit Sub
        End Try


        NowDSPL = "조회중"
        ' Sizing the grid to the result first means an empty result clears it.
        lstitem.RowCount = DS.Rows.Count

        For Ix = 0 To DS.Rows.Count - 1
            lstitem.Cells(Ix, 0).Text = DS.Rows(Ix).Item("SEND_IDX")
            lstitem.Cells(Ix, 1).Text = DS.Rows(Ix).Item("SEND_CUSTH")
            lstitem.Cells(Ix, 2).Text = DS.Rows(Ix).Item("SEND_TIME") '시간수정
            lstitem.Cells(Ix, 3).Text = util.NullToStr(DS.Rows(Ix).Item("SEND_MSG"))
            lstitem.Cells(Ix, 4).Text = util.NullToNum(DS.Rows(Ix).Item("SEND_COUNT"))
            sTEL = util.NullToStr(DS.Rows(Ix).Item("SEND_MSG"))
            ' The message body is split on line breaks; its first two parts go into columns 5 and
            ' 6.
            s수신처전체 = util.drSPLIT(sTEL, vbCrLf, 2, 1000)
            lstitem.Cells(Ix, 5).Text = s수신처전체(0)
            lstitem.Cells(Ix, 6).Text = s수신처전체(1)
            lstitem.Cells(Ix, 7).Text = util.NullToStr(DS.Rows(Ix).Item("LAST_TIME"))
        Next Ix
        If DS.Rows.Count > 0 Then

        End If
        NowDSPL = ""

    End Sub

End Class
