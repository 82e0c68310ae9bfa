Imports VelnoLia.util
Imports VelnoLia.cls아날로그
Imports VelnoLia.FORM_Help
Imports FarPoint.Win.Spread.CellType
Imports KTPHONEMANAGERLib

Partial Public Class SMS_kt
    Inherits System.Windows.Forms.Form

#Region " Private Data Fields "
    ''' <summary>
    ''' Partner id read from column 4 of the last clicked grid row; zero means the row has no linked
    ''' partner, and the customer panel is cleared instead of searched.
    ''' </summary>
    Private m_nFPrevPartner As Integer
    Private m_strFPrevPartnerMsg As String
    ''' <summary>
    ''' Rebuilt as a new empty list each time the gateway reports a successful login, so entries
    ''' never carry over between logins.
    ''' </summary>
    Private m_PhoneArray As ArrayList
    ''' <summary>
    ''' Refresh flag set by the call-event handlers; Timer3_Tick in modes 1 and 2 reloads the grid
    ''' only while it is True, so several events between ticks cause one reload.
    ''' </summary>
    Private m_bDBLoading As Boolean
    Private m_nReadMode As Integer    ' 0: 대기상태, 1,2: 1메타, 2메타  DB읽기
    ''' <summary>
    ''' Besides the incoming-call handler writing the raw caller value here, mode 3 uses an empty
    ''' value as the signal for its first grid load.
    ''' </summary>
    Private m_strStartTime As String
    Private m_strEndTime As String
    Private m_CallerMst As Integer
    ''' <summary>
    ''' Holds " FromNum IN " only while lstitem_CellClick runs 거래처검색, and is empty at all other
    ''' times.
    ''' </summary>
    Private m_strAgent As String
    Private m_bLoading As Boolean
