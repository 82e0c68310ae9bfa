Option Strict Off
Option Explicit On

Imports KTPHONEMANAGERLib

Partial Friend Class KTPhone_Sample
    Inherits System.Windows.Forms.Form

#Region "이벤트 - KTPhone 음성녹음"

    '이벤트-> 음성메세지 : 정보 가져 오기
    Private Sub KTPHONE_VBoxList_ERR(ByVal nErrCode As Integer, ByVal nItemCnt As Integer, ByVal nListType As Integer) ','当函数执行出现错误时,产生此事件,例如打开一个不存在文件、无效文件等 nErrCode为0正确,负数为错误码.nListType为0时取的是未阅读留言，为1时取的是已阅读的留言.
        AddUserMsg("Err:" & nErrCode & " ItemCnt:" & nItemCnt & " ListType:" & nListType)

        If nErrCode <> 0 Then
            AddUserMsg("오류남")
            Return
        End If

        Dim i As Short
        Dim nCallTime As Integer
        Dim strCallData As String
        Dim strCallTime As String

        For i = 0 To nItemCnt - 1
            strCallData = g_pKTPhone.GetData_VBoxList(nListType, i, "CallData")
            strCallTime = g_pKTPhone.GetData_VBoxList(nListType, i, "CallTime")
            nCallTime = g_pKTPhone.GetData_VBoxList(nListType, i, "nCallTime")
            Dim bRead As Boolean = g_pKTPhone.GetData_VBoxList(nListType, i, "bRead") '읽을 값(읽지 않았으면 0 이면 1)

            AddUserMsg(strCallData & " | " & strCallTime & " | " & nCallTime & " | " & bRead)
        Next
    End Sub

    '이벤트->VOX전화기록 : 파일로 저장
    Private Sub cmd_KTPhone_VBox_SaveFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_VBox_SaveFile.Click
        ' The call returns nErr, and nErrCode is passed in with it; both are logged, whether the
        ' save worked or not.
        Dim nErr As Integer
        Dim nErrCode As Integer

        nErr = g_pKTPhone.VBox_SaveFile(txtVBoxSaveFile_CallTime.Text, txtVBoxSaveFile_FilePath.Text, nErrCode)
        AddUserMsg("SaveFile Ret:" & nErr & " Err:" & nErrCode)
    End Sub

    '이벤트->VOX전화기록 : 삭제
    Private Sub cmd_KTPhone_VBox_Delete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_VBox_Delete.Click
        Dim nErr As Integer
        Dim nErrCode As Integer

        ' Runs first on every click, so the delete list starts from ClearAll before any
        ' VBox_Delete_Add and before VBox_Delete itself.
        g_pKTPhone.VBox_Delete_ClearAll()

        ' A blank call-time box is skipped. If both boxes are blank, VBox_Delete still runs with
        ' nothing added after the clear.
        If Me.txtVBoxDelete_CallTime1.Text <> "" Then
            nErr = g_pKTPhone.VBox_Delete_Add(txtVBoxDelete_CallTime1.Text, nErrCode)
            ' nVBox_Delete_AddCnt is read after each add, so the log shows the running count of
            ' queued call times, for example 1 after the first box and 2 after the second.
            AddUserMsg("Add1 Res:" & nErr & " Err:" & nErrCode & " nCnt:" & g_pKTPhone.nVBox_Delete_AddCnt)
        End If

        If Me.txtVBoxDelete_CallTime2.Text <> "" Then
            nErr = g_pKTPhone.VBox_Delete_Add(txtVBoxDelete_CallTime2.Text, nErrCode)
            AddUserMsg("Add2 Res:" & nErr & " Err:" & nErrCode & " nCnt:" & g_pKTPhone.nVBox_Delete_AddCnt)
        End If

        ' nErr is reused here, so only the result of VBox_Delete survives past this point. The
        ' results of the earlier adds exist only in the log.
        nErr = g_pKTPhone.VBox_Delete(nErrCode)
        AddUserMsg("Delete Ret:" & nErr & " Err:" & nErrCode)
    End Sub

    '이벤트-> 음성메세지 : 삭제 결과
    Private Sub KTPHONE_VBoxDelete_ERR(ByVal nErrCode As Integer, ByVal nItemCnt As Integer, ByVal nListType As Integer)
        ' The empty-string separators make the values run together. For example, nErrCode 0,
        ' nItemCnt 2 and nListType 1 are logged as "021".
        AddUserMsg("" & nErrCode & "" & nItemCnt & "" & nListType)
        If nErrCode <> 0 Then
            AddUserMsg("")
            Return
        End If

        Dim i As Integer
        Dim nLast As Short
        Dim strData As String

        ' nLast is a Short taken from the event count. When nItemCnt is 0, nLast is -1 and the
        ' loop below makes no passes.
        nLast = nItemCnt - 1
        For i = 0 To nLast
            ' Each entry is fetched by list type and index, using the same nListType the event
            ' delivered. nItemCnt sets how many indexes are read.
            strData = g_pKTPhone.GetData_VBoxDelete(nListType, i, "")
            AddUserMsg("" & strData)
        Next
    End Sub

    '이벤트- >문자전송 : 횟수제한 체크
    Private Sub cmd_KTPhone_SMS_LimitSendCnt_GetInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_SMS_LimitSendCnt_GetInfo.Click
        Dim nRetry As Integer
        Dim nErr As Integer
        ' The call returns a result code, and nRetry is passed to it for the limit count. Both are
        ' logged side by side.
        nErr = g_pKTPhone.SMS_LimitSendCnt_GetInfo(nRetry)
        AddUserMsg("Ret:" & nErr & " cnt:" & nRetry)
    End Sub

    '이벤트- > 큐회선 상태 보고
    Private Sub KTPHONE_QMGR(ByVal nType_KTPhone As Integer, ByVal nList_StateCnt As Integer, ByVal nList_BlockCnt As Integer, ByVal nList_StateRemoveCnt As Integer, ByVal nList_StateCompleteCnt As Integer, ByVal nList_Result As Integer) '当Q进行状态改变时产生此事件 nList_Result:0表示该条信息正在发送，1表示发送正常完成
        ' Every argument is logged before the type check, so all queue reports reach the log
        ' whatever their type.
        AddUserMsg("Type:" & nType_KTPhone & " Cnt:" & nList_StateCnt & " Block:" & nList_BlockCnt & " Remove:" & nList_StateRemoveCnt & " Com:" & nList_StateCompleteCnt & " Result:" & nList_Result)
        ' Both branches end the handler. A nonzero nType_KTPhone only adds one extra log line
        ' before returning.
        If nType_KTPhone <> 0 Then
            AddUserMsg("")
            Return
        End If

        Return
    End Sub

    '이벤트- >문자전송 : 무료건수리턴
    Private Sub cmd_KTPhone_SMS_FreeCnt_GetInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_SMS_FreeCnt_GetInfo.Click
        Dim nFreeCnt As Integer
        Dim nErr As Integer
        ' As with the limit check, the return value and the nFreeCnt passed to the call are logged
        ' together.
        nErr = g_pKTPhone.SMS_FreeCnt_GetInfo(nFreeCnt)
        AddUserMsg("Ret:" & nErr & " Cnt:" & nFreeCnt)
    End Sub

    '이벤트- >SMS : 전송 결과
    Private Sub KTPHONE_SMS_SendState(ByVal nType_KTPhone As Integer, ByVal nErrCode As Integer, ByVal nFlag As Integer, ByVal nItemCnt As Integer, ByVal nList_Name As Integer, ByVal nList_State1 As Integer, ByVal nList_State2 As Integer) 'nType 송신 단말형식, nErrCode0정상, 음수는 에러코드, 1은 서버접속 실패, 2는 큰우물 계정 오류, 3 메인센터 서버 오류, 4 바로가기 서버 오류, 5 원격고정 로그인 실패, 6 직접발신 로그인 실패, 7 호 응답 실패, 8 상대방이 인터넷전화 사용자가 아님, 9 호 중단, 10 호 연결 실패, 11 통화 중, 12 네트워크 오류, 13 하나은행 시스템 항목 누락, 14 하나은행 시스템 서버, 15 하나은행 시스템 통화 시도 초과, 16 하나은행 시스템 계정오류, 17 하나은행 시스템 잔액 부족, 18 우수 고객 코드 오류, 19 아이디오류, 20 여신거래처 등록번호 오류, 22 여신거래처 관리시스템 주소입력 오류, 23 여신거래처 관리시스템 주소 등록 실패, 24 여신거래처 관리시스템 횟수제한, 25 여신거래처 관리시스템 계정 오류, 26 여신거래처 관리시스템 포인트 부족, 30 문자 전송제한건수 초과, 31 문자 전송자가 등록되지 않음, 32 문자 메시지 조작오류, 33 시스템 오류, 34 신한카드제한건수 초과, 35 신한카드포인트 부족, 36 수신자 번호 형식 오류, 37 발신자 전화번호 미등록, nFlag 0 전송, 1 표시 플래그, nItemCnt는 1 제외 몇개의 Item이 있는지 알려줌, nList_State1, nList_State2는 180은 당월 건수, 181은 건수 
        ' As in the queue report, the raw values are joined with no separators and logged before
        ' the type is looked at. Both paths then simply return.
        AddUserMsg("" & nType_KTPhone & "" & nErrCode & "" & nFlag & "" & nItemCnt & "" & nList_Name & "" & nList_State1 & "" & nList_State2)
        If nType_KTPhone <> 0 Then
            AddUserMsg("")
            Return
        End If

        Return
    End Sub

    '이벤트- >문자전송 : 단문 메시지 건수 확인
    Private Sub cmd_KTPhone_SMS_ShortMsgCnt_GetInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_SMS_ShortMsgCnt_GetInfo.Click
        Dim nRet As Integer
        ' The returned value is both the number of split messages and an error signal. A negative
        ' value stops the handler, and a value of 0 or more becomes the loop bound.
        nRet = g_pKTPhone.SMS_ShortMsgCnt_GetInfo(txtSMSSend_Msg.Text)
        AddUserMsg("" & nRet)
        If nRet < 0 Then Return

        Dim i As Integer
        Dim nCnt As Integer = nRet
        ' For example, nRet 3 gives nLast 2, so parts 0, 1 and 2 are fetched and logged as parts 1
        ' to 3. When nRet is 0, nLast is -1 and nothing is read.
        Dim nLast As Short = nCnt - 1
        Dim strShortMsg As String

        For i = 0 To nLast
            strShortMsg = g_pKTPhone.GetData_SMSShortMsgCntGetInfo(i)
            ' i + 1 numbers the parts from one in the log, while the lookup itself uses zero-based
            ' indexes.
            AddUserMsg("" & (i + 1) & "" & strShortMsg)
        Next
    End Sub

    '이벤트- >문자전송 : 동보 문자전송
    Private Sub cmd_KTPhone_SMS_Send_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_SMS_Send.Click
        Dim nErr As Integer
        Dim nErrCode As Integer

        ' Mode -1 goes with an empty per-recipient message on each add and the shared text on
        ' SMS_Send or SMS_Reserve. The non-broadcast handler sets mode 0 and does the reverse.
        nErr = g_pKTPhone.SMS_SetSendMode(-1)
        AddUserMsg("" & nErr)

        ' The mode is set before the recipient list is cleared and refilled. The send or reserve
        ' call comes last, so it sees only the recipients added on this click.
        g_pKTPhone.SMS_Send_CalleePhone_ClearAll()

        ' Blank phone boxes are skipped. If both are blank, the send or reserve call below still
        ' runs with no recipients added.
        If Me.txtSMSSend_CalleePhone1.Text <> "" Then
            nErr = g_pKTPhone.SMS_Send_CalleePhone_Add(txtSMSSend_CalleePhone1.Text, "", nErrCode)
            AddUserMsg("" & nErr & "" & nErrCode & "" & g_pKTPhone.nSMS_Send_CalleePhone_AddCnt)
        End If
        If Me.txtSMSSend_CalleePhone2.Text <> "" Then
            nErr = g_pKTPhone.SMS_Send_CalleePhone_Add(txtSMSSend_CalleePhone2.Text, "", nErrCode)
            AddUserMsg("" & nErr & "" & nErrCode & "" & g_pKTPhone.nSMS_Send_CalleePhone_AddCnt)
        End If

        ' The checkbox picks the path: SMS_Reserve takes the message together with the
        ' reserve-time text, while SMS_Send sends at once.
        If Me.chkSMSSend_Reserve.Checked Then
            '예약
            nErr = g_pKTPhone.SMS_Reserve(txtSMSSend_Msg.Text, txtSMSSend_ReserveTime.Text, nErrCode)
            AddUserMsg("" & nErr & "" & nErrCode)
        Else
            nErr = g_pKTPhone.SMS_Send(txtSMSSend_Msg.Text, nErrCode)
            AddUserMsg("" & nErr & "" & nErrCode)
        End If

        ' nErr now holds only the send or reserve result. A negative value ends the handler, and
        ' otherwise that result is logged a second time.
        If nErr < 0 Then Return
        AddUserMsg("" & nErr)
    End Sub

    '이벤트- >문자전송 : 비동보 단시 문자전송(텍스트 직접입력 사용안함)
    Private Sub cmd_KTPhone_SMS_Send_NonDongbo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_SMS_Send_NonDongbo.Click
        Dim nErr As Integer
        Dim nErrCode As Integer

        nErr = g_pKTPhone.SMS_SetSendMode(0)
        AddUserMsg("SetSendMode Ret:" & nErr)

        g_pKTPhone.SMS_Send_CalleePhone_ClearAll()

        ' A recipient is added only when both its phone and its message boxes are filled, because
        ' each number carries its own text in mode 0.
        If Me.txtSMSSend_NonDongbo_CalleePhone1.Text <> "" And Me.txtSMSSend_NonDongbo_Msg1.Text <> "" Then
            nErr = g_pKTPhone.SMS_Send_CalleePhone_Add(txtSMSSend_NonDongbo_CalleePhone1.Text, txtSMSSend_NonDongbo_Msg1.Text, nErrCode)
            AddUserMsg("Add1 Ret:" & nErr & " Err:" & nErrCode & " Cnt:" & g_pKTPhone.nSMS_Send_CalleePhone_AddCnt)
        End If
        If Me.txtSMSSend_NonDongbo_CalleePhone2.Text <> "" And Me.txtSMSSend_NonDongbo_Msg2.Text <> "" Then
            nErr = g_pKTPhone.SMS_Send_CalleePhone_Add(txtSMSSend_NonDongbo_CalleePhone2.Text, txtSMSSend_NonDongbo_Msg2.Text, nErrCode)
            AddUserMsg("Add2 Ret:" & nErr & " Err:" & nErrCode & " Cnt:" & g_pKTPhone.nSMS_Send_CalleePhone_AddCnt)
        End If

        ' This handler shares chkSMSSend_Reserve and txtSMSSend_ReserveTime with the broadcast
        ' handler, so one checkbox controls scheduling for both buttons.
        If Me.chkSMSSend_Reserve.Checked = True Then
            '예약
            nErr = g_pKTPhone.SMS_Reserve("", txtSMSSend_ReserveTime.Text, nErrCode)
            AddUserMsg("S_Reserve:" & nErr & " Err:" & nErrCode)
        Else
            nErr = g_pKTPhone.SMS_Send("", nErrCode)
            AddUserMsg("Msg:" & nErr & " Err:" & nErrCode)
        End If

        ' As in the broadcast send, only a result of zero or more is logged again. Here it carries
        ' the SetSendMode label even though it holds the send or reserve result.
        If nErr < 0 Then Return
        AddUserMsg("SetSendMode Ret:" & nErr)
    End Sub

#End Region '이벤트 - KTPhone 음성녹음

End Class
