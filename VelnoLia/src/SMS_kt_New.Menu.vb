Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Math
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic

Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Customer number picked for the current caller. Zero means none: the popup handler disables
    ''' the customer items on zero, and the 수정, 조회 and 원장 handlers return early on it.
    ''' </summary>
    Private nSelectRO As Int32  '거래처 자동선택
    ''' <summary>
    ''' Number handed to 자료찾기 under the 거래처사칭 search when ctm추가 looks for a matching customer.
    ''' </summary>
    Private sLastCID As String
    ''' <summary>
    ''' While this is False, the checkbox and day-count handlers return without acting, so changes
    ''' made while the form is being set up trigger nothing.
    ''' </summary>
    Private bInit As Boolean
    ''' <summary>
    ''' Replaced with a new empty list on every successful login, just before GetPhoneList runs.
    ''' </summary>
    Private arCIDPhone As ArrayList

    'KT용 추가
    Private sAnn전화번호 As String
    ''' <summary>
    ''' Filled, together with sAnn전화번호, from the login dialog in bt재로그인 before F인증 is called.
    ''' </summary>
    Private sAnn패스워드 As String
    ''' <summary>
    ''' Set to True when a grid cell enters edit mode and cleared at the end of F항목저장, whether or
    ''' not the update succeeded.
    ''' </summary>
    Private bItemEditMode As Boolean
    ''' <summary>
    ''' Combo index to restore after login. It is used only when it is greater than zero and below
    ''' the item count; otherwise index 0 is chosen.
    ''' </summary>
    Private nSel전화 As Integer

    ''' <summary>
    ''' Maps only alarm types 1 and 11 to labels. Any other type returns the prefix plus the number,
    ''' so 5 gives "기타 5".
    ''' </summary>
    Public Function F일반수신(ByVal nAlarmType As Integer, ByVal nCallAct As Integer) As String
        '전화기에 따라 틀림. dll Document 참조
        Select Case nAlarmType
            Case 1 : Return "최초수신전화"
            Case 11 : Return "전화상태요청응답"
            Case Else : Return "기타 " & nAlarmType
        End Select
    End Function
    ''' <summary>
    ''' Result codes 1 to 4 get fixed labels. Any other code is appended after "기타--", so 9 gives
    ''' "기타--9".
    ''' </summary>
    Public Function F호수신전화결과(ByVal nCallResult As Integer) As String
        '전화기에 따라 틀림. DLL Document 참조
        Select Case nCallResult
            Case 1 : Return "수신양호"
            Case 2 : Return "부재중"
            Case 3 : Return "음이상"
            Case 4 : Return "통화중전화" '장기음
            Case Else : Return "기타--" & nCallResult
        End Select
    End Function
    ''' <summary>
    ''' When gb_FuncTest is set, a fixed label is returned before any code is examined.
    ''' </summary>
    Public Function new수신상태(ByVal nCallResult As Integer) As String
        '새로추가된 KT관련
        If gb_FuncTest Then
            Return "가상200"
        End If

        ' Codes 200 through 204 all map to the same success label. Only 401, 404, 407 and 408 get
        ' distinct failure labels; any other code falls through to "기타--" plus the code.
        Select Case nCallResult
            Case 200
                Return "수신양호"
            Case 201
                Return "수신양호"
            Case 202, 203
                Return "수신양호"
            Case 204
                Return "수신양호"
            Case 401
                Return "장기음--조회에서 확인"
            Case 404
                Return "부재중"
            Case 407
                Return "번호없음"
            Case 408
                Return "음이상"
            Case Else : Return "기타--" & nCallResult
        End Select

    End Function
    Public Function new회선상태(ByVal nCallResult As Integer) As String
        ' Line-state codes 0 to 3 map to fixed texts. Other values return the "기타--" prefix with
        ' the code appended.
        Select Case nCallResult
            Case 0
                Return "회선양호"
            Case 1
                Return "전화통화중"
            Case 2
                Return "전화상태확인요청"
            Case 3
                Return "점검번호 기입후 보시오"

            Case Else : Return "기타--" & nCallResult
        End Select
    End Function

    ''' <summary>
    ''' Each known result is prefixed with its code, and 200 is the only success. EventLogin uses
    ''' this same text both in the user log and on the status button.
    ''' </summary>
    Public Function new로그인결과(ByVal nResult As Integer, Optional ByVal nSebu As Integer = 0,
                              Optional ByVal pWork As String = "") As String
        Select Case nResult
            Case 200 : Return "200: 로그인 성공."
            Case 300 : Return "300: 서비스이용기간 만료. 관리자에게 문의요망"
            Case 400 : Return "400: 서비스입력오류. 서버연결기능에서 사용중인 Site번호 확인후 변경요망"
            Case 401 : Return "401: 회선길이 오류. 서버연결기능에서 사용 중인 Site번호 확인"
            Case Else : Return "기타 " & nResult
        End Select
    End Function


    Public Function F공통에러반환(ByVal nResult As Integer, Optional ByVal nSebu As Integer = 0,
                              Optional ByVal pWork As String = "") As String
        ' Under gb_FuncTest a fixed error text is returned without looking at nResult.
        If gb_FuncTest Then
            Return "가상에러"
        End If


        ' Unknown codes return just "기타" without the number, unlike the other mappers. The
        ' messages use vbCrLf so a message box shows each hint on its own line.
        Select Case nResult
            Case 0 : Return "성공"
            Case Is = -100101 : Return "명령 실행오류(서버연결확인요망)"
            Case Is = -100102 : Return "명령요청 응답 상태오류" & vbCrLf &
                                          "서버연결확인요망 - 서버에서 통신메세지에 오류있음"
            Case Is = -100201 : Return "전화기 요청응답:취소" & vbCrLf &
                                              "--전화기에서 [중지]버튼 누른 경우. 또는 다른명령취소"
            Case Is = -100301 : Return "대기 시간초과 오류" & vbCrLf &
                                       "조금 기다렸다가 다시 시도"
            Case Is = -100302 : Return "서버에서 전화기통신 실패오류" & vbCrLf &
                                     "장시간 실행하면 서버에서 자동종료되므로" & vbCrLf &
                                     "조회..요청전 서버연결요청수행" & vbCrLf &
                                     "SIM카드를 제거후 다시 설치 실행해본다" & vbCrLf &
                                     "삼성의뢰"
            Case Is = -100303 : Return "서버에서 비정상종료" & vbCrLf &
                       "KT에서 허가되지 않은 ID사용후 다시사용시 발생" & vbCrLf &
                       "KT의뢰"
            ' nSebu is inserted into the second line of the message; for example, nSebu = 3 puts 3
            ' right after "군은".
            Case Is = -100304 : Return "등록되지 않은 무선전화기 번호" & vbCrLf &
                                          "무선전화기설정--군은 " & nSebu & "사용. 개별전화 --더블클릭" & vbCrLf &
                                              "무선전화기 등록..에서 번호 확인후" & vbCrLf &
                                              "KT의뢰" & vbCrLf &
                                              "최초에만 이런 경우 있음" & vbCrLf &
                                              "수십번 테스트 하면서 실제 한번발생"
            Case Is = -100401 : Return "사용불가하거나 등록되지않은 무선전화기 번호" & vbCrLf &
                                             "무선전화기설정--군은 " & nSebu & "사용. 개별전화 --더블클릭" & vbCrLf &
                                                 "무선전화기 등록..에서 번호 확인후" & vbCrLf &
                                                 "KT의뢰" & vbCrLf &
                                                 "최초에만 이런 경우 있음" & vbCrLf &
                                                 "수십번 테스트 하면서 실제 한번발생"
            Case Else : Return "기타"

        End Select

    End Function

