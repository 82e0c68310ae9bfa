Imports KTPCBizLib

Partial Public Class KTOpenAPIVBSample
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Drives the AxKTPCBizX1 control through button clicks. Each handler checks its input text
	''' boxes, makes one call on the control, and turns the returned integer code into text in
	''' textConnectState or a message box. A login returning 301 sets bAlreayLogined, which
	''' gates the kick-out button; the other actions first check bLogin and return silently when
	''' it is False. The memo handlers share one set of boxes: NewCallMemo writes its returned
	''' sequence number into textCmSeqno, and edit, delete and fetch read that box as their key.
	''' So textCmSeqno must hold a number, returned by a create or typed in, before those three
	''' can run.
	''' </summary>
	Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
		' All four connection fields must be non-empty, and one blank field stops the login
		' before the control is called.
		If (textAuthKey.TextLength = 0) OrElse (textUserID.TextLength = 0) OrElse (textUserPW.TextLength = 0) OrElse (textServerType.TextLength = 0) Then
			MessageBox.Show("Check_Connect_Info")
			Return
		End If

		' Only emptiness was checked above, so a non-numeric server type such as "abc" makes
		' Convert.ToInt32 throw a FormatException here.
		Dim result As Integer = AxKTPCBizX1.Login(Convert.ToInt32(textServerType.Text), textAuthKey.Text, textUserID.Text, textUserPW.Text)

		' A code not listed below leaves textConnectState showing its previous text. Some
		' codes share a message: 408 and 1507 both show False_Exceed_Auth_agentID, 1001 and
		' 1700 both show False_Web_Connect, and 1504 and 1701 both show
		' Login_False_Already_LoginInfo_IP.
		Select Case result
			Case 200
				textConnectState.Text = "Connect_By_Non_Auth_Ok"
				Exit Select
			Case 301
				textConnectState.Text = "Connect_By_Auth_Ok"
				' Only this outcome sets bAlreayLogined, and a 200 result leaves the flag
				' unchanged, so the kick-out handler acts only after a 301 login.
				bAlreayLogined = True
				Exit Select
			Case 401
				textConnectState.Text = "False_Invalid_Auth"
				Exit Select
			Case 402
				textConnectState.Text = "False_Invalid_ID_Password"
				Exit Select
			Case 405
				textConnectState.Text = "Invalid_Auth_Disable_User"
				Exit Select
			Case 407
				textConnectState.Text = "False_AgentID_not_exist"
				Exit Select
			Case 408
				textConnectState.Text = "False_Exceed_Auth_agentID"
				Exit Select
			Case 1000
				textConnectState.Text = "False_Socket_Bind"
				Exit Select
			Case 1001
				textConnectState.Text = "False_Web_Connect"
				Exit Select
			Case 1502
				textConnectState.Text = "Login_False_Invalid_Server_IP"
				Exit Select
			Case 1503
				textConnectState.Text = "Login_False_Invalid_AuthConnection"
				Exit Select
			Case 1504
				textConnectState.Text = "Login_False_Already_LoginInfo_IP"
				Exit Select
			Case 1505
				textConnectState.Text = "Login_False_Auth_Number"
				Exit Select
			Case 1506
				textConnectState.Text = "False_not_supported_LormeLiaNumber"
				Exit Select
			Case 1507
				textConnectState.Text = "False_Exceed_Auth_agentID"
				Exit Select
			Case 1700
				textConnectState.Text = "False_Web_Connect"
				Exit Select
			Case 1701
				textConnectState.Text = "Login_False_Already_LoginInfo_IP"
				Exit Select
			Case 1702
				textConnectState.Text = "Connect_BackUp_Server"
				Exit Select
			Case 0
				textConnectState.Text = "False_Invalid_Login_Info"
				Exit Select
		End Select
	End Sub

	Private Sub btnLoginKickOut_Click(sender As Object, e As EventArgs) Handles btnLoginKickOut.Click
		Dim ret As Integer
		' Nothing happens when the flag is not set. Of the results, 0 reports failure, 200
		' reports success, and any other code leaves the state text unchanged.
		If bAlreayLogined = True Then
			ret = AxKTPCBizX1.LoginKickOut()
			If ret = 0 Then
				textConnectState.Text = "[LoginKickOut] Login Kick Out failed."
			ElseIf (ret = 200) Then
				textConnectState.Text = "[LoginKickOut] Login Kick Out succeeded."
			End If
		End If

	End Sub

	Private Sub btnLogout_Click(sender As Object, e As EventArgs) Handles btnLogout.Click
		If bLogin = True Then
			AxKTPCBizX1.Logout()
		End If
	End Sub

	Private Sub btnSetMyInfo_Click(sender As Object, e As EventArgs) Handles btnSetMyInfo.Click
		If bLogin = False Then
			Return
		End If

		AxKTPCBizX1.SetMyInfo()
	End Sub

	Private Sub btnPhoneList_Click(sender As Object, e As EventArgs) Handles btnPhoneList.Click
		If bLogin = True Then
			GetPhoneList()
		End If
	End Sub

	Private Sub btnNewMemo_Click(sender As Object, e As EventArgs) Handles btnNewMemo.Click
		If bLogin = False Then
			Return
		End If

		If textClDBID.TextLength = 0 Then
			MessageBox.Show("Check_Inout_ClDBID")
			Return
		End If
		' Because of AndAlso, the memo is rejected only when all four boxes are blank, so
		' filling just textMemo is enough to continue.
		If (textCallName.TextLength = 0) AndAlso (textProgGroup.TextLength = 0) AndAlso (textCallGroup.TextLength = 0) AndAlso (textMemo.TextLength = 0) Then
			MessageBox.Show("Check_Inout_Memo")
			Return
		End If

		' The memo type is SelectedIndex + 1, so the first combo entry (index 0) sends type 1,
		' and an empty selection (index -1) sends 0. The returned string replaces textCmSeqno
		' and becomes the key for later edit, delete and fetch calls.
		textCmSeqno.Text = AxKTPCBizX1.NewCallMemo(CShort(comboMemoType.SelectedIndex + 1), textClDBID.Text, textCallName.Text,
		                                           textCallGroup.Text, textProgGroup.Text, textMemo.Text)
		' An empty returned string counts as failure, and the box is now blank, so later memo
		' actions stop at their CmSeqno check until a number is entered.
		If textCmSeqno.Text = "" Then
			MessageBox.Show("New CallMemo FAIL!!")
		End If
	End Sub

	Private Sub btnEditCallMemo_Click(sender As Object, e As EventArgs) Handles btnEditCallMemo.Click
		If bLogin = False Then
			Return
		End If

		' textClDBID must be filled to get past here, yet the call below identifies the memo
		' only by its type and textCmSeqno.
		If textClDBID.TextLength = 0 Then
			MessageBox.Show("Check_Inout_ClDBID")
			Return
		End If
		If textCmSeqno.TextLength = 0 Then
			MessageBox.Show("Check_Inout_CmSeqno")
			Return
		End If
		If (textCallName.TextLength = 0) AndAlso (textProgGroup.TextLength = 0) AndAlso (textCallGroup.TextLength = 0) AndAlso (textMemo.TextLength = 0) Then
			MessageBox.Show("Check_Inout_Memo")
			Return
		End If

		Dim ikt_ret As Integer = AxKTPCBizX1.EditCallMemo(CShort(comboMemoType.SelectedIndex + 1), textCmSeqno.Text,
		                                                  textCallName.Text, textCallGroup.Text, textProgGroup.Text, textMemo.Text)

		' Only 200, 2000, 4300 and 4301 get specific messages, and every other code, 0
		' included, falls to the generic failure message.
		Select Case ikt_ret
			Case 200
				MessageBox.Show("Edit_CallMemo_OK")
				Exit Select
			Case 2000
				MessageBox.Show("Edit_CallMemo_NO_ClDBID")
				Exit Select
			Case 4300
				MessageBox.Show("Edit_CallMemo_NO_CmSeqno")
				Exit Select
			Case 4301
				MessageBox.Show("Edit_CallMemo_NO_Memo")
				Exit Select
			Case Else
				MessageBox.Show("Edit_CallMemo_False")
				Exit Select
		End Select
	End Sub

	Private Sub btnDelCallMemo_Click(sender As Object, e As EventArgs) Handles btnDelCallMemo.Click
		If bLogin = False Then
			Return
		End If

		If textClDBID.TextLength = 0 Then
			MessageBox.Show("Check_Inout_ClDBID")
			Return
		End If
		If textCmSeqno.TextLength = 0 Then
			MessageBox.Show("Check_Inout_CmSeqno")
			Return
		End If

		Dim ikt_ret As Integer
		' The memo type is worked out the same way as in create, and the deletion is keyed by
		' that type and the sequence number alone.
		ikt_ret = AxKTPCBizX1.DelCallMemo(CShort(comboMemoType.SelectedIndex + 1), textCmSeqno.Text)

		Select Case ikt_ret
			Case 200
				MessageBox.Show("Del_CallMemo_OK")
				Exit Select
			Case 2000
				MessageBox.Show("Del_CallMemo_NO_ClDBID")
				Exit Select
			Case 4300
				MessageBox.Show("Del_CallMemo_NO_CmSeqno")
				Exit Select
			Case 4301
				MessageBox.Show("Del_CallMemo_NO_Memo")
				Exit Select
			Case Else
				MessageBox.Show("Del_CallMemo_False")
				Exit Select
		End Select
	End Sub

	Private Sub btnGetCallMemo_Click(sender As Object, e As EventArgs) Handles btnGetCallMemo.Click
		If bLogin = False Then
			Return
		End If

		If textClDBID.TextLength = 0 Then
			MessageBox.Show("Check_Inout_ClDBID")
			Return
		End If
		If textCmSeqno.TextLength = 0 Then
			MessageBox.Show("Check_Inout_CmSeqno")
			Return
		End If

		Dim ret As Object
		' The result is typed Object, so it may be Nothing or something other than a COM
		' object, and the checks below guard both cases.
		ret = AxKTPCBizX1.GetCallmemo(CShort(comboMemoType.SelectedIndex + 1), textCmSeqno.Text)

		' If any of these checks fails, the form boxes keep what they held and no message is
		' shown.
		If ret IsNot Nothing Then
			If ret.GetType().IsCOMObject Then
				Dim callMemo As IKTDCallMemo = TryCast(ret, IKTDCallMemo)

				If callMemo IsNot Nothing Then
					' Maps the stored type back to a combo index, so Type 2 selects index 1.
					' Type 0 gives -1, which clears the selection, and any index past the end
					' of the list makes this assignment throw an ArgumentOutOfRangeException.
					comboMemoType.SelectedIndex = callMemo.Type - 1
					textClDBID.Text = callMemo.CLDBID
					textProgGroup.Text = callMemo.ProgGroup
					textCallName.Text = callMemo.CallName
					textCallGroup.Text = callMemo.MemoGroup
					textMemo.Text = callMemo.Memo
				End If
			End If
		End If
	End Sub

#Region "Windows 폼 디자이너에서 생성한 코드"

#End Region
End Class
