Partial Public Class KTOpenAPIVBSample
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Looks up one sent message by the serial number in textSlSeqno and shows it as a single row
    ''' in dataGridGetSmsList. Rows from earlier lookups are cleared first.
    ''' </summary>
    Private Sub btnGetSms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSms.Click

        If bLogin = False Then Return

        If textSlSeqno.TextLength = 0 Then
            MessageBox.Show("조회할SMS일련번호가 없습니다.")
            Return
        End If

        dataGridGetSmsList.Rows.Clear()

        Dim sms_data As KTPCBizLib.IKTDSmsDataEx
        Dim tmp_data As Object
        ' The return value is untyped. Only a COM object that casts to IKTDSmsDataEx counts as a
        ' result.
        tmp_data = AxKTPCBizX1.GetSmsEx(textSlSeqno.Text)

        ' Nothing, or any value that is not a COM object, is reported as "no result" without
        ' touching the cleared grid.
        If tmp_data Is Nothing OrElse tmp_data.GetType.IsCOMObject = False Then
            MessageBox.Show("결과가 없습니다.")
            Return
        Else
            sms_data = TryCast(tmp_data, KTPCBizLib.IKTDSmsDataEx)
        End If

        If sms_data Is Nothing = False Then
            Dim sz As String = ""

            ' Kind values without a label here show as their plain number, so a Kind of 6 shows
            ' "6".
            Select Case sms_data.Kind
                Case 2      '2-Sending success 전송 성공. Push. IP+SMS를 포함 혹은 LMS 전송 중에 전송 성공하였을 때
                    sz = "Sending success"
                Case 3      '3-Sending failed 전송 실패. Push. IP+SMS를 포함 혹은 LMS 전송하였을 때 전송 실패하였을 때
                    sz = "Sending failed"
                Case 4      '4-Deleted in server 삭제. Push. IP+SMS를 포함, 혹은 LMS 서버에서 전송하기 전에 삭제되었을 때
                    sz = "Deleted"
                Case 5      '  5-Reserved 예약. Push. IP+SMS를 포함, 혹은 LMS 지정한 예약시간 10분 전에 삭제할 수 없다. 문의->영업팀
                    sz = "Reserved"
                Case 7      '  7-Sent 전송완료. Pull. IP+SMS를 포함, 혹은 LMS 전송 완료하였을 때
                    sz = "Sent"
                Case Else
                    sz = sms_data.Kind.ToString
            End Select

            ' The values fill the grid's cells in this order, with a final empty value, and the
            ' status text sz goes in the sixth cell.
            Dim row() As String = {sms_data.Caller, sms_data.Callee, sms_data.Message, sms_data.DBID, sms_data.DATE, sz, Nothing}
            dataGridGetSmsList.Rows.Add(row)

        End If

    End Sub

    ''' <summary>
    ''' Asks the control to delete the message whose serial number is in textSlSeqno and reports the
    ''' returned code.
    ''' </summary>
    Private Sub btnDelSms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelSms.Click

        If bLogin = False Then Return

        If textSlSeqno.TextLength = 0 Then
            MessageBox.Show("삭제할SMS일련번호가 없습니다.")
            Return
        End If

        Dim nReturn As Integer
        nReturn = AxKTPCBizX1.DelSms(textSlSeqno.Text)

        ' For an Integer, Nothing is 0, so this branch runs when the control returns 0. Codes
        ' other than 0, 200 and 2000 show no message.
        If nReturn = Nothing Then
            MessageBox.Show("결과가 없습니다.")
            Return
        ElseIf nReturn = 200 Then
            MessageBox.Show("삭제가 완료 되었습니다.")
        ElseIf nReturn = 2000 Then
            MessageBox.Show("예약 10분전에 문자를 삭제 할 수 있습니다.")
        End If

    End Sub

    ''' <summary>
    ''' Reloads the office's lines into dataGridPhoneList and into both calling-number combos. It
    ''' runs after a login succeeds, and clearing first stops repeated logins from duplicating rows.
    ''' </summary>
    Protected Sub GetPhoneList()

        dataGridPhoneList.Rows.Clear()

        comboSendCallNum.Items.Clear()
        comboSMSCallNum.Items.Clear()

        Dim phone_list As Object
        Dim phone As KTPCBizLib.IKTDPhone
        phone_list = AxKTPCBizX1.GetPhoneList

        phone = Nothing
        If Not phone_list Is Nothing Then
            ' The untyped return is treated as an array. Elements that are not COM objects, or
            ' that do not cast to IKTDPhone, are skipped.
            Dim phonelist_array As Array = phone_list
            If phonelist_array.Length > 0 Then

                Dim nIndex As Integer
                For nIndex = 0 To phonelist_array.Length - 1
                    Dim o As Object
                    o = phonelist_array.GetValue(nIndex)

                    If o.GetType.IsCOMObject = False Then Continue For

                    phone = TryCast(o, KTPCBizLib.IKTDPhone)

                    If Not phone Is Nothing Then

                        comboSendCallNum.Items.Add(phone.Telnum)
                        comboSMSCallNum.Items.Add(phone.Telnum)
                        ' Each flag is turned into text with Convert.ToString. The row ends with
                        ' RecvTel and a final empty value.
                        Dim sz() As String = {phone.Telnum, Convert.ToString(phone.Ctc), Convert.ToString(phone.Intercall), Convert.ToString(phone.Tollline), _
                                              Convert.ToString(phone.Localcall), Convert.ToString(phone.Mobile), Convert.ToString(phone.Cid), _
                                              Convert.ToString(phone.Smssend), Convert.ToString(phone.Smsrecv), _
                                              Convert.ToString(phone.Mainnum), Convert.ToString(phone.LineState), phone.RecvTel, Nothing}

                        dataGridPhoneList.Rows.Add(sz)
                    End If
                Next

                ' This assumes at least one phone was added to the combos. Index 0 is out of range
                ' for an empty item list.
                comboSendCallNum.SelectedIndex = 0
                comboSMSCallNum.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads the receiving phones into dataGridRecvPhoneList, one Callee per row. It uses the
    ''' same skip rules for non-COM and non-castable elements as GetPhoneList.
    ''' </summary>
    Protected Sub GetRecvPhoneList()

        dataGridRecvPhoneList.Rows.Clear()

        Dim recv_phone_list As Object
        Dim recv_phone As KTPCBizLib.IKTDRecvPhone
        recv_phone_list = AxKTPCBizX1.GetRecvPhone

        recv_phone = Nothing
        If Not recv_phone_list Is Nothing Then
            Dim recvphonelist_array As Array = recv_phone_list
            If recvphonelist_array.Length > 0 Then

                Dim nIndex As Integer
                For nIndex = 0 To recvphonelist_array.Length - 1
                    Dim o As Object
                    o = recvphonelist_array.GetValue(nIndex)

                    If o.GetType.IsCOMObject = False Then Continue For

                    recv_phone = TryCast(o, KTPCBizLib.IKTDRecvPhone)

                    If Not recv_phone Is Nothing Then

                        Dim sz() As String = {recv_phone.Callee}

                        dataGridRecvPhoneList.Rows.Add(sz)
                    End If
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only add-in types 0 and 1 refresh the receiving-phone list. Every other type leaves before
    ''' anything is done.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventAddinCall(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventAddinCallEvent) Handles AxKTPCBizX1.EventAddinCall
        Select Case e.sAddinType
            Case 0  'KT Phone Manager Excuted
            Case 1  'KT Phone Manager Shutdown
            Case Else
                Exit Sub
        End Select

        GetRecvPhoneList()

        ' A count of zero or less means no receiving phones are registered, and the user is told
        ' where to register them.
        If e.nCount <= 0 Then
            ' KT Phone 폰리스트가 없습니다. 환경설정-전화번호관리-받는전화 에서 폰번호 등록 해주십시요.
            MessageBox.Show("KT Phone 폰리스트가 없습니다. 환경설정-전화번호관리-받는전화 에서 폰번호 등록 해주십시요.")
        End If

        Select Case e.nSelectType
            Case 1
                If e.nCount <= 1 Then
                End If
            Case 2
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Every caller-ID event adds a row to dataGridCIDList. The tray balloon is shown only when the
    ''' event carries a non-blank sClSeqno.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventCID(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventCIDEvent) Handles AxKTPCBizX1.EventCID

        Dim sz() As String
        sz = {e.sCaller, e.sCallee, e.sResult, e.sClSeqno, e.sMiSeqno, Nothing}
        dataGridCIDList.Rows.Add(sz)

        ' KT PhoneManager 에서 전화가 오면 자동으로 이벤트 함수가 호출됩니다.
        ' 이함수안에 원하는 Program로직을 추가하여 수정하시면 됩니다.

        ' Sample -> Vista에서 제공하는 방식의 풍선도움말
        If e.sClSeqno.Trim.Length = 0 Then Exit Sub

        Dim szDate As String = util.YEAR4(util.drLEFT(util.TimeStamp, 20))

        ' Caller and callee numbers are reformatted by F전화처리 before they go into the balloon text.
        Dim tmpCaller As String = F전화처리(e.sCaller)
        Dim tmpCallee As String = F전화처리(e.sCallee)

        ' sResult is a string passed to the Integer parameter of new수신상태, so it is converted
        ' implicitly. Text that is not a number throws at this call.
        util.Notify풍선알림( _
                    config.n메인폼.NotifyIcon1, _
                    "전화왔습니다", _
                    "[대표]", _
                    new수신상태(e.sResult) & vbCrLf & _
                    "발신:" & tmpCaller & vbCrLf & _
                    "착신:" & tmpCallee, _
                    10000, True, System.Windows.Forms.ToolTipIcon.Info)

    End Sub

    ''' <summary>
    ''' Each call-connect event adds its caller, callee, result and callback ID as one row.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventCON(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventCONEvent) Handles AxKTPCBizX1.EventCON
        Dim sz() As String
        sz = {e.sCaller, e.sCallee, e.sResult, e.sCallBackID, Nothing}
        dataGridCONList.Rows.Add(sz)
    End Sub

    ''' <summary>
    ''' Only an nResult of 1 counts as a successful connection. Every other value shows "Fail".
    ''' </summary>
    Private Sub AxKTPCBizX1_EventConnect(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventConnectEvent) Handles AxKTPCBizX1.EventConnect

        If e.nResult = 1 Then
            textConnectState.Text = "Success"
        Else
            textConnectState.Text = "Fail"
        End If

    End Sub

    ''' <summary>
    ''' Each click-to-call event adds caller, callee, result and sMiSeqno as one row.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventCTC(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventCTCEvent) Handles AxKTPCBizX1.EventCTC
        Dim sz() As String
        sz = {e.sCaller, e.sCallee, e.sResult, e.sMiSeqno, Nothing}
        dataGridCTCList.Rows.Add(sz)
    End Sub

    ''' <summary>
    ''' Codes 300, 400 and 401 write their reason into textConnectState. Any other failure code
    ''' leaves bLogin False and shows nothing.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventLogin(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventLoginEvent) Handles AxKTPCBizX1.EventLogin

        bLogin = False

        Select Case e.nResult
            Case 200    ' KT_Phone 계정에 로그인 성공 했습니다.
                bLogin = True
                GetPhoneList()
            Case 300    ' ID 가 맞지 않습니다.
                textConnectState.Text = "ID 가 맞지 않습니다."
            Case 400    ' Password 가 맞지 않습니다.
                textConnectState.Text = "Password 가 맞지 않습니다."
            Case 401    ' 인증된 KT_Phone SW 가 아닙니다.  ->  KT_Phone에서 로그인 했을 경우.
                textConnectState.Text = "인증된 KT_Phone SW 가 아닙니다."
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Each incoming SMS event adds a row whose fourth cell is its sSlSeqno.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventSMS(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventSMSEvent) Handles AxKTPCBizX1.EventSMS
        Dim sz() As String
        sz = {e.sCaller, e.sCallee, e.sMessage, e.sSlSeqno, Nothing}
        dataGridSMSList.Rows.Add(sz)
    End Sub

    ''' <summary>
    ''' nMode 0, 1 and 2 add the words for add, modify and delete. Any other mode adds no word, and
    ''' the rest of the notice is still shown.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventSyncAddressData(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventSyncAddressDataEvent) Handles AxKTPCBizX1.EventSyncAddressData


        Dim szData As String = "ADDRESS "

        Select Case e.nMode
            Case 0
                szData += "추가"
            Case 1
                szData += "수정"
            Case 2
                szData += "삭제"
        End Select

        szData += " 자동실행 됩니다." & vbCrLf & "Parent Key : " & e.sAdParentSeqno & vbCrLf & "Key : " & e.sAdSeqno

        MessageBox.Show(szData)


    End Sub

    ''' <summary>
    ''' This uses the same mode-to-word mapping as the address sync, with the group's parent and own
    ''' keys.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventSyncAddressGroup(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventSyncAddressGroupEvent) Handles AxKTPCBizX1.EventSyncAddressGroup
        Dim szData As String = "ADDRESS GROUP "

        Select Case e.nMode
            Case 0
                szData += "추가"
            Case 1
                szData += "수정"
            Case 2
                szData += "삭제"
        End Select

        szData += " 자동실행 됩니다." & vbCrLf & "Parent Key : " & e.sAgParentSeqno & vbCrLf & "Key : " & e.sAgSeqno

        MessageBox.Show(szData)

    End Sub

    ''' <summary>
    ''' The mode word and every field of the call memo are joined into one message box, and sCmType
    ''' is turned into text with Convert.ToString.
    ''' </summary>
    Private Sub AxKTPCBizX1_EventSyncCallMemo(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventSyncCallMemoEvent) Handles AxKTPCBizX1.EventSyncCallMemo

        Dim szData As String = "CALL MEMO "

        szData += "수신자 : "

        Select Case e.nMode
            Case 0
                szData += "추가"
            Case 1
                szData += "수정"
            Case 2
                szData += "삭제"
        End Select

        szData += " 자동실행 됩니다." & vbCrLf & "Caller : " & e.sCaller & vbCrLf & "Callee : " & e.sCallee & vbCrLf & "Group : " & e.sCallGroup _
                            & vbCrLf & "Name : " & e.sCallName & vbCrLf & "Clseqno : " & e.sClSeqno & vbCrLf & "Cmseqno : " & e.sCmSeqno _
                            & vbCrLf & "Cmtype : " & Convert.ToString(e.sCmType) & vbCrLf & "Memo : " & e.sMemo

        MessageBox.Show(szData)

    End Sub

    ''' <summary>
    ''' The service code must be a whole number. The length check rejects only empty text, so
    ''' non-numeric text makes Convert.ToInt32 throw inside the handler.
    ''' </summary>
    Private Sub btnUserJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserJoin.Click

        If textServerType.Text.Length <= 0 Then
            MessageBox.Show("적용할 서비스코드를 입력해주세요.")
            Return
        End If

        AxKTPCBizX1.UserJoinEx(Convert.ToInt32(textServerType.Text))

    End Sub

    ''' <summary>
    ''' This has the same service-code rule as the user-join button.
    ''' </summary>
    Private Sub btnFindPasswd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPasswd.Click

        If textServerType.Text.Length <= 0 Then
            MessageBox.Show("적용할 서비스코드를 입력해주세요.")
            Return
        End If

        AxKTPCBizX1.FindPasswdEx(Convert.ToInt32(textServerType.Text))

    End Sub

    ''' <summary>
    ''' This has the same service-code rule as the user-join button.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        If textServerType.Text.Length <= 0 Then
            MessageBox.Show("적용할 서비스코드를 입력해주세요.")
            Return
        End If


        AxKTPCBizX1.HelpEx(Convert.ToInt32(textServerType.Text))

    End Sub

    ''' <summary>
    ''' The auth key text is passed to the control unchecked, even when it is empty.
    ''' </summary>
    Private Sub btnLineJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineJoin.Click

        AxKTPCBizX1.LineJoin(textAuthKey.Text)

    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Shows every mobile phone in one message box, as three lines and a blank line per phone. A
    ''' Nothing result asks the user to start LoginManager.exe. An empty array shows an empty box.
    ''' </summary>
    Private Sub BtnGetMPhoneList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetMPhoneList.Click

        Dim mphone_list As Object
        Dim mporne As KTPCBizLib.IKTDMobilePhone
        mphone_list = AxKTPCBizX1.GetMobilePhoneList

        mporne = Nothing
        Dim bufText As String = ""

        If Not mphone_list Is Nothing Then
            Dim mphone_array As Array = mphone_list
            If mphone_array.Length > 0 Then

                Dim nIndex As Integer
                For nIndex = 0 To mphone_array.Length - 1
                    Dim o As Object
                    o = mphone_array.GetValue(nIndex)

                    ' This uses the same filter as GetPhoneList: elements that are not COM objects
                    ' or do not cast to IKTDMobilePhone add nothing.
                    If o.GetType.IsCOMObject = False Then Continue For

                    mporne = TryCast(o, KTPCBizLib.IKTDMobilePhone)

                    If Not mporne Is Nothing Then
                        bufText &= "Number : " & mporne.MobilePhoneNum
                        bufText &= vbCrLf & "CID : " & mporne.MobileCID
                        bufText &= vbCrLf & "State : " & mporne.MobileStatus & vbCrLf & vbCrLf

                    End If
                Next
            End If
            MessageBox.Show(bufText)
        Else
            MessageBox.Show("실패! [LoginManager.exe]를 실행해주시기 바랍니다.")
        End If

    End Sub

    Private Sub AxKTPCBizX1_EventChangePasswd(ByVal sender As Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventChangePasswdEvent) Handles AxKTPCBizX1.EventChangePasswd
        MessageBox.Show("plain passwd:" & e.sPasswd)
    End Sub

    ''' <summary>
    ''' Sets the forwarding state of one line. Both the line number and the receiving number must
    ''' have at least 8 characters, or the handler ends silently through Exit Try.
    ''' </summary>
    Private Sub BtnLineState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLineState.Click

        Try

            ' Or evaluates both sides here. That is harmless because both sides only read text
            ' lengths.
            If txtSettingLine.Text.Length < 8 Or (txtRecvNumber.Text.Length < 8) Then
                Exit Try
            End If

            ' The combo's position is the state code. SelectedIndex is turned into text and parsed
            ' as a Short, so with nothing selected the code sent is -1.
            Dim nResult As Integer = AxKTPCBizX1.SetLineState(txtSettingLine.Text, Short.Parse(cbState.SelectedIndex), txtRecvNumber.Text)

            Dim sz As String = ""

            Select Case nResult
                Case 0
                    ' 회선이 없습니다.
                    sz = "회선이 없습니다."
                Case 200
                    ' 회선설정이 완료되었습니다.
                    sz = "회선설정이 완료되었습니다."
                Case 4002
                    ' 무료번호 패키지(가정용)이 이용하는 경우에는 회선설정이 불가능합니다.
                    sz = "무료번호 패키지(가정용)이 이용하는 경우에는 회선설정이 불가능합니다.. 디폴트는 외부착신입니다."
                Case 4110
                    ' 콜 포워드 WIRED 에러(2) : 지역콜 불가
                    sz = "콜 포워드 WIRED 에러(2) : 지역콜 불가"
                Case 4111
                    ' 콜 포워드 WIRED 에러(2) : 시내통화 불가
                    sz = "콜 포워드 WIRED 에러(3) : 시내통화 불가"

                    ' error------------------------------------------------------------------------------------

                Case 1600
                    'SMS 레지스트리 등록 실패.
                    sz = "SMS 레지스트리 등록 실패. "
                Case 1601
                    ' COM Interface 초기화 오류.
                    sz = "COM Interface 초기화 오류. "

                Case Else
                    ' Codes without a message here are shown as their plain number.
                    sz = nResult.ToString
            End Select

            MessageBox.Show(sz)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Splits a phone number into area part and subscriber part through util.SUBS. When the first
    ''' test is not met, the first three characters are the area. A seven-character remainder is
    ''' split 3 and 4, and any other remainder is split after its fourth character.
    ''' </summary>
    Public Function F전화처리(ByVal nSTR As String) As String
        Dim szArea As String
        Dim szNumber As String

        If util.SUBS(nSTR, 1, 2) = "" Then
            szArea = util.SUBS(nSTR, 1, 2)
            szNumber = util.SUBS(nSTR, 3, 10000000)
            If szNumber.Length = 7 Then
                Return szArea & "" & util.SUBS(szNumber, 1, 3) & "" & util.SUBS(szNumber, 4, 10000000)
            End If
            Return szArea & "" & util.SUBS(szNumber, 1, 4) & "" & util.SUBS(szNumber, 5, 10000000)
        End If

        szArea = util.SUBS(nSTR, 1, 3)
        szNumber = util.SUBS(nSTR, 4, 10000000)
        If szNumber.Length = 7 Then
            Return szArea & "" & util.SUBS(szNumber, 1, 3) & "" & util.SUBS(szNumber, 4, 10000000)
        End If
        Return szArea & "" & util.SUBS(szNumber, 1, 4) & "" & util.SUBS(szNumber, 5, 10000000)
    End Function

    ''' <summary>
    ''' Maps a call result code to the status line that opens the caller-ID balloon. Codes 200 to
    ''' 204, 401, 404, 407 and 408 have their own cases, and any other code has its number appended.
    ''' </summary>
    Public Function new수신상태(ByVal nCallResult As Integer) As String
        Select Case nCallResult
            Case 200
                Return ""
            Case 201
                Return ""
            Case 202, 203
                Return ""
            Case 204
                Return ""
            Case 401
                Return ""
            Case 404
                Return ""
            Case 407
                Return ""
            Case 408
                Return ""
            Case Else
                Return "" & CStr(nCallResult)
        End Select
    End Function


End Class