#Region " 메뉴관련 "
    '-----------------------------------------------------------------------------------------------------메뉴관련---------------
    Private Sub bt메뉴_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles bt메뉴.Click
        ' Opens the menu at an offset of 15,15 inside the button, so it appears over the button
        ' rather than at the cursor.
        ContextMenu1.Show(Me.bt메뉴, New System.Drawing.Point(15, 15))
    End Sub
    Private Sub ctm수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles ctm수정.Click
        If nSelectRO = 0 Then
            Return
        End If
        ' Opens the customer screen in "SMS" mode for the selected customer and blocks until it
        ' closes.
        Dim frm As Form = MainUt.F거래처화면("SMS", nSelectRO, 0, 0)
        frm.MinimizeBox = False '모달창
        frm.ShowDialog()
    End Sub

    Private Sub ctm추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles ctm추가.Click
        ' Does nothing under gb_FuncTest, or when the demo capacity check for "2. SMS 조회" fails.
        If gb_FuncTest Then
            Exit Sub
        End If
        If util.is데모용량범위내("2. SMS 조회", "") = False Then Exit Sub

        Dim Get거래처번호 As Object = New GuraeGet("", 0, 0, 0)
        Dim command As OleDbCommand
        Dim connection As OleDbConnection
        ' The result becomes the selection even when nothing is found, and only a number above
        ' zero continues.
        nSelectRO = Get거래처번호.자료찾기("거래처사칭", sLastCID)   '전화번호로 찾기
        If nSelectRO > 0 Then
            Dim frm As Object = MainUt.F거래처화면("거래처선택", nSelectRO, 0, 0)
            frm.MinimizeBox = False '모달창
            frm.ShowDialog()
            ' Only an OK result keeps the customer and passes the number to amim.
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                '거래처 선택
                amim(nSelectRO)
            Else
                ' When the screen is not closed with OK, the 거래처 row with that cust number is
                ' deleted and the selection is reset to zero, so the menu items disable again.
                connection = New OleDbConnection(ConnStr)
                connection.Open()
                command = connection.CreateCommand

                command.CommandText = "delete from 거래처 where cust= " & nSelectRO
                command.ExecuteNonQuery()

                connection.Close()
                nSelectRO = 0
            End If

        End If

    End Sub
    Private Sub ctm조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ctm조회.Click
        If nSelectRO = 0 Then
            Return
        End If
        ' Same customer screen as 수정, but opened in "SMS조회" mode.
        Dim frm As Form = MainUt.F거래처화면("SMS조회", nSelectRO, 0, 0)
        frm.MinimizeBox = False '모달창
        frm.ShowDialog()

    End Sub

    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles ContextMenu1.Popup
        '거래처가 있나 없나 선택해주고


        If nSelectRO = 0 Then
            ' All five customer-bound items are switched together each time the menu opens, so
            ' they always match the current nSelectRO.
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


    Private Sub ctm거래처원장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles ctm거래처원장.Click
        If nSelectRO = 0 Then
            Return
        End If

        ' The ledger form receives the customer through mCust before it is shown modally.
        Dim DD As New GURMAN
        DD.mCust = nSelectRO
        DD.MinimizeBox = False '모달창
        DD.ShowDialog()
    End Sub
    Private Sub ctm매출입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
 Handles ctm매출입력.Click
        Dim frm As Form
        ' Reuses an open TIOSHEET whose name is built from aComKind원본(2) plus "번". Only a newly
        ' created sheet (kind 3) receives nSelectRO; a reused one keeps the customer it already
        ' had.
        frm = menuGO.F폼존재("TIOSHEET", "TIOSHEET" & ILUTIL.aComKind원본(2) & "번")
        If frm Is Nothing Then
            frm = New TIOSHEET(3, nSelectRO)
        End If
        ' When the 새창으로 setting reads 0, the sheet becomes an MDI child of the main form;
        ' otherwise it opens as a separate window.
        If util.cfg숫자("매출입력환경", "새창으로", "") = 0 Then
            frm.MdiParent = config.n메인폼
        End If
        ' Setting the state to Normal and calling Focus brings back a reused sheet that was
        ' minimized or behind other windows.
        frm.WindowState = FormWindowState.Normal
        frm.Show()
        frm.Focus()
    End Sub
    Private Sub ctm주문입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ctm주문입력.Click
        Dim frm As Form
        ' Same lookup as 매출입력, but with aComKind원본(7) and, for a new sheet, kind 8.
        frm = menuGO.F폼존재("TIOSHEET", "TIOSHEET" & ILUTIL.aComKind원본(7) & "번")
        If frm Is Nothing Then
            frm = New TIOSHEET(8, nSelectRO)
        End If
        If util.cfg숫자("매출입력환경", "새창으로", "") = 0 Then
            frm.MdiParent = config.n메인폼
        End If
        frm.WindowState = FormWindowState.Normal
        frm.Show()
        frm.Focus()
    End Sub

    Private Sub ctm예비용_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ctm예비용.Click
        ' Resizes the form to 1000 by 700 only when F서비스모드 reports service mode.
        If util.F서비스모드() Then
            Me.Size = New System.Drawing.Size(1000, 700)
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------메뉴관련 끝------------
#End Region

