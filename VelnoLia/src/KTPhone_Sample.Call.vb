Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class KTPhone_Sample
	Inherits System.Windows.Forms.Form

#Region "수신차단"
    ''' <summary>
    ''' The list is rebuilt on every click: clear, add up to two numbers, then submit. With Phone1 =
    ''' "0212345678" and Phone2 empty, only one Add runs, the logged count should read 1, and
    ''' Blocking_Delete submits that single entry.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_Blocking_Delete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_Blocking_Delete.Click
        Dim nResultCode As Integer
        Dim nError As Integer


        ' Clearing first means the submitted list holds only what this click adds.
        g_pKTPhone.CallConf_Blocking_Delete_ClearAll()

        If txtCallConfBlocking_Phone1.Text <> "" Then
            nResultCode = g_pKTPhone.CallConf_Blocking_Delete_Add(txtCallConfBlocking_Phone1.Text, nError)

            ' nError is passed by reference and reused by later calls, so each log line shows the
            ' error from the call just before it.
            AddUserMsg("수신제한리스트 추가1.결과코드=" & CStr(nResultCode) & _
                        "  오류내용=" & nError & _
                        "  리스트수=" & g_pKTPhone.nCallConf_Blocking_Delete_AddCnt)
        End If

        If txtCallConfBlocking_Phone2.Text <> "" Then
            nResultCode = g_pKTPhone.CallConf_Blocking_Delete_Add(txtCallConfBlocking_Phone2.Text, nError)

            AddUserMsg("수신제한리스트 추가2.결과코드=" & CStr(nResultCode) & _
                        "  오류내용=" & nError & _
                        "  리스트수=" & g_pKTPhone.nCallConf_Blocking_Delete_AddCnt)
        End If

        ' Runs even when both boxes are empty, which submits whatever the component holds after
        ' the clear.
        nResultCode = g_pKTPhone.CallConf_Blocking_Delete(nError)

        AddUserMsg("수신제한설정.결과코드=" & CStr(nResultCode) & _
                    "  오류내용=" & nError)
    End Sub
    ''' <summary>
    ''' Logs the result, then reads each entry of the returned list by group index and position.
    ''' </summary>
    Private Sub ProcEvent_CallConf_Blocking_Delete(ByVal nError As Integer, ByVal lGroupIndex As Integer, ByVal nCnt As Integer)
        '수신제한설정 결과
        '  설정결과, 리스트 그룹, 그룹 리스트수
        Dim nSeq As Short
        Dim sX As String

        AddUserMsg("수신제한설정.오류내용=" & nError & _
                    "  리스트그룹=" & lGroupIndex & _
                    "  리스트수=" & nCnt)
        ' On failure the list is not read, because the group and count may not describe valid
        ' data.
        If nError <> 0 Then
            AddUserMsg("수신제한 설정 오류났군요...")
            Exit Sub
        End If
        ' nSeq is a Short. When nCnt = 0 the range is 0 To -1, so the loop body never runs; when
        ' nCnt = 3 it reads entries 0, 1 and 2.
        For nSeq = 0 To nCnt - 1
            ' "Phone" is the field key for the entry; the group index picks which returned list to
            ' read from.
            sX = g_pKTPhone.GetData_CallConfBlockingDelete(lGroupIndex, nSeq, "Phone")
            AddUserMsg("수신제한설정리스트.전화번호=" & sX)
        Next
    End Sub
#End Region
#Region "수신부재설정"
    ''' <summary>
    ''' Only requests the settings; the message texts arrive through
    ''' ProcEvent_CallConf_UserMent_Get.
    ''' </summary>
    Private Sub cmd_KTPhone_CallConf_UserMent_Get_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_UserMent_Get.Click
        Dim nResultCode As Integer
        Dim nError As Integer

        nResultCode = g_pKTPhone.CallConf_UserMent_Get(nError)

        AddUserMsg("수신부재설정내용.결과코드=" & CStr(nResultCode) & _
                    "  오류내용=" & nError)
    End Sub
    ''' <summary>
    ''' The nine strings arrive in the same order that CallConf_UserMent_Set takes them, so they
    ''' fill the same boxes that the Set handler reads.
    ''' </summary>
    Private Sub ProcEvent_CallConf_UserMent_Get(ByVal nError As Integer, ByVal sReject As String, ByVal sAbsence_VBox_Basic As String, ByVal sAbsence_VBox_Vacation As String, ByVal sAbsence_VBox_BusinessTrip As String, ByVal sAbsence_VBox_WorkAway As String, ByVal sAbsence_VBox_Meeting As String, ByVal sAbsence_VBox_WorkOff As String, ByVal sOffline As String, ByVal sCallBusy As String)
        '수신부재설정내용 결과
        '  결과, 거절, 부재(기본,휴가,출장,외출,회의,퇴근), 비접속, 통화중

		AddUserMsg("수신부재설정내용.오류내용=" & nError)

		' On error no box is touched, so the boxes keep whatever they held before.
		If nError = 0 Then
            AddUserMsg("1.거절메시지= " & sReject & _
                        "  2.기본 " & sAbsence_VBox_Basic & _
                        "  3.휴가 " & sAbsence_VBox_Vacation & _
                        "  4.출장 " & sAbsence_VBox_BusinessTrip & _
                        "  5.외출 " & sAbsence_VBox_WorkAway & _
                        "  6.회의 " & sAbsence_VBox_Meeting & _
                        "  7.퇴근 " & sAbsence_VBox_WorkOff & _
                        "  8.비접속 " & sOffline & _
                        "  9.통화중 " & sCallBusy)

            '거절메시지 결과
            txtCallConfUserMent_Reject.Text = sReject

			'부재메시지 결과
            txtCallConfUserMent_Absence_VBox_Basic.Text = sAbsence_VBox_Basic
            txtCallConfUserMent_Absence_VBox_Vacation.Text = sAbsence_VBox_Vacation
            txtCallConfUserMent_Absence_VBox_BusinessTrip.Text = sAbsence_VBox_BusinessTrip
            txtCallConfUserMent_Absence_VBox_WorkAway.Text = sAbsence_VBox_WorkAway
            txtCallConfUserMent_Absence_VBox_Meeting.Text = sAbsence_VBox_Meeting
            txtCallConfUserMent_Absence_VBox_WorkOff.Text = sAbsence_VBox_WorkOff

			'비접속 결과
            txtCallConfUserMent_Offline.Text = sOffline

			'통화중 결과
            txtCallConfUserMent_CallBusy.Text = sCallBusy
		Else
			' Only the error branch is logged here; the earlier line has already recorded nError.
			AddUserMsg("수신부재설정내용 오류났군요...")
		End If

	End Sub
	
	''' <summary>
	''' Sends all nine boxes in one call, so an empty box is sent as an empty string rather than
	''' skipped.
	''' </summary>
	Private Sub cmd_KTPhone_CallConf_UserMent_Set_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_UserMent_Set.Click
		Dim nResultCode As Integer
		Dim nError As Integer
		
		
		' The argument order must match the order of the Get result. Swapping two boxes here would
		' store each message under the other slot.
		nResultCode = g_pKTPhone.CallConf_UserMent_Set(txtCallConfUserMent_Reject.Text, txtCallConfUserMent_Absence_VBox_Basic.Text, txtCallConfUserMent_Absence_VBox_Vacation.Text, txtCallConfUserMent_Absence_VBox_BusinessTrip.Text, txtCallConfUserMent_Absence_VBox_WorkAway.Text, txtCallConfUserMent_Absence_VBox_Meeting.Text, txtCallConfUserMent_Absence_VBox_WorkOff.Text, txtCallConfUserMent_Offline.Text, txtCallConfUserMent_CallBusy.Text, nError)

		AddUserMsg("수신부재설정.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError)
		
	End Sub
	
	''' <summary>
	''' Only logs the error code; nothing on the form changes in either case.
	''' </summary>
	Private Sub ProcEvent_CallConf_UserMent_Set(ByVal nError As Integer)
		'수신부재설정 결과
		'  설정결과
		
		AddUserMsg("수신부재설정.오류내용=" & nError)
		
		If nError <> 0 Then
			AddUserMsg("수신부재설정 설정 오류났군요...")
			Exit Sub
		End If
		
	End Sub
	
	''' <summary>
	''' Turns the combo choice into a Boolean and sends it.
	''' </summary>
	Private Sub cmd_KTPhone_CallConf_Permit_CallRecvNoti_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_CallConf_Permit_CallRecvNoti.Click
		Dim nResultCode As Integer
		Dim nError As Integer
        Dim nPermitCallRecvNotiB As Boolean


        ' Defaults to False so that any index other than 1 denies: with SelectedIndex 0 the flag
        ' stays False, and with 1 it becomes True.
        nPermitCallRecvNotiB = False
		If cmbCallConfPermitCallRecvNoti.SelectedIndex = 1 Then nPermitCallRecvNotiB = True
		
		nResultCode = g_pKTPhone.CallConf_Permit_CallRecvNoti(nPermitCallRecvNotiB, nError)
		
		AddUserMsg("수신통화설정.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError)
		
	End Sub
	
	''' <summary>
	''' Logs the outcome; the Exit Sub only skips the end of the method.
	''' </summary>
	Private Sub ProcEvent_CallConf_Permit_CallRecvNoti(ByVal nError As Integer)
		'수신통화 결과
		'  설정결과
		
		AddUserMsg("수신통화.오류내용=" & nError)
		
		If nError <> 0 Then
			AddUserMsg("수신통화 오류났군요...")
			Exit Sub
		End If
		
	End Sub
