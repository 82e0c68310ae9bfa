Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Win32
Imports KTPHONEMANAGERLib

Partial Friend Class KTPhone_Sample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A Windows Forms screen drives a phone manager COM object: the login button sends the partner
    ''' and user credentials, and result handlers fill a handset combo and report connection state.
    ''' Choosing a handset is requested through SetUsingPhone, which runs automatically when only
    ''' one handset comes back. Every outcome is written through AddUserMsg into a separate message
    ''' window, and caller-ID is shown through a hidden CID window; both windows are rebuilt
    ''' whenever they close, so these two wrappers keep a target. The phone object and both windows
    ''' are created in KTPhone_Sample_Load, which must run before any button or handler uses them.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As KTPhone_Sample
    ''' <summary>
    ''' Set to True only while DefInstance is constructing a new form, and back to False once the
    ''' constructor returns.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Public WithEvents g_pKTPhone As KTPHONEMANAGERLib.KTPhoneManager

    Private WithEvents g_pUserMsgWnd As KT_frmUserMsg
    Private WithEvents g_pCIDWnd As KT_frmCID

    Public WithEvents txtLoginStateText As System.Windows.Forms.TextBox
    Public WithEvents chkLoginStateNotiShowOpt As System.Windows.Forms.CheckBox
    Public WithEvents chkOPHeartBeatShowOpt As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Lazily shares one form: a new one is built when none is cached or the cached one is
    ''' disposed. Assigning Nothing makes the next Get build a fresh form.
    ''' </summary>
    Public Shared Property DefInstance() As KTPhone_Sample
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New KTPhone_Sample()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As KTPhone_Sample)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to the message window field, which the Closed handler below replaces whenever that
    ''' window closes.
    ''' </summary>
    Public Function AddUserMsg(ByVal sUserMsg As String) As Object
        g_pUserMsgWnd.AddUserMsg(sUserMsg)
    End Function

    ''' <summary>
    ''' Passes the call details unchanged to the caller-ID window.
    ''' </summary>
    Public Function ShowCID(ByVal bstrCallTime As String, ByVal bstrCallerPhone As String, ByVal bstrCalleePhone As String, ByVal nAlarmType As Integer, ByVal nCallAction As Integer) As Object
        g_pCIDWnd.ShowCID(bstrCallTime, bstrCallerPhone, bstrCalleePhone, nAlarmType, nCallAction)
    End Function

#Region "주요 환경설정 혹은 초기화에 관련된 함수"
    ''' <summary>
    ''' Creates the phone object and both child windows, then puts default selections into the
    ''' option combos.
    ''' </summary>
    Private Sub KTPhone_Sample_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_pKTPhone = New KTPHONEMANAGERLib.KTPhoneManager

        g_pUserMsgWnd = New KT_frmUserMsg
        g_pCIDWnd = New KT_frmCID

        ' The caller-ID window is sized to zero and shown then hidden, so its window handle exists
        ' while it stays invisible until a pop-up is needed.
        g_pCIDWnd.Width = 0
        g_pCIDWnd.Height = 0
        g_pCIDWnd.Show()
        g_pCIDWnd.Hide()

        cmb_ConnectOpt.SelectedIndex = 0
        cmbLoginIDType.SelectedIndex = 3 ' 내선번호는 사번
        cmbCallConfCallForwardNoAnswer_NoAnswerSecond.SelectedIndex = 1
        cmbLoginStateNotiSecond.SelectedIndex = 5
        cmbSMSList_StartIdx.SelectedIndex = 0
        cmbSMSList_ItemCnt.SelectedIndex = 2
        cmbVoiceMsgResult_VoiceMsgType.SelectedIndex = 1
        MsgBox("AnnsocMain Sample 에 오신것을 환영합니다." & vbNewLine, MsgBoxStyle.Information, "KTPhone_Sample")
        txtLoginStateText.Text = "로그인을 하지 않았습니다.(함수테스트 동시수행:환경설정 정보 읽기)"

    End Sub

    ''' <summary>
    ''' Closing each child raises its Closed handler, which builds a replacement; the two
    ''' assignments that follow then clear the fields.
    ''' </summary>
    Private Sub KTPhone_Sample_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        g_pUserMsgWnd.Close()
        g_pCIDWnd.Close()
        g_pUserMsgWnd = Nothing
        g_pCIDWnd = Nothing
    End Sub

    ''' <summary>
    ''' Sends the logout request before closing, so the session is ended through the same path as
    ''' the Logout button.
    ''' </summary>
    Private Sub cmd_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Exit.Click
        cmd_KTPhone_Logout_Click(cmd_KTPhone_Logout, New System.EventArgs())
        Me.Close()
    End Sub
