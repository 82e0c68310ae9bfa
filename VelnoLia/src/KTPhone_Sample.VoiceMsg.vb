Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Imports KTPHONEMANAGERLib

Imports dzNet


Partial Friend Class KTPhone_Sample
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles the completion of a poll-style voice message send. Only a nonzero nRetCode produces
    ''' extra output, so a successful send logs just the summary line with the return code, action
    ''' ID and voice message ID.
    ''' </summary>
    Private Sub VOICEMSGSENDPOLLEND(ByVal nRetCode As Integer, ByVal nActionId As Integer, ByVal nVoiceMsgID As Integer)
        AddUserMsg("1.1.17 VoiceMsg_Send_Poll End :" & nRetCode & "," & nActionId & "," & nVoiceMsgID)

        If nRetCode = 0 Then
            '전송성공

        Else
            AddUserMsg("1.1.17 설문투표 음성쪽지 <전송> 실패")
        End If
    End Sub

    ''' <summary>
    ''' Builds and sends a poll-style voice message. It does nothing unless optSendVersion_61Later
    ''' is checked. The recipient list held by g_pKTPhone is cleared first so that numbers from an
    ''' earlier send are not carried over. Up to two recipients are then added, and
    ''' VoiceMsg_Send_Poll is called. The outcome arrives later through VOICEMSGSENDPOLLEND.
    ''' </summary>
    Private Sub cmd_KTPhone_VoiceMsg_Send_Poll_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_KTPhone_VoiceMsg_Send_Poll.Click
        Dim nRetCode As Integer
        Dim nRetErrCode As Integer
        Dim nExampleCnt As Integer = 0

        If optSendVersion_61Later.Checked = False Then
            Exit Sub
        End If

        '수신인 초기화
        CType(g_pKTPhone, IAnnSoc).VoiceMsg_Send_CalleePhone_ClearAll()

        ' Empty recipient boxes are skipped. After each add, the log shows
        ' nVoiceMsg_Send_CalleePhone_AddCnt so the running recipient count can be checked, for
        ' example 2 when both boxes are filled.
        If txtVoiceMsgSend_CalleePhone1.Text <> "" Then
            nRetCode = CType(g_pKTPhone, IAnnSoc).VoiceMsg_Send_CalleePhone_Add(txtVoiceMsgSend_CalleePhone1.Text, nRetErrCode)
            AddUserMsg("수신인 설정 " & _
                        " / nRetCode :" & nRetCode & _
                        " / nRetErrCode :" & nRetErrCode & _
                        " / nVoiceMsg_Send_CalleePhone_AddCnt :" & CType(g_pKTPhone, IAnnSoc).nVoiceMsg_Send_CalleePhone_AddCnt)
        End If
        If txtVoiceMsgSend_CalleePhone2.Text <> "" Then
            nRetCode = CType(g_pKTPhone, IAnnSoc).VoiceMsg_Send_CalleePhone_Add(txtVoiceMsgSend_CalleePhone2.Text, nRetErrCode)
            AddUserMsg("수신인 설정 " & _
                        " / nRetCode :" & nRetCode & _
                        " / nRetErrCode :" & nRetErrCode & _
                        " / nVoiceMsg_Send_CalleePhone_AddCnt :" & CType(g_pKTPhone, IAnnSoc).nVoiceMsg_Send_CalleePhone_AddCnt)
        End If

        ' nExampleCnt counts the non-empty example boxes, not their positions. If only Example2 is
        ' filled, the count is 1, but both texts are still passed in their fixed slots.
        If txtVoiceMsgSend_Example1.Text <> "" Then
            nExampleCnt += 1
        End If
        If txtVoiceMsgSend_Example2.Text <> "" Then
            nExampleCnt += 1
        End If
        ' The last three example slots are always passed as empty strings. The reserve checkbox's
        ' CheckState is passed as its enum value, which Option Strict Off allows: Unchecked is 0,
        ' Checked is 1 and Indeterminate is 2. The reserve time text is passed as typed.
        nRetCode = CType(g_pKTPhone, IAnnSoc).VoiceMsg_Send_Poll( _
        txtVoiceMsgSend_SenderName.Text, _
        txtVoiceMsgSend_Title.Text, _
        txtVoiceMsgSend_Content.Text, _
        nExampleCnt, _
        txtVoiceMsgSend_Example1.Text, _
        txtVoiceMsgSend_Example2.Text, _
        "", _
        "", _
        "", _
        chkVoiceMsgSend_Reserve.CheckState, _
        txtVoiceMsgSend_ReserveTime.Text, _
        nRetErrCode)
        AddUserMsg("1.1.17 VoiceMsg_Send_Poll : " & nRetCode & " -> nRetErrCode = " & nRetErrCode)
    End Sub

    ''' <summary>
    ''' Handles the end of a voice message list URL request. As in the other callbacks, only a
    ''' nonzero nRetCode adds a failure line after the summary.
    ''' </summary>
    Private Sub VOICEMSGSETLISTOPENURLEND(ByVal nRetCode As Integer, ByVal nActionId As Integer, ByVal nStartTime As Integer)
        AddUserMsg("1.1.20 VoiceMsg_List End :" & nRetCode & "," & nActionId & "," & nStartTime)

        If nRetCode = 0 Then
            '성공

        Else
            AddUserMsg("1.1.20 음성쪽지 <수신함> 실패")

        End If
    End Sub


    ''' <summary>
    ''' Requests a result for one voice message. The combo index is translated to nType, and the ID
    ''' is read from a text box. The handler is skipped unless optSendVersion_61Later is checked.
    ''' </summary>
    Private Sub cmd_KTPhone_VoiceMsg_OpenURL_Result_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_KTPhone_VoiceMsg_OpenURL_Result.Click
        Dim nRetCode As Integer, nRetErrCode As Integer
        Dim nType As Integer = 0
        Dim nVoiceMsgID As Integer = 0

        If optSendVersion_61Later.Checked = False Then
            Exit Sub
        End If

        ' Indexes 0, 1 and 2 map to types 1, 2 and 3. Any other index, such as -1 when nothing is
        ' selected, leaves nType at 0.
        If cmbVoiceMsgResult_VoiceMsgType.SelectedIndex = 0 Then
            nType = 1
        ElseIf cmbVoiceMsgResult_VoiceMsgType.SelectedIndex = 1 Then
            nType = 2
        ElseIf cmbVoiceMsgResult_VoiceMsgType.SelectedIndex = 2 Then
            nType = 3
        End If

        ' An empty box sends ID 0. Non-numeric text makes CInt throw InvalidCastException before
        ' the call is made.
        If txtVoiceMsgResult_VoiceMsgID.Text <> "" Then
            nVoiceMsgID = CInt(txtVoiceMsgResult_VoiceMsgID.Text)
        End If

        nRetCode = CType(g_pKTPhone, IAnnSoc).VoiceMsg_OpenURL_Result(nType, nVoiceMsgID, nRetErrCode)
        AddUserMsg("1.1.19 VoiceMsg_OpenURL_Result : " & nRetCode & " -> nRetErrCode = " & nRetErrCode)
    End Sub

    ''' <summary>
    ''' Logs only the return code and the file name reported by this callback.
    ''' </summary>
    Private Sub VOICEMSGSETDELETEOPENURLEND(ByVal nRetCode As Integer, ByVal strFILENAME As String)
        AddUserMsg("1.1.24 VoiceMsg_OpenURL_Result End :" & nRetCode & "," & strFILENAME)
    End Sub

    '// Action - Callback
    Private Sub cmd_KTPhone_VoiceMsg_List_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_KTPhone_VoiceMsg_List.Click
        Dim nRetCode As Integer, nRetErrCode As Integer
        If optSendVersion_61Later.Checked = False Then
            Exit Sub
        End If
        ' Starts an asynchronous list request from the start time text as typed. The entries are
        ' read later in VOICEMSGSETLISTEND.
        nRetCode = CType(g_pKTPhone, IAnnSoc).VoiceMsg_List(txtVoiceMsgList_ListStartTime.Text, nRetErrCode)
        AddUserMsg("1.1.20 VoiceMsg_List : " & nRetCode & " -> nRetErrCode = " & nRetErrCode)
    End Sub

    ''' <summary>
    ''' Receives the list result and reads each entry back from g_pKTPhone with
    ''' GetData_VoiceMsgList. Each entry is addressed by nActionId and a zero-based index, and
    ''' fields are fetched one at a time by name.
    ''' </summary>
    Private Sub VOICEMSGSETLISTEND(ByVal nRetCode As Integer, ByVal nVoiceMsgCounter As Integer, ByVal nActionId As Integer)
        Dim bRead As Boolean, bPoll As Boolean, bReserve As Boolean
        Dim nLoop As Integer
        Dim nCnt As Short
        Dim nVoiceMsgID As Integer, nVoiceMsgType As Integer
        Dim strRecvTime As String, strSenderName As String, strSenderPhone As String, strTitle As String

        AddUserMsg("1.1.20 VoiceMsg_List End :" & nRetCode & "," & nVoiceMsgCounter & "," & nActionId)

        ' On failure, no entries are read.
        If nRetCode <> 0 Then
            AddUserMsg("1.1.20 음성쪽지 <목록> 실패")
            Exit Sub
        End If

        ' The last index is the counter minus one. For example, a counter of 3 gives nCnt 2, and
        ' entries 0, 1 and 2 are read. A counter of 0 gives -1, so the loop does not run. A
        ' counter above 32768 makes CShort throw OverflowException.
        nCnt = CShort(nVoiceMsgCounter - 1)
        For nLoop = 0 To nCnt
            nVoiceMsgID = CInt(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "VoiceMsgID"))
            nVoiceMsgType = CInt(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "VoiceMsgType"))
            strSenderPhone = CStr(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "SenderPhone"))
            strSenderName = CStr(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "SenderName"))
            ' Read, Poll and Reserve are converted with CBool, so the returned value must be
            ' convertible to Boolean or the conversion throws.
            bRead = CBool(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "Read"))
            bPoll = CBool(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "Poll"))
            strRecvTime = CStr(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "RecvTime"))
            bReserve = CBool(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "Reserve"))
            strTitle = CStr(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgList(nActionId, nLoop, "Title"))
            AddUserMsg("VoiceMsgID = " & nVoiceMsgID & _
                        " / VoiceMsgType = " & nVoiceMsgType & _
                        " / SenderPhone = " & strSenderPhone & _
                        " / SenderName = " & strSenderName & _
                        " / Read = " & bRead & _
                        " / Poll = " & bPoll & _
                        " / RecvTime = " & strRecvTime & _
                        " / Reserve = " & bReserve & _
                        " / Title = " & strTitle)
        Next nLoop
    End Sub

    '// Action - Callback
    Private Sub cmd_KTPhone_VoiceMsg_Delete_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmd_KTPhone_VoiceMsg_Delete.Click
        ' Deletes up to two voice messages by ID. The handler is skipped unless
        ' optSendVersion_61Later is checked.
        Dim nRetCode As Integer, nRetErrCode As Integer
        If optSendVersion_61Later.Checked = False Then
            Exit Sub
        End If
        '삭제목록 전부 클리어 (아무때나 클리어해도 됨)
        CType(g_pKTPhone, IAnnSoc).VoiceMsg_Delete_ClearAll()

        '삭제목록 입력
        If txtVoiceMsgDelete_VoiceMsgID1.Text <> "" Then
            ' CInt throws on non-numeric text, which aborts the handler before VoiceMsg_Delete is
            ' reached. The pending list is then left holding whatever was added before the
            ' exception.
            nRetCode = CType(g_pKTPhone, IAnnSoc).VoiceMsg_Delete_Add(CInt(txtVoiceMsgDelete_VoiceMsgID1.Text), nRetErrCode)
            AddUserMsg("Delete1 : " & _
                        " / nRetCode :" & nRetCode & _
                        " / nRetErrCode :" & nRetErrCode & _
                        " / nVoiceMsg_Delete_VoiceMsgID_AddCnt :" & CType(g_pKTPhone, IAnnSoc).nVoiceMsg_Delete_VoiceMsgID_AddCnt)
        End If
        If txtVoiceMsgDelete_VoiceMsgID2.Text <> "" Then
            nRetCode = CType(g_pKTPhone, IAnnSoc).VoiceMsg_Delete_Add(CInt(txtVoiceMsgDelete_VoiceMsgID2.Text), nRetErrCode)
            AddUserMsg("Delete2 : " & _
                        " / nRetCode :" & nRetCode & _
                        " / nRetErrCode :" & nRetErrCode & _
                        " / nVoiceMsg_Delete_VoiceMsgID_AddCnt :" & CType(g_pKTPhone, IAnnSoc).nVoiceMsg_Delete_VoiceMsgID_AddCnt)
        End If

        ' Sends every ID currently in the pending delete list. If both boxes are empty, the call
        ' is still made with whatever the list holds after ClearAll. The deleted IDs come back
        ' through VOICEMSGSETDELETEEND.
        nRetCode = CType(g_pKTPhone, IAnnSoc).VoiceMsg_Delete(nRetErrCode)
        AddUserMsg("1.1.23 VoiceMsg_Delete : " & nRetCode & " -> nRetErrCode = " & nRetErrCode)
    End Sub

    ''' <summary>
    ''' Reads back the IDs reported as deleted, using the same counter and index scheme as the list
    ''' callback.
    ''' </summary>
    Private Sub VOICEMSGSETDELETEEND(ByVal nRetCode As Integer, ByVal nVoiceMsgCounter As Integer, ByVal nActionId As Integer)
        Dim nLoop As Integer
        Dim nCnt As Short
        Dim nVoiceMsgID As Integer

        AddUserMsg("1.1.18 VoiceMsg_Delete End Callback :" & nRetCode & "," & nVoiceMsgCounter & "," & nActionId)

        If nRetCode <> 0 Then
            AddUserMsg("1.1.18 음성쪽지 <삭제> 실패")
            Exit Sub
        End If

        ' A counter of 2 reads indexes 0 and 1. A counter of 0 reads none, and a counter above
        ' 32768 makes CShort throw OverflowException.
        nCnt = CShort(nVoiceMsgCounter - 1)
        For nLoop = 0 To nCnt
            nVoiceMsgID = CInt(CType(g_pKTPhone, IAnnSoc).GetData_VoiceMsgDelete(nActionId, nLoop, "VoiceMsgID")) 'nLoop만큼 for문 돌면서 VoiceMsgID를 가져온다.
            AddUserMsg("1.1.23 VoiceMsg_Delete_GetData = " & nVoiceMsgID)
        Next nLoop
    End Sub

    ''' <summary>
    ''' Adjusts the call-handling part of the form to the subscriber's price code. It sets the
    ''' window title and the state label, clears every editable field, and sets the Enabled state of
    ''' the call-handling inputs and buttons from one flag.
    ''' </summary>
    Function SetControlEnDisable(ByVal strPhone As String, ByVal bstrPriceCode As String, ByVal bPermitCallRecvNoti As Boolean)
        Dim bEnable As Boolean
        Dim strLabel As String
        strLabel = "사용"
        bEnable = True

        ' Only price code "1003" turns the controls off. "1011" and "1010" change only the label
        ' text, and any other code keeps the default label with the controls enabled.
        If bstrPriceCode = "1003" Then
            strLabel = "미사용"
            bEnable = False
        ElseIf bstrPriceCode = "1011" Then
            'KTPHONE_CALLCONF_MODE_FREECNGFREEADD
            strLabel = "사용(무료)"
        ElseIf bstrPriceCode = "1010" Then
            'KTPHONE_CALLCONF_MODE_BUSINESS
            strLabel = "사용(Y30)"
        End If

        ' The title is the phone number followed by the label chosen above.
        Me.Text = strPhone & "의 부가서비스 페이지 - " & strLabel

        If bEnable = True Then
            labCallConfState.Text = ""
        Else
            labCallConfState.Text = "미사용"
        End If

        ' These fields are cleared whether the controls end up enabled or disabled, so no values
        ' from a previous subscriber remain in the form.
        txtCallForwardPhone.Text = ""
        txtSMSForwardPhone.Text = ""
        txtCallConfBlocking_Phone1.Text = ""
        txtCallConfBlocking_Memo1.Text = ""
        txtCallConfBlocking_Phone2.Text = ""
        txtCallConfBlocking_Memo2.Text = ""
        txtCallConfUserMent_Reject.Text = ""
        txtCallConfUserMent_Absence_VBox_Basic.Text = ""
        txtCallConfUserMent_Absence_VBox_Vacation.Text = ""
        txtCallConfUserMent_Absence_VBox_BusinessTrip.Text = ""
        txtCallConfUserMent_Absence_VBox_WorkAway.Text = ""
        txtCallConfUserMent_Absence_VBox_Meeting.Text = ""
        txtCallConfUserMent_Absence_VBox_WorkOff.Text = ""
        txtCallConfUserMent_Offline.Text = ""
        txtCallConfUserMent_CallBusy.Text = ""

        ' Every control in these groups receives the same bEnable value. None of them is enabled
        ' independently of the price code.
        txtCallForwardPhone.Enabled = bEnable
        txtSMSForwardPhone.Enabled = bEnable
        cmbCallConfStateAbsence_CallAction.Enabled = bEnable
        cmbCallConfStateAbsence_CallActionVBoxMent.Enabled = bEnable
        cmbCallConfOffline_CallAction.Enabled = bEnable
        cmbCallConfCallBusy_CallAction.Enabled = bEnable

        cmbCallConfCallForwardNoAnswer_UseOpt.Enabled = bEnable
        cmbCallConfCallForwardNoAnswer_NoAnswerSecond.Enabled = bEnable
        cmbCallConfSMSForwardMissCall_UseOpt.Enabled = bEnable
        txtCallConfBlocking_Phone1.Enabled = bEnable
        txtCallConfBlocking_Memo1.Enabled = bEnable
        txtCallConfBlocking_Phone2.Enabled = bEnable
        txtCallConfBlocking_Memo2.Enabled = bEnable
        txtCallConfUserMent_Reject.Enabled = bEnable
        txtCallConfUserMent_Absence_VBox_Basic.Enabled = bEnable
        txtCallConfUserMent_Absence_VBox_Vacation.Enabled = bEnable
        txtCallConfUserMent_Absence_VBox_BusinessTrip.Enabled = bEnable
        txtCallConfUserMent_Absence_VBox_WorkAway.Enabled = bEnable
        txtCallConfUserMent_Absence_VBox_Meeting.Enabled = bEnable
        txtCallConfUserMent_Absence_VBox_WorkOff.Enabled = bEnable
        txtCallConfUserMent_Offline.Enabled = bEnable
        txtCallConfUserMent_CallBusy.Enabled = bEnable
        cmbCallConfPermitCallRecvNoti.Enabled = bEnable

        cmd_KTPhone_CallConf_GetInfo.Enabled = bEnable
        cmd_KTPhone_CallConf_State_Reject.Enabled = bEnable
        cmd_KTPhone_CallConf_State_Absence.Enabled = bEnable
        cmd_KTPhone_CallConf_Offline.Enabled = bEnable
        cmd_KTPhone_CallConf_CallBusy.Enabled = bEnable

        cmd_KTPhone_CallConf_CallForward_NoAnswer.Enabled = bEnable
        cmd_KTPhone_CallConf_SMSForward_MissCall.Enabled = bEnable
        cmd_KTPhone_CallConf_Blocking_List.Enabled = bEnable
        cmd_KTPhone_CallConf_Blocking.Enabled = bEnable
        cmd_KTPhone_CallConf_Blocking_Delete.Enabled = bEnable
        cmd_KTPhone_CallConf_UserMent_Get.Enabled = bEnable
        cmd_KTPhone_CallConf_UserMent_Set.Enabled = bEnable
        cmd_KTPhone_CallConf_Permit_CallRecvNoti.Enabled = bEnable


        ' The notification combo's selection is set from bPermitCallRecvNoti even when the combo
        ' has just been disabled. False selects index 0, and True selects index 1.
        If bPermitCallRecvNoti = False Then
            cmbCallConfPermitCallRecvNoti.SelectedIndex = 0
        Else
            cmbCallConfPermitCallRecvNoti.SelectedIndex = 1
        End If

    End Function

End Class
