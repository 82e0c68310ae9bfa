Imports OpenNETCF.Desktop.Communication

Imports System.Math
Imports DrNet
Imports KTPHONEMANAGERLib

Partial Friend Class KTPhone_Sample
    Inherits System.Windows.Forms.Form


#Region "Callback"
    ''' <summary>
    ''' Logs one page of the sent box, fetching five named fields per entry from the component.
    ''' </summary>
    Private Sub SMS_SendBox_List_Callback(ByVal _result As Integer, ByVal _total_item_cnt As Integer, ByVal _start_idx As Integer, ByVal _req_item_cnt As Integer, ByVal _item_cnt As Integer, ByVal _item_index As Integer)
        Dim i As Integer
        Dim msgLow_idx As Integer
        Dim last_idx As Int16
        Dim send_time As String
        Dim msg_cnt As String
        Dim recvs_name As String
        Dim send_num As String

        ' All arguments are logged before the result check, so a failed reply still records the
        ' position and counts it carried.
        Me.AddUserMsg("- SMS_SendBox_List_Callback(" _
                    & _result & "," _
                    & _total_item_cnt & "," _
                    & _start_idx & "," _
                    & _req_item_cnt & "," _
                    & _item_cnt & "," _
                    & _item_index)

        ' Any non-zero result counts as a failure and no entries are read.
        If _result <> 0 Then
            Me.AddUserMsg("  SMS 발신함 리스트 결과를 수신하였습니다. 전송실패")
            Exit Sub
        End If

        ' With _item_cnt = 3, last_idx is 2 and entries 0, 1 and 2 are read; with 0 it is -1 and
        ' the loop body never runs. last_idx is an Int16, so a count outside its range does not
        ' fit in it.
        last_idx = _item_cnt - 1
        For i = 0 To last_idx
            ' Each field is a separate call, and all of them use the same _item_index and i, so
            ' the five values describe one entry.
            msgLow_idx = g_pKTPhone.GetData_SMSSendBoxList(_item_index, i, "msgLow_idx")
            recvs_name = g_pKTPhone.GetData_SMSSendBoxList(_item_index, i, "recvs_name")
            send_time = g_pKTPhone.GetData_SMSSendBoxList(_item_index, i, "send_time")
            send_num = g_pKTPhone.GetData_SMSSendBoxList(_item_index, i, "send_num")
            msg_cnt = g_pKTPhone.GetData_SMSSendBoxList(_item_index, i, "msg_cnt")

            ' The value printed after the MsgCnt label is msgLow_idx; the message count from
            ' msg_cnt is printed last under Msg_cnt.
            Me.AddUserMsg("    MsgCnt:" & msgLow_idx & " recvs_name:" & recvs_name & " Send_time:" & send_time & " Send_num:" & send_num & " Msg_cnt:" & msg_cnt)
        Next

    End Sub

    ''' <summary>
    ''' Follows the same flow as the sent-box callback against the reserved list, reading four
    ''' fields per entry and no message count.
    ''' </summary>
    Private Sub SMS_ReserveBox_List_Callback(_result As Integer, _total_item_cnt As Integer, _start_idx As Integer, _req_item_cnt As Integer, _item_cnt As Integer, _item_index As Integer)
        Dim i As Integer
        Dim msgLow_idx As Integer
        Dim last_idx As Int16
        Dim send_time As String
        Dim recvs_name As String
        Dim send_num As String

        Me.AddUserMsg("- SMS_ReserveBox_List_Callback(" _
                    & _result & "," _
                    & _total_item_cnt & "," _
                    & _start_idx & "," _
                    & _req_item_cnt & "," _
                    & _item_cnt & "," _
                    & _item_index)

        If _result <> 0 Then
            Me.AddUserMsg("  SMS 예약함 리스트 결과를 수신하였습니다. 전송실패")
            Exit Sub
        End If

        ' The same bound rule applies: a zero count gives -1 and reads nothing.
        last_idx = _item_cnt - 1
        For i = 0 To last_idx
            msgLow_idx = g_pKTPhone.GetData_SMSReserveBoxList(_item_index, i, "msgLow_idx")
            recvs_name = g_pKTPhone.GetData_SMSReserveBoxList(_item_index, i, "recvs_name")
            send_time = g_pKTPhone.GetData_SMSReserveBoxList(_item_index, i, "send_time")
            send_num = g_pKTPhone.GetData_SMSReserveBoxList(_item_index, i, "send_num")

            Me.AddUserMsg("    MsgCnt:" & msgLow_idx & " recv_name:" & recvs_name & " Send_time:" & send_time & " Send_num:" & send_num)
        Next


    End Sub

    ''' <summary>
    ''' Received-box version of the list callback; it reads the sender's name where the other two
    ''' read recipients.
    ''' </summary>
    Private Sub SMS_RecvBox_List_Callback(_result As Integer, _total_item_cnt As Integer, _start_idx As Integer, _req_item_cnt As Integer, _item_cnt As Integer, _item_index As Integer)
        Dim i As Integer
        Dim msgLow_idx As Integer
        Dim last_idx As Int16
        Dim send_name As String
        Dim send_time As String
        Dim send_num As String

        Me.AddUserMsg("- SMS_RecvBox_List_Callback(" _
                    & _result & "," _
                    & _total_item_cnt & "," _
                    & _start_idx & "," _
                    & _req_item_cnt & "," _
                    & _item_cnt & "," _
                    & _item_index)

        If _result <> 0 Then
            Me.AddUserMsg("  SMS 수신함 리스트 결과를 수신하였습니다. 전송실패")
            Exit Sub
        End If

        ' An _item_cnt of 0 gives last_idx -1, so an empty page logs only the argument line.
        last_idx = _item_cnt - 1
        For i = 0 To last_idx
            msgLow_idx = g_pKTPhone.GetData_SMSRecvBoxList(_item_index, i, "msgLow_idx")
            send_name = g_pKTPhone.GetData_SMSRecvBoxList(_item_index, i, "send_name")
            send_time = g_pKTPhone.GetData_SMSRecvBoxList(_item_index, i, "send_time")
            send_num = g_pKTPhone.GetData_SMSRecvBoxList(_item_index, i, "send_num")

            Me.AddUserMsg("    MsgCnt:" & msgLow_idx & " send_name:" & send_name & " Send_time:" & send_time & " Send_num:" & send_num)
        Next

    End Sub

    ''' <summary>
    ''' Result 0 logs success and 1 logs failure; any other result value logs nothing.
    ''' </summary>
    Private Sub SMS_Save_CallBack(_result As Integer, _msg_store_box_type As Integer, _msg_text As String)
        If _result = 0 Then
            Me.AddUserMsg("  수신데이타 SMS 저장에 성공하였습니다. 결과:" & _result & " MsgStoreType:" & _msg_store_box_type & " Msg:" & _msg_text)
        ElseIf _result = 1 Then
            Me.AddUserMsg("  수신데이타 SMS 저장에 실패하였습니다. 결과:" & _result & " MsgStoreType:" & _msg_store_box_type & " Msg:" & _msg_text)
        End If
    End Sub

    ''' <summary>
    ''' Send result callback. The loop bound comes from _msg_cnt, not _item_cnt. For example,
    ''' _msg_cnt = 2 reads entries 0 and 1 through GetData_SMSSend.
    ''' </summary>
    Private Sub SMS_Send_Callback(ByVal _result As Integer, ByVal _total_item_cnt As Integer, ByVal _start_idx As Integer, ByVal _req_item_cnt As Integer, ByVal _item_cnt As Integer, ByVal _box_type As Integer, ByVal _msg_type As Integer, ByVal _msg_status As Integer, ByVal _token_id As Integer, ByVal _send_num As String, ByVal _recvs_name As String, ByVal _send_time As String, ByVal _msg_cnt As Integer, ByVal _item_index As Integer)
        Dim i As Integer
        Dim msgLow_idx As Integer
        Dim last_idx As Int16
        Dim recvs_name As String

        Me.AddUserMsg("- SMS_Send_Callback(" _
                    & _result & "," _
                    & _total_item_cnt & "," _
                    & _start_idx & "," _
                    & _req_item_cnt & "," _
                    & _item_cnt & "," _
                    & _box_type & "," _
                    & _msg_type & "," _
                    & _msg_status & "," _
                    & _token_id & "," _
                    & _send_num & "," _
                    & _recvs_name & "," _
                    & _send_time & "," _
                    & _msg_cnt & "," _
                    & _item_index)

        ' On failure, two lines are logged, the second noting there is no received data, and no
        ' entries are read.
        If _result <> 0 Then
            Me.AddUserMsg("  SMS 발신 결과를 수신하였습니다. 전송실패")
            Me.AddUserMsg("  수신데이타가 없습니다.")
            Exit Sub
        End If

        Me.AddUserMsg("  SMS 발신 결과를 수신하였습니다. 전송성공. 요청수[" & _req_item_cnt & "]시작위치[" & _start_idx)

        ' A _msg_cnt of 0 makes last_idx -1, so no recipient entries are read.
        last_idx = _msg_cnt - 1
        For i = 0 To last_idx
            msgLow_idx = g_pKTPhone.GetData_SMSSend(_item_index, i, "msgLow_idx")
            recvs_name = g_pKTPhone.GetData_SMSSend(_item_index, i, "recvs_name")

            Me.AddUserMsg("    MsgCnt:" & msgLow_idx & " recvs_name:" & recvs_name)
        Next

        ' The follow-up hint appears whenever the requested count is at least the start position.
        ' For example, a request of 10 from start 1 shows it, but a request of 5 from start 20
        ' does not.
        If _req_item_cnt >= _start_idx Then
            Me.AddUserMsg("  SMS Attached Data:이후 데이타는 해당 명령어를 다시 호출하여 얻을수있습니다.")
        End If

    End Sub

    ''' <summary>
    ''' Reserve result callback: it logs the arguments and the outcome but reads no entries from the
    ''' component.
    ''' </summary>
    Private Sub SMS_Reserve_Callback(ByVal _result As Integer, ByVal _total_item_cnt As Integer, ByVal _start_idx As Integer, ByVal _req_item_cnt As Integer, ByVal _item_cnt As Integer, ByVal _box_type As Integer, ByVal _msg_type As Integer, ByVal _msg_status As Integer, ByVal _token_id As Integer, ByVal _send_num As String)
        Me.AddUserMsg("- SMS_Reserve_Callback(" _
                    & _result & "," _
                    & _total_item_cnt & "," _
                    & _start_idx & "," _
                    & _req_item_cnt & "," _
                    & _item_cnt & "," _
                    & _box_type & "," _
                    & _msg_type & "," _
                    & _msg_status & "," _
                    & _token_id & "," _
                    & _send_num)

        If _result <> 0 Then
            Me.AddUserMsg("  SMS 예약 결과를 수신하였습니다. 전송실패")
            Me.AddUserMsg("  수신데이타가 없습니다.")
            Exit Sub
        End If

        Me.AddUserMsg("  SMS 예약 결과를 수신하였습니다. 전송성공. 요청수[" & _req_item_cnt & "]시작위치[" & _start_idx)

        ' Uses the same count-versus-start test as the send callback to decide whether to show the
        ' follow-up hint.
        If _req_item_cnt >= _start_idx Then
            Me.AddUserMsg("  SMS Attached Data:이후 데이타는 해당 명령어를 다시 호출하여 얻을수있습니다.")
        End If
    End Sub

    ''' <summary>
    ''' Logs the received message's fields in one line. The result is not checked, so a non-zero
    ''' result is logged in the same form as zero.
    ''' </summary>
    Private Sub SMS_Recv_Callback(ByVal _result As Integer, ByVal _send_num As String, ByVal _send_name As String, ByVal _send_time As String, ByVal _recv_num As String, ByVal _msg As String)
        Me.AddUserMsg("- SMS_Recv_Callback(" _
                    & _result & "," _
                    & _send_num & "," _
                    & _send_name & "," _
                    & _send_time & "," _
                    & _recv_num & "," _
                    & _msg)
    End Sub