#End Region

    Private Sub ktp일반콜(ByVal ret As Integer)
        AddUserMsg("ktp일반콜 : " & ret)
    End Sub

    Private Sub ktp긴급콜(ByVal ret As String)
        AddUserMsg("ktp긴급콜 : " & ret)
    End Sub

    ''' <summary>
    ''' A non-zero ret ends the handler before the phone-line list or combo box is touched, so a
    ''' failed login leaves the old list in place.
    ''' </summary>
    Private Sub ktp전화(ByVal ret As Integer, ByVal nRetCommand As Integer, ByVal strParameter As String _
                      , ByVal PhoneNo As String, ByVal CallCount As Integer, ByVal nUserID As Integer)

        AddUserMsg("KTP전화 ret :" & ret & " nRetCommand : " & nRetCommand & " strParameter " & strParameter _
                & " PhoneNo : " & PhoneNo & " CallCount : " & CallCount & " UserId : " & nUserID)

        If ret <> 0 Then
            AddUserMsg("게이트웨이 연결 실패 : return=" & ret & " " & F로그인에러반환(ret, 0))
            Call Display_LoginState(ret, 0)
            Call CIDOnOff(False)
            TabControl1.Enabled = False
            Me.Text = "온라인 SMS  ----- has not start..."
            MsgBox(F로그인에러반환(ret, 0), MsgBoxStyle.Critical, "확인")
            Exit Sub
        End If

        m_PhoneArray = New ArrayList()
        cb위치1.Items.Clear()

        ' Each line's fields are fetched by name with index a; only the formatted strPhone goes
        ' into the combo box, and the other fields are only logged.
        For a = 0 To CallCount - 1
            Dim PhoneNumber As Integer
            Dim strCompany As String
            Dim strPhone As String
            Dim strIP As String
            Dim nLine As Short
            Dim bUse As Boolean
            Dim bReady As Boolean
            PhoneNumber = CInt(g_pKTPhone.GetData_PhoneList(nUserID, a, "PhoneNumber"))
            strCompany = CStr(g_pKTPhone.GetData_PhoneList(nUserID, a, "strCompany"))
            strPhone = CStr(g_pKTPhone.GetData_PhoneList(nUserID, a, "strPhone"))
            strIP = CStr(g_pKTPhone.GetData_PhoneList(nUserID, a, "strIP"))
            nLine = CShort(g_pKTPhone.GetData_PhoneList(nUserID, a, "nLine"))
            bUse = CBool(g_pKTPhone.GetData_PhoneList(nUserID, a, "bUse"))
            bReady = CBool(g_pKTPhone.GetData_PhoneList(nUserID, a, "bReady"))
            cb위치1.Items.Add(F전화처리(strPhone))
            AddUserMsg("nID:" & PhoneNumber & "회사: " & strCompany & "전화: " & F전화처리(strPhone) & " " & strIP & " 라인: " & nLine & " 사용:" & bUse & " 준비:" & bReady)

        Next a

        ' Selecting the first line and calling the button handler directly applies that line
        ' without a user click; an empty list leaves nothing selected and skips the call.
        If cb위치1.Items.Count > 0 Then
            cb위치1.SelectedIndex = 0
            AddUserMsg("위치throughbt위치코드Click...")
            Call bt위치코드1_Click(bt위치코드1, New System.EventArgs)
        End If

    End Sub


    Private Sub ktp전화수신(ByVal caller As String, ByVal MyNumber As String, ByVal CallerCID As String, ByVal CallState As Integer, ByVal nUserID As Integer)
        AddUserMsg("ktp전화수신 번호:" & caller & " 내번호: " & MyNumber & " CID: " & CallerCID & " 상태:" & CallState & " UserID: " & nUserID)

        ' Modes 0 and 3 ignore incoming-call events entirely, so only modes 1 and 2 search the
        ' caller and mark the grid for reload.
        Select Case m_nReadMode 'mReadMode '0:대기상태, 1,2: 1메타, 2메타  DB읽기
            Case 0, 3
                Exit Sub
        End Select
        ' Only states 1, 11 and 7 are handled; state 1 keeps strMSG empty, while 11 and 7 pass a
        ' fixed label to the search.
        If CallState = 1 Or CallState = 11 Or CallState = 7 Then
            m_strStartTime = caller
            m_strEndTime = MyNumber
            Dim strMSG As String
            strMSG = ""
            Select Case CallState
                Case 1 ' Ring
                Case 11 ' 외부통화
                    strMSG = "외부통화"
                Case 7 'Onhook
                    strMSG = "전화끊김"
            End Select
            Dim m_strFromNum = F시각처리(caller)
            Dim m_strToNum = F전화처리(MyNumber)
            Dim m_strCID = F전화처리(CallerCID)

            CID거래처검색(m_strFromNum, m_strToNum, m_strCID, strMSG)

            ' Set after the search so the next Timer3 tick reloads the history grid with this
            ' call.
            m_bDBLoading = True

        End If
    End Sub




    Private Sub ktp전화Dial(ByVal CallState As String, ByVal strFromNum As String, ByVal strToNum As String, ByVal strCID As String, ByVal nCount As Integer)
        AddUserMsg("ktp전화Dial 상태:" & CallState & "번호:" & strFromNum & " 내번호: " & strToNum & " CID: " & strCID _
               & " 몇번째: " & nCount)

        ' Outgoing dials request a reload only in mode 2; in mode 1 they are only logged.
        If m_nReadMode = 2 Then
            m_bDBLoading = True
        End If

    End Sub

    Private Sub ktp부재중전화(ByVal nCallCount As Integer, ByVal nUserID As Integer)
        AddUserMsg("ktp부재중전화 부재중전화: 건수 " & nCallCount & " UserID: " & nUserID)

        ' The flag is set before and after the loop, so a reload is requested even when nCallCount
        ' is 0 and the loop never runs.
        m_bDBLoading = True
        For a = 0 To nCallCount - 1
            Dim strTime As String
            Dim strFromNum As String
            Dim strToNum As String
            Dim strCID As String
            Dim nRetCommand As Integer
            strTime = CStr(g_pKTPhone.GetData_OfflineCallLogList(nUserID, a, "strTime"))
            strFromNum = CStr(g_pKTPhone.GetData_OfflineCallLogList(nUserID, a, "strFromNum"))
            strToNum = CStr(g_pKTPhone.GetData_OfflineCallLogList(nUserID, a, "strToNum"))
            strCID = CStr(g_pKTPhone.GetData_OfflineCallLogList(nUserID, a, "strCID"))
            nRetCommand = CInt(g_pKTPhone.GetData_OfflineCallLogList(nUserID, a, "nLine"))

            AddUserMsg("strTime:" & strTime & " strFromNum " & strFromNum & " strToNum: " & strToNum _
                    & " strCID : " & strCID & " nLine : " & nRetCommand)

            ' Each missed call is searched one by one only in mode 1; mode 2 just logs the entries
            ' and relies on the reload.
            If m_nReadMode = 1 Then
                Dim m_strFromNum = F시각처리(strTime)
                Dim m_strToNum = F전화처리(strToNum)
                Dim m_strCID = F전화처리(strCID)

                CID거래처검색(m_strFromNum, m_strToNum, m_strCID, "부재중전화")
            End If
        Next a

        m_bDBLoading = True
    End Sub

    Private Sub Display_LoginState(ByVal ret As Integer, ByVal nReceiveLoginState As Integer)
        Dim cdatetimeFormat As String
        Dim str조작상태 As String
        Dim cMB As Integer

        ' ret is matched in three bands: 100 and above, 0 to 99 and below zero. A value matched by
        ' no branch in its band, such as 0 or 150, leaves str조작상태 as Nothing and cMB as 0, so the
        ' box shows only the timestamp on a black background.
        If ret >= 100 Then
            If ret = 100 Then
                str조작상태 = "시도중 a: " & ret & " b: " & nReceiveLoginState & " "
                cMB = RGB(100, 200, 100)
            ElseIf ret = 200 Then
                str조작상태 = "대기상태 a: " & ret & " b: " & nReceiveLoginState & " "
                cMB = RGB(100, 100, 100)
            End If
        ElseIf ret >= 0 Then
            If ret = 1 Then
                str조작상태 = "사용가능 a: " & ret & " b: " & nReceiveLoginState & " "
                cMB = RGB(100, 200, 200)
            End If
        Else
            If ret = -91 Then
                str조작상태 = "음신대기(DB연결)" + " a: " & ret & " b: " & nReceiveLoginState & " "
                cMB = RGB(200, 200, 100)
            ElseIf ret = -92 Then
                str조작상태 = "대기상태" + " a: " & ret & " b: " & nReceiveLoginState & " "
                cMB = RGB(100, 100, 100)
            Else
                str조작상태 = "기타 또는 에러" + " a: " & ret & " b: " & nReceiveLoginState & " "
                cMB = RGB(100, 100, 100)
            End If
        End If

        cdatetimeFormat = Format(Now, "yy/MM/dd HH:mm:ss ")
        str조작상태 = cdatetimeFormat & " " & str조작상태


        txtLoginStateText.Text = str조작상태
        ' cMB holds an OLE colour built by RGB, so FromOle turns it back into a Color; for
        ' example, RGB(100, 200, 100) gives the colour used for ret = 100.
        txtLoginStateText.BackColor = System.Drawing.ColorTranslator.FromOle(cMB)
        AddUserMsg("Display_LoginState ret: " & ret & " nReceiveLoginState: " & nReceiveLoginState)
    End Sub

    Private Sub Display_OnhookCount(ByVal nOnhook As Integer)
        AddUserMsg("Display_OnhookCount :" & nOnhook)
    End Sub

    Private Sub bt안서비스도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt안서비스도움말.Click
        ' The help form is shown without blocking, so the gateway screen keeps receiving events
        ' while it is open.
        Dim dlg As New FORM_Help.QNAhelp
        dlg.url = UtilWebService.url_Help(1180)
        dlg.Show()
    End Sub


    Private Sub lstitem_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        ' Columns 4, 1, 2 and 3 are the cells that CID읽기DB fills, so this handler depends on that
        ' column layout.
        If lstitem.RowCount = 0 Then Exit Sub
        Dim row As Integer
        row = e.Row
        m_nFPrevPartner = CInt(drVAL(lstitem.Cells(row, 4).Text, True))
        m_strFPrevPartnerMsg = lstitem.Cells(row, 1).Text
        tb휴대폰번호.Text = lstitem.Cells(row, 2).Text
        tb전화걸기1.Text = lstitem.Cells(row, 2).Text
        tb수신처메모.Text = lstitem.Cells(row, 3).Text
        ' Without a partner, the text from column 1 is shown as the partner info and the
        ' recent-history grid is emptied instead of running a search.
        If m_nFPrevPartner = 0 Then
            m_CallerMst = 0
            lb선택거래처.Text = "선택된거래처"
            tb거래처정보.Text = m_strFPrevPartnerMsg
            Fp최근거래S.RowCount = 0

            Exit Sub
        End If
        m_strAgent = " FromNum IN "
        Call F최근거래처표시(m_nFPrevPartner)
        ' A right click also makes the clicked row active and selected, so it stays highlighted
        ' when another control takes the focus.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            lstitem.SetActiveCell(row, 0)
            lstitem.AddSelection(row, 0, 1, 1)
        End If

        m_strAgent = ""
    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Mode 0 stops the timer altogether; it stays off until other code enables it again.
        Select Case m_nReadMode
            Case 0
                Timer3.Enabled = False
            Case 1, 2
                ' The flag is cleared before loading, so an event that arrives during the load
                ' sets it again and gets its own reload on a later tick.
                If m_bDBLoading = False Then Exit Sub
                m_bDBLoading = False
                CID읽기DB()
            Case 3 ' 내장형더블클릭
                ' On the first mode-3 tick the grid is loaded once, whatever the auto-refresh
                ' setting; after that it reloads only while ctm자동갱신 is checked.
                If m_strStartTime = "" Then
                    m_strStartTime = "1"
                    CID읽기DB()
                    Exit Sub
                End If
                If ctm자동갱신.Checked = False Then Exit Sub
                ' The timer is off while loading, so no tick can start a second load, for example
                ' while the error message box from CID읽기DB is open.
                Timer3.Enabled = False
                CID읽기DB()
                Timer3.Enabled = True
        End Select

    End Sub

    Public Sub CID읽기DB()

        ' Returns at once while m_bLoading is True, so the grid is not rebuilt then.
        If m_bLoading = True Then Exit Sub

        AddUserMsg("거래처온라인DB로딩Click...")

        Dim COnn As New OleDb.OleDbConnection(ConnStr)
        Dim ConA As OleDb.OleDbDataAdapter
        Dim drSQL As String

        Dim dt As New DataTable
        Dim dtpFromDate As String
        ' Index 2 or more goes back that many days, so index 3 starts three days before today;
        ' index 1 means today, and index 0 means 1 January of config.svSTARTYEAR.
        If (cb읽을날짜수.SelectedIndex >= 2) Then
            dtpFromDate = DTOC4(Today.AddDays(cb읽을날짜수.SelectedIndex * -1), False)
        ElseIf (cb읽을날짜수.SelectedIndex = 1) Then
            dtpFromDate = DTOC4(Today, False)
        Else
            dtpFromDate = config.svSTARTYEAR & "-01-01"
        End If

        ' The SQL Server query keeps rows whose FromTime is on or after the start date, while the
        ' other query compares whole days with DateDiff.
        If XDB = "SQL서버" Then
            drSQL = "set dateformat ymd; " & _
                    "select top 500 num as 고유번호, FromTime as 시각, FromNum as 전화, ToWho as 담당자, ToNum as 사업장, MSG as 내용 " & _
                    "from [svDr_tbCallerHst] " & _
                    "where  FromTime >= '" & dtpFromDate & "' AND TMS = 1 " & _
                    " order by FromTime desc "
        Else
            drSQL = "select top 500 num as 고유번호, FromTime as 시각, ruax([FromNum]) as 전화 ,ruax([ToNum]) as 사업장, ruax([MSG]) as 내용 " & _
                    "from [svDr_tbCallerHst] " & _
                    " where DateDiff('D', FromTime, #" & dtpFromDate & "#) < 1 " & _
                    " order by FromTime desc "
        End If

        Dim row As Integer

        ' On a query failure the message is shown and the grid keeps its previous rows, because
        ' RowCount is set only after Fill succeeds.
        Try
            ConA = New OleDb.OleDbDataAdapter(drSQL, COnn)
            ConA.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        m_strAgent = ""
        Dim strTelParse() As String
        Dim strTel As String
        ' The grid is resized to the row count first, so rows left from a longer earlier result
        ' are removed before the cells are written.
        lstitem.RowCount = dt.Rows.Count
        For row = 0 To dt.Rows.Count - 1
            lstitem.Cells(row, 0).Text = CStr(dt.Rows(row).Item("고유번호"))
            lstitem.Cells(row, 1).Text = CStr(dt.Rows(row).Item("시각"))
            lstitem.Cells(row, 2).Text = CStr(dt.Rows(row).Item("전화"))
            lstitem.Cells(row, 3).Text = NullToStr(dt.Rows(row).Item("내용"))
            ' Column 4 gets the numeric form of 사업장, which lstitem_CellClick later reads as the
            ' partner id; the same text is also split on ";" into columns 5 and 6.
            lstitem.Cells(row, 4).Text = CStr(NullToNum(dt.Rows(row).Item("사업장")))
            strTel = NullToStr(dt.Rows(row).Item("사업장"))
            strTelParse = drSPLIT(strTel, ";", 2, 1000)
            lstitem.Cells(row, 5).Text = strTelParse(0)
            lstitem.Cells(row, 6).Text = strTelParse(1)
        Next
        m_strAgent = ""
    End Sub

End Class
