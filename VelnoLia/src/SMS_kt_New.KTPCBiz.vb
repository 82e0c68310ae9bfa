Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
#Region "기본설정"
    Private m서비스코드 As Integer
    Private m회선청약정보 As String
    Private m외부연동 As Boolean
    ''' <summary>
    ''' Set to True after each caller-ID event that passes the blank check; nothing here resets it.
    ''' </summary>
    Dim CID읽기중 As Boolean

    Private Sub AxKTPCBizX1_EventConnect(ByVal sender As System.Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventConnectEvent) Handles AxKTPCBizX1.EventConnect
        Dim One As Integer = e.nResult
        ' Only nResult = 1 counts as connected; every other value shows the waiting state.
        If One = 1 Then
            Call AddUserMsg("연결 했습니다 : " & e.nResult)
            Me.Text = " - 연결됨"
            bt로그인상태.Text = "로그인중"
        Else
            Call AddUserMsg("연결 안됨 : " & e.nResult)
            Me.Text = " - 연결안됨"
            bt로그인상태.Text = "접속대기중"

            ' A result of 2 reruns the form's Load handler with a fresh EventArgs.
            If e.nResult = 2 Then
                Call 폼로드시(sender, New System.EventArgs)
            End If
        End If
        ' Mirrors the branch above, so for example nResult 2 leaves bConnect False.
        Me.bConnect = util.BooIF(e.nResult = 1, True, False)

    End Sub

    Private Sub AxKTPCBizX1_EventCID(ByVal sender As System.Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventCIDEvent) Handles AxKTPCBizX1.EventCID
        ' Logged before the blank check, so every caller-ID event is recorded even when the lookup
        ' is skipped.
        Call AddUserMsg("전화신호 수신 : " & new수신상태(CInt(e.sResult)) & " / " & e.sClSeqno & " / " & e.sMiSeqno)
        ' A blank or all-space sClSeqno ends handling with no lookup and leaves CID읽기중 unchanged.
        If e.sClSeqno.Trim.Length = 0 Then
            Exit Sub
        End If

        ' Takes the first 20 characters of util.TimeStamp and passes them through util.YEAR4.
        Dim 지금시간 As String = util.YEAR4(util.drLEFT(util.TimeStamp, 20))
        Dim 전화번호발신, 전화번호수신 As String
        전화번호발신 = F전화처리(e.sCaller)
        전화번호수신 = F전화처리(e.sCallee)


        ' The status is converted with CInt, which throws if sResult is not numeric text.
        Call CID거래처검색(지금시간, 전화번호발신, 전화번호수신, new수신상태(CInt(e.sResult)))

        CID읽기중 = True
    End Sub

    Private Sub AxKTPCBizX1_EventSMS(ByVal sender As System.Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventSMSEvent) Handles AxKTPCBizX1.EventSMS
        ' SMS and MMS events both ignore their content and only call RemoveAllRecvPhone.
        AxKTPCBizX1.RemoveAllRecvPhone()
    End Sub

    Private Sub AxKTPCBizX1_EventMMS(ByVal sender As System.Object, ByVal e As AxKTPCBizLib._IKTPCBizXEvents_EventMMSEvent) Handles AxKTPCBizX1.EventMMS
        AxKTPCBizX1.RemoveAllRecvPhone()
    End Sub

#End Region
#Region "사용자 기능"
    Protected Sub GetPhoneList()
        ' A Nothing result leaves the combo box unchanged.
        Dim vObject = AxKTPCBizX1.GetPhoneList
        Dim rObject As KTPCBizLib.IKTDPhone = Nothing

        Dim m As Integer
        If Not vObject Is Nothing Then
            ' Relies on late binding to treat the returned value as an array.
            Dim arr As System.Array = vObject
            If arr.Length > 0 Then
                For m = 0 To arr.Length - 1
                    Dim vAnyData = arr.GetValue(m)
                    ' Only COM elements that cast to IKTDPhone are added; any others are skipped
                    ' silently. Items are appended without clearing, so calling this twice lists
                    ' each number twice.
                    If vAnyData.GetType().IsCOMObject() Then
                        rObject = TryCast(vAnyData, KTPCBizLib.IKTDPhone)
                        If (Not rObject Is Nothing) Then
                            cb등록전화.Items.Add(F전화처리(rObject.Telnum))
                        End If
                    End If
                Next
            End If
        End If

    End Sub

#End Region

#Region "사용자 메뉴"

    '---------------------------------------------------------------------------------------------
    Private Sub ctm회선청약_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm회선청약.Click
        Me.AxKTPCBizX1.LineJoin(m회선청약정보)
    End Sub

    Private Sub ctm회원가입_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm회원가입.Click
        Me.AxKTPCBizX1.UserJoinEx(m서비스코드)
    End Sub

    Private Sub ctm비밀번호찾기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm비밀번호찾기.Click
        Me.AxKTPCBizX1.FindPasswdEx(m서비스코드)
    End Sub

    Private Sub ctm내정보_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm내정보.Click
        ' Unlike the message-history item, this shows a prompt instead of returning silently when
        ' not logged in.
        If Me.bLogin = False Then
            MsgBox("기능을 사용하기 위해서 먼저 로그인해 주십시오.")
            Exit Sub
        End If
        Me.AxKTPCBizX1.SetMyInfo()
    End Sub

    Private Sub ctm도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm도움말.Click
        Me.AxKTPCBizX1.HelpEx(m서비스코드)
    End Sub


#End Region

#Region "사용자 메뉴2"

    Private Sub ctm문자내역조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm문자내역조회.Click
        If bLogin = False Then Exit Sub

        ' The dialog is modal, so this handler waits until it closes.
        Dim 창 As New SMS_kt_문자리스트
        창.AxKTPCBizX1 = Me.AxKTPCBizX1
        창.ShowDialog()
        창.Dispose()
    End Sub
#End Region

#Region "도구"
    Private Sub ctm전체ID보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전체ID보기.Click
        ' The check state is flipped before CID읽기DB runs, so that call sees the new value.
        ctm전체ID보기.Checked = Not ctm전체ID보기.Checked
        CID읽기DB()
    End Sub


    Private Sub ctm수신알림창_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm수신알림창.Click
        ' This only flips the check mark, and nothing in this code reads it.
        ctm수신알림창.Checked = Not ctm수신알림창.Checked
    End Sub

    Private Sub Noti_CID_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Noti_CID.BalloonTipClicked
        ' Restores the window first so the focus call acts on a visible form.
        Me.WindowState = FormWindowState.Normal
        Me.Focus()
    End Sub
#End Region

#Region "외부연동"
    ''' <summary>
    ''' Polls for dial requests left by other screens, doing nothing unless linking is on, linking
    ''' is not forbidden and the user is logged in.
    ''' </summary>
    Private Sub tm외부호출_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm외부호출.Tick
        If m외부연동 = False Then Exit Sub
        If config.xSMS연동금지 Then Exit Sub
        If bLogin = False Then Exit Sub

        ' Exactly two entries are consumed into the two text boxes, then the list is replaced so
        ' the same request is not read twice. A list of any other length, for example three
        ' entries, is left untouched.
        If config.xSMS메시지_전화걸기.Count = 2 Then
            tb전화걸기1.Text = CStr(config.xSMS메시지_전화걸기(0))
            tb전화걸기2.Text = CStr(config.xSMS메시지_전화걸기(1))
            config.xSMS메시지_전화걸기 = New ArrayList
            Me.Focus()
        End If
    End Sub
#End Region

End Class