#Region " kt 관련 "
    Private Sub bt재로그인_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles bt재로그인.Click
        ' If the dialog is cancelled after the logout, the stored number and password are left as
        ' they were and no new authentication is attempted.
        If bLogin Then
            AxKTPCBizX1.Logout()
        End If
        Dim fm As New SMSlogin
        fm.isNEW_KT = True
        fm.ShowDialog()
        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
            sAnn전화번호 = fm.pAnn전화번호
            sAnn패스워드 = fm.pAnn패스워드

            ' Authentication runs before the list reload, so CID읽기DB works with the credentials
            ' just entered.
            F인증()
            CID읽기DB()
        End If
    End Sub
    ''' <summary>
    ''' Switches every message-sending control together: off on any failed login, on after at least
    ''' one phone is listed.
    ''' </summary>
    Private Sub zz이버튼수정(ByVal bool As Boolean)

        tb전달내용.Enabled = bool
        bt다시쓰기.Enabled = bool
        bt1건미리보기.Enabled = bool
        ck80자초과복수전송.Enabled = bool
        tb휴대폰번호.Enabled = bool
        tb발신전화콜백.Enabled = bool

        bt송신.Enabled = bool
        bt문자일괄발송.Enabled = bool
        bt번호추가.Enabled = bool


    End Sub

    ''' <summary>
    ''' Same pattern for the caller-ID controls and the grid. Being Public, it can also be toggled
    ''' from outside the form.
    ''' </summary>
    Public Sub CIDOnOff(ByVal isOn As Boolean)
        bt전화선택.Enabled = isOn
        cb등록전화.Enabled = isOn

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
    Private Sub ck80자초과복수전송_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles ck80자초과복수전송.CheckedChanged
        If Not bInit Then
            Return
        End If

        tb전달내용_TextChanged(sender, e)
    End Sub

    Private Sub bt다시쓰기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles bt다시쓰기.Click
        tb전달내용.Text = ""
        tb전달내용.Focus()
    End Sub

    Private Sub ctm메시지숨기기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles ctm메시지숨기기.Click
        ' Only flips the check mark; the handler has no other effect.
        ctm메시지숨기기.Checked = Not ctm메시지숨기기.Checked
    End Sub

    Private Sub ctm자동갱신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles ctm자동갱신.Click
        ctm자동갱신.Checked = Not ctm자동갱신.Checked

    End Sub

    Private Sub cb읽을날짜수_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
 Handles cb읽을날짜수.SelectedIndexChanged
        ' Reloads the list only after initialization, so filling the combo during setup does not
        ' trigger queries.
        If bInit Then
            CID읽기DB()
        End If
    End Sub

    Private Sub FpItem_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles FpItem.EditModeOff
        ' Leaving edit mode saves the row that is active at that moment.
        F항목저장()
    End Sub
    Private Sub F항목저장()
        If gb_FuncTest Then
            Return
        End If

        ' An empty grid has no active row to read, so the save is skipped.
        If lstitem.RowCount = 0 Then Return

        Dim command As OleDbCommand
        Dim connection As OleDbConnection
        Dim cust As Integer
        Dim key As String
        Dim row As Integer = lstitem.ActiveRowIndex
        key = lstitem.Cells(row, 0).Text
        Dim sRecall As String
        Dim phone As String = lstitem.Cells(row, 1).Text
        sRecall = lstitem.Cells(row, 2).Text
        cust = CInt(drVAL(lstitem.Cells(row, 4).Text, True))

        Dim memo As String
        Dim title As String = STRT(lstitem.Cells(row, 5).Text, "FPbSaveEvent", "")
        memo = STRT(lstitem.Cells(row, 6).Text, "FPbSaveEvent", "")


        connection = New OleDbConnection(ConnStr)
        connection.Open()
        command = connection.CreateCommand

        ' OleDb binds ? placeholders by position, not by name, so the parameters below must be
        ' added in the order title, memo, key, phone.
        command.CommandText = "update Sms_KT set title = ?, memo = ? where key=? and phone=?"
        command.Parameters.AddWithValue("@title", title)
        command.Parameters.AddWithValue("@memo", memo)
        command.Parameters.AddWithValue("@key", key)
        command.Parameters.AddWithValue("@phone", phone)
        ' A failed update shows the error, but the connection is still closed and edit mode still
        ' cleared.
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        connection.Close()

        bItemEditMode = False

    End Sub
    Private Sub FpItem_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) _