#End Region

#Region "Method"
    ''' <summary>
    ''' Requests one page of the sent box using the combo selections; the entries are not read here
    ''' but in the list callback.
    ''' </summary>
    Private Sub cmd_KTPhone_SMS_SendBox_List_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_SMS_SendBox_List.Click
        Dim _total_item_cnt As Integer = 0
        Dim _result As Integer = 0

        Dim _start_idx As Integer = 0
        Dim _item_cnt As Integer = 0

        ' Index 0 starts at 1 and index n starts at n*10, so index 2 starts at 20. With nothing
        ' selected, SelectedIndex is -1 and the start becomes -10.
        If cmbSMSList_StartIdx.SelectedIndex = 0 Then
            _start_idx = 1
        Else
            _start_idx = cmbSMSList_StartIdx.SelectedIndex * 10
        End If

        ' Page size comes from a fixed table, so index 3 asks for 50 entries; an index outside
        ' 0..4 sends 0.
        If cmbSMSList_ItemCnt.SelectedIndex = 0 Then
            _item_cnt = 1
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 1 Then
            _item_cnt = 5
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 2 Then
            _item_cnt = 10
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 3 Then
            _item_cnt = 50
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 4 Then
            _item_cnt = 100
        End If

        ' The return code is only the immediate answer to the request. _total_item_cnt is passed
        ' in after being set to 0.
        _result = g_pKTPhone.SMS_SendBox_List(_start_idx, _item_cnt, _total_item_cnt)

        ' The logged total is whatever _total_item_cnt holds after the call, which stays 0 unless
        ' the call changed it.
        Me.AddUserMsg("  SMS 발신함 리스트 이벤트 응답결과(" & _result & ")전체사이즈(" & _total_item_cnt)
    End Sub

    ''' <summary>
    ''' Same selection mapping as the sent-box handler, sent to the reserved-box list request.
    ''' </summary>
    Private Sub cmd_KTPhone_SMS_ReserveBox_List_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_SMS_ReserveBox_List.Click
        Dim _total_item_cnt As Integer = 0
        Dim _result As Integer = 0

        Dim _start_idx As Integer = 0
        Dim _item_cnt As Integer = 0

        If cmbSMSList_StartIdx.SelectedIndex = 0 Then
            _start_idx = 1
        Else
            _start_idx = cmbSMSList_StartIdx.SelectedIndex * 10
        End If

        If cmbSMSList_ItemCnt.SelectedIndex = 0 Then
            _item_cnt = 1
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 1 Then
            _item_cnt = 5
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 2 Then
            _item_cnt = 10
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 3 Then
            _item_cnt = 50
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 4 Then
            _item_cnt = 100
        End If

        ' Only the return code and total are logged here; the reserved entries are read by the
        ' reserve-box list callback.
        _result = g_pKTPhone.SMS_ReserveBox_List(_start_idx, _item_cnt, _total_item_cnt)

        Me.AddUserMsg("  SMS 예약함 리스트 이벤트 응답결과(" & _result & ")전체사이즈(" & _total_item_cnt)
    End Sub


    ''' <summary>
    ''' Same selection mapping again, sent to the received-box list request.
    ''' </summary>
    Private Sub cmd_KTPhone_SMS_RecvBox_List_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_SMS_RecvBox_List.Click
        Dim _total_item_cnt As Integer = 0
        Dim _result As Integer = 0

        Dim _start_idx As Integer = 0
        Dim _item_cnt As Integer = 0

        If cmbSMSList_StartIdx.SelectedIndex = 0 Then
            _start_idx = 1
        Else
            _start_idx = cmbSMSList_StartIdx.SelectedIndex * 10
        End If

        If cmbSMSList_ItemCnt.SelectedIndex = 0 Then
            _item_cnt = 1
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 1 Then
            _item_cnt = 5
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 2 Then
            _item_cnt = 10
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 3 Then
            _item_cnt = 50
        ElseIf cmbSMSList_ItemCnt.SelectedIndex = 4 Then
            _item_cnt = 100
        End If

        ' Only the return code and total are logged here; the received entries are read by the
        ' receive-box list callback.
        _result = g_pKTPhone.SMS_RecvBox_List(_start_idx, _item_cnt, _total_item_cnt)

        Me.AddUserMsg("  SMS 수신함 리스트 이벤트 응답결과(" & _result & ")전체사이즈(" & _total_item_cnt)
    End Sub
#End Region

End Class