#End Region

#Region "기본함수 - Custom Delegate Message UserPopup Window Init 1/2"
    ''' <summary>
    ''' Replaces the closed message window with a new one, so a later AddUserMsg still has a target.
    ''' </summary>
    Private Sub g_pUserMsgWnd_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles g_pUserMsgWnd.Closed
        g_pUserMsgWnd = Nothing
        g_pUserMsgWnd = New KT_frmUserMsg
    End Sub

    ''' <summary>
    ''' Rebuilds the caller-ID window the same way Load does, with Show then Hide to create its
    ''' handle while hidden.
    ''' </summary>
    Private Sub g_pCIDWnd_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles g_pCIDWnd.Closed
        g_pCIDWnd = Nothing
        g_pCIDWnd = New KT_frmCID
        g_pCIDWnd.Show()
        g_pCIDWnd.Hide()
    End Sub

#End Region

#Region "주요 로그인 관련 서비스 함수"
    ''' <summary>
    ''' Collects the login options from the form and calls Login on the phone object; handsets and
    ''' state changes are reported later through the OnEvent handlers.
    ''' </summary>
    Private Sub cmd_KTPhone_Login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_Login.Click
        Dim nConnectOpt As Integer
        Dim nLoginIDType As Integer
        Dim bForceLogin As Boolean
        Dim bAutoReloginOpt As Boolean
        Dim bLoginStNotiTimer As Integer
        Dim nResult As Integer
        Dim nHeartBeatTimer As Integer

        ' Any connect-option index other than 1 sends 11; index 1 sends 12.
        nConnectOpt = 11
        If cmb_ConnectOpt.SelectedIndex = 1 Then
            nConnectOpt = 12
        End If

        nLoginIDType = cmbLoginIDType.SelectedIndex
        ' With Option Strict Off the CheckState converts to Boolean: Unchecked (0) gives False,
        ' while Checked (1) and Indeterminate (2) both give True.
        bForceLogin = chkForceLoginOpt.CheckState
        bAutoReloginOpt = chkAutoReloginOpt.CheckState
        ' The combo's index, not the text it shows, is what gets passed; with the Load default
        ' this sends 5.
        bLoginStNotiTimer = cmbLoginStateNotiSecond.SelectedIndex

        nResult = g_pKTPhone.Login(nConnectOpt _
                                        , txtPartnerCode.Text _
                                        , txtPartnerPwd.Text _
                                         , nLoginIDType _
                                          , txtLoginID.Text _
                                             , txtLoginPwd.Text _
                                                , bForceLogin _
                                                , bAutoReloginOpt _
                                                , bLoginStNotiTimer _
                                                , nHeartBeatTimer)

        ' nHeartBeatTimer is never assigned here, so the logged value is 0 unless Login writes it
        ' back.
        AddUserMsg("Login > nResult:" & nResult & " / nHeartBeatTimer:" & nHeartBeatTimer)

    End Sub

    ''' <summary>
    ''' Turns a phone-list result into combo entries: nTrNo names the result set and nPhoneLineNo
    ''' its row count. A nonzero nResult stops the handler before the combo is cleared, so an
    ''' earlier list stays.
    ''' </summary>
    Sub OnEvent_AnnSocMsg_Handler_Phone_SPLMTRResult(ByVal nResult As Integer, ByVal nResultCode As Integer, ByVal strPartnerCode As String, ByVal strPartnerPhone As String, ByVal nPhoneLineNo As Integer, ByVal nTrNo As Integer)
        AddUserMsg("SPLMTRResult > nResult:" & CStr(nResult) & " / " & CStr(nResultCode) & " / " & strPartnerCode & " / " & strPartnerPhone & " / " & CStr(nPhoneLineNo) & " / " & CStr(nTrNo))
        If nResult <> 0 Then
            AddUserMsg("!!! 단말 정보를 제대로 가져오지 못했습니다. 우선 로그인을 시도해 주세요.")
            Exit Sub
        End If
        cmbUsingPhone.Items.Clear()

        Dim bDirectCallUse, bConsultationCallUse As Boolean
        Dim nState As Short
        Dim nUID, ii As Integer
        Dim nCnt As Short
        Dim strPhoneNo, strPhoneName, strPhoneGrp As String

        ' nCnt is a Short holding the last row index: 3 rows give 0 to 2, and 0 rows give -1, so
        ' the loop body never runs.
        nCnt = nPhoneLineNo - 1
        For ii = 0 To nCnt
            nUID = g_pKTPhone.GetData_PhoneList(nTrNo, ii, "UID")
            strPhoneName = g_pKTPhone.GetData_PhoneList(nTrNo, ii, "PhoneName")
            strPhoneNo = g_pKTPhone.GetData_PhoneList(nTrNo, ii, "PhoneNo")
            strPhoneGrp = g_pKTPhone.GetData_PhoneList(nTrNo, ii, "PhoneGrp")
            nState = g_pKTPhone.GetData_PhoneList(nTrNo, ii, "State")
            bDirectCallUse = g_pKTPhone.GetData_PhoneList(nTrNo, ii, "DirectCallUse")
            bConsultationCallUse = g_pKTPhone.GetData_PhoneList(nTrNo, ii, "ConsultationCallUse")

            ' Only the phone number goes into the combo, and SetUsingPhone later sends that text;
            ' the other fields are just logged.
            cmbUsingPhone.Items.Add(strPhoneNo)
            AddUserMsg("중복순번:" & CStr(nUID) & " / " & strPhoneName & " / " & strPhoneNo & " / " & strPhoneGrp & " / " & CStr(nState) & " / " & CStr(bDirectCallUse) & " / " & CStr(bConsultationCallUse))
        Next

        If cmbUsingPhone.Items.Count > 0 Then
            cmbUsingPhone.SelectedIndex = 0

            ' With exactly one handset the selection made above is sent at once by calling the Set
            ' button's handler; with more, the user must choose and click.
            If cmbUsingPhone.Items.Count = 1 Then
                AddUserMsg("단말기가 하나만 있어서 자동설정 합니다.")
                cmd_KTPhone_SetUsingPhone_Click(cmd_KTPhone_SetUsingPhone, New System.EventArgs()) ' 단말기가 하나만 있으면 사용단말에 Set 한다.
            Else
                AddUserMsg("단말기가 " & CStr(nPhoneLineNo) & "개 있습니다.")
                AddUserMsg("사용단말을 선택하고 [사용단말 Set] 버튼을 클릭해 주세요.")
            End If
        End If

    End Sub

    Private Sub cmd_KTPhone_SetUsingPhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_SetUsingPhone.Click

        ' Nothing is sent when util.LEN reports the combo text as shorter than one character.
        If util.LEN(cmbUsingPhone.Text) < 1 Then
            MsgBox("사용단말을 선택해 주세요.", MsgBoxStyle.Information, "알림")
            Exit Sub
        End If
        Dim nResult As Integer
        Dim nTrNo As Integer

        ' Sends the combo's current text, a phone number from the list handler, and logs the
        ' returned code with nTrNo.
        nResult = g_pKTPhone.SetUsingPhone(cmbUsingPhone.Text, nTrNo)
        AddUserMsg("사용단말설정에 대한 요청을 완료 > nResult:" & nResult & " / nTrNo:" & nTrNo)
    End Sub

    ''' <summary>
    ''' Reports whether a control change succeeded; on success SetControlEnDisable gets the caption,
    ''' command text and a flag where any nonzero nEnableDisable, such as 1, gives True and 0 gives
    ''' False.
    ''' </summary>
    Sub OnEvent_AnnSocMsg_Handler_Site_PopControl(ByVal nResult As Integer, ByVal nResultCode As Integer, ByVal strCaption As String, ByVal strCommandText As String, ByVal nPhoneLineNo As Integer, ByVal nTrNo As Integer, ByVal nCommand As Integer, ByVal nEnableDisable As Integer)
        AddUserMsg("PopControl > nResult:" & CStr(nResult) & " / nResultCode:" & CStr(nResultCode) & " / strCaption:" & strCaption & " / strCommandText:" & strCommandText & " / nPhoneLineNo:" & CStr(nPhoneLineNo) & " / nTrNo:" & CStr(nTrNo) & " / nCommand:" & CStr(nCommand) & " / nEnableDisable:" & CStr(nEnableDisable))

        If nResult = 0 Then
            AddUserMsg("컨트롤(" & strCaption & ") 상태변경 완료")
            SetControlEnDisable(strCaption, strCommandText, nEnableDisable <> 0)
        Else
            AddUserMsg("컨트롤(" & strCaption & ") 상태변경 실패")
            ' Only the exact pair nResult 312 with nResultCode 909 starts the PC-authentication
            ' request; any other failure is just logged.
            If nResult = 312 And nResultCode = 909 Then
                cmd_KTPhone_OpenURL_AuthenicatePC_Click(cmd_KTPhone_OpenURL_AuthenicatePC, New System.EventArgs())
                AddUserMsg(">> 인증대상 PC 인 경우, 인증시작 -> 단말기에 버튼클릭, 다시누르면 인증종료 됩니다. 인증절차수행 후 버튼을 비활성화 하지 않으면 밤 12시가 지나면 자동으로 비활성화 됩니다.")
            End If
        End If
    End Sub

    Private Sub cmd_KTPhone_OpenURL_AuthenicatePC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_OpenURL_AuthenicatePC.Click
        Dim nResult As Integer
        Dim nTrNo As Integer
        ' The request result and nTrNo are only logged; nothing here waits for a reply.
        nResult = g_pKTPhone.OpenURL_AuthenticatePC(nTrNo)

        AddUserMsg("단말기인증(OpenURL)에 대한 요청을 완료 > nResult:" & nResult & " / nTrNo:" & nTrNo)
    End Sub

    Private Sub cmd_KTPhone_Logout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_Logout.Click
        Dim nResult As Integer
        Dim nTrNo As Integer
        ' Also called from the Exit button just before the form closes.
        nResult = g_pKTPhone.Logout(nTrNo)

        AddUserMsg("Logout 에 대한 요청을 완료 > nResult:" & nResult & " / nTrNo:" & nTrNo)
    End Sub

    Sub OnEvent_AnnSocMsg_Handler_Site_LogoutResult(ByVal nResult As Integer)
        AddUserMsg("LogoutResult > nResult:" & CStr(nResult))
    End Sub

    Sub OnEvent_AnnSocMsg_Handler_SendUserMsg(ByVal strMsg As String)
        AddUserMsg("SendUserMsg / " & strMsg)
    End Sub

#End Region

#Region "상태보고 및 전문수신 관련 서비스 함수"
    ''' <summary>
    ''' Maps a connection code to a timestamped status line and background color. Only 100, 200, 1,
    ''' -91 and -92 have their own text; any other negative code shows the not-connected text.
    ''' Unhandled codes of 0 or more, such as 150 or 5, leave strTxt and nColor unset, so only the
    ''' timestamp and a black background (OLE color 0) appear.
    ''' </summary>
    Sub OnEvent_AnnSocMsg_Handler_UpdateLoginStateTxt(ByVal nCodeStr As Integer, ByVal nCodeType As Integer)
        '-91: failed to resume connection
        '-92: failed to cancel connection

        Dim nColor As Integer
        Dim strTxt As String
        Dim strToday As String
        If nCodeStr >= 100 Then
            If nCodeStr = 100 Then
                strTxt = "[" & CStr(nCodeStr) & ":" & CStr(nCodeType) & "] Socket Connected 혹은 Login이 잘 됨"
                ' VB.RGB packs red + green*256 + blue*65536, the same order FromOle reads back
                ' below.
                nColor = VB.RGB(100, 200, 100)
            ElseIf nCodeStr = 200 Then
                strTxt = "[" & CStr(nCodeStr) & ":" & CStr(nCodeType) & "] Logout 됨"
                nColor = VB.RGB(100, 100, 100)
            End If
        ElseIf nCodeStr >= 0 Then
            If nCodeStr = 1 Then
                strTxt = "[" & CStr(nCodeStr) & ":" & CStr(nCodeType) & "] 교환기 인터넷연결 복구됨"
                nColor = VB.RGB(100, 200, 200)
            End If
        ElseIf nCodeStr = -91 Then
            strTxt = "[" & CStr(nCodeStr) & ":" & CStr(nCodeType) & "] 교환기 인터넷연결 실패"
            nColor = VB.RGB(200, 200, 100)
        ElseIf nCodeStr = -92 Then
            strTxt = "[" & CStr(nCodeStr) & ":" & CStr(nCodeType) & "] 교환기 인터넷연결 실패"
            nColor = VB.RGB(100, 100, 100)
        Else
            strTxt = "[" & CStr(nCodeStr) & ":" & CStr(nCodeType) & "] Socket Connect 안됨. Login 안됨"
            nColor = VB.RGB(100, 100, 100)
        End If

        ' The format string puts Korean date and time unit words after each field, giving a
        ' 24-hour local timestamp.
        strToday = VB6.Format(VB.Now, "yyyy년MM월dd일HH시mm분ss초")
        strTxt = strToday & " : " & strTxt
        txtLoginStateText.Text = strTxt
        txtLoginStateText.BackColor = System.Drawing.ColorTranslator.FromOle(nColor)
        ' Any state other than Unchecked, Indeterminate included, also copies the code pair into
        ' the message window.
        If chkLoginStateNotiShowOpt.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            AddUserMsg("Socket Connection 상태보고됨 / " & CStr(nCodeStr) & " / " & CStr(nCodeType))
        End If
    End Sub

    ''' <summary>
    ''' Heartbeats are logged only while their show option is not Unchecked; otherwise they pass
    ''' silently.
    ''' </summary>
    Sub OnEvent_AnnSocMsg_Handler_Site_OPHeartBeat(ByVal nHeartBeat As Integer)
        If chkOPHeartBeatShowOpt.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            AddUserMsg("Socket HeartBeatMsg 가 사이트SOCKET 에 전달됨 / " & CStr(nHeartBeat))
        End If
    End Sub

    Private Sub cmd_KTPhone_CallConf_GetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KTPhone_CallConf_GetInfo.Click
        Dim nResult As Integer
        Dim nTrNo As Integer
        ' Only sends the call-configuration query and logs its return code and nTrNo; no reply is
        ' read in this handler.
        nResult = g_pKTPhone.CallConf_GetInfo(nTrNo)

        AddUserMsg("CallConf 정보조회에 대한 요청을 완료 > nResult:" & nResult & " / nTrNo:" & nTrNo)
    End Sub
#End Region

End Class