Handles FpItem.EnterCell
        If gb_FuncTest Then
            Return
        End If

        ' Reloads the memo of the active row from the database each time a cell is entered.
        If lstitem.RowCount = 0 Then Return

        Dim memo() As String
        Dim da As OleDbDataAdapter
        Dim memo2 As String
        Dim connection As OleDbConnection
        Dim key As String
        Dim dt As DataTable
        Dim row As Integer = lstitem.ActiveRowIndex
        key = lstitem.Cells(row, 0).Text
        Dim sphone As String = lstitem.Cells(row, 1).Text
        connection = New OleDbConnection(ConnStr)
        dt = New DataTable
        Try
            ' Fill opens and closes the connection itself, so no explicit Open or Close is needed
            ' here.
            da = New OleDbDataAdapter("select memo from sms_kt where key=? and phone=?", connection)
            da.SelectCommand.Parameters.AddWithValue("@key", key)
            da.SelectCommand.Parameters.AddWithValue("@phone", sphone)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try

        ' If no row matches the key and phone, columns 5 and 6 keep what is currently shown.
        If dt.Rows.Count > 0 Then
            memo2 = NullToStr(dt.Rows(0)("memo"))
            ' drSPLIT is called with vbCrLf, 2 and 1000. Element 0 goes into the title column and
            ' element 1 into the memo column.
            memo = drSPLIT(memo2, vbCrLf, 2, 1000)

            lstitem.Cells(row, 5).Text = memo(0)
            lstitem.Cells(row, 6).Text = memo(1)
        End If


    End Sub

    Private Sub FpItem_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles FpItem.EditModeOn
        ' Requires the editing control to be a GeneralEditor; CType throws InvalidCastException
        ' for any other editor type.
        Dim editor As FarPoint.Win.Spread.CellType.GeneralEditor = _
                            CType(FpItem.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)

        editor.BackColor = Color.GreenYellow
        editor.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.All    '안먹혀
        bItemEditMode = True
    End Sub
