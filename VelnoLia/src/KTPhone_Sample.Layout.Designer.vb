Partial Class KTPhone_Sample
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmd_KTPhone_CallConf_CallForward_NoAnswer = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_CallConf_SMSForward_MissCall = New System.Windows.Forms.Button()
        Me.cmbCallConfSMSForwardMissCall_UseOpt = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_CallConf_Blocking_List = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_CallConf_Blocking_Delete = New System.Windows.Forms.Button()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_CallConf_UserMent_Get = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_CallConf_UserMent_Set = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtCallConfUserMent_Reject = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.labCallConfState = New System.Windows.Forms.Label()
        Me.txtCallForwardPhone = New System.Windows.Forms.TextBox()
        Me.txtCallConfBlocking_Memo2 = New System.Windows.Forms.TextBox()
        Me.txtCallConfBlocking_Phone2 = New System.Windows.Forms.TextBox()
        Me.txtCallConfBlocking_Memo1 = New System.Windows.Forms.TextBox()
        Me.txtCallConfBlocking_Phone1 = New System.Windows.Forms.TextBox()
        Me.txtCallConfUserMent_CallBusy = New System.Windows.Forms.TextBox()
        Me.txtCallConfUserMent_Offline = New System.Windows.Forms.TextBox()
        Me.txtCallConfUserMent_Absence_VBox_WorkOff = New System.Windows.Forms.TextBox()
        Me.txtCallConfUserMent_Absence_VBox_Meeting = New System.Windows.Forms.TextBox()
        Me.txtCallConfUserMent_Absence_VBox_WorkAway = New System.Windows.Forms.TextBox()
        Me.txtCallConfUserMent_Absence_VBox_BusinessTrip = New System.Windows.Forms.TextBox()
        Me.txtCallConfUserMent_Absence_VBox_Vacation = New System.Windows.Forms.TextBox()
        Me.txtCallConfUserMent_Absence_VBox_Basic = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_MultiCall_Member_Out = New System.Windows.Forms.Button()
        Me.txtMultiCallCalleePhone_Out = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_MultiCall_Member_Add = New System.Windows.Forms.Button()
        Me.txtMultiCallCalleePhone_Add = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_MultiCall_Start = New System.Windows.Forms.Button()
        Me.txtCallCalleePhone2 = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_Call_Start = New System.Windows.Forms.Button()
        Me.txtCallCalleePhone1 = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_VBox_List = New System.Windows.Forms.Button()
        Me.txtVBoxListStartTime = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_VBox_SaveFile = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_VBox_Delete = New System.Windows.Forms.Button()
        Me.txtVBoxDelete_CallTime1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtVBoxDelete_CallTime2 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtVBoxSaveFile_CallTime = New System.Windows.Forms.TextBox()
        Me.txtVBoxSaveFile_FilePath = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_SMS_ShortMsgCnt_GetInfo = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_SMS_Send = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_SMS_LimitSendCnt_GetInfo = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_SMS_FreeCnt_GetInfo = New System.Windows.Forms.Button()
        Me.cmbSMSList_StartIdx = New System.Windows.Forms.ComboBox()
        Me.cmbSMSList_ItemCnt = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtSMSDelete_Reserve_CalleePhone1 = New System.Windows.Forms.TextBox()
        Me.txtSMSDelete_SMSID2 = New System.Windows.Forms.TextBox()
        Me.txtSMSDelete_SMSID1 = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_SMS_SendBox_List = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_SMS_ReserveBox_List = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_SMS_RecvBox_List = New System.Windows.Forms.Button()
        Me.txtSMSDelete_Reserve_CalleePhone2 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_SMS_SendBox_Delete = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_SMS_ReserveBox_Delete = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_SMS_RecvBox_Delete = New System.Windows.Forms.Button()
        Me.chkSMSSend_Reserve = New System.Windows.Forms.CheckBox()
        Me.txtSMSSend_Msg = New System.Windows.Forms.TextBox()
        Me.txtSMSSend_CalleePhone2 = New System.Windows.Forms.TextBox()
        Me.txtSMSSend_CalleePhone1 = New System.Windows.Forms.TextBox()
        Me.txtSMSSend_ReserveTime = New System.Windows.Forms.TextBox()
        Me.cmbVoiceMsgResult_VoiceMsgType = New System.Windows.Forms.ComboBox()
        Me.txtVoiceMsgDelete_VoiceMsgID2 = New System.Windows.Forms.TextBox()
        Me.txtVoiceMsgResult_VoiceMsgID = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_VoiceMsg_Delete = New System.Windows.Forms.Button()
        Me.txtVoiceMsgDelete_VoiceMsgID1 = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_VoiceMsg_List = New System.Windows.Forms.Button()
        Me.txtVoiceMsgList_ListStartTime = New System.Windows.Forms.TextBox()
        Me.txtVoiceMsgSend_CalleePhone2 = New System.Windows.Forms.TextBox()
        Me.txtVoiceMsgSend_CalleePhone1 = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_VoiceMsg_Send_Poll = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_VoiceMsg_Send_Record = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_VoiceMsg_Send_TTS = New System.Windows.Forms.Button()
        Me.txtVoiceMsgSend_ReserveTime = New System.Windows.Forms.TextBox()
        Me.chkVoiceMsgSend_Reserve = New System.Windows.Forms.CheckBox()
        Me.txtVoiceMsgSend_SenderName = New System.Windows.Forms.TextBox()
        Me.txtVoiceMsgSend_Example2 = New System.Windows.Forms.TextBox()
        Me.txtVoiceMsgSend_Example1 = New System.Windows.Forms.TextBox()
        Me.txtVoiceMsgSend_Content = New System.Windows.Forms.TextBox()
        Me.txtVoiceMsgSend_Title = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_VoiceMsg_Prelisten_SaveFile = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_VoiceMsg_OpenURL_Result = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtVoiceMsgPrelisten_FilePath = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_CallConf_Blocking = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_CallConf_Permit_CallRecvNoti = New System.Windows.Forms.Button()
        Me.cmbCallConfPermitCallRecvNoti = New System.Windows.Forms.ComboBox()
        Me.txtVoiceMsgPrelisten_Msg = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtSMSSend_NonDongbo_CalleePhone1 = New System.Windows.Forms.TextBox()
        Me.txtSMSSend_NonDongbo_Msg1 = New System.Windows.Forms.TextBox()
        Me.txtSMSSend_NonDongbo_Msg2 = New System.Windows.Forms.TextBox()
        Me.txtSMSSend_NonDongbo_CalleePhone2 = New System.Windows.Forms.TextBox()
        Me.cmd_KTPhone_SMS_Send_NonDongbo = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbUsingPhone = New System.Windows.Forms.ComboBox()
        Me.chkAutoReloginOpt = New System.Windows.Forms.CheckBox()
        Me.cmbLoginStateNotiSecond = New System.Windows.Forms.ComboBox()
        Me.txtPartnerCode = New System.Windows.Forms.TextBox()
        Me.txtPartnerPwd = New System.Windows.Forms.TextBox()
        Me.txtLoginID = New System.Windows.Forms.TextBox()
        Me.txtLoginPwd = New System.Windows.Forms.TextBox()
        Me.cmbLoginIDType = New System.Windows.Forms.ComboBox()
        Me.chkForceLoginOpt = New System.Windows.Forms.CheckBox()
        Me.cmb_ConnectOpt = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.frameConnectMng = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Line3 = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fram_PacketMng = New System.Windows.Forms.GroupBox()
        Me.cmd_KTPhone_Login = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_Logout = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_OpenURL_AuthenicatePC = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_SetUsingPhone = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_CallConf_GetInfo = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_CallConf_State_Normal = New System.Windows.Forms.Button()
        Me.cmd_KTPhone_CallConf_State_Reject = New System.Windows.Forms.Button()
        Me.txtSMSForwardPhone = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbCallConfStateAbsence_CallAction = New System.Windows.Forms.ComboBox()
        Me.cmbCallConfStateAbsence_CallActionVBoxMent = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_CallConf_State_Absence = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmbCallConfOffline_CallAction = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_CallConf_Offline = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbCallConfCallBusy_CallAction = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmd_KTPhone_CallConf_CallBusy = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbCallConfCallForwardNoAnswer_UseOpt = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmbCallConfCallForwardNoAnswer_NoAnswerSecond = New System.Windows.Forms.ComboBox()
        Me.cmd_Exit = New System.Windows.Forms.Button()
        Me.txtLoginStateText = New System.Windows.Forms.TextBox()
        Me.chkLoginStateNotiShowOpt = New System.Windows.Forms.CheckBox()
        Me.chkOPHeartBeatShowOpt = New System.Windows.Forms.CheckBox()
        Me.optSendVersion_61Later = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'cmd_KTPhone_CallConf_CallForward_NoAnswer
        '
        Me.cmd_KTPhone_CallConf_CallForward_NoAnswer.Location = New System.Drawing.Point(8, 8)
        Me.cmd_KTPhone_CallConf_CallForward_NoAnswer.Name = "cmd_KTPhone_CallConf_CallForward_NoAnswer"
        Me.cmd_KTPhone_CallConf_CallForward_NoAnswer.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_CallForward_NoAnswer.TabIndex = 0
        Me.cmd_KTPhone_CallConf_CallForward_NoAnswer.Text = "cmd_KTPhone_CallConf_CallForward_NoAnswer"
        '
        'cmd_KTPhone_CallConf_SMSForward_MissCall
        '
        Me.cmd_KTPhone_CallConf_SMSForward_MissCall.Location = New System.Drawing.Point(104, 8)
        Me.cmd_KTPhone_CallConf_SMSForward_MissCall.Name = "cmd_KTPhone_CallConf_SMSForward_MissCall"
        Me.cmd_KTPhone_CallConf_SMSForward_MissCall.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_SMSForward_MissCall.TabIndex = 1
        Me.cmd_KTPhone_CallConf_SMSForward_MissCall.Text = "cmd_KTPhone_CallConf_SMSForward_MissCall"
        '
        'cmbCallConfSMSForwardMissCall_UseOpt
        '
        Me.cmbCallConfSMSForwardMissCall_UseOpt.Location = New System.Drawing.Point(200, 8)
        Me.cmbCallConfSMSForwardMissCall_UseOpt.Name = "cmbCallConfSMSForwardMissCall_UseOpt"
        Me.cmbCallConfSMSForwardMissCall_UseOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCallConfSMSForwardMissCall_UseOpt.Items.AddRange(New Object() {"False", "True"})
        Me.cmbCallConfSMSForwardMissCall_UseOpt.Size = New System.Drawing.Size(120, 21)
        Me.cmbCallConfSMSForwardMissCall_UseOpt.TabIndex = 2
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(326, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(110, 21)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(442, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(110, 21)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(558, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 21)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = ""
        '
        'cmd_KTPhone_CallConf_Blocking_List
        '
        Me.cmd_KTPhone_CallConf_Blocking_List.Location = New System.Drawing.Point(674, 8)
        Me.cmd_KTPhone_CallConf_Blocking_List.Name = "cmd_KTPhone_CallConf_Blocking_List"
        Me.cmd_KTPhone_CallConf_Blocking_List.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_Blocking_List.TabIndex = 6
        Me.cmd_KTPhone_CallConf_Blocking_List.Text = "cmd_KTPhone_CallConf_Blocking_List"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(770, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(110, 21)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = ""
        '
        'cmd_KTPhone_CallConf_Blocking_Delete
        '
        Me.cmd_KTPhone_CallConf_Blocking_Delete.Location = New System.Drawing.Point(886, 8)
        Me.cmd_KTPhone_CallConf_Blocking_Delete.Name = "cmd_KTPhone_CallConf_Blocking_Delete"
        Me.cmd_KTPhone_CallConf_Blocking_Delete.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_Blocking_Delete.TabIndex = 8
        Me.cmd_KTPhone_CallConf_Blocking_Delete.Text = "cmd_KTPhone_CallConf_Blocking_Delete"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 39)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(110, 21)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = ""
        '
        'cmd_KTPhone_CallConf_UserMent_Get
        '
        Me.cmd_KTPhone_CallConf_UserMent_Get.Location = New System.Drawing.Point(124, 39)
        Me.cmd_KTPhone_CallConf_UserMent_Get.Name = "cmd_KTPhone_CallConf_UserMent_Get"
        Me.cmd_KTPhone_CallConf_UserMent_Get.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_UserMent_Get.TabIndex = 10
        Me.cmd_KTPhone_CallConf_UserMent_Get.Text = "cmd_KTPhone_CallConf_UserMent_Get"
        '
        'cmd_KTPhone_CallConf_UserMent_Set
        '
        Me.cmd_KTPhone_CallConf_UserMent_Set.Location = New System.Drawing.Point(220, 39)
        Me.cmd_KTPhone_CallConf_UserMent_Set.Name = "cmd_KTPhone_CallConf_UserMent_Set"
        Me.cmd_KTPhone_CallConf_UserMent_Set.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_UserMent_Set.TabIndex = 11
        Me.cmd_KTPhone_CallConf_UserMent_Set.Text = "cmd_KTPhone_CallConf_UserMent_Set"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(316, 39)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(110, 21)
        Me.Label47.TabIndex = 12
        Me.Label47.Text = ""
        '
        'txtCallConfUserMent_Reject
        '
        Me.txtCallConfUserMent_Reject.Location = New System.Drawing.Point(432, 39)
        Me.txtCallConfUserMent_Reject.Name = "txtCallConfUserMent_Reject"
        Me.txtCallConfUserMent_Reject.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_Reject.TabIndex = 13
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(558, 39)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(110, 21)
        Me.Label48.TabIndex = 14
        Me.Label48.Text = ""
        '
        'labCallConfState
        '
        Me.labCallConfState.Location = New System.Drawing.Point(674, 39)
        Me.labCallConfState.Name = "labCallConfState"
        Me.labCallConfState.Size = New System.Drawing.Size(110, 21)
        Me.labCallConfState.TabIndex = 15
        Me.labCallConfState.Text = ""
        '
        'txtCallForwardPhone
        '
        Me.txtCallForwardPhone.Location = New System.Drawing.Point(790, 39)
        Me.txtCallForwardPhone.Name = "txtCallForwardPhone"
        Me.txtCallForwardPhone.Size = New System.Drawing.Size(120, 21)
        Me.txtCallForwardPhone.TabIndex = 16
        '
        'txtCallConfBlocking_Memo2
        '
        Me.txtCallConfBlocking_Memo2.Location = New System.Drawing.Point(8, 70)
        Me.txtCallConfBlocking_Memo2.Name = "txtCallConfBlocking_Memo2"
        Me.txtCallConfBlocking_Memo2.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfBlocking_Memo2.TabIndex = 17
        '
        'txtCallConfBlocking_Phone2
        '
        Me.txtCallConfBlocking_Phone2.Location = New System.Drawing.Point(134, 70)
        Me.txtCallConfBlocking_Phone2.Name = "txtCallConfBlocking_Phone2"
        Me.txtCallConfBlocking_Phone2.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfBlocking_Phone2.TabIndex = 18
        '
        'txtCallConfBlocking_Memo1
        '
        Me.txtCallConfBlocking_Memo1.Location = New System.Drawing.Point(260, 70)
        Me.txtCallConfBlocking_Memo1.Name = "txtCallConfBlocking_Memo1"
        Me.txtCallConfBlocking_Memo1.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfBlocking_Memo1.TabIndex = 19
        '
        'txtCallConfBlocking_Phone1
        '
        Me.txtCallConfBlocking_Phone1.Location = New System.Drawing.Point(386, 70)
        Me.txtCallConfBlocking_Phone1.Name = "txtCallConfBlocking_Phone1"
        Me.txtCallConfBlocking_Phone1.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfBlocking_Phone1.TabIndex = 20
        '
        'txtCallConfUserMent_CallBusy
        '
        Me.txtCallConfUserMent_CallBusy.Location = New System.Drawing.Point(512, 70)
        Me.txtCallConfUserMent_CallBusy.Name = "txtCallConfUserMent_CallBusy"
        Me.txtCallConfUserMent_CallBusy.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_CallBusy.TabIndex = 21
        '
        'txtCallConfUserMent_Offline
        '
        Me.txtCallConfUserMent_Offline.Location = New System.Drawing.Point(638, 70)
        Me.txtCallConfUserMent_Offline.Name = "txtCallConfUserMent_Offline"
        Me.txtCallConfUserMent_Offline.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_Offline.TabIndex = 22
        '
        'txtCallConfUserMent_Absence_VBox_WorkOff
        '
        Me.txtCallConfUserMent_Absence_VBox_WorkOff.Location = New System.Drawing.Point(764, 70)
        Me.txtCallConfUserMent_Absence_VBox_WorkOff.Name = "txtCallConfUserMent_Absence_VBox_WorkOff"
        Me.txtCallConfUserMent_Absence_VBox_WorkOff.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_Absence_VBox_WorkOff.TabIndex = 23
        '
        'txtCallConfUserMent_Absence_VBox_Meeting
        '
        Me.txtCallConfUserMent_Absence_VBox_Meeting.Location = New System.Drawing.Point(8, 97)
        Me.txtCallConfUserMent_Absence_VBox_Meeting.Name = "txtCallConfUserMent_Absence_VBox_Meeting"
        Me.txtCallConfUserMent_Absence_VBox_Meeting.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_Absence_VBox_Meeting.TabIndex = 24
        '
        'txtCallConfUserMent_Absence_VBox_WorkAway
        '
        Me.txtCallConfUserMent_Absence_VBox_WorkAway.Location = New System.Drawing.Point(134, 97)
        Me.txtCallConfUserMent_Absence_VBox_WorkAway.Name = "txtCallConfUserMent_Absence_VBox_WorkAway"
        Me.txtCallConfUserMent_Absence_VBox_WorkAway.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_Absence_VBox_WorkAway.TabIndex = 25
        '
        'txtCallConfUserMent_Absence_VBox_BusinessTrip
        '
        Me.txtCallConfUserMent_Absence_VBox_BusinessTrip.Location = New System.Drawing.Point(260, 97)
        Me.txtCallConfUserMent_Absence_VBox_BusinessTrip.Name = "txtCallConfUserMent_Absence_VBox_BusinessTrip"
        Me.txtCallConfUserMent_Absence_VBox_BusinessTrip.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_Absence_VBox_BusinessTrip.TabIndex = 26
        '
        'txtCallConfUserMent_Absence_VBox_Vacation
        '
        Me.txtCallConfUserMent_Absence_VBox_Vacation.Location = New System.Drawing.Point(386, 97)
        Me.txtCallConfUserMent_Absence_VBox_Vacation.Name = "txtCallConfUserMent_Absence_VBox_Vacation"
        Me.txtCallConfUserMent_Absence_VBox_Vacation.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_Absence_VBox_Vacation.TabIndex = 27
        '
        'txtCallConfUserMent_Absence_VBox_Basic
        '
        Me.txtCallConfUserMent_Absence_VBox_Basic.Location = New System.Drawing.Point(512, 97)
        Me.txtCallConfUserMent_Absence_VBox_Basic.Name = "txtCallConfUserMent_Absence_VBox_Basic"
        Me.txtCallConfUserMent_Absence_VBox_Basic.Size = New System.Drawing.Size(120, 21)
        Me.txtCallConfUserMent_Absence_VBox_Basic.TabIndex = 28
        '
        'cmd_KTPhone_MultiCall_Member_Out
        '
        Me.cmd_KTPhone_MultiCall_Member_Out.Location = New System.Drawing.Point(638, 97)
        Me.cmd_KTPhone_MultiCall_Member_Out.Name = "cmd_KTPhone_MultiCall_Member_Out"
        Me.cmd_KTPhone_MultiCall_Member_Out.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_MultiCall_Member_Out.TabIndex = 29
        Me.cmd_KTPhone_MultiCall_Member_Out.Text = "cmd_KTPhone_MultiCall_Member_Out"
        '
        'txtMultiCallCalleePhone_Out
        '
        Me.txtMultiCallCalleePhone_Out.Location = New System.Drawing.Point(734, 97)
        Me.txtMultiCallCalleePhone_Out.Name = "txtMultiCallCalleePhone_Out"
        Me.txtMultiCallCalleePhone_Out.Size = New System.Drawing.Size(120, 21)
        Me.txtMultiCallCalleePhone_Out.TabIndex = 30
        '
        'cmd_KTPhone_MultiCall_Member_Add
        '
        Me.cmd_KTPhone_MultiCall_Member_Add.Location = New System.Drawing.Point(860, 97)
        Me.cmd_KTPhone_MultiCall_Member_Add.Name = "cmd_KTPhone_MultiCall_Member_Add"
        Me.cmd_KTPhone_MultiCall_Member_Add.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_MultiCall_Member_Add.TabIndex = 31
        Me.cmd_KTPhone_MultiCall_Member_Add.Text = "cmd_KTPhone_MultiCall_Member_Add"
        '
        'txtMultiCallCalleePhone_Add
        '
        Me.txtMultiCallCalleePhone_Add.Location = New System.Drawing.Point(8, 128)
        Me.txtMultiCallCalleePhone_Add.Name = "txtMultiCallCalleePhone_Add"
        Me.txtMultiCallCalleePhone_Add.Size = New System.Drawing.Size(120, 21)
        Me.txtMultiCallCalleePhone_Add.TabIndex = 32
        '
        'cmd_KTPhone_MultiCall_Start
        '
        Me.cmd_KTPhone_MultiCall_Start.Location = New System.Drawing.Point(134, 128)
        Me.cmd_KTPhone_MultiCall_Start.Name = "cmd_KTPhone_MultiCall_Start"
        Me.cmd_KTPhone_MultiCall_Start.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_MultiCall_Start.TabIndex = 33
        Me.cmd_KTPhone_MultiCall_Start.Text = "cmd_KTPhone_MultiCall_Start"
        '
        'txtCallCalleePhone2
        '
        Me.txtCallCalleePhone2.Location = New System.Drawing.Point(230, 128)
        Me.txtCallCalleePhone2.Name = "txtCallCalleePhone2"
        Me.txtCallCalleePhone2.Size = New System.Drawing.Size(120, 21)
        Me.txtCallCalleePhone2.TabIndex = 34
        '
        'cmd_KTPhone_Call_Start
        '
        Me.cmd_KTPhone_Call_Start.Location = New System.Drawing.Point(356, 128)
        Me.cmd_KTPhone_Call_Start.Name = "cmd_KTPhone_Call_Start"
        Me.cmd_KTPhone_Call_Start.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_Call_Start.TabIndex = 35
        Me.cmd_KTPhone_Call_Start.Text = "cmd_KTPhone_Call_Start"
        '
        'txtCallCalleePhone1
        '
        Me.txtCallCalleePhone1.Location = New System.Drawing.Point(452, 128)
        Me.txtCallCalleePhone1.Name = "txtCallCalleePhone1"
        Me.txtCallCalleePhone1.Size = New System.Drawing.Size(120, 21)
        Me.txtCallCalleePhone1.TabIndex = 36
        '
        'cmd_KTPhone_VBox_List
        '
        Me.cmd_KTPhone_VBox_List.Location = New System.Drawing.Point(578, 128)
        Me.cmd_KTPhone_VBox_List.Name = "cmd_KTPhone_VBox_List"
        Me.cmd_KTPhone_VBox_List.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VBox_List.TabIndex = 37
        Me.cmd_KTPhone_VBox_List.Text = "cmd_KTPhone_VBox_List"
        '
        'txtVBoxListStartTime
        '
        Me.txtVBoxListStartTime.Location = New System.Drawing.Point(674, 128)
        Me.txtVBoxListStartTime.Name = "txtVBoxListStartTime"
        Me.txtVBoxListStartTime.Size = New System.Drawing.Size(120, 21)
        Me.txtVBoxListStartTime.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(800, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 21)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = ""
        '
        'cmd_KTPhone_VBox_SaveFile
        '
        Me.cmd_KTPhone_VBox_SaveFile.Location = New System.Drawing.Point(8, 159)
        Me.cmd_KTPhone_VBox_SaveFile.Name = "cmd_KTPhone_VBox_SaveFile"
        Me.cmd_KTPhone_VBox_SaveFile.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VBox_SaveFile.TabIndex = 40
        Me.cmd_KTPhone_VBox_SaveFile.Text = "cmd_KTPhone_VBox_SaveFile"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(104, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 21)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = ""
        '
        'cmd_KTPhone_VBox_Delete
        '
        Me.cmd_KTPhone_VBox_Delete.Location = New System.Drawing.Point(220, 159)
        Me.cmd_KTPhone_VBox_Delete.Name = "cmd_KTPhone_VBox_Delete"
        Me.cmd_KTPhone_VBox_Delete.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VBox_Delete.TabIndex = 42
        Me.cmd_KTPhone_VBox_Delete.Text = "cmd_KTPhone_VBox_Delete"
        '
        'txtVBoxDelete_CallTime1
        '
        Me.txtVBoxDelete_CallTime1.Location = New System.Drawing.Point(316, 159)
        Me.txtVBoxDelete_CallTime1.Name = "txtVBoxDelete_CallTime1"
        Me.txtVBoxDelete_CallTime1.Size = New System.Drawing.Size(120, 21)
        Me.txtVBoxDelete_CallTime1.TabIndex = 43
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(442, 159)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 21)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = ""
        '
        'txtVBoxDelete_CallTime2
        '
        Me.txtVBoxDelete_CallTime2.Location = New System.Drawing.Point(558, 159)
        Me.txtVBoxDelete_CallTime2.Name = "txtVBoxDelete_CallTime2"
        Me.txtVBoxDelete_CallTime2.Size = New System.Drawing.Size(120, 21)
        Me.txtVBoxDelete_CallTime2.TabIndex = 45
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(684, 159)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 21)
        Me.Label25.TabIndex = 46
        Me.Label25.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(800, 159)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 21)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = ""
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 190)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 21)
        Me.Label30.TabIndex = 48
        Me.Label30.Text = ""
        '
        'txtVBoxSaveFile_CallTime
        '
        Me.txtVBoxSaveFile_CallTime.Location = New System.Drawing.Point(124, 190)
        Me.txtVBoxSaveFile_CallTime.Name = "txtVBoxSaveFile_CallTime"
        Me.txtVBoxSaveFile_CallTime.Size = New System.Drawing.Size(120, 21)
        Me.txtVBoxSaveFile_CallTime.TabIndex = 49
        '
        'txtVBoxSaveFile_FilePath
        '
        Me.txtVBoxSaveFile_FilePath.Location = New System.Drawing.Point(250, 190)
        Me.txtVBoxSaveFile_FilePath.Name = "txtVBoxSaveFile_FilePath"
        Me.txtVBoxSaveFile_FilePath.Size = New System.Drawing.Size(120, 21)
        Me.txtVBoxSaveFile_FilePath.TabIndex = 50
        '
        'cmd_KTPhone_SMS_ShortMsgCnt_GetInfo
        '
        Me.cmd_KTPhone_SMS_ShortMsgCnt_GetInfo.Location = New System.Drawing.Point(376, 190)
        Me.cmd_KTPhone_SMS_ShortMsgCnt_GetInfo.Name = "cmd_KTPhone_SMS_ShortMsgCnt_GetInfo"
        Me.cmd_KTPhone_SMS_ShortMsgCnt_GetInfo.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_ShortMsgCnt_GetInfo.TabIndex = 51
        Me.cmd_KTPhone_SMS_ShortMsgCnt_GetInfo.Text = "cmd_KTPhone_SMS_ShortMsgCnt_GetInfo"
        '
        'cmd_KTPhone_SMS_Send
        '
        Me.cmd_KTPhone_SMS_Send.Location = New System.Drawing.Point(472, 190)
        Me.cmd_KTPhone_SMS_Send.Name = "cmd_KTPhone_SMS_Send"
        Me.cmd_KTPhone_SMS_Send.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_Send.TabIndex = 52
        Me.cmd_KTPhone_SMS_Send.Text = "cmd_KTPhone_SMS_Send"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(568, 190)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(110, 21)
        Me.Label44.TabIndex = 53
        Me.Label44.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(684, 190)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(110, 21)
        Me.Label49.TabIndex = 54
        Me.Label49.Text = ""
        '
        'cmd_KTPhone_SMS_LimitSendCnt_GetInfo
        '
        Me.cmd_KTPhone_SMS_LimitSendCnt_GetInfo.Location = New System.Drawing.Point(800, 190)
        Me.cmd_KTPhone_SMS_LimitSendCnt_GetInfo.Name = "cmd_KTPhone_SMS_LimitSendCnt_GetInfo"
        Me.cmd_KTPhone_SMS_LimitSendCnt_GetInfo.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_LimitSendCnt_GetInfo.TabIndex = 55
        Me.cmd_KTPhone_SMS_LimitSendCnt_GetInfo.Text = "cmd_KTPhone_SMS_LimitSendCnt_GetInfo"
        '
        'cmd_KTPhone_SMS_FreeCnt_GetInfo
        '
        Me.cmd_KTPhone_SMS_FreeCnt_GetInfo.Location = New System.Drawing.Point(8, 221)
        Me.cmd_KTPhone_SMS_FreeCnt_GetInfo.Name = "cmd_KTPhone_SMS_FreeCnt_GetInfo"
        Me.cmd_KTPhone_SMS_FreeCnt_GetInfo.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_FreeCnt_GetInfo.TabIndex = 56
        Me.cmd_KTPhone_SMS_FreeCnt_GetInfo.Text = "cmd_KTPhone_SMS_FreeCnt_GetInfo"
        '
        'cmbSMSList_StartIdx
        '
        Me.cmbSMSList_StartIdx.Location = New System.Drawing.Point(104, 221)
        Me.cmbSMSList_StartIdx.Name = "cmbSMSList_StartIdx"
        Me.cmbSMSList_StartIdx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMSList_StartIdx.Items.AddRange(New Object() {"1", "10", "20", "30", "40", "50", "60", "70", "80", "90"})
        Me.cmbSMSList_StartIdx.Size = New System.Drawing.Size(120, 21)
        Me.cmbSMSList_StartIdx.TabIndex = 57
        '
        'cmbSMSList_ItemCnt
        '
        Me.cmbSMSList_ItemCnt.Location = New System.Drawing.Point(230, 221)
        Me.cmbSMSList_ItemCnt.Name = "cmbSMSList_ItemCnt"
        Me.cmbSMSList_ItemCnt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMSList_ItemCnt.Items.AddRange(New Object() {"1", "5", "10", "50", "100"})
        Me.cmbSMSList_ItemCnt.Size = New System.Drawing.Size(120, 21)
        Me.cmbSMSList_ItemCnt.TabIndex = 58
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(356, 221)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(110, 21)
        Me.Label50.TabIndex = 59
        Me.Label50.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(472, 221)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(110, 21)
        Me.Label51.TabIndex = 60
        Me.Label51.Text = ""
        '
        'txtSMSDelete_Reserve_CalleePhone1
        '
        Me.txtSMSDelete_Reserve_CalleePhone1.Location = New System.Drawing.Point(588, 221)
        Me.txtSMSDelete_Reserve_CalleePhone1.Name = "txtSMSDelete_Reserve_CalleePhone1"
        Me.txtSMSDelete_Reserve_CalleePhone1.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSDelete_Reserve_CalleePhone1.TabIndex = 61
        '
        'txtSMSDelete_SMSID2
        '
        Me.txtSMSDelete_SMSID2.Location = New System.Drawing.Point(714, 221)
        Me.txtSMSDelete_SMSID2.Name = "txtSMSDelete_SMSID2"
        Me.txtSMSDelete_SMSID2.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSDelete_SMSID2.TabIndex = 62
        '
        'txtSMSDelete_SMSID1
        '
        Me.txtSMSDelete_SMSID1.Location = New System.Drawing.Point(840, 221)
        Me.txtSMSDelete_SMSID1.Name = "txtSMSDelete_SMSID1"
        Me.txtSMSDelete_SMSID1.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSDelete_SMSID1.TabIndex = 63
        '
        'cmd_KTPhone_SMS_SendBox_List
        '
        Me.cmd_KTPhone_SMS_SendBox_List.Location = New System.Drawing.Point(8, 252)
        Me.cmd_KTPhone_SMS_SendBox_List.Name = "cmd_KTPhone_SMS_SendBox_List"
        Me.cmd_KTPhone_SMS_SendBox_List.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_SendBox_List.TabIndex = 64
        Me.cmd_KTPhone_SMS_SendBox_List.Text = "cmd_KTPhone_SMS_SendBox_List"
        '
        'cmd_KTPhone_SMS_ReserveBox_List
        '
        Me.cmd_KTPhone_SMS_ReserveBox_List.Location = New System.Drawing.Point(104, 252)
        Me.cmd_KTPhone_SMS_ReserveBox_List.Name = "cmd_KTPhone_SMS_ReserveBox_List"
        Me.cmd_KTPhone_SMS_ReserveBox_List.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_ReserveBox_List.TabIndex = 65
        Me.cmd_KTPhone_SMS_ReserveBox_List.Text = "cmd_KTPhone_SMS_ReserveBox_List"
        '
        'cmd_KTPhone_SMS_RecvBox_List
        '
        Me.cmd_KTPhone_SMS_RecvBox_List.Location = New System.Drawing.Point(200, 252)
        Me.cmd_KTPhone_SMS_RecvBox_List.Name = "cmd_KTPhone_SMS_RecvBox_List"
        Me.cmd_KTPhone_SMS_RecvBox_List.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_RecvBox_List.TabIndex = 66
        Me.cmd_KTPhone_SMS_RecvBox_List.Text = "cmd_KTPhone_SMS_RecvBox_List"
        '
        'txtSMSDelete_Reserve_CalleePhone2
        '
        Me.txtSMSDelete_Reserve_CalleePhone2.Location = New System.Drawing.Point(296, 252)
        Me.txtSMSDelete_Reserve_CalleePhone2.Name = "txtSMSDelete_Reserve_CalleePhone2"
        Me.txtSMSDelete_Reserve_CalleePhone2.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSDelete_Reserve_CalleePhone2.TabIndex = 67
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(422, 252)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(110, 21)
        Me.Label52.TabIndex = 68
        Me.Label52.Text = ""
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(538, 252)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(110, 21)
        Me.Label53.TabIndex = 69
        Me.Label53.Text = ""
        '
        'cmd_KTPhone_SMS_SendBox_Delete
        '
        Me.cmd_KTPhone_SMS_SendBox_Delete.Location = New System.Drawing.Point(654, 252)
        Me.cmd_KTPhone_SMS_SendBox_Delete.Name = "cmd_KTPhone_SMS_SendBox_Delete"
        Me.cmd_KTPhone_SMS_SendBox_Delete.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_SendBox_Delete.TabIndex = 70
        Me.cmd_KTPhone_SMS_SendBox_Delete.Text = "cmd_KTPhone_SMS_SendBox_Delete"
        '
        'cmd_KTPhone_SMS_ReserveBox_Delete
        '
        Me.cmd_KTPhone_SMS_ReserveBox_Delete.Location = New System.Drawing.Point(750, 252)
        Me.cmd_KTPhone_SMS_ReserveBox_Delete.Name = "cmd_KTPhone_SMS_ReserveBox_Delete"
        Me.cmd_KTPhone_SMS_ReserveBox_Delete.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_ReserveBox_Delete.TabIndex = 71
        Me.cmd_KTPhone_SMS_ReserveBox_Delete.Text = "cmd_KTPhone_SMS_ReserveBox_Delete"
        '
        'cmd_KTPhone_SMS_RecvBox_Delete
        '
        Me.cmd_KTPhone_SMS_RecvBox_Delete.Location = New System.Drawing.Point(846, 252)
        Me.cmd_KTPhone_SMS_RecvBox_Delete.Name = "cmd_KTPhone_SMS_RecvBox_Delete"
        Me.cmd_KTPhone_SMS_RecvBox_Delete.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_RecvBox_Delete.TabIndex = 72
        Me.cmd_KTPhone_SMS_RecvBox_Delete.Text = "cmd_KTPhone_SMS_RecvBox_Delete"
        '
        'chkSMSSend_Reserve
        '
        Me.chkSMSSend_Reserve.Location = New System.Drawing.Point(8, 283)
        Me.chkSMSSend_Reserve.Name = "chkSMSSend_Reserve"
        Me.chkSMSSend_Reserve.Size = New System.Drawing.Size(130, 21)
        Me.chkSMSSend_Reserve.TabIndex = 73
        Me.chkSMSSend_Reserve.Text = "SMSSend_Reserve"
        '
        'txtSMSSend_Msg
        '
        Me.txtSMSSend_Msg.Location = New System.Drawing.Point(144, 283)
        Me.txtSMSSend_Msg.Name = "txtSMSSend_Msg"
        Me.txtSMSSend_Msg.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSSend_Msg.TabIndex = 74
        '
        'txtSMSSend_CalleePhone2
        '
        Me.txtSMSSend_CalleePhone2.Location = New System.Drawing.Point(270, 283)
        Me.txtSMSSend_CalleePhone2.Name = "txtSMSSend_CalleePhone2"
        Me.txtSMSSend_CalleePhone2.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSSend_CalleePhone2.TabIndex = 75
        '
        'txtSMSSend_CalleePhone1
        '
        Me.txtSMSSend_CalleePhone1.Location = New System.Drawing.Point(396, 283)
        Me.txtSMSSend_CalleePhone1.Name = "txtSMSSend_CalleePhone1"
        Me.txtSMSSend_CalleePhone1.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSSend_CalleePhone1.TabIndex = 76
        '
        'txtSMSSend_ReserveTime
        '
        Me.txtSMSSend_ReserveTime.Location = New System.Drawing.Point(522, 283)
        Me.txtSMSSend_ReserveTime.Name = "txtSMSSend_ReserveTime"
        Me.txtSMSSend_ReserveTime.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSSend_ReserveTime.TabIndex = 77
        '
        'cmbVoiceMsgResult_VoiceMsgType
        '
        Me.cmbVoiceMsgResult_VoiceMsgType.Location = New System.Drawing.Point(648, 283)
        Me.cmbVoiceMsgResult_VoiceMsgType.Name = "cmbVoiceMsgResult_VoiceMsgType"
        Me.cmbVoiceMsgResult_VoiceMsgType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVoiceMsgResult_VoiceMsgType.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbVoiceMsgResult_VoiceMsgType.Size = New System.Drawing.Size(120, 21)
        Me.cmbVoiceMsgResult_VoiceMsgType.TabIndex = 78
        '
        'txtVoiceMsgDelete_VoiceMsgID2
        '
        Me.txtVoiceMsgDelete_VoiceMsgID2.Location = New System.Drawing.Point(774, 283)
        Me.txtVoiceMsgDelete_VoiceMsgID2.Name = "txtVoiceMsgDelete_VoiceMsgID2"
        Me.txtVoiceMsgDelete_VoiceMsgID2.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgDelete_VoiceMsgID2.TabIndex = 79
        '
        'txtVoiceMsgResult_VoiceMsgID
        '
        Me.txtVoiceMsgResult_VoiceMsgID.Location = New System.Drawing.Point(8, 310)
        Me.txtVoiceMsgResult_VoiceMsgID.Name = "txtVoiceMsgResult_VoiceMsgID"
        Me.txtVoiceMsgResult_VoiceMsgID.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgResult_VoiceMsgID.TabIndex = 80
        '
        'cmd_KTPhone_VoiceMsg_Delete
        '
        Me.cmd_KTPhone_VoiceMsg_Delete.Location = New System.Drawing.Point(134, 310)
        Me.cmd_KTPhone_VoiceMsg_Delete.Name = "cmd_KTPhone_VoiceMsg_Delete"
        Me.cmd_KTPhone_VoiceMsg_Delete.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VoiceMsg_Delete.TabIndex = 81
        Me.cmd_KTPhone_VoiceMsg_Delete.Text = "cmd_KTPhone_VoiceMsg_Delete"
        '
        'txtVoiceMsgDelete_VoiceMsgID1
        '
        Me.txtVoiceMsgDelete_VoiceMsgID1.Location = New System.Drawing.Point(230, 310)
        Me.txtVoiceMsgDelete_VoiceMsgID1.Name = "txtVoiceMsgDelete_VoiceMsgID1"
        Me.txtVoiceMsgDelete_VoiceMsgID1.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgDelete_VoiceMsgID1.TabIndex = 82
        '
        'cmd_KTPhone_VoiceMsg_List
        '
        Me.cmd_KTPhone_VoiceMsg_List.Location = New System.Drawing.Point(356, 310)
        Me.cmd_KTPhone_VoiceMsg_List.Name = "cmd_KTPhone_VoiceMsg_List"
        Me.cmd_KTPhone_VoiceMsg_List.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VoiceMsg_List.TabIndex = 83
        Me.cmd_KTPhone_VoiceMsg_List.Text = "cmd_KTPhone_VoiceMsg_List"
        '
        'txtVoiceMsgList_ListStartTime
        '
        Me.txtVoiceMsgList_ListStartTime.Location = New System.Drawing.Point(452, 310)
        Me.txtVoiceMsgList_ListStartTime.Name = "txtVoiceMsgList_ListStartTime"
        Me.txtVoiceMsgList_ListStartTime.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgList_ListStartTime.TabIndex = 84
        '
        'txtVoiceMsgSend_CalleePhone2
        '
        Me.txtVoiceMsgSend_CalleePhone2.Location = New System.Drawing.Point(578, 310)
        Me.txtVoiceMsgSend_CalleePhone2.Name = "txtVoiceMsgSend_CalleePhone2"
        Me.txtVoiceMsgSend_CalleePhone2.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgSend_CalleePhone2.TabIndex = 85
        '
        'txtVoiceMsgSend_CalleePhone1
        '
        Me.txtVoiceMsgSend_CalleePhone1.Location = New System.Drawing.Point(704, 310)
        Me.txtVoiceMsgSend_CalleePhone1.Name = "txtVoiceMsgSend_CalleePhone1"
        Me.txtVoiceMsgSend_CalleePhone1.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgSend_CalleePhone1.TabIndex = 86
        '
        'cmd_KTPhone_VoiceMsg_Send_Poll
        '
        Me.cmd_KTPhone_VoiceMsg_Send_Poll.Location = New System.Drawing.Point(830, 310)
        Me.cmd_KTPhone_VoiceMsg_Send_Poll.Name = "cmd_KTPhone_VoiceMsg_Send_Poll"
        Me.cmd_KTPhone_VoiceMsg_Send_Poll.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VoiceMsg_Send_Poll.TabIndex = 87
        Me.cmd_KTPhone_VoiceMsg_Send_Poll.Text = "cmd_KTPhone_VoiceMsg_Send_Poll"
        '
        'cmd_KTPhone_VoiceMsg_Send_Record
        '
        Me.cmd_KTPhone_VoiceMsg_Send_Record.Location = New System.Drawing.Point(8, 341)
        Me.cmd_KTPhone_VoiceMsg_Send_Record.Name = "cmd_KTPhone_VoiceMsg_Send_Record"
        Me.cmd_KTPhone_VoiceMsg_Send_Record.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VoiceMsg_Send_Record.TabIndex = 88
        Me.cmd_KTPhone_VoiceMsg_Send_Record.Text = "cmd_KTPhone_VoiceMsg_Send_Record"
        '
        'cmd_KTPhone_VoiceMsg_Send_TTS
        '
        Me.cmd_KTPhone_VoiceMsg_Send_TTS.Location = New System.Drawing.Point(104, 341)
        Me.cmd_KTPhone_VoiceMsg_Send_TTS.Name = "cmd_KTPhone_VoiceMsg_Send_TTS"
        Me.cmd_KTPhone_VoiceMsg_Send_TTS.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VoiceMsg_Send_TTS.TabIndex = 89
        Me.cmd_KTPhone_VoiceMsg_Send_TTS.Text = "cmd_KTPhone_VoiceMsg_Send_TTS"
        '
        'txtVoiceMsgSend_ReserveTime
        '
        Me.txtVoiceMsgSend_ReserveTime.Location = New System.Drawing.Point(200, 341)
        Me.txtVoiceMsgSend_ReserveTime.Name = "txtVoiceMsgSend_ReserveTime"
        Me.txtVoiceMsgSend_ReserveTime.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgSend_ReserveTime.TabIndex = 90
        '
        'chkVoiceMsgSend_Reserve
        '
        Me.chkVoiceMsgSend_Reserve.Location = New System.Drawing.Point(326, 341)
        Me.chkVoiceMsgSend_Reserve.Name = "chkVoiceMsgSend_Reserve"
        Me.chkVoiceMsgSend_Reserve.Size = New System.Drawing.Size(130, 21)
        Me.chkVoiceMsgSend_Reserve.TabIndex = 91
        Me.chkVoiceMsgSend_Reserve.Text = "VoiceMsgSend_Reserve"
        '
        'txtVoiceMsgSend_SenderName
        '
        Me.txtVoiceMsgSend_SenderName.Location = New System.Drawing.Point(462, 341)
        Me.txtVoiceMsgSend_SenderName.Name = "txtVoiceMsgSend_SenderName"
        Me.txtVoiceMsgSend_SenderName.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgSend_SenderName.TabIndex = 92
        '
        'txtVoiceMsgSend_Example2
        '
        Me.txtVoiceMsgSend_Example2.Location = New System.Drawing.Point(588, 341)
        Me.txtVoiceMsgSend_Example2.Name = "txtVoiceMsgSend_Example2"
        Me.txtVoiceMsgSend_Example2.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgSend_Example2.TabIndex = 93
        '
        'txtVoiceMsgSend_Example1
        '
        Me.txtVoiceMsgSend_Example1.Location = New System.Drawing.Point(714, 341)
        Me.txtVoiceMsgSend_Example1.Name = "txtVoiceMsgSend_Example1"
        Me.txtVoiceMsgSend_Example1.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgSend_Example1.TabIndex = 94
        '
        'txtVoiceMsgSend_Content
        '
        Me.txtVoiceMsgSend_Content.Location = New System.Drawing.Point(840, 341)
        Me.txtVoiceMsgSend_Content.Name = "txtVoiceMsgSend_Content"
        Me.txtVoiceMsgSend_Content.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgSend_Content.TabIndex = 95
        '
        'txtVoiceMsgSend_Title
        '
        Me.txtVoiceMsgSend_Title.Location = New System.Drawing.Point(8, 372)
        Me.txtVoiceMsgSend_Title.Name = "txtVoiceMsgSend_Title"
        Me.txtVoiceMsgSend_Title.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgSend_Title.TabIndex = 96
        '
        'cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo
        '
        Me.cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo.Location = New System.Drawing.Point(134, 372)
        Me.cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo.Name = "cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo"
        Me.cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo.TabIndex = 97
        Me.cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo.Text = "cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo"
        '
        'cmd_KTPhone_VoiceMsg_Prelisten_SaveFile
        '
        Me.cmd_KTPhone_VoiceMsg_Prelisten_SaveFile.Location = New System.Drawing.Point(230, 372)
        Me.cmd_KTPhone_VoiceMsg_Prelisten_SaveFile.Name = "cmd_KTPhone_VoiceMsg_Prelisten_SaveFile"
        Me.cmd_KTPhone_VoiceMsg_Prelisten_SaveFile.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VoiceMsg_Prelisten_SaveFile.TabIndex = 98
        Me.cmd_KTPhone_VoiceMsg_Prelisten_SaveFile.Text = "cmd_KTPhone_VoiceMsg_Prelisten_SaveFile"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(326, 372)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 21)
        Me.Label28.TabIndex = 99
        Me.Label28.Text = ""
        '
        'cmd_KTPhone_VoiceMsg_OpenURL_Result
        '
        Me.cmd_KTPhone_VoiceMsg_OpenURL_Result.Location = New System.Drawing.Point(442, 372)
        Me.cmd_KTPhone_VoiceMsg_OpenURL_Result.Name = "cmd_KTPhone_VoiceMsg_OpenURL_Result"
        Me.cmd_KTPhone_VoiceMsg_OpenURL_Result.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_VoiceMsg_OpenURL_Result.TabIndex = 100
        Me.cmd_KTPhone_VoiceMsg_OpenURL_Result.Text = "cmd_KTPhone_VoiceMsg_OpenURL_Result"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(538, 372)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(110, 21)
        Me.Label54.TabIndex = 101
        Me.Label54.Text = ""
        '
        'txtVoiceMsgPrelisten_FilePath
        '
        Me.txtVoiceMsgPrelisten_FilePath.Location = New System.Drawing.Point(654, 372)
        Me.txtVoiceMsgPrelisten_FilePath.Name = "txtVoiceMsgPrelisten_FilePath"
        Me.txtVoiceMsgPrelisten_FilePath.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgPrelisten_FilePath.TabIndex = 102
        '
        'cmd_KTPhone_CallConf_Blocking
        '
        Me.cmd_KTPhone_CallConf_Blocking.Location = New System.Drawing.Point(780, 372)
        Me.cmd_KTPhone_CallConf_Blocking.Name = "cmd_KTPhone_CallConf_Blocking"
        Me.cmd_KTPhone_CallConf_Blocking.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_Blocking.TabIndex = 103
        Me.cmd_KTPhone_CallConf_Blocking.Text = "cmd_KTPhone_CallConf_Blocking"
        '
        'cmd_KTPhone_CallConf_Permit_CallRecvNoti
        '
        Me.cmd_KTPhone_CallConf_Permit_CallRecvNoti.Location = New System.Drawing.Point(876, 372)
        Me.cmd_KTPhone_CallConf_Permit_CallRecvNoti.Name = "cmd_KTPhone_CallConf_Permit_CallRecvNoti"
        Me.cmd_KTPhone_CallConf_Permit_CallRecvNoti.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_Permit_CallRecvNoti.TabIndex = 104
        Me.cmd_KTPhone_CallConf_Permit_CallRecvNoti.Text = "cmd_KTPhone_CallConf_Permit_CallRecvNoti"
        '
        'cmbCallConfPermitCallRecvNoti
        '
        Me.cmbCallConfPermitCallRecvNoti.Location = New System.Drawing.Point(8, 403)
        Me.cmbCallConfPermitCallRecvNoti.Name = "cmbCallConfPermitCallRecvNoti"
        Me.cmbCallConfPermitCallRecvNoti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCallConfPermitCallRecvNoti.Items.AddRange(New Object() {"False", "True"})
        Me.cmbCallConfPermitCallRecvNoti.Size = New System.Drawing.Size(120, 21)
        Me.cmbCallConfPermitCallRecvNoti.TabIndex = 105
        '
        'txtVoiceMsgPrelisten_Msg
        '
        Me.txtVoiceMsgPrelisten_Msg.Location = New System.Drawing.Point(134, 403)
        Me.txtVoiceMsgPrelisten_Msg.Name = "txtVoiceMsgPrelisten_Msg"
        Me.txtVoiceMsgPrelisten_Msg.Size = New System.Drawing.Size(120, 21)
        Me.txtVoiceMsgPrelisten_Msg.TabIndex = 106
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(260, 403)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(110, 21)
        Me.Label55.TabIndex = 107
        Me.Label55.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(376, 403)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(110, 21)
        Me.Label56.TabIndex = 108
        Me.Label56.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(492, 403)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(110, 21)
        Me.Label57.TabIndex = 109
        Me.Label57.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(608, 403)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(110, 21)
        Me.Label58.TabIndex = 110
        Me.Label58.Text = ""
        '
        'txtSMSSend_NonDongbo_CalleePhone1
        '
        Me.txtSMSSend_NonDongbo_CalleePhone1.Location = New System.Drawing.Point(724, 403)
        Me.txtSMSSend_NonDongbo_CalleePhone1.Name = "txtSMSSend_NonDongbo_CalleePhone1"
        Me.txtSMSSend_NonDongbo_CalleePhone1.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSSend_NonDongbo_CalleePhone1.TabIndex = 111
        '
        'txtSMSSend_NonDongbo_Msg1
        '
        Me.txtSMSSend_NonDongbo_Msg1.Location = New System.Drawing.Point(850, 403)
        Me.txtSMSSend_NonDongbo_Msg1.Name = "txtSMSSend_NonDongbo_Msg1"
        Me.txtSMSSend_NonDongbo_Msg1.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSSend_NonDongbo_Msg1.TabIndex = 112
        '
        'txtSMSSend_NonDongbo_Msg2
        '
        Me.txtSMSSend_NonDongbo_Msg2.Location = New System.Drawing.Point(8, 430)
        Me.txtSMSSend_NonDongbo_Msg2.Name = "txtSMSSend_NonDongbo_Msg2"
        Me.txtSMSSend_NonDongbo_Msg2.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSSend_NonDongbo_Msg2.TabIndex = 113
        '
        'txtSMSSend_NonDongbo_CalleePhone2
        '
        Me.txtSMSSend_NonDongbo_CalleePhone2.Location = New System.Drawing.Point(134, 430)
        Me.txtSMSSend_NonDongbo_CalleePhone2.Name = "txtSMSSend_NonDongbo_CalleePhone2"
        Me.txtSMSSend_NonDongbo_CalleePhone2.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSSend_NonDongbo_CalleePhone2.TabIndex = 114
        '
        'cmd_KTPhone_SMS_Send_NonDongbo
        '
        Me.cmd_KTPhone_SMS_Send_NonDongbo.Location = New System.Drawing.Point(260, 430)
        Me.cmd_KTPhone_SMS_Send_NonDongbo.Name = "cmd_KTPhone_SMS_Send_NonDongbo"
        Me.cmd_KTPhone_SMS_Send_NonDongbo.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SMS_Send_NonDongbo.TabIndex = 115
        Me.cmd_KTPhone_SMS_Send_NonDongbo.Text = "cmd_KTPhone_SMS_Send_NonDongbo"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(356, 430)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 21)
        Me.Label9.TabIndex = 116
        Me.Label9.Text = ""
        '
        'cmbUsingPhone
        '
        Me.cmbUsingPhone.Location = New System.Drawing.Point(472, 430)
        Me.cmbUsingPhone.Name = "cmbUsingPhone"
        Me.cmbUsingPhone.Size = New System.Drawing.Size(120, 21)
        Me.cmbUsingPhone.TabIndex = 117
        '
        'chkAutoReloginOpt
        '
        Me.chkAutoReloginOpt.Location = New System.Drawing.Point(598, 430)
        Me.chkAutoReloginOpt.Name = "chkAutoReloginOpt"
        Me.chkAutoReloginOpt.Size = New System.Drawing.Size(130, 21)
        Me.chkAutoReloginOpt.TabIndex = 118
        Me.chkAutoReloginOpt.Text = "AutoReloginOpt"
        '
        'cmbLoginStateNotiSecond
        '
        Me.cmbLoginStateNotiSecond.Location = New System.Drawing.Point(734, 430)
        Me.cmbLoginStateNotiSecond.Name = "cmbLoginStateNotiSecond"
        Me.cmbLoginStateNotiSecond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoginStateNotiSecond.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbLoginStateNotiSecond.Size = New System.Drawing.Size(120, 21)
        Me.cmbLoginStateNotiSecond.TabIndex = 119
        '
        'txtPartnerCode
        '
        Me.txtPartnerCode.Location = New System.Drawing.Point(860, 430)
        Me.txtPartnerCode.Name = "txtPartnerCode"
        Me.txtPartnerCode.Size = New System.Drawing.Size(120, 21)
        Me.txtPartnerCode.TabIndex = 120
        '
        'txtPartnerPwd
        '
        Me.txtPartnerPwd.Location = New System.Drawing.Point(8, 461)
        Me.txtPartnerPwd.Name = "txtPartnerPwd"
        Me.txtPartnerPwd.Size = New System.Drawing.Size(120, 21)
        Me.txtPartnerPwd.TabIndex = 121
        '
        'txtLoginID
        '
        Me.txtLoginID.Location = New System.Drawing.Point(134, 461)
        Me.txtLoginID.Name = "txtLoginID"
        Me.txtLoginID.Size = New System.Drawing.Size(120, 21)
        Me.txtLoginID.TabIndex = 122
        '
        'txtLoginPwd
        '
        Me.txtLoginPwd.Location = New System.Drawing.Point(260, 461)
        Me.txtLoginPwd.Name = "txtLoginPwd"
        Me.txtLoginPwd.Size = New System.Drawing.Size(120, 21)
        Me.txtLoginPwd.TabIndex = 123
        '
        'cmbLoginIDType
        '
        Me.cmbLoginIDType.Location = New System.Drawing.Point(386, 461)
        Me.cmbLoginIDType.Name = "cmbLoginIDType"
        Me.cmbLoginIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoginIDType.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cmbLoginIDType.Size = New System.Drawing.Size(120, 21)
        Me.cmbLoginIDType.TabIndex = 124
        '
        'chkForceLoginOpt
        '
        Me.chkForceLoginOpt.Location = New System.Drawing.Point(512, 461)
        Me.chkForceLoginOpt.Name = "chkForceLoginOpt"
        Me.chkForceLoginOpt.Size = New System.Drawing.Size(130, 21)
        Me.chkForceLoginOpt.TabIndex = 125
        Me.chkForceLoginOpt.Text = "ForceLoginOpt"
        '
        'cmb_ConnectOpt
        '
        Me.cmb_ConnectOpt.Location = New System.Drawing.Point(648, 461)
        Me.cmb_ConnectOpt.Name = "cmb_ConnectOpt"
        Me.cmb_ConnectOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ConnectOpt.Items.AddRange(New Object() {"11", "12"})
        Me.cmb_ConnectOpt.Size = New System.Drawing.Size(120, 21)
        Me.cmb_ConnectOpt.TabIndex = 126
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(774, 461)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 21)
        Me.Label27.TabIndex = 127
        Me.Label27.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 488)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 21)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(124, 488)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 21)
        Me.Label26.TabIndex = 129
        Me.Label26.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(240, 488)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 21)
        Me.Label23.TabIndex = 130
        Me.Label23.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(356, 488)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 21)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(472, 488)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 21)
        Me.Label2.TabIndex = 132
        Me.Label2.Text = ""
        '
        'frameConnectMng
        '
        Me.frameConnectMng.Location = New System.Drawing.Point(588, 488)
        Me.frameConnectMng.Name = "frameConnectMng"
        Me.frameConnectMng.Size = New System.Drawing.Size(220, 80)
        Me.frameConnectMng.TabIndex = 133
        Me.frameConnectMng.Text = "frameConnectMng"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(814, 488)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 21)
        Me.Label31.TabIndex = 134
        Me.Label31.Text = ""
        '
        'Line3
        '
        Me.Line3.Location = New System.Drawing.Point(8, 574)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(110, 21)
        Me.Line3.TabIndex = 135
        Me.Line3.Text = ""
        '
        'Line2
        '
        Me.Line2.Location = New System.Drawing.Point(124, 574)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(110, 21)
        Me.Line2.TabIndex = 136
        Me.Line2.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(240, 574)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 21)
        Me.Label24.TabIndex = 137
        Me.Label24.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(356, 574)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 21)
        Me.Label22.TabIndex = 138
        Me.Label22.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(472, 574)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 21)
        Me.Label21.TabIndex = 139
        Me.Label21.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(588, 574)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 21)
        Me.Label13.TabIndex = 140
        Me.Label13.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(704, 574)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 21)
        Me.Label20.TabIndex = 141
        Me.Label20.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(820, 574)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 21)
        Me.Label19.TabIndex = 142
        Me.Label19.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 601)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 21)
        Me.Label18.TabIndex = 143
        Me.Label18.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(124, 601)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 21)
        Me.Label17.TabIndex = 144
        Me.Label17.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(240, 601)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 21)
        Me.Label16.TabIndex = 145
        Me.Label16.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(356, 601)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 21)
        Me.Label15.TabIndex = 146
        Me.Label15.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(472, 601)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 21)
        Me.Label14.TabIndex = 147
        Me.Label14.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(588, 601)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 21)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(704, 601)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 21)
        Me.Label10.TabIndex = 149
        Me.Label10.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(820, 601)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 21)
        Me.Label7.TabIndex = 150
        Me.Label7.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 628)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 21)
        Me.Label6.TabIndex = 151
        Me.Label6.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(124, 628)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 21)
        Me.Label4.TabIndex = 152
        Me.Label4.Text = ""
        '
        'fram_PacketMng
        '
        Me.fram_PacketMng.Location = New System.Drawing.Point(240, 628)
        Me.fram_PacketMng.Name = "fram_PacketMng"
        Me.fram_PacketMng.Size = New System.Drawing.Size(220, 80)
        Me.fram_PacketMng.TabIndex = 153
        Me.fram_PacketMng.Text = "fram_PacketMng"
        '
        'cmd_KTPhone_Login
        '
        Me.cmd_KTPhone_Login.Location = New System.Drawing.Point(466, 628)
        Me.cmd_KTPhone_Login.Name = "cmd_KTPhone_Login"
        Me.cmd_KTPhone_Login.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_Login.TabIndex = 154
        Me.cmd_KTPhone_Login.Text = "cmd_KTPhone_Login"
        '
        'cmd_KTPhone_Logout
        '
        Me.cmd_KTPhone_Logout.Location = New System.Drawing.Point(562, 628)
        Me.cmd_KTPhone_Logout.Name = "cmd_KTPhone_Logout"
        Me.cmd_KTPhone_Logout.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_Logout.TabIndex = 155
        Me.cmd_KTPhone_Logout.Text = "cmd_KTPhone_Logout"
        '
        'cmd_KTPhone_OpenURL_AuthenicatePC
        '
        Me.cmd_KTPhone_OpenURL_AuthenicatePC.Location = New System.Drawing.Point(658, 628)
        Me.cmd_KTPhone_OpenURL_AuthenicatePC.Name = "cmd_KTPhone_OpenURL_AuthenicatePC"
        Me.cmd_KTPhone_OpenURL_AuthenicatePC.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_OpenURL_AuthenicatePC.TabIndex = 156
        Me.cmd_KTPhone_OpenURL_AuthenicatePC.Text = "cmd_KTPhone_OpenURL_AuthenicatePC"
        '
        'cmd_KTPhone_SetUsingPhone
        '
        Me.cmd_KTPhone_SetUsingPhone.Location = New System.Drawing.Point(754, 628)
        Me.cmd_KTPhone_SetUsingPhone.Name = "cmd_KTPhone_SetUsingPhone"
        Me.cmd_KTPhone_SetUsingPhone.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_SetUsingPhone.TabIndex = 157
        Me.cmd_KTPhone_SetUsingPhone.Text = "cmd_KTPhone_SetUsingPhone"
        '
        'cmd_KTPhone_CallConf_GetInfo
        '
        Me.cmd_KTPhone_CallConf_GetInfo.Location = New System.Drawing.Point(850, 628)
        Me.cmd_KTPhone_CallConf_GetInfo.Name = "cmd_KTPhone_CallConf_GetInfo"
        Me.cmd_KTPhone_CallConf_GetInfo.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_GetInfo.TabIndex = 158
        Me.cmd_KTPhone_CallConf_GetInfo.Text = "cmd_KTPhone_CallConf_GetInfo"
        '
        'cmd_KTPhone_CallConf_State_Normal
        '
        Me.cmd_KTPhone_CallConf_State_Normal.Location = New System.Drawing.Point(8, 714)
        Me.cmd_KTPhone_CallConf_State_Normal.Name = "cmd_KTPhone_CallConf_State_Normal"
        Me.cmd_KTPhone_CallConf_State_Normal.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_State_Normal.TabIndex = 159
        Me.cmd_KTPhone_CallConf_State_Normal.Text = "cmd_KTPhone_CallConf_State_Normal"
        '
        'cmd_KTPhone_CallConf_State_Reject
        '
        Me.cmd_KTPhone_CallConf_State_Reject.Location = New System.Drawing.Point(104, 714)
        Me.cmd_KTPhone_CallConf_State_Reject.Name = "cmd_KTPhone_CallConf_State_Reject"
        Me.cmd_KTPhone_CallConf_State_Reject.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_State_Reject.TabIndex = 160
        Me.cmd_KTPhone_CallConf_State_Reject.Text = "cmd_KTPhone_CallConf_State_Reject"
        '
        'txtSMSForwardPhone
        '
        Me.txtSMSForwardPhone.Location = New System.Drawing.Point(200, 714)
        Me.txtSMSForwardPhone.Name = "txtSMSForwardPhone"
        Me.txtSMSForwardPhone.Size = New System.Drawing.Size(120, 21)
        Me.txtSMSForwardPhone.TabIndex = 161
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(326, 714)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 21)
        Me.Label32.TabIndex = 162
        Me.Label32.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(442, 714)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 21)
        Me.Label33.TabIndex = 163
        Me.Label33.Text = ""
        '
        'cmbCallConfStateAbsence_CallAction
        '
        Me.cmbCallConfStateAbsence_CallAction.Location = New System.Drawing.Point(558, 714)
        Me.cmbCallConfStateAbsence_CallAction.Name = "cmbCallConfStateAbsence_CallAction"
        Me.cmbCallConfStateAbsence_CallAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCallConfStateAbsence_CallAction.Items.AddRange(New Object() {"1", "2", "11"})
        Me.cmbCallConfStateAbsence_CallAction.Size = New System.Drawing.Size(120, 21)
        Me.cmbCallConfStateAbsence_CallAction.TabIndex = 164
        '
        'cmbCallConfStateAbsence_CallActionVBoxMent
        '
        Me.cmbCallConfStateAbsence_CallActionVBoxMent.Location = New System.Drawing.Point(684, 714)
        Me.cmbCallConfStateAbsence_CallActionVBoxMent.Name = "cmbCallConfStateAbsence_CallActionVBoxMent"
        Me.cmbCallConfStateAbsence_CallActionVBoxMent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCallConfStateAbsence_CallActionVBoxMent.Items.AddRange(New Object() {"2", "3", "4", "5", "13", "14"})
        Me.cmbCallConfStateAbsence_CallActionVBoxMent.Size = New System.Drawing.Size(120, 21)
        Me.cmbCallConfStateAbsence_CallActionVBoxMent.TabIndex = 165
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(810, 714)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 21)
        Me.Label34.TabIndex = 166
        Me.Label34.Text = ""
        '
        'cmd_KTPhone_CallConf_State_Absence
        '
        Me.cmd_KTPhone_CallConf_State_Absence.Location = New System.Drawing.Point(8, 745)
        Me.cmd_KTPhone_CallConf_State_Absence.Name = "cmd_KTPhone_CallConf_State_Absence"
        Me.cmd_KTPhone_CallConf_State_Absence.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_State_Absence.TabIndex = 167
        Me.cmd_KTPhone_CallConf_State_Absence.Text = "cmd_KTPhone_CallConf_State_Absence"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(104, 745)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 21)
        Me.Label35.TabIndex = 168
        Me.Label35.Text = ""
        '
        'cmbCallConfOffline_CallAction
        '
        Me.cmbCallConfOffline_CallAction.Location = New System.Drawing.Point(220, 745)
        Me.cmbCallConfOffline_CallAction.Name = "cmbCallConfOffline_CallAction"
        Me.cmbCallConfOffline_CallAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCallConfOffline_CallAction.Items.AddRange(New Object() {"0", "1", "2", "11"})
        Me.cmbCallConfOffline_CallAction.Size = New System.Drawing.Size(120, 21)
        Me.cmbCallConfOffline_CallAction.TabIndex = 169
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(346, 745)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 21)
        Me.Label36.TabIndex = 170
        Me.Label36.Text = ""
        '
        'cmd_KTPhone_CallConf_Offline
        '
        Me.cmd_KTPhone_CallConf_Offline.Location = New System.Drawing.Point(462, 745)
        Me.cmd_KTPhone_CallConf_Offline.Name = "cmd_KTPhone_CallConf_Offline"
        Me.cmd_KTPhone_CallConf_Offline.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_Offline.TabIndex = 171
        Me.cmd_KTPhone_CallConf_Offline.Text = "cmd_KTPhone_CallConf_Offline"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(558, 745)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(110, 21)
        Me.Label37.TabIndex = 172
        Me.Label37.Text = ""
        '
        'cmbCallConfCallBusy_CallAction
        '
        Me.cmbCallConfCallBusy_CallAction.Location = New System.Drawing.Point(674, 745)
        Me.cmbCallConfCallBusy_CallAction.Name = "cmbCallConfCallBusy_CallAction"
        Me.cmbCallConfCallBusy_CallAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCallConfCallBusy_CallAction.Items.AddRange(New Object() {"9", "1", "2", "11"})
        Me.cmbCallConfCallBusy_CallAction.Size = New System.Drawing.Size(120, 21)
        Me.cmbCallConfCallBusy_CallAction.TabIndex = 173
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(800, 745)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(110, 21)
        Me.Label38.TabIndex = 174
        Me.Label38.Text = ""
        '
        'cmd_KTPhone_CallConf_CallBusy
        '
        Me.cmd_KTPhone_CallConf_CallBusy.Location = New System.Drawing.Point(8, 776)
        Me.cmd_KTPhone_CallConf_CallBusy.Name = "cmd_KTPhone_CallConf_CallBusy"
        Me.cmd_KTPhone_CallConf_CallBusy.Size = New System.Drawing.Size(90, 25)
        Me.cmd_KTPhone_CallConf_CallBusy.TabIndex = 175
        Me.cmd_KTPhone_CallConf_CallBusy.Text = "cmd_KTPhone_CallConf_CallBusy"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(104, 776)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(110, 21)
        Me.Label39.TabIndex = 176
        Me.Label39.Text = ""
        '
        'cmbCallConfCallForwardNoAnswer_UseOpt
        '
        Me.cmbCallConfCallForwardNoAnswer_UseOpt.Location = New System.Drawing.Point(220, 776)
        Me.cmbCallConfCallForwardNoAnswer_UseOpt.Name = "cmbCallConfCallForwardNoAnswer_UseOpt"
        Me.cmbCallConfCallForwardNoAnswer_UseOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCallConfCallForwardNoAnswer_UseOpt.Items.AddRange(New Object() {"False", "True"})
        Me.cmbCallConfCallForwardNoAnswer_UseOpt.Size = New System.Drawing.Size(120, 21)
        Me.cmbCallConfCallForwardNoAnswer_UseOpt.TabIndex = 177
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(346, 776)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(110, 21)
        Me.Label40.TabIndex = 178
        Me.Label40.Text = ""
        '
        'cmbCallConfCallForwardNoAnswer_NoAnswerSecond
        '
        Me.cmbCallConfCallForwardNoAnswer_NoAnswerSecond.Location = New System.Drawing.Point(462, 776)
        Me.cmbCallConfCallForwardNoAnswer_NoAnswerSecond.Name = "cmbCallConfCallForwardNoAnswer_NoAnswerSecond"
        Me.cmbCallConfCallForwardNoAnswer_NoAnswerSecond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCallConfCallForwardNoAnswer_NoAnswerSecond.Items.AddRange(New Object() {"1", "5", "10", "15", "20"})
        Me.cmbCallConfCallForwardNoAnswer_NoAnswerSecond.Size = New System.Drawing.Size(120, 21)
        Me.cmbCallConfCallForwardNoAnswer_NoAnswerSecond.TabIndex = 179
        '
        'cmd_Exit
        '
        Me.cmd_Exit.Location = New System.Drawing.Point(588, 776)
        Me.cmd_Exit.Name = "cmd_Exit"
        Me.cmd_Exit.Size = New System.Drawing.Size(90, 25)
        Me.cmd_Exit.TabIndex = 180
        Me.cmd_Exit.Text = "cmd_Exit"
        '
        'txtLoginStateText
        '
        Me.txtLoginStateText.Location = New System.Drawing.Point(684, 776)
        Me.txtLoginStateText.Name = "txtLoginStateText"
        Me.txtLoginStateText.Size = New System.Drawing.Size(120, 21)
        Me.txtLoginStateText.TabIndex = 181
        '
        'chkLoginStateNotiShowOpt
        '
        Me.chkLoginStateNotiShowOpt.Location = New System.Drawing.Point(810, 776)
        Me.chkLoginStateNotiShowOpt.Name = "chkLoginStateNotiShowOpt"
        Me.chkLoginStateNotiShowOpt.Size = New System.Drawing.Size(130, 21)
        Me.chkLoginStateNotiShowOpt.TabIndex = 182
        Me.chkLoginStateNotiShowOpt.Text = "LoginStateNotiShowOpt"
        '
        'chkOPHeartBeatShowOpt
        '
        Me.chkOPHeartBeatShowOpt.Location = New System.Drawing.Point(8, 807)
        Me.chkOPHeartBeatShowOpt.Name = "chkOPHeartBeatShowOpt"
        Me.chkOPHeartBeatShowOpt.Size = New System.Drawing.Size(130, 21)
        Me.chkOPHeartBeatShowOpt.TabIndex = 183
        Me.chkOPHeartBeatShowOpt.Text = "OPHeartBeatShowOpt"
        '
        'optSendVersion_61Later
        '
        Me.optSendVersion_61Later.Checked = True
        Me.optSendVersion_61Later.Location = New System.Drawing.Point(150, 807)
        Me.optSendVersion_61Later.Name = "optSendVersion_61Later"
        Me.optSendVersion_61Later.Size = New System.Drawing.Size(160, 21)
        Me.optSendVersion_61Later.TabIndex = 184
        Me.optSendVersion_61Later.Text = "optSendVersion_61Later"
        '
        'KTPhone_Sample
        '
        Me.ClientSize = New System.Drawing.Size(992, 844)
        Me.Controls.Add(Me.optSendVersion_61Later)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_CallForward_NoAnswer)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_SMSForward_MissCall)
        Me.Controls.Add(Me.cmbCallConfSMSForwardMissCall_UseOpt)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_Blocking_List)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_Blocking_Delete)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_UserMent_Get)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_UserMent_Set)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtCallConfUserMent_Reject)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.labCallConfState)
        Me.Controls.Add(Me.txtCallForwardPhone)
        Me.Controls.Add(Me.txtCallConfBlocking_Memo2)
        Me.Controls.Add(Me.txtCallConfBlocking_Phone2)
        Me.Controls.Add(Me.txtCallConfBlocking_Memo1)
        Me.Controls.Add(Me.txtCallConfBlocking_Phone1)
        Me.Controls.Add(Me.txtCallConfUserMent_CallBusy)
        Me.Controls.Add(Me.txtCallConfUserMent_Offline)
        Me.Controls.Add(Me.txtCallConfUserMent_Absence_VBox_WorkOff)
        Me.Controls.Add(Me.txtCallConfUserMent_Absence_VBox_Meeting)
        Me.Controls.Add(Me.txtCallConfUserMent_Absence_VBox_WorkAway)
        Me.Controls.Add(Me.txtCallConfUserMent_Absence_VBox_BusinessTrip)
        Me.Controls.Add(Me.txtCallConfUserMent_Absence_VBox_Vacation)
        Me.Controls.Add(Me.txtCallConfUserMent_Absence_VBox_Basic)
        Me.Controls.Add(Me.cmd_KTPhone_MultiCall_Member_Out)
        Me.Controls.Add(Me.txtMultiCallCalleePhone_Out)
        Me.Controls.Add(Me.cmd_KTPhone_MultiCall_Member_Add)
        Me.Controls.Add(Me.txtMultiCallCalleePhone_Add)
        Me.Controls.Add(Me.cmd_KTPhone_MultiCall_Start)
        Me.Controls.Add(Me.txtCallCalleePhone2)
        Me.Controls.Add(Me.cmd_KTPhone_Call_Start)
        Me.Controls.Add(Me.txtCallCalleePhone1)
        Me.Controls.Add(Me.cmd_KTPhone_VBox_List)
        Me.Controls.Add(Me.txtVBoxListStartTime)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmd_KTPhone_VBox_SaveFile)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmd_KTPhone_VBox_Delete)
        Me.Controls.Add(Me.txtVBoxDelete_CallTime1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtVBoxDelete_CallTime2)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtVBoxSaveFile_CallTime)
        Me.Controls.Add(Me.txtVBoxSaveFile_FilePath)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_ShortMsgCnt_GetInfo)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_Send)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_LimitSendCnt_GetInfo)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_FreeCnt_GetInfo)
        Me.Controls.Add(Me.cmbSMSList_StartIdx)
        Me.Controls.Add(Me.cmbSMSList_ItemCnt)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtSMSDelete_Reserve_CalleePhone1)
        Me.Controls.Add(Me.txtSMSDelete_SMSID2)
        Me.Controls.Add(Me.txtSMSDelete_SMSID1)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_SendBox_List)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_ReserveBox_List)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_RecvBox_List)
        Me.Controls.Add(Me.txtSMSDelete_Reserve_CalleePhone2)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_SendBox_Delete)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_ReserveBox_Delete)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_RecvBox_Delete)
        Me.Controls.Add(Me.chkSMSSend_Reserve)
        Me.Controls.Add(Me.txtSMSSend_Msg)
        Me.Controls.Add(Me.txtSMSSend_CalleePhone2)
        Me.Controls.Add(Me.txtSMSSend_CalleePhone1)
        Me.Controls.Add(Me.txtSMSSend_ReserveTime)
        Me.Controls.Add(Me.cmbVoiceMsgResult_VoiceMsgType)
        Me.Controls.Add(Me.txtVoiceMsgDelete_VoiceMsgID2)
        Me.Controls.Add(Me.txtVoiceMsgResult_VoiceMsgID)
        Me.Controls.Add(Me.cmd_KTPhone_VoiceMsg_Delete)
        Me.Controls.Add(Me.txtVoiceMsgDelete_VoiceMsgID1)
        Me.Controls.Add(Me.cmd_KTPhone_VoiceMsg_List)
        Me.Controls.Add(Me.txtVoiceMsgList_ListStartTime)
        Me.Controls.Add(Me.txtVoiceMsgSend_CalleePhone2)
        Me.Controls.Add(Me.txtVoiceMsgSend_CalleePhone1)
        Me.Controls.Add(Me.cmd_KTPhone_VoiceMsg_Send_Poll)
        Me.Controls.Add(Me.cmd_KTPhone_VoiceMsg_Send_Record)
        Me.Controls.Add(Me.cmd_KTPhone_VoiceMsg_Send_TTS)
        Me.Controls.Add(Me.txtVoiceMsgSend_ReserveTime)
        Me.Controls.Add(Me.chkVoiceMsgSend_Reserve)
        Me.Controls.Add(Me.txtVoiceMsgSend_SenderName)
        Me.Controls.Add(Me.txtVoiceMsgSend_Example2)
        Me.Controls.Add(Me.txtVoiceMsgSend_Example1)
        Me.Controls.Add(Me.txtVoiceMsgSend_Content)
        Me.Controls.Add(Me.txtVoiceMsgSend_Title)
        Me.Controls.Add(Me.cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo)
        Me.Controls.Add(Me.cmd_KTPhone_VoiceMsg_Prelisten_SaveFile)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cmd_KTPhone_VoiceMsg_OpenURL_Result)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.txtVoiceMsgPrelisten_FilePath)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_Blocking)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_Permit_CallRecvNoti)
        Me.Controls.Add(Me.cmbCallConfPermitCallRecvNoti)
        Me.Controls.Add(Me.txtVoiceMsgPrelisten_Msg)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.txtSMSSend_NonDongbo_CalleePhone1)
        Me.Controls.Add(Me.txtSMSSend_NonDongbo_Msg1)
        Me.Controls.Add(Me.txtSMSSend_NonDongbo_Msg2)
        Me.Controls.Add(Me.txtSMSSend_NonDongbo_CalleePhone2)
        Me.Controls.Add(Me.cmd_KTPhone_SMS_Send_NonDongbo)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbUsingPhone)
        Me.Controls.Add(Me.chkAutoReloginOpt)
        Me.Controls.Add(Me.cmbLoginStateNotiSecond)
        Me.Controls.Add(Me.txtPartnerCode)
        Me.Controls.Add(Me.txtPartnerPwd)
        Me.Controls.Add(Me.txtLoginID)
        Me.Controls.Add(Me.txtLoginPwd)
        Me.Controls.Add(Me.cmbLoginIDType)
        Me.Controls.Add(Me.chkForceLoginOpt)
        Me.Controls.Add(Me.cmb_ConnectOpt)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.frameConnectMng)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Line3)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.fram_PacketMng)
        Me.Controls.Add(Me.cmd_KTPhone_Login)
        Me.Controls.Add(Me.cmd_KTPhone_Logout)
        Me.Controls.Add(Me.cmd_KTPhone_OpenURL_AuthenicatePC)
        Me.Controls.Add(Me.cmd_KTPhone_SetUsingPhone)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_GetInfo)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_State_Normal)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_State_Reject)
        Me.Controls.Add(Me.txtSMSForwardPhone)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.cmbCallConfStateAbsence_CallAction)
        Me.Controls.Add(Me.cmbCallConfStateAbsence_CallActionVBoxMent)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_State_Absence)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.cmbCallConfOffline_CallAction)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_Offline)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.cmbCallConfCallBusy_CallAction)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.cmd_KTPhone_CallConf_CallBusy)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.cmbCallConfCallForwardNoAnswer_UseOpt)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.cmbCallConfCallForwardNoAnswer_NoAnswerSecond)
        Me.Controls.Add(Me.cmd_Exit)
        Me.Controls.Add(Me.txtLoginStateText)
        Me.Controls.Add(Me.chkLoginStateNotiShowOpt)
        Me.Controls.Add(Me.chkOPHeartBeatShowOpt)
        Me.Name = "KTPhone_Sample"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
