Partial Friend Class KTPhone_Sample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes up to two sent-box messages in three steps: clear the staged list, add each
    ''' non-empty ID, then call SMS_SendBox_Delete once for everything staged. AddCnt is read after
    ''' each Add, so the log shows the staged count as it grows.
    ''' </summary>
    Private Sub cmd_KTPhone_SMS_SendBox_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_SMS_SendBox_Delete.Click
        Dim nRetCode As Integer
        Dim nErrorCode As Integer

        ' Clearing first keeps IDs staged by an earlier click out of this request.
        g_pKTPhone.SMS_SendBox_Delete_ClearAll()

        If txtSMSDelete_SMSID1.Text <> "" Then
            ' CInt rounds a decimal entry to the nearest integer, with halves going to the even
            ' one: "7.5" stages 8 and "6.5" stages 6. Letters throw InvalidCastException and end
            ' the click before the delete call.
            nRetCode = g_pKTPhone.SMS_SendBox_Delete_Add(CInt(txtSMSDelete_SMSID1.Text), nErrorCode)
            AddUserMsg("SMS_SendBox_Delete_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nSMS_SendBox_Delete_AddCnt)
        End If

        If txtSMSDelete_SMSID2.Text <> "" Then
            nRetCode = g_pKTPhone.SMS_SendBox_Delete_Add(CInt(txtSMSDelete_SMSID2.Text), nErrorCode)
            AddUserMsg("SMS_SendBox_Delete_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nSMS_SendBox_Delete_AddCnt)
        End If


        ' This runs even when neither ID box was filled, so the request then goes out with no IDs
        ' added by this click.
        nRetCode = g_pKTPhone.SMS_SendBox_Delete(nErrorCode)
        AddUserMsg("SMS_SendBox_Delete RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode)
    End Sub

    ''' <summary>
    ''' Logs a sent-box delete result. On success it lists the deleted rows by reading the SMSID
    ''' column of result nResultID for rows 0 through nCnt - 1.
    ''' </summary>
    Private Sub _SMS_SendBox_Delete(ByVal nRetCode As Integer, ByVal nCnt As Integer, ByVal nResultID As Integer)
        AddUserMsg("SMS_SendBox_Delete RetCode : " & nRetCode & ", ErrorCode : " & nCnt & ", Cnt : " & nResultID)

        ' Any nonzero return code counts as failure: a failure line is logged and no rows are
        ' read.
        If nRetCode <> 0 Then
            AddUserMsg("SMS_SendBox_Delete 실패")
            Exit Sub
        End If

        Dim nRowIndex As Integer
        Dim nSMSID As Integer
        Dim nLastRow As Short
        ' The last row index is the count minus one, so nCnt 3 reads rows 0, 1 and 2, and nCnt 0
        ' gives -1, which leaves the loop empty. CShort throws OverflowException if nCnt - 1 is
        ' above 32767.
        nLastRow = CShort(nCnt - 1)
        For nRowIndex = 0 To nLastRow
            nSMSID = g_pKTPhone.GetData_SMSSendBoxDelete(nResultID, nRowIndex, "KTPHONE_SMSSENDBOXDELETE_SMSID")
            AddUserMsg("SMSID : " & nSMSID)
        Next
    End Sub

    ''' <summary>
    ''' Same clear, add, delete order as the sent box, except that each entry is an SMSID together
    ''' with its callee phone.
    ''' </summary>
    Private Sub cmd_KTPhone_SMS_ReserveBox_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_SMS_ReserveBox_Delete.Click
        Dim nRetCode As Integer
        Dim nErrorCode As Integer

        g_pKTPhone.SMS_ReserveBox_Delete_ClearAll()

        ' This reads as (Text = "") = False, so it is true only when both the ID box and its phone
        ' box are non-empty. And evaluates both sides, and an ID without a phone is skipped with
        ' nothing logged.
        If txtSMSDelete_SMSID1.Text = "" = False And txtSMSDelete_Reserve_CalleePhone1.Text = "" = False Then
            nRetCode = g_pKTPhone.SMS_ReserveBox_Delete_Add(CInt(txtSMSDelete_SMSID1.Text), _
                                                           txtSMSDelete_Reserve_CalleePhone1.Text, _
                                                           nErrorCode)
            AddUserMsg("SMS_ReserveBox_Delete_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nSMS_ReserveBox_Delete_AddCnt)
        End If

        If txtSMSDelete_SMSID2.Text = "" = False And txtSMSDelete_Reserve_CalleePhone2.Text = "" = False Then
            nRetCode = g_pKTPhone.SMS_ReserveBox_Delete_Add(CInt(txtSMSDelete_SMSID2.Text), _
                                                           txtSMSDelete_Reserve_CalleePhone2.Text, _
                                                           nErrorCode)
            AddUserMsg("SMS_ReserveBox_Delete_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nSMS_ReserveBox_Delete_AddCnt)
        End If


        ' Issued no matter how many pairs were staged, including none.
        nRetCode = g_pKTPhone.SMS_ReserveBox_Delete(nErrorCode)
        AddUserMsg("SMS_ReserveBox_Delete RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode)
    End Sub

    ''' <summary>
    ''' Lists a scheduled-box delete result the same way as _SMS_SendBox_Delete, but reads two
    ''' columns per row, the SMSID and the callee phone, selected by their column-name strings.
    ''' </summary>
    Private Sub _SMS_ReserveBox_Delete(ByVal nRetCode As Integer, ByVal nCnt As Integer, ByVal nResultID As Integer)
        AddUserMsg("SMS_ReserveBox_Delete RetCode : " & nRetCode & ", ErrorCode : " & nCnt & ", Cnt : " & nResultID)

        If nRetCode <> 0 Then
            AddUserMsg("SMS_ReserveBox_Delete 실패")
            Exit Sub
        End If

        Dim nRowIndex As Integer
        Dim szPhone As String
        Dim nSMSID As Integer
        Dim nLastRow As Short
        nLastRow = CShort(nCnt - 1)
        For nRowIndex = 0 To nLastRow
            ' The same row index selects both columns, so each logged line pairs an ID with the
            ' phone from its own row.
            nSMSID = g_pKTPhone.GetData_SMSReserveBoxDelete(nResultID, nRowIndex, _
                                                            "KTPHONE_SMSRESERVEBOXDELETE_SMSID")
            szPhone = g_pKTPhone.GetData_SMSReserveBoxDelete(nResultID, nRowIndex, _
                                                             "KTPHONE_SMSRESERVEBOXDELETE_CALLEEPHONE")
            AddUserMsg("SMSID : " & nSMSID & ", Phone : " & szPhone)
        Next
    End Sub

    ''' <summary>
    ''' Received-box version of the sent-box delete: one ID per box, no phone, and the same
    ''' ClearAll, Add, Delete order.
    ''' </summary>
    Private Sub cmd_KTPhone_SMS_RecvBox_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_SMS_RecvBox_Delete.Click
        Dim nRetCode As Integer
        Dim nErrorCode As Integer

        g_pKTPhone.SMS_RecvBox_Delete_ClearAll()

        If txtSMSDelete_SMSID1.Text <> "" Then
            nRetCode = g_pKTPhone.SMS_RecvBox_Delete_Add(CInt(txtSMSDelete_SMSID1.Text), nErrorCode)
            AddUserMsg("SMS_RecvBox_Delete_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nSMS_RecvBox_Delete_AddCnt)
        End If

        If txtSMSDelete_SMSID2.Text <> "" Then
            nRetCode = g_pKTPhone.SMS_RecvBox_Delete_Add(CInt(txtSMSDelete_SMSID2.Text), nErrorCode)
            AddUserMsg("SMS_RecvBox_Delete_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nSMS_RecvBox_Delete_AddCnt)
        End If


        nRetCode = g_pKTPhone.SMS_RecvBox_Delete(nErrorCode)
        AddUserMsg("SMS_RecvBox_Delete RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode)
    End Sub

    ''' <summary>
    ''' Reads only the SMSID column of each received-box result row. The loop bounds follow the same
    ''' count-minus-one rule, so a count of 0 reads nothing.
    ''' </summary>
    Private Sub _SMS_RecvBox_Delete(ByVal nRetCode As Integer, ByVal nCnt As Integer, ByVal nResultID As Integer)
        AddUserMsg("SMS_RecvBox_Delete RetCode : " & nRetCode & ", ErrorCode : " & nCnt & ", Cnt : " & nResultID)

        If nRetCode <> 0 Then
            AddUserMsg("SMS_RecvBox_Delete 실패")
            Exit Sub
        End If

        Dim nRowIndex As Integer
        Dim nSMSID As Integer
        Dim nLastRow As Short
        nLastRow = CShort(nCnt - 1)
        For nRowIndex = 0 To nLastRow
            nSMSID = g_pKTPhone.GetData_SMSRecvBoxDelete(nResultID, nRowIndex, _
                                                         "KTPHONE_SMSRECVBOXDELETE_SMSID")
            AddUserMsg("SMSID : " & nSMSID)
        Next
    End Sub
    ''' <summary>
    ''' A single call with no staged input. Only its immediate codes are logged here; the limit
    ''' count itself is logged by _VoiceMsg_LimitSendCnt_GetInfo.
    ''' </summary>
    Private Sub cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_VoiceMsg_LimitSendCnt_GetInfo.Click
        Dim nRetCode As Integer
        Dim nErrorCode As Integer

        nRetCode = g_pKTPhone.VoiceMsg_LimitSendCnt_GetInfo(nErrorCode)
        AddUserMsg("VoiceMsg_LimitSendCnt_GetInfo RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode)
    End Sub

    ''' <summary>
    ''' The limit count is logged before the return code is checked, so a failed result still shows
    ''' whatever nLimitSendCnt held.
    ''' </summary>
    Private Sub _VoiceMsg_LimitSendCnt_GetInfo(ByVal nRetCode As Integer, ByVal nErrorCode As Integer, ByVal nResultID As Integer, ByVal nLimitSendCnt As Integer)
        AddUserMsg("VoiceMsg_LimitSendCnt_GetInfo RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", LimitSendCnt : " & nLimitSendCnt)

        If nRetCode <> 0 Then
            AddUserMsg("VoiceMsg_LimitSendCnt_GetInfo 실패")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Passes the preview text and file path straight through without checking them. An empty box
    ''' is passed as an empty string, and only the returned codes report the outcome.
    ''' </summary>
    Private Sub cmd_KTPhone_VoiceMsg_Prelisten_SaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_VoiceMsg_Prelisten_SaveFile.Click
        Dim nRetCode As Integer
        Dim nErrorCode As Integer

        nRetCode = g_pKTPhone.VoiceMsg_Prelisten_SaveFile(txtVoiceMsgPrelisten_Msg.Text, _
                                                          txtVoiceMsgPrelisten_FilePath.Text, _
                                                          nErrorCode)
        AddUserMsg("VoiceMsg_Prelisten_SaveFile RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode)
    End Sub
    ''' <summary>
    ''' Logs the path along with the result. The failure branch only adds a failure line, because
    ''' nothing follows it.
    ''' </summary>
    Private Sub _VoiceMsg_Prelisten_SaveFile(ByVal nRetCode As Integer, ByVal nErrorCode As Integer, ByVal szPath As String)
        AddUserMsg("VoiceMsg_Prelisten_SaveFile RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", Path : " & szPath)

        If nRetCode <> 0 Then
            AddUserMsg("VoiceMsg_Prelisten_SaveFile 실패")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Stages recipients the same way the delete buttons stage IDs, then sends text-to-speech with
    ''' the sender, title, content, reserve check box state and reserve time.
    ''' </summary>
    Private Sub cmd_KTPhone_VoiceMsg_Send_TTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_VoiceMsg_Send_TTS.Click
        Dim nRetCode As Integer
        Dim nErrorCode As Integer

        ' The recorded send uses this same recipient list, so both buttons must clear it before
        ' adding.
        g_pKTPhone.VoiceMsg_Send_CalleePhone_ClearAll()

        If txtVoiceMsgSend_CalleePhone1.Text <> "" Then
            nRetCode = g_pKTPhone.VoiceMsg_Send_CalleePhone_Add(txtVoiceMsgSend_CalleePhone1.Text, nErrorCode)
            AddUserMsg("VoiceMsg_Send_CalleePhone_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nVoiceMsg_Send_CalleePhone_AddCnt)
        End If
        If txtVoiceMsgSend_CalleePhone2.Text <> "" Then
            nRetCode = g_pKTPhone.VoiceMsg_Send_CalleePhone_Add(txtVoiceMsgSend_CalleePhone2.Text, nErrorCode)
            AddUserMsg("VoiceMsg_Send_CalleePhone_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nVoiceMsg_Send_CalleePhone_AddCnt)
        End If

        ' CheckState is passed as its enum value: Unchecked 0, Checked 1, or Indeterminate 2 if
        ' the box allows it. The reserve time text is sent even when the box is unchecked.
        nRetCode = g_pKTPhone.VoiceMsg_Send_TTS(txtVoiceMsgSend_SenderName.Text, _
                                                txtVoiceMsgSend_Title.Text, _
                                                txtVoiceMsgSend_Content.Text, _
                                                chkVoiceMsgSend_Reserve.CheckState, _
                                                txtVoiceMsgSend_ReserveTime.Text, _
                                                nErrorCode)

        AddUserMsg("VoiceMsg_Send_TTS RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode)
    End Sub
    ''' <summary>
    ''' Logs the task ID given for a recorded send. A nonzero return code adds a failure line and
    ''' nothing else.
    ''' </summary>
    Private Sub _VoiceMsg_Send_Record(ByVal nRetCode As Integer, ByVal nErrorCode As Integer, ByVal nTaskID As Integer)
        AddUserMsg("VoiceMsg_Send_Record RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", TaskID : " & nTaskID)

        If nRetCode <> 0 Then
            AddUserMsg("VoiceMsg_Send_Record 실패")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Stages recipients the same way as the TTS button, but sends only the sender name and title.
    ''' Content, reserve flag and reserve time are not passed.
    ''' </summary>
    Private Sub cmd_KTPhone_VoiceMsg_Send_Record_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_VoiceMsg_Send_Record.Click
        Dim nRetCode As Integer
        Dim nErrorCode As Integer

        ' Without this clear, recipients staged by an earlier TTS or recorded send could remain in
        ' the shared list.
        g_pKTPhone.VoiceMsg_Send_CalleePhone_ClearAll()

        If txtVoiceMsgSend_CalleePhone1.Text <> "" Then
            nRetCode = g_pKTPhone.VoiceMsg_Send_CalleePhone_Add(txtVoiceMsgSend_CalleePhone1.Text, nErrorCode)
            AddUserMsg("VoiceMsg_Send_CalleePhone_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nVoiceMsg_Send_CalleePhone_AddCnt)
        End If
        If txtVoiceMsgSend_CalleePhone2.Text <> "" Then
            nRetCode = g_pKTPhone.VoiceMsg_Send_CalleePhone_Add(txtVoiceMsgSend_CalleePhone2.Text, nErrorCode)
            AddUserMsg("VoiceMsg_Send_CalleePhone_Add RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode & ", AddCnt : " & g_pKTPhone.nVoiceMsg_Send_CalleePhone_AddCnt)
        End If

        nRetCode = g_pKTPhone.VoiceMsg_Send_Record(txtVoiceMsgSend_SenderName.Text, _
                                                   txtVoiceMsgSend_Title.Text, _
                                                   nErrorCode)
        AddUserMsg("VoiceMsg_Send_Record RetCode : " & nRetCode & ", ErrorCode : " & nErrorCode)
    End Sub
End Class