#End Region

    Private Sub bt새로고침_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles bt새로고침.Click
        CID읽기DB()
    End Sub

    Private Sub bt대량SMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles bt대량SMS.Click
        ' Opens SMSimg through F독립폼관리 instead of showing it directly.
        util.F독립폼관리(New SMSimg, "", False, False)
    End Sub

    Private Sub cb등록전화_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles cb등록전화.SelectedIndexChanged
        ' Also fires when EventLogin sets SelectedIndex, so the callback box ends up holding the
        ' number that was finally selected.
        tb발신전화콜백.Text = cb등록전화.Text
    End Sub

    Private Sub AxKTPCBizX1_EventLogin(ByVal sender As System.Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventLoginEvent) _
   Handles AxKTPCBizX1.EventLogin
        '로그인 결과
        If gb_FuncTest Then
            Return
        End If

        AddUserMsg("로그인..반환.." & e.nResult.ToString & "    " & new로그인결과(e.nResult))
        ' Login counts as successful only for result 200. Every other code leaves bLogin False.
        bLogin = BooIF(e.nResult = 200, True, False)
        bt로그인상태.Text = new로그인결과(e.nResult)

        ' Result 300 gets its own window title and no message box. Every other failure also
        ' disables the tabs and shows a critical message. Both return before the phone list is
        ' touched.
        Select Case e.nResult
            Case 200
                Me.Text = " *연결0순위*"
            Case 300 '사용기간 만료
                zz이버튼수정(False)
                CIDOnOff(False)
                TabControl1.Enabled = False
                Me.Text = "사용기간 만료..연장요청요망"
                Return
            Case Else
                zz이버튼수정(False)
                CIDOnOff(False)
                TabControl1.Enabled = False

                Me.Text = "!!! 사용안됨. 확인요망"
                MsgBox(new로그인결과(e.nResult), MsgBoxStyle.Critical, "CallerId 초기화 안됨")
                Return
        End Select

        ' Clearing the list and the combo first keeps repeated logins from adding duplicate
        ' entries.
        arCIDPhone = New ArrayList
        cb등록전화.Items.Clear()

        GetPhoneList()

        ' With no registered phones, the controls are left in whatever state they were before this
        ' event.
        If cb등록전화.Items.Count > 0 Then


            zz이버튼수정(True)

            CIDOnOff(True)
            TabControl1.Enabled = True

            '현재의 전화번호
            tb발신전화콜백.Text = cb등록전화.Text
            ' Example: with nSel전화 = 2 and three items, index 2 is selected. With nSel전화 = 3 and
            ' three items, index 0 is used. With nSel전화 = 0, index 0 is also used.
            If nSel전화 > 0 AndAlso cb등록전화.Items.Count > nSel전화 Then
                cb등록전화.SelectedIndex = nSel전화
            Else
                cb등록전화.SelectedIndex = 0
            End If
            AddUserMsg("로그인..전화번호 등록됨")
            ' Passes the 전화선택 button as the sender, with empty event arguments.
            bt전화선택_Click(bt전화선택, New System.EventArgs)
        End If

        Return
    End Sub

End Class
