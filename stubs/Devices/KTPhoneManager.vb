' Stand-in for the phone manager COM object KTPHONEMANAGERLib.KTPhoneManager (a telecom device service): it answers as a manager that reaches no server.
Namespace KTPHONEMANAGERLib

    ''' <summary>The voice-message part of the phone manager, as the callers reach it.</summary>
    Public Interface IAnnSoc
        ReadOnly Property nVoiceMsg_Send_CalleePhone_AddCnt As Integer
        ReadOnly Property nVoiceMsg_Delete_VoiceMsgID_AddCnt As Integer
        Sub VoiceMsg_Send_CalleePhone_ClearAll()
        Function VoiceMsg_Send_CalleePhone_Add(ByVal sVoiceMsgSend_CalleePhone As String, ByRef nErrorCode As Integer) As Integer
        Function VoiceMsg_Send_Poll(ByVal sSenderName As String, ByVal sTitle As String, ByVal sContent As String, ByVal nExampleCnt As Object,
                                   ByVal sExample1 As String, ByVal sExample2 As String, ByVal sExample3 As String, ByVal sExample4 As String, ByVal sExample5 As String,
                                   ByVal nReserve As Object, ByVal sReserveTime As String, ByRef nErrorCode As Integer) As Integer
        Function VoiceMsg_List(ByVal sListStartTime As String, ByRef nErrorCode As Integer) As Integer
        Function GetData_VoiceMsgList(ByVal nActionId As Object, ByVal nRow As Object, ByVal sField As Object) As Object
        Sub VoiceMsg_Delete_ClearAll()
        Function VoiceMsg_Delete_Add(ByVal nVoiceMsgID As Object, ByRef nErrorCode As Integer) As Integer
        Function VoiceMsg_Delete(ByRef nErrorCode As Integer) As Integer
        Function GetData_VoiceMsgDelete(ByVal nActionId As Object, ByVal nRow As Object, ByVal sField As Object) As Object
        Function VoiceMsg_OpenURL_Result(ByVal nType As Object, ByVal nVoiceMsgID As Object, ByRef nErrorCode As Integer) As Integer
    End Interface

    ''' <summary>No server is reached: each request returns -1 and sets its error output to -1,
    ''' lists are empty and every count is 0.</summary>
    Public Class KTPhoneManager
        Implements IAnnSoc

        Public Const NotConnected As Integer = -1

        Public ReadOnly Property nCallConf_Blocking_AddCnt As Integer = 0
        Public ReadOnly Property nCallConf_Blocking_Delete_AddCnt As Integer = 0
        Public ReadOnly Property nMultiCall_CalleePhone_AddCnt As Integer = 0
        Public ReadOnly Property nSMS_RecvBox_Delete_AddCnt As Integer = 0
        Public ReadOnly Property nSMS_ReserveBox_Delete_AddCnt As Integer = 0
        Public ReadOnly Property nSMS_SendBox_Delete_AddCnt As Integer = 0
        Public ReadOnly Property nSMS_Send_CalleePhone_AddCnt As Integer = 0
        Public ReadOnly Property nVBox_Delete_AddCnt As Integer = 0
        Public ReadOnly Property nVoiceMsg_Send_CalleePhone_AddCnt As Integer = 0 Implements IAnnSoc.nVoiceMsg_Send_CalleePhone_AddCnt
        Public ReadOnly Property nVoiceMsg_Delete_VoiceMsgID_AddCnt As Integer = 0 Implements IAnnSoc.nVoiceMsg_Delete_VoiceMsgID_AddCnt

        Public Function CallConf_Blocking(ByVal nVboxUse As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_Blocking_Add(ByVal sCallConfBlocking_Phone As String, ByVal sCallConfBlocking_Memo As String, ByVal nVboxUse As Object) As Integer
            Return NotConnected
        End Function

        Public Sub CallConf_Blocking_ClearAll()
        End Sub

        Public Function CallConf_Blocking_Delete(ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function CallConf_Blocking_Delete_Add(ByVal sCallConfBlocking_Phone As String, ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Sub CallConf_Blocking_Delete_ClearAll()
        End Sub

        Public Function CallConf_Blocking_List(ByVal nVboxUse As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_CallBusy(ByVal nCallFwd As Object, ByVal sCallForwardPhone As String, ByVal sSMSForwardPhone As String, ByVal nVboxUse As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_CallForward_NoAnswer(ByVal nUseCallFowardNoAnswer As Object, ByVal sCallForwardPhone As String, ByVal nCallFowardNoAnswerAcceptSecond As Object, ByVal nVboxUse As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_GetInfo(ByVal nTrNo As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_Offline(ByVal nCallFwd As Object, ByVal sCallForwardPhone As String, ByVal sSMSForwardPhone As String, ByVal nVboxUse As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_Permit_CallRecvNoti(ByVal nPermitCallRecvNotiB As Object, ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function CallConf_SMSForward_MissCall(ByVal nUseSMSForwardMissCall As Object, ByVal sSMSForwardPhone As String, ByVal nVboxUse As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_State_Absence(ByVal nState As Object, ByVal sCallForwardPhone As String, ByVal nKeypadSet As Object, ByVal sSMSForwardPhone As String, ByVal nVboxUse As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_State_Normal(ByVal nState As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_State_Reject(ByVal nState As Object) As Integer
            Return NotConnected
        End Function

        Public Function CallConf_UserMent_Get(ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function CallConf_UserMent_Set(ByVal sCallConfUserMent_Reject As String, ByVal sCallConfUserMent_Absence_VBox_Basic As String, ByVal sCallConfUserMent_Absence_VBox_Vacation As String, ByVal sCallConfUserMent_Absence_VBox_BusinessTrip As String, ByVal sCallConfUserMent_Absence_VBox_WorkAway As String, ByVal sCallConfUserMent_Absence_VBox_Meeting As String, ByVal sCallConfUserMent_Absence_VBox_WorkOff As String, ByVal sCallConfUserMent_Offline As String, ByVal sCallConfUserMent_CallBusy As String, ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function Call_Start(ByVal sCallCalleePhone As String, ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function GetData_CallConfBlocking(ByVal nCallConf_Type As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_CallConfBlockingDelete(ByVal lGroupIndex As Object, ByVal nSeq As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_CallConfBlockingList(ByVal nCallConf_Type As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_OfflineCallLogList(ByVal lGroupIndex As Object, ByVal nSeq As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_PhoneList(ByVal nTrNo As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_SMSRecvBoxDelete(ByVal nResultID As Object, ByVal nRowIndex As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_SMSRecvBoxList(ByVal item_index As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_SMSReserveBoxDelete(ByVal nResultID As Object, ByVal nRowIndex As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_SMSReserveBoxList(ByVal item_index As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_SMSSend(ByVal item_index As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_SMSSendBoxDelete(ByVal nResultID As Object, ByVal nRowIndex As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_SMSSendBoxList(ByVal item_index As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_SMSShortMsgCntGetInfo(ByVal nRow As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_VBoxDelete(ByVal nListType As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function GetData_VBoxList(ByVal nListType As Object, ByVal nRow As Object, ByVal sField As Object) As Object
            Return Nothing
        End Function

        Public Function Login(ByVal nConnectOpt As Object, ByVal sPartnerCode As String, ByVal sPartnerPwd As String, ByVal nLoginIDType As Object, ByVal sLoginID As String, ByVal sLoginPwd As String, ByVal bForceLogin As Object, ByVal bAutoReloginOpt As Object, ByVal bLoginStNotiTimer As Object, ByVal nHeartBeatTimer As Object) As Integer
            Return NotConnected
        End Function

        Public Function Logout(ByVal nTrNo As Object) As Integer
            Return NotConnected
        End Function

        Public Function MultiCall_CalleePhone_Add(ByVal sCallCalleePhone As String, ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Sub MultiCall_CalleePhone_ClearAll()
        End Sub

        Public Function MultiCall_Member_Add(ByVal sMultiCallCalleePhone_Add As String, ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function MultiCall_Member_Out(ByVal sMultiCallCalleePhone_Out As String, ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function MultiCall_Start(ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function OpenURL_AuthenticatePC(ByVal nTrNo As Object) As Integer
            Return NotConnected
        End Function

        Public Function SMS_FreeCnt_GetInfo(ByRef nFreeCnt As Integer) As Integer
            nFreeCnt = 0
            Return NotConnected
        End Function

        Public Function SMS_LimitSendCnt_GetInfo(ByRef nRetry As Integer) As Integer
            nRetry = 0
            Return NotConnected
        End Function

        Public Function SMS_RecvBox_Delete(ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function SMS_RecvBox_Delete_Add(ByVal sSMSDelete_SMSID As Object, ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Sub SMS_RecvBox_Delete_ClearAll()
        End Sub

        Public Function SMS_RecvBox_List(ByVal start_idx As Object, ByVal item_cnt As Object, ByRef total_item_cnt As Integer) As Integer
            total_item_cnt = 0
            Return NotConnected
        End Function

        Public Function SMS_Reserve(ByVal sSMSSend_Msg As String, ByVal sSMSSend_ReserveTime As String, ByRef nErrCode As Integer) As Integer
            nErrCode = NotConnected
            Return NotConnected
        End Function

        Public Function SMS_ReserveBox_Delete(ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function SMS_ReserveBox_Delete_Add(ByVal sSMSDelete_SMSID As Object, ByVal sSMSDelete_Reserve_CalleePhone As String, ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Sub SMS_ReserveBox_Delete_ClearAll()
        End Sub

        Public Function SMS_ReserveBox_List(ByVal start_idx As Object, ByVal item_cnt As Object, ByRef total_item_cnt As Integer) As Integer
            total_item_cnt = 0
            Return NotConnected
        End Function

        Public Function SMS_Send(ByVal sSMSSend_Msg As String, ByRef nErrCode As Integer) As Integer
            nErrCode = NotConnected
            Return NotConnected
        End Function

        Public Function SMS_SendBox_Delete(ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function SMS_SendBox_Delete_Add(ByVal sSMSDelete_SMSID As Object, ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Sub SMS_SendBox_Delete_ClearAll()
        End Sub

        Public Function SMS_SendBox_List(ByVal start_idx As Object, ByVal item_cnt As Object, ByRef total_item_cnt As Integer) As Integer
            total_item_cnt = 0
            Return NotConnected
        End Function

        Public Function SMS_Send_CalleePhone_Add(ByVal sSMSSend_CalleePhone As String, ByVal sField As Object, ByRef nErrCode As Integer) As Integer
            nErrCode = NotConnected
            Return NotConnected
        End Function

        Public Sub SMS_Send_CalleePhone_ClearAll()
        End Sub

        Public Function SMS_SetSendMode(ByVal nMode As Object) As Integer
            Return NotConnected
        End Function

        Public Function SMS_ShortMsgCnt_GetInfo(ByVal sSMSSend_Msg As String) As Integer
            Return NotConnected
        End Function

        Public Function SetUsingPhone(ByVal sUsingPhone As String, ByVal nTrNo As Object) As Integer
            Return NotConnected
        End Function

        Public Function VBox_Delete(ByRef nErrCode As Integer) As Integer
            nErrCode = NotConnected
            Return NotConnected
        End Function

        Public Function VBox_Delete_Add(ByVal sVBoxDelete_CallTime As String, ByRef nErrCode As Integer) As Integer
            nErrCode = NotConnected
            Return NotConnected
        End Function

        Public Sub VBox_Delete_ClearAll()
        End Sub

        Public Function VBox_List(ByVal sVBoxListStartTime As String, ByRef nError As Integer) As Integer
            nError = NotConnected
            Return NotConnected
        End Function

        Public Function VBox_SaveFile(ByVal sVBoxSaveFile_CallTime As String, ByVal sVBoxSaveFile_FilePath As String, ByRef nErrCode As Integer) As Integer
            nErrCode = NotConnected
            Return NotConnected
        End Function

        Public Function VoiceMsg_LimitSendCnt_GetInfo(ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function VoiceMsg_Prelisten_SaveFile(ByVal sVoiceMsgPrelisten_Msg As String, ByVal sVoiceMsgPrelisten_FilePath As String, ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function VoiceMsg_Send_CalleePhone_Add(ByVal sVoiceMsgSend_CalleePhone As String, ByRef nErrorCode As Integer) As Integer Implements IAnnSoc.VoiceMsg_Send_CalleePhone_Add
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Sub VoiceMsg_Send_CalleePhone_ClearAll() Implements IAnnSoc.VoiceMsg_Send_CalleePhone_ClearAll
        End Sub

        Public Function VoiceMsg_Send_Record(ByVal sVoiceMsgSend_SenderName As String, ByVal sVoiceMsgSend_Title As String, ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function VoiceMsg_Send_TTS(ByVal sVoiceMsgSend_SenderName As String, ByVal sVoiceMsgSend_Title As String, ByVal sVoiceMsgSend_Content As String, ByVal sVoiceMsgSend_Reserve As Object, ByVal sVoiceMsgSend_ReserveTime As String, ByRef nErrorCode As Integer) As Integer
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function VoiceMsg_Send_Poll(ByVal sSenderName As String, ByVal sTitle As String, ByVal sContent As String, ByVal nExampleCnt As Object,
                                           ByVal sExample1 As String, ByVal sExample2 As String, ByVal sExample3 As String, ByVal sExample4 As String, ByVal sExample5 As String,
                                           ByVal nReserve As Object, ByVal sReserveTime As String, ByRef nErrorCode As Integer) As Integer Implements IAnnSoc.VoiceMsg_Send_Poll
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function VoiceMsg_List(ByVal sListStartTime As String, ByRef nErrorCode As Integer) As Integer Implements IAnnSoc.VoiceMsg_List
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function GetData_VoiceMsgList(ByVal nActionId As Object, ByVal nRow As Object, ByVal sField As Object) As Object Implements IAnnSoc.GetData_VoiceMsgList
            Return Nothing
        End Function

        Public Sub VoiceMsg_Delete_ClearAll() Implements IAnnSoc.VoiceMsg_Delete_ClearAll
        End Sub

        Public Function VoiceMsg_Delete_Add(ByVal nVoiceMsgID As Object, ByRef nErrorCode As Integer) As Integer Implements IAnnSoc.VoiceMsg_Delete_Add
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function VoiceMsg_Delete(ByRef nErrorCode As Integer) As Integer Implements IAnnSoc.VoiceMsg_Delete
            nErrorCode = NotConnected
            Return NotConnected
        End Function

        Public Function GetData_VoiceMsgDelete(ByVal nActionId As Object, ByVal nRow As Object, ByVal sField As Object) As Object Implements IAnnSoc.GetData_VoiceMsgDelete
            Return Nothing
        End Function

        Public Function VoiceMsg_OpenURL_Result(ByVal nType As Object, ByVal nVoiceMsgID As Object, ByRef nErrorCode As Integer) As Integer Implements IAnnSoc.VoiceMsg_OpenURL_Result
            nErrorCode = NotConnected
            Return NotConnected
        End Function

    End Class

    Public Class KTPhoneManagerClass
        Inherits KTPhoneManager
    End Class

End Namespace