#End Region

	
#Region "통화시작"
	''' <summary>
	''' A single call uses only Phone1. A blank box is passed on as is; unlike the conference path,
	''' it is not skipped.
	''' </summary>
	Private Sub cmd_KTPhone_Call_Start_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_Call_Start.Click
		Dim nResultCode As Integer
		Dim nError As Integer
		
		
		nResultCode = g_pKTPhone.Call_Start(txtCallCalleePhone1.Text, nError)
		
		AddUserMsg("통화시작.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError)
		
	End Sub
	
	''' <summary>
	''' Logs nError without branching on it.
	''' </summary>
	Private Sub ProcEvent_Call_Start(ByVal nError As Integer)
		'통화시작 결과
		'  설정결과
		
		AddUserMsg("통화시작.오류내용=" & nError)
		
	End Sub
#End Region
	
	
#Region "다자통화"
	''' <summary>
	''' Follows the same clear, add, start order as the blocking list, with Phone1 before Phone2.
	''' </summary>
	Private Sub cmd_KTPhone_MultiCall_Start_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_MultiCall_Start.Click
		Dim nResultCode As Integer
		Dim nError As Integer
		
		
		' Without this clear, the start call would not be limited to the numbers added on this
		' click.
		g_pKTPhone.MultiCall_CalleePhone_ClearAll()
		
		If txtCallCalleePhone1.Text <> "" Then
			nResultCode = g_pKTPhone.MultiCall_CalleePhone_Add(txtCallCalleePhone1.Text, nError)
			
			AddUserMsg("다자통화대상. 추가1.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError & "  리스트수=" & g_pKTPhone.nMultiCall_CalleePhone_AddCnt)
		End If
		
		' With only Phone1 filled, the count logged after the first add is 1 and this block is
		' skipped.
		If txtCallCalleePhone2.Text <> "" Then
			nResultCode = g_pKTPhone.MultiCall_CalleePhone_Add(txtCallCalleePhone2.Text, nError)
			
            AddUserMsg("다자통화대상. 추가2.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError & "  리스트수=" & g_pKTPhone.nMultiCall_CalleePhone_AddCnt)
		End If
		
		' Starts the conference with the list built above, even if no number was added.
		nResultCode = g_pKTPhone.MultiCall_Start(nError)
		
		AddUserMsg("다자통화.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError)
		
	End Sub
	
	''' <summary>
	''' Logs the start result; a non-zero nError adds an extra error line.
	''' </summary>
	Private Sub ProcEvent_MultiCall_Start(ByVal nError As Integer)
		'다자통화 결과
		'  설정결과
		
		AddUserMsg("다자통화.오류내용=" & nError)
		If nError <> 0 Then
			AddUserMsg("다자통화 오류났군요...")
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Logs the group room that a member entered, together with its error code.
	''' </summary>
	Private Sub ProcEvent_MultiCall_Member_In(ByVal sGroup As String, ByVal nError As Integer)
		'다자통화 멤버입장
		' 입장그룹방, 설정결과
		
		AddUserMsg("다자통화.입장그룹방=" & sGroup & "  오류내용=" & nError)
		
	End Sub
	
	''' <summary>
	''' Adds one member to the running conference; the outcome arrives in
	''' ProcEvent_MultiCall_Member_Add.
	''' </summary>
	Private Sub cmd_KTPhone_MultiCall_Member_Add_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_MultiCall_Member_Add.Click
		Dim nResultCode As Integer
		Dim nError As Integer
		
		
		nResultCode = g_pKTPhone.MultiCall_Member_Add(txtMultiCallCalleePhone_Add.Text, nError)
		
		AddUserMsg("다자통화.멤버추가.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError)
		
	End Sub
	
	''' <summary>
	''' sGroup names the group the member was added to; it is logged before nError is checked.
	''' </summary>
	Private Sub ProcEvent_MultiCall_Member_Add(ByVal nError As Integer, ByVal sGroup As String)
        '다자통화.멤버추가 결과
		'  설정결과, 추가성공그룹
		
		AddUserMsg("다자통화.멤버추가.오류내용=" & nError & "  추가성공그룹=" & sGroup)
		If nError <> 0 Then
			AddUserMsg("다자통화.멤버추가 오류났군요...")
			Exit Sub
		End If
	End Sub
	
	''' <summary>
	''' Logs the joining party, then hands the same five values on to ShowCID.
	''' </summary>
	Private Sub ProcEvent_MultiCall_Member_DelAdd(ByVal sCNiD As String, ByVal sCNiN As String, ByVal sAddGroup As String, ByVal nTalkBypass As Integer, ByVal nVoiceStat As Integer)
		'다자통화 멤버추가 이벤트
        ' 상대방번호, 상대방이름, 추가그룹, 통화우회번호, 음성상태
		
		AddUserMsg("다자통화.멤버추가이벤트.상대방번호=" & sCNiD & "  상대방이름=" & sCNiN & "  추가그룹=" & sAddGroup & "  통화우회번호=" & nTalkBypass & "  음성상태=" & nVoiceStat)
		' Receives the arguments unchanged and in the order they arrived.
		ShowCID(sCNiD, sCNiN, sAddGroup, nTalkBypass, nVoiceStat)
	End Sub
	
	''' <summary>
	''' Logs who left and who entered in one line; nothing else happens.
	''' </summary>
	Private Sub ProcEvent_MultiCall_Member_Out_Notify(ByVal sOutTelNo As String, ByVal sOutTelNm As String, ByVal sInTelNo As String, ByVal nTalkBypass As Integer, ByVal nVoiceStat As Integer)
		'다자통화.멤버퇴장알림 이벤트
		'  퇴장자번호, 퇴장자명, 입장자번호, 통화우회번호, 음성상태
		
		AddUserMsg("다자통화.멤버퇴장알림이벤트.퇴장자번호=" & sOutTelNo & "  퇴장자명=" & sOutTelNm & "  입장자번호=" & sInTelNo & "  통화우회번호=" & nTalkBypass & "  음성상태=" & nVoiceStat)
		
	End Sub
	
	''' <summary>
	''' Removes the member whose number is typed in the Out box; the outcome arrives in
	''' ProcEvent_MultiCall_Member_Out.
	''' </summary>
	Private Sub cmd_KTPhone_MultiCall_Member_Out_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_MultiCall_Member_Out.Click
		Dim nResultCode As Integer
		Dim nError As Integer
		
		
		nResultCode = g_pKTPhone.MultiCall_Member_Out(txtMultiCallCalleePhone_Out.Text, nError)
		
		AddUserMsg("다자통화.멤버퇴장.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError)
		
	End Sub
	
	''' <summary>
	''' Like the add result, logs the group first and flags a non-zero nError afterwards.
	''' </summary>
	Private Sub ProcEvent_MultiCall_Member_Out(ByVal nError As Integer, ByVal sGroup As String)
		'다자통화.멤버퇴장 결과
		'  설정결과, 퇴장성공그룹
		
		AddUserMsg("다자통화.멤버퇴장.오류내용=" & nError & "  퇴장성공그룹=" & sGroup)
		If nError <> 0 Then
			AddUserMsg("다자통화.멤버퇴장 오류났군요...")
			Exit Sub
		End If
		
	End Sub
#End Region

#Region "보이스사서함"
    '보이스사서함.메모리리스트()
    Private Sub Process_OfflineCallLogList_IC(ByVal sCnt As String, ByVal sCallDatetime As String, ByVal sTelNo As String, ByVal sTelNm As String, ByVal nTelPlus As Integer)
        ' 개수, 통보일시, 전화번호, 전화명, ??
        '  => 리스트(), 오프라인, 연결시도 표시

        AddUserMsg("오프라인통화기록.개수=" & sCnt & "  통보일시=" & sCallDatetime & "  전화번호=" & sTelNo & "  전화명=" & sTelNm & "  텔费爾=" & nTelPlus)

    End Sub
    ''' <summary>
    ''' Reads five named fields for each entry of the returned group and writes one log line per
    ''' entry.
    ''' </summary>
    Private Sub ProcEvent_OfflineCallLogList(ByVal nCnt As Integer, ByVal lGroupIndex As Integer)
        '오프라인통화기록 결과
        '  리스트수, 리스트 그룹
        Dim nTelPlus As Integer
        Dim nSeq As Integer
        Dim nLast As Short
        Dim sCnt As String
        Dim sCallDatetime As String
        Dim sTelNo As String
        Dim sTelNm As String

        AddUserMsg("오프라인통화기록.리스트수=" & nCnt & "  리스트그룹=" & lGroupIndex)
        ' nLast is a Short holding the last index. When nCnt = 4 the loop covers 0 to 3; when nCnt
        ' = 0 it becomes -1 and nothing is read.
        nLast = nCnt - 1
        For nSeq = 0 To nLast
            sCnt = g_pKTPhone.GetData_OfflineCallLogList(lGroupIndex, nSeq, "Cnt")
            sCallDatetime = g_pKTPhone.GetData_OfflineCallLogList(lGroupIndex, nSeq, "CallDatetime")
            sTelNo = g_pKTPhone.GetData_OfflineCallLogList(lGroupIndex, nSeq, "TelNo")
            sTelNm = g_pKTPhone.GetData_OfflineCallLogList(lGroupIndex, nSeq, "TelNm")
            ' TelPlus is stored in an Integer; Option Strict Off allows the implicit conversion
            ' from the value GetData returns.
            nTelPlus = g_pKTPhone.GetData_OfflineCallLogList(lGroupIndex, nSeq, "TelPlus")
            AddUserMsg("오프라인통화기록.개수=" & sCnt & "  통보일시=" & sCallDatetime & "  전화번호=" & sTelNo & "  전화명=" & sTelNm & "  추가정보=" & nTelPlus)
        Next
    End Sub
    ''' <summary>
    ''' Sends the typed start time; the entries arrive through ProcEvent_VBox_List.
    ''' </summary>
    Private Sub cmd_KTPhone_VBox_List_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_KTPhone_VBox_List.Click
        Dim nResultCode As Integer
        Dim nError As Integer


        nResultCode = g_pKTPhone.VBox_List(txtVBoxListStartTime.Text, nError)

        AddUserMsg("보이스사서함.메모리리스트.결과코드=" & CStr(nResultCode) & "  오류내용=" & nError)
    End Sub
    ''' <summary>
    ''' Handles one mailbox entry per call and logs all ten values in a single line, with sCnt
    ''' carrying the total count.
    ''' </summary>
    Private Sub ProcEvent_VBox_List(ByVal sCnt As String, ByVal sListCall As String, ByVal sListYmd As String, ByVal sListNumber As String, ByVal sListTelNum As String, ByVal sListStartTime As String, ByVal sListCallTime As String, ByVal sListCallTime_yyyymmdd As String, ByVal sListCallTime_hhmm As String, ByVal sListType As String)
        '보이스사서함.메모리리스트() 
        ' 총갯수, 파라메터 배열(한번에 1건의 내용이 설정됨), 결과코드(0:성공, 2: 보이스사서함번호오류, 3이상: 기타오류)
        '  넘어오는 내용: 날자(yyyy.mm.dd), 처리번호(nnnnn), 전화번호(02101234567), 전화번호(02) 1234 5678, 시작시간(hh:mm), 통화시간(분:초), 날자(yyyymmdd), 시간(hhmm), 형식(0:TTS, 1:WAV)

        AddUserMsg("보이스사서함.메모리리스트.총갯수=" & sCnt & "  파라메터=" & sListCall & "  날자=" & sListYmd & "  처리번호=" & sListNumber & "  전화번호=" & sListTelNum & "  시작시간=" & sListStartTime & "  통화시간(분:초)=" & sListCallTime & "  통화시간(yyyymmdd)=" & sListCallTime_yyyymmdd & "  통화시간(hhmm)=" & sListCallTime_hhmm & "  형식=" & sListType)

    End Sub
#End Region
End Class
