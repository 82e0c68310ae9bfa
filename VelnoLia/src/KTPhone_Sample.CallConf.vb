Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Management
Imports System.Data.SqlClient


Imports System.IO.Ports
Imports System.Net.Sockets

Partial Friend Class KTPhone_Sample
	Inherits System.Windows.Forms.Form

#Region "콜확인 통화설정"
    ''' <summary>
    ''' Fills the whole settings panel from one status report. Each code is turned into a combo
    ''' position by the reverse of the table its button handler uses. For example, an
    ''' nOfflineCallFwd of 11 selects position 3, and pressing the offline button then sends 11
    ''' again. nCallConf_Type is only logged.
    ''' </summary>
    Private Sub OnReceieve_CallConf_Status(ByVal nRetCode As Integer, ByVal nCallConf_Type As Integer, ByVal nState As Integer, ByVal nAbsenceCallFwd As Integer, ByVal nAbsenceKeypadSet As Integer, ByVal nOfflineCallFwd As Integer, ByVal nCallBusyCallFwd As Integer, ByVal nUseCallForwardNoAnswer As Integer, ByVal nCallForwardNoAnswerSecond As Integer, ByVal sCallFwdPhoneNo As String, ByVal nUseSMSForwardMissCall As Integer, ByVal sSMSFwdPhoneNo As String)
        Dim nCallBusyIndex As Integer
        Dim nNoAnswerSecondIndex As Integer
        Dim nNoAnswerUseIndex As Integer
        Dim nOfflineIndex As Integer
        Dim nSMSMissCallUseIndex As Integer
        Dim nAbsenceActionIndex As Integer
        Dim nAbsenceVBoxMentIndex As Integer
        Dim sState As String

        ' The raw values are logged before the return code is checked, so a failed report can
        ' still be seen in full.
        AddUserMsg("OnReceieve_CallConf_Status: RetCode = " & nRetCode & " nCallConf_Type = " & nCallConf_Type & " nState = " & nState & " nAbsenceCallFwd = " & nAbsenceCallFwd & " nAbsenceKeypadSet = " & nAbsenceKeypadSet & " nOfflineCallFwd = " & nOfflineCallFwd & " nCallBusyCallFwd = " & nCallBusyCallFwd & " nUseCallForwardNoAnswer = " & nUseCallForwardNoAnswer & " nCallForwardNoAnswerSecond = " & nCallForwardNoAnswerSecond & " sCallFwdPhoneNo = " & sCallFwdPhoneNo & " nUseSMSForwardMissCall = " & nUseSMSForwardMissCall & " sSMSFwdPhoneNo = " & sSMSFwdPhoneNo)

        ' On a non-zero code no control is touched, and the panel keeps whatever it last showed.
        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_Status: Fail")
            Exit Sub
        End If

        ' This is the fallback text for a state other than 1, 2 or 5. For example, nState = 3
        ' shows "State(3)".
        sState = "State(" & CStr(nState) & ")"
        ' Every index starts at 0, so any code not listed below selects the first entry. For
        ' example, nAbsenceKeypadSet = 7 shows position 0, and the absence button would then send
        ' 2, not 7.
        nAbsenceActionIndex = 0
        nAbsenceVBoxMentIndex = 0
        nOfflineIndex = 0
        nCallBusyIndex = 0
        nNoAnswerUseIndex = 0
        nNoAnswerSecondIndex = 0
        nSMSMissCallUseIndex = 0

        If nState = 1 Then
            sState = "일반(State_Normal)"
        ElseIf nState = 2 Then
            sState = "수신거부(State_Reject)"
        ElseIf nState = 5 Then
            sState = "부재(State_Absence)"
        End If

        ' This table mirrors the absence button: 1, 2 and 11 become positions 0, 1 and 2.
        If nAbsenceCallFwd = 1 Then
            nAbsenceActionIndex = 0
        ElseIf nAbsenceCallFwd = 2 Then
            nAbsenceActionIndex = 1
        ElseIf nAbsenceCallFwd = 11 Then
            nAbsenceActionIndex = 2
        End If

        ' The codes are not contiguous: 2 to 5 map to positions 0 to 3, while 13 and 14 map to
        ' positions 4 and 5.
        If nAbsenceKeypadSet = 2 Then
            nAbsenceVBoxMentIndex = 0
        ElseIf nAbsenceKeypadSet = 3 Then
            nAbsenceVBoxMentIndex = 1
        ElseIf nAbsenceKeypadSet = 4 Then
            nAbsenceVBoxMentIndex = 2
        ElseIf nAbsenceKeypadSet = 5 Then
            nAbsenceVBoxMentIndex = 3
        ElseIf nAbsenceKeypadSet = 13 Then
            nAbsenceVBoxMentIndex = 4
        ElseIf nAbsenceKeypadSet = 14 Then
            nAbsenceVBoxMentIndex = 5
        End If

        ' Here 0, 1 and 2 keep their own value as the position, and only 11 is moved down to
        ' position 3.
        If nOfflineCallFwd = 0 Then
            nOfflineIndex = 0
        ElseIf nOfflineCallFwd = 1 Then
            nOfflineIndex = 1
        ElseIf nOfflineCallFwd = 2 Then
            nOfflineIndex = 2
        ElseIf nOfflineCallFwd = 11 Then
            nOfflineIndex = 3
        End If

        ' Position 0 stands for code 9, not 0. A busy code of 0 therefore also lands on position
        ' 0, which the busy button sends back as 9.
        If nCallBusyCallFwd = 9 Then
            nCallBusyIndex = 0
        ElseIf nCallBusyCallFwd = 1 Then
            nCallBusyIndex = 1
        ElseIf nCallBusyCallFwd = 2 Then
            nCallBusyIndex = 2
        ElseIf nCallBusyCallFwd = 11 Then
            nCallBusyIndex = 3
        End If

        ' Any non-zero value, for example 1 or -1, selects position 1. The button sends the two
        ' positions back as False and True.
        If nUseCallForwardNoAnswer <> 0 Then
            nNoAnswerUseIndex = 1
        End If

        ' Only 1, 5, 10, 15 and 20 have a position. Any other value, such as 30, shows position 0,
        ' which the no-answer button sends as 1.
        If nCallForwardNoAnswerSecond = 1 Then
            nNoAnswerSecondIndex = 0
        ElseIf nCallForwardNoAnswerSecond = 5 Then
            nNoAnswerSecondIndex = 1
        ElseIf nCallForwardNoAnswerSecond = 10 Then
            nNoAnswerSecondIndex = 2
        ElseIf nCallForwardNoAnswerSecond = 15 Then
            nNoAnswerSecondIndex = 3
        ElseIf nCallForwardNoAnswerSecond = 20 Then
            nNoAnswerSecondIndex = 4
        End If

        If nUseSMSForwardMissCall <> 0 Then
            nSMSMissCallUseIndex = 1
        End If

        ' The controls are written only after every mapping is done. The two text boxes set here
        ' are the same ones the absence, offline, busy, no-answer and SMS requests read later.
        labCallConfState.Text = sState
        txtCallForwardPhone.Text = sCallFwdPhoneNo
        txtSMSForwardPhone.Text = sSMSFwdPhoneNo
        cmbCallConfStateAbsence_CallAction.SelectedIndex = nAbsenceActionIndex
        cmbCallConfStateAbsence_CallActionVBoxMent.SelectedIndex = nAbsenceVBoxMentIndex
        cmbCallConfOffline_CallAction.SelectedIndex = nOfflineIndex
        cmbCallConfCallBusy_CallAction.SelectedIndex = nCallBusyIndex
        cmbCallConfCallForwardNoAnswer_UseOpt.SelectedIndex = nNoAnswerUseIndex
        cmbCallConfCallForwardNoAnswer_NoAnswerSecond.SelectedIndex = nNoAnswerSecondIndex
        cmbCallConfSMSForwardMissCall_UseOpt.SelectedIndex = nSMSMissCallUseIndex
    End Sub

    ''' <summary>
    ''' The label is not changed here. It changes only when OnReceieve_CallConf_State_Normal reports
    ''' success. nState is passed in uninitialised, and whatever the call leaves in it is logged.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_State_Normal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_State_Normal.Click
        Dim lRetCode As Integer
        Dim nState As Integer

        lRetCode = g_pKTPhone.CallConf_State_Normal(nState)

        AddUserMsg("CallConf_State_Normal: RetCode = " & CStr(lRetCode) & " state = " & nState)
    End Sub

    ''' <summary>
    ''' This receives the outcome of the normal-state request. The label is updated only when
    ''' nRetCode is 0.
    ''' </summary>
    Private Sub OnReceieve_CallConf_State_Normal(ByVal nRetCode As Integer, ByVal nCallConf_Type As Integer)
        AddUserMsg("OnReceieve_CallConf_State_Normal: RetCode = " & nRetCode & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_State_Normal: Fail")
            Exit Sub
        End If

        '변경된 콜컨피그 상태 배포
        labCallConfState.Text = "일반(State_Normal)"
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the normal button. The label changes only in
    ''' OnReceieve_CallConf_State_Reject.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_State_Reject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_State_Reject.Click
        Dim lRetCode As Integer
        Dim nState As Integer

        lRetCode = g_pKTPhone.CallConf_State_Reject(nState)

        AddUserMsg("CallConf_State_Reject: RetCode = " & CStr(lRetCode) & " state = " & nState)
    End Sub

    Private Sub OnReceieve_CallConf_State_Reject(ByVal nRetCode As Integer, ByVal nCallConf_Type As Integer)
        AddUserMsg("OnReceieve_CallConf_State_Reject: RetCode = " & nRetCode & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_State_Reject: Fail")
            Exit Sub
        End If

        '변경된 콜컨피그 상태 배포
        labCallConfState.Text = "수신거부(State_Reject)"

    End Sub

    ''' <summary>
    ''' This sends the absence state with the call action, the keypad setting and both forwarding
    ''' numbers. The arguments are built from the two absence combo boxes.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_State_Absence_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_State_Absence.Click
        Dim lRetCode As Integer
        Dim nState As Integer
        Dim nKeypadSet As Integer
        Dim nVboxUse As Integer

        nState = 0
        nVboxUse = 0
        nKeypadSet = 0

        ' If no entry is selected (SelectedIndex -1), nState stays 0, and nKeypadSet likewise
        ' stays 0 below. Both are values the status mapping never produces.
        If cmbCallConfStateAbsence_CallAction.SelectedIndex = 0 Then
            nState = 1
        ElseIf cmbCallConfStateAbsence_CallAction.SelectedIndex = 1 Then
            nState = 2
        ElseIf cmbCallConfStateAbsence_CallAction.SelectedIndex = 2 Then
            nState = 11
        End If

        If cmbCallConfStateAbsence_CallActionVBoxMent.SelectedIndex = 0 Then
            nKeypadSet = 2
        ElseIf cmbCallConfStateAbsence_CallActionVBoxMent.SelectedIndex = 1 Then
            nKeypadSet = 3
        ElseIf cmbCallConfStateAbsence_CallActionVBoxMent.SelectedIndex = 2 Then
            nKeypadSet = 4
        ElseIf cmbCallConfStateAbsence_CallActionVBoxMent.SelectedIndex = 3 Then
            nKeypadSet = 5
        ElseIf cmbCallConfStateAbsence_CallActionVBoxMent.SelectedIndex = 4 Then
            nKeypadSet = 13
        ElseIf cmbCallConfStateAbsence_CallActionVBoxMent.SelectedIndex = 5 Then
            nKeypadSet = 14

        End If

        ' The call-forward and SMS-forward numbers are read from the shared text boxes as they
        ' stand. An empty box is passed on as an empty string.
        lRetCode = g_pKTPhone.CallConf_State_Absence(nState, txtCallForwardPhone.Text, nKeypadSet, txtSMSForwardPhone.Text, nVboxUse)

        AddUserMsg("CallConf_State_Absence: RetCode = " & CStr(lRetCode) & " state = " & nVboxUse)

    End Sub

    ''' <summary>
    ''' The label moves to the absence text only on success. A failure leaves the previous state
    ''' showing.
    ''' </summary>
    Private Sub OnReceieve_CallConf_State_Absence(ByVal nRetCode As Integer, ByVal nCallConf_Type As Integer)
        AddUserMsg("OnReceieve_CallConf_State_Absence: RetCode = " & nRetCode & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_State_Absence: Fail")
            Exit Sub
        End If

        '변경된 콜컨피그 상태 배포
        labCallConfState.Text = "부재(State_Absence)"


    End Sub

    ''' <summary>
    ''' This sends the offline call action, using the same shared forwarding numbers as the absence
    ''' request.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_Offline_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_Offline.Click
        Dim lRetCode As Integer
        Dim nCallFwd As Integer
        Dim nVboxUse As Integer

        nCallFwd = 0
        nVboxUse = 0

        ' Positions 0 to 2 send their own number, and position 3 sends 11. With no selection, 0 is
        ' sent, which is the same as position 0.
        If cmbCallConfOffline_CallAction.SelectedIndex = 0 Then
            nCallFwd = 0
        ElseIf cmbCallConfOffline_CallAction.SelectedIndex = 1 Then
            nCallFwd = 1
        ElseIf cmbCallConfOffline_CallAction.SelectedIndex = 2 Then
            nCallFwd = 2
        ElseIf cmbCallConfOffline_CallAction.SelectedIndex = 3 Then
            nCallFwd = 11
        End If

        lRetCode = g_pKTPhone.CallConf_Offline(nCallFwd, txtCallForwardPhone.Text, txtSMSForwardPhone.Text, nVboxUse)

        AddUserMsg("CallConf_Offline: RetCode = " & CStr(lRetCode) & " state = " & nVboxUse)

    End Sub

    ''' <summary>
    ''' On success this does nothing beyond logging, unlike the state callbacks, which also rewrite
    ''' the label. The same holds for the busy, no-answer and SMS-forward callbacks below.
    ''' </summary>
    Private Sub OnReceieve_CallConf_Offline(ByVal nRetCode As Integer, ByVal nCallConf_Type As Integer)
        AddUserMsg("OnReceieve_CallConf_Offline: RetCode = " & nRetCode & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_Offline: Fail")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' This sends the busy call action along with both forwarding numbers.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_CallBusy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_CallBusy.Click
        Dim lRetCode As Integer
        Dim nCallFwd As Integer
        Dim nVboxUse As Integer

        nCallFwd = 0
        nVboxUse = 0

        ' With no selection, nCallFwd stays 0, which differs from position 0's code of 9. Only a
        ' selected first entry sends 9.
        If cmbCallConfCallBusy_CallAction.SelectedIndex = 0 Then
            nCallFwd = 9  ' For 음성메일
        ElseIf cmbCallConfCallBusy_CallAction.SelectedIndex = 1 Then
            nCallFwd = 1
        ElseIf cmbCallConfCallBusy_CallAction.SelectedIndex = 2 Then
            nCallFwd = 2
        ElseIf cmbCallConfCallBusy_CallAction.SelectedIndex = 3 Then
            nCallFwd = 11
        End If

        lRetCode = g_pKTPhone.CallConf_CallBusy(nCallFwd, txtCallForwardPhone.Text, txtSMSForwardPhone.Text, nVboxUse)

        AddUserMsg("CallConf_CallBusy: RetCode = " & CStr(lRetCode) & " state = " & nVboxUse)

    End Sub


    Private Sub OnReceieve_CallConf_CallBusy(ByVal nRetCode As Integer, ByVal nCallConf_Type As Integer)
        AddUserMsg("OnReceieve_CallConf_CallBusy: RetCode = " & nRetCode & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_CallBusy: Fail")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' This sends no-answer forwarding as a Boolean flag plus a ring time. With no selection, the
    ''' flag is False and the time is 5, the same as position 1.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_CallForward_NoAnswer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_CallForward_NoAnswer.Click
        Dim lRetCode As Integer
        Dim nUseCallFowardNoAnswer As Boolean
        Dim nCallFowardNoAnswerAcceptSecond As Integer
        Dim nVboxUse As Integer

        nUseCallFowardNoAnswer = False
        nCallFowardNoAnswerAcceptSecond = 5
        nVboxUse = 0

        If cmbCallConfCallForwardNoAnswer_UseOpt.SelectedIndex = 0 Then
            nUseCallFowardNoAnswer = False
        ElseIf cmbCallConfCallForwardNoAnswer_UseOpt.SelectedIndex = 1 Then
            nUseCallFowardNoAnswer = True
        End If

        If cmbCallConfCallForwardNoAnswer_NoAnswerSecond.SelectedIndex = 0 Then
            nCallFowardNoAnswerAcceptSecond = 1
        ElseIf cmbCallConfCallForwardNoAnswer_NoAnswerSecond.SelectedIndex = 1 Then
            nCallFowardNoAnswerAcceptSecond = 5
        ElseIf cmbCallConfCallForwardNoAnswer_NoAnswerSecond.SelectedIndex = 2 Then
            nCallFowardNoAnswerAcceptSecond = 10
        ElseIf cmbCallConfCallForwardNoAnswer_NoAnswerSecond.SelectedIndex = 3 Then
            nCallFowardNoAnswerAcceptSecond = 15
        ElseIf cmbCallConfCallForwardNoAnswer_NoAnswerSecond.SelectedIndex = 4 Then
            nCallFowardNoAnswerAcceptSecond = 20
        End If

        ' Only the call-forward number goes with this request. The SMS-forward box is not read
        ' here.
        lRetCode = g_pKTPhone.CallConf_CallForward_NoAnswer(nUseCallFowardNoAnswer, txtCallForwardPhone.Text, nCallFowardNoAnswerAcceptSecond, nVboxUse)

        AddUserMsg("CallConf_CallForward_NoAnswer: RetCode = " & CStr(lRetCode) & " state = " & nVboxUse)
    End Sub

    Private Sub OnReceieve_CallConf_CallForward_NoAnswer(ByVal nRetCode As Integer, ByVal nCallConf_Type As Integer)
        AddUserMsg("OnReceieve_CallConf_CallForward_NoAnswer: RetCode = " & nRetCode & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_CallForward_NoAnswer: Fail")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' This sends the missed-call SMS forwarding flag with the number from the shared SMS box. With
    ''' no selection, the flag is False.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_SMSForward_MissCall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_SMSForward_MissCall.Click
        Dim lRetCode As Integer
        Dim nUseSMSForwardMissCall As Boolean
        Dim nVboxUse As Integer

        nUseSMSForwardMissCall = False
        nVboxUse = 0

        If cmbCallConfSMSForwardMissCall_UseOpt.SelectedIndex = 0 Then
            nUseSMSForwardMissCall = False
        ElseIf cmbCallConfSMSForwardMissCall_UseOpt.SelectedIndex = 1 Then
            nUseSMSForwardMissCall = True
        End If

        lRetCode = g_pKTPhone.CallConf_SMSForward_MissCall(nUseSMSForwardMissCall, txtSMSForwardPhone.Text, nVboxUse)

        AddUserMsg("CallConf_SMSForward_MissCall: RetCode = " & CStr(lRetCode) & " state = " & nVboxUse)
    End Sub

    Private Sub OnReceieve_CallConf_SMSForward_MissCall(ByVal nRetCode As Integer, ByVal nCallConf_Type As Integer)
        AddUserMsg("OnReceieve_CallConf_SMSForward_MissCall: RetCode = " & nRetCode & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_SMSForward_MissCall: Fail")
            Exit Sub
        End If

    End Sub
#End Region

#Region "콜확인 서비스설정 > 차단서비스 메뉴 이벤트 관리"
    ''' <summary>
    ''' This only asks for the blocked-number list. The entries themselves are read in
    ''' OnReceieve_CallConf_BlockingList, once nCount is known.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_Blocking_List_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_Blocking_List.Click
        Dim lRetCode As Integer
        Dim nVboxUse As Integer

        lRetCode = g_pKTPhone.CallConf_Blocking_List(nVboxUse)

        AddUserMsg("CallConf_Blocking_List: RetCode = " & CStr(lRetCode) & " state = " & nVboxUse)
    End Sub

    ''' <summary>
    ''' Each entry is read back by index through GetData_CallConfBlockingList, using the
    ''' nCallConf_Type this call received, and logged as a number and its memo.
    ''' </summary>
    Private Sub OnReceieve_CallConf_BlockingList(ByVal nRetCode As Integer, ByVal nCount As Integer, ByVal nCallConf_Type As Integer)
        Dim i As Short
        Dim sPhoneNo As String
        Dim sMemo As String

        AddUserMsg("OnReceieve_CallConf_BlockingList: RetCode = " & nRetCode & " nCount = " & nCount & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_BlockingList: Fail")
            Exit Sub
        End If

        ' A count of 0 or less skips the loop. i is a Short, so an nCount above 32768 would
        ' overflow the counter before the last entry.
        For i = 0 To nCount - 1
            '차단전화번호
            sPhoneNo = CStr(g_pKTPhone.GetData_CallConfBlockingList(nCallConf_Type, i, "PhoneNo"))

            '차단메모
            sMemo = CStr(g_pKTPhone.GetData_CallConfBlockingList(nCallConf_Type, i, "Memo"))

            AddUserMsg("번호 = " & sPhoneNo & " 메모정보 = " & sMemo)
        Next
    End Sub

    ''' <summary>
    ''' This rebuilds the blocked list from the two phone and memo rows and then sends it. Each add
    ''' logs nCallConf_Blocking_AddCnt, so the number of queued entries can be checked before the
    ''' send.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_Blocking_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_Blocking.Click
        Dim lRetCode As Integer
        Dim nVboxUse As Integer

        ' The order is kept on purpose: ClearAll, then each Add, then CallConf_Blocking. The send
        ' comes only after both rows have been added.
        g_pKTPhone.CallConf_Blocking_ClearAll()

        ' A row is added only when its phone box is non-empty. Its memo may be empty, and a memo
        ' without a phone number is ignored.
        If txtCallConfBlocking_Phone1.Text <> "" Then
            lRetCode = g_pKTPhone.CallConf_Blocking_Add(txtCallConfBlocking_Phone1.Text, txtCallConfBlocking_Memo1.Text, nVboxUse)

            AddUserMsg("CallConf_Blocking_Add1: RetCode = " & lRetCode & " vbox = " & nVboxUse & " nCallConf_Blocking_AddCnt = " & g_pKTPhone.nCallConf_Blocking_AddCnt)
        End If

        If txtCallConfBlocking_Phone2.Text <> "" Then
            lRetCode = g_pKTPhone.CallConf_Blocking_Add(txtCallConfBlocking_Phone2.Text, txtCallConfBlocking_Memo2.Text, nVboxUse)

            AddUserMsg("CallConf_Blocking_Add2: RetCode = " & lRetCode & " vbox = " & nVboxUse & " nCallConf_Blocking_AddCnt = " & g_pKTPhone.nCallConf_Blocking_AddCnt)
        End If

        ' This send runs even when both phone boxes are empty, so the request can go out with no
        ' rows added.
        lRetCode = g_pKTPhone.CallConf_Blocking(nVboxUse)

        AddUserMsg("CallConf_Blocking: RetCode = " & CStr(lRetCode) & " state = " & nVboxUse)
    End Sub

    ''' <summary>
    ''' This mirrors the list callback but reads through GetData_CallConfBlocking instead of
    ''' GetData_CallConfBlockingList. The same Short counter limit applies.
    ''' </summary>
    Private Sub OnReceieve_CallConf_BlockingData(ByVal nRetCode As Integer, ByVal nCount As Integer, ByVal nCallConf_Type As Integer)
        Dim i As Short
        Dim sPhoneNo As String
        Dim sMemo As String

        AddUserMsg("OnReceieve_CallConf_BlockingData: RetCode = " & nRetCode & " nCount = " & nCount & " nCallConf_Type = " & nCallConf_Type)

        If nRetCode <> 0 Then
            AddUserMsg("OnReceieve_CallConf_BlockingData: Fail")
            Exit Sub
        End If

        For i = 0 To nCount - 1
            '차단전화번호
            sPhoneNo = CStr(g_pKTPhone.GetData_CallConfBlocking(nCallConf_Type, i, "PhoneNo"))

            '차단메모
            sMemo = CStr(g_pKTPhone.GetData_CallConfBlocking(nCallConf_Type, i, "Memo"))

            AddUserMsg("번호 = " & sPhoneNo & " 메모정보 = " & sMemo)
        Next
    End Sub


#End Region

End Class
