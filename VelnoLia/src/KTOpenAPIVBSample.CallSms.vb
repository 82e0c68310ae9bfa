Imports System.Management
Imports System.Data.OleDb
Imports KTPCBizLib


Partial Public Class KTOpenAPIVBSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks the service to invite textCalleeNumber into the conference named by textCONDBID,
    ''' showing the number picked in comboSendCallNum as the caller; both fields are checked locally
    ''' before the request.
    ''' </summary>
    Private Sub btnSendCONAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCONAddUser.Click
        If (bLogin = False) Then Return

        ' The callee needs at least 8 characters: "1234567" (7) is refused here, while "12345678"
        ' is passed on to the service.
        If (textCalleeNumber.TextLength < 8) Then
            MessageBox.Show("초대할 전화번호를 8자리 이상 입력하세요")
            Return
        End If

        If (textCONDBID.TextLength = 0) Then
            MessageBox.Show("컨퍼런스 고유번호를 입력하세요")
            Return
        End If

        Dim DisplayNumber As String
        ' With no item selected the caller number is empty, and the service answers for it.
        DisplayNumber = Convert.ToString(comboSendCallNum.SelectedItem)

        Dim iResult As Integer

        iResult = AxKTPCBizX1.SendCONAddUser(textCONDBID.Text, DisplayNumber, textCalleeNumber.Text)
        ' Only non-200 results reach this chain; 0 is reported as a generic failure and unlisted
        ' codes show nothing.
        If (iResult <> 200) Then
            If (iResult = 2000) Then       ' 서버 처리 실패
                MessageBox.Show("서버 처리 실패하였습니다")
            ElseIf (iResult = 3000) Then   ' 로그인 실패
                MessageBox.Show("서버 로그인 실패하였습니다(ID/Password 확인바람)")
            ElseIf (iResult = 3001) Then   ' 로그인 중
                MessageBox.Show("서버 로그인 중입니다")
            ElseIf (iResult = 4002) Then  ' CRM SERVER 미기동
                MessageBox.Show("CRM 서버 미기동상태입니다(서버 재기동 해야함)")
            ElseIf (iResult = 4004) Then       ' 파라메터 에러
                MessageBox.Show("파라메터가 에러입니다")
            ElseIf (iResult = 4101) Then     ' 서비스지원안함
                MessageBox.Show("서비스지원안함입니다")
            ElseIf (iResult = 4102) Then  ' DBID길이가 적합하지 않습니다.
                MessageBox.Show("DBID길이가 적합하지 않습니다")
            ElseIf (iResult = 4103) Then  ' 전화번호길이가 적합하지 않습니다.
                MessageBox.Show("전화번호길이가 적합하지 않습니다")
            ElseIf (iResult = 4104) Then    ' 요청 전송에 실패
                MessageBox.Show("요청 전송에 실패하였습니다")
            ElseIf (iResult = 0) Then    ' 실패
                MessageBox.Show("실패하였습니다")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes textCalleeNumber from the conference in textCONDBID through SendCONKickOutUser.
    ''' textCONDBID is passed as typed, so a bad length is reported by the service's 4102 code.
    ''' </summary>
    Private Sub btnSendCONDelUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendCONDelUser.Click
        If (bLogin = False) Then Return

        If (textCalleeNumber.TextLength < 8) Then
            MessageBox.Show("삭제할 전화번호를 8자리 이상 입력하세요")
            Return
        End If

        Dim DisplayNumber As String
        DisplayNumber = Convert.ToString(comboSendCallNum.SelectedItem)

        Dim strCONDBID As String
        strCONDBID = textCONDBID.Text

        Dim iResult As Integer
        iResult = AxKTPCBizX1.SendCONKickOutUser(strCONDBID, DisplayNumber, textCalleeNumber.Text)
        ' This chain lists fewer codes than the invite handler: 3001, 4002 and 0 show no message
        ' here.
        If (iResult <> 200) Then
            If (iResult = 2000) Then       ' 서버 처리 실패
                MessageBox.Show("서버 처리 실패하였습니다")
            ElseIf (iResult = 3000) Then   ' 로그인 실패
                MessageBox.Show("서버 로그인 실패하였습니다(ID/Password 확인바람)")
            ElseIf (iResult = 4004) Then       ' 파라메터 에러
                MessageBox.Show("파라메터가 에러입니다")
            ElseIf (iResult = 4101) Then     ' 서비스지원안함
                MessageBox.Show("서비스지원안함입니다")
            ElseIf (iResult = 4102) Then  ' DBID길이가 적합하지 않습니다.
                MessageBox.Show("DBID길이가 적합하지 않습니다")
            ElseIf (iResult = 4103) Then  ' 전화번호길이가 적합하지 않습니다.
                MessageBox.Show("전화번호길이가 적합하지 않습니다")
            ElseIf (iResult = 4104) Then    ' 요청 전송에 실패
                MessageBox.Show("요청 전송에 실패하였습니다")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills dataGridCallList with missed calls from GetAbsenceCallListEx, which takes no paging
    ''' arguments.
    ''' </summary>
    Private Sub btnAbsenceCallList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbsenceCallList.Click
        If (bLogin = False) Then Return

        Dim agt As Object
        agt = AxKTPCBizX1.GetAbsenceCallListEx()
        If (agt Is Nothing) Then
            MessageBox.Show("부재중 통화 내역이 없습니다")
            Return
        End If

        Dim arys As Array = CType(agt, Array)
        If arys Is Nothing Then
            MessageBox.Show("oops arys cannot be cast to array")
            Return
        End If

        ' Clearing happens only after a non-Nothing result arrives, so a "no records" answer
        ' leaves the previous rows visible.
        dataGridCallList.Rows.Clear()

        Dim i As Integer
        ' Elements that are Nothing, not COM objects, or not IKTDCallDataEx are skipped silently,
        ' so the grid can get fewer rows than arys.Length.
        For i = 0 To arys.Length - 1
            Dim ary As Object = arys.GetValue(i)
            If ary Is Nothing Then Continue For
            If ary.[GetType]().IsCOMObject = False Then Continue For

            Dim item As IKTDCallDataEx = TryCast(ary, IKTDCallDataEx)
            If item IsNot Nothing Then
                ' call Direction
                Dim inbound As String = ""
                ' Kinds 2, 3, 4, 5 and 7 become Korean labels (dialing, received, connecting,
                ' ended, in call); any other value, say 6, is shown as its digits "6".
                Select Case (item.Kind)
                    Case 2
                        inbound = "전화걸기"
                    Case 3
                        inbound = "수신"
                    Case 4
                        inbound = "연결중"
                    Case 5
                        inbound = "종료"
                    Case 7
                        inbound = "수화중"
                    Case Else
                        inbound = item.Kind.ToString()
                End Select
                ' add item to list
                Dim newitems(6) As String
                ' Columns are filled in grid order: caller, callee, result, DBID, date, direction.
                ' The array has seven slots, and the seventh stays Nothing.
                newitems(0) = item.Caller
                newitems(1) = item.Callee
                newitems(2) = item.Result
                newitems(3) = item.DBID
                newitems(4) = item.Date
                newitems(5) = inbound
                dataGridCallList.Rows.Add(newitems)

            End If
        Next

    End Sub
    ''' <summary>
    ''' Pages through call history. comboCallType.SelectedIndex + 1 picks the call type, so the
    ''' first entry sends 1 and no selection (-1) sends 0. textCallIndex gives the start and
    ''' textCallCount the number of records.
    ''' </summary>
    Private Sub btnCallList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCallList.Click
        If (bLogin = False) Then Return

        ' The start index and the count are both required before any request is made.
        If (textCallIndex.TextLength = 0) OrElse (textCallCount.TextLength = 0) Then
            MessageBox.Show("시작번호와 개수는 필수입력사항입니다")
            Return
        End If


        Dim agt As Object
        Dim iCallIndex As Integer
        Dim iCallCount As Integer
        If Not Integer.TryParse(textCallIndex.Text, iCallIndex) OrElse Not Integer.TryParse(textCallCount.Text, iCallCount) Then
            MessageBox.Show("시작번호와 개수는 숫자로 입력하세요")
            Return
        End If
        agt = AxKTPCBizX1.GetCallListEx(comboCallType.SelectedIndex + 1, iCallIndex, iCallCount)
        If (agt Is Nothing) Then
            MessageBox.Show("통화 내역이 없습니다")
            Return
        End If

        Dim arys As Array = CType(agt, Array)
        If arys Is Nothing Then
            MessageBox.Show("oops arys cannot be cast to array")
            Return
        End If

        ' Same clearing order as the missed-call list: a Nothing result keeps the earlier rows in
        ' place.
        dataGridCallList.Rows.Clear()

        Dim i As Integer
        For i = 0 To arys.Length - 1
            Dim ary As Object = arys.GetValue(i)
            If ary Is Nothing Then Continue For
            If ary.[GetType]().IsCOMObject = False Then Continue For

            Dim item As IKTDCallDataEx = TryCast(ary, IKTDCallDataEx)
            If item IsNot Nothing Then
                ' call Direction
                Dim inbound As String = ""
                ' Same Kind-to-label mapping as the other list handlers, so a change to the labels
                ' has to be made in every copy.
                Select Case (item.Kind)
                    Case 2
                        inbound = "전화걸기"
                    Case 3
                        inbound = "수신"
                    Case 4
                        inbound = "연결중"
                    Case 5
                        inbound = "종료"
                    Case 7
                        inbound = "수화중"
                    Case Else
                        inbound = item.Kind.ToString()
                End Select
                ' add item to list
                Dim newitems(6) As String
                newitems(0) = item.Caller
                newitems(1) = item.Callee
                newitems(2) = item.Result
                newitems(3) = item.DBID
                newitems(4) = item.Date
                newitems(5) = inbound
                dataGridCallList.Rows.Add(newitems)

            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the number of calls of the selected type into textCallCount, the box
    ''' btnCallList_Click reads as its count. Pressing this first makes the next list request ask
    ''' for every record of that type from the chosen start.
    ''' </summary>
    Private Sub btnCallCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCallCount.Click
        If (bLogin = False) Then Return

        Dim iCount As Integer = 0
        ' Uses the same SelectedIndex + 1 mapping as the list handler, so both agree on the call
        ' type.
        iCount = AxKTPCBizX1.GetCallCount(comboCallType.SelectedIndex + 1)
        textCallCount.Text = Convert.ToString(iCount)

    End Sub
    ''' <summary>
    ''' Looks up one call by the sequence in textClSeqno and shows it as a single grid row.
    ''' </summary>
    Private Sub btnGetCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCall.Click
        If (bLogin = False) Then Return

        If (textClSeqno.TextLength = 0) Then
            MessageBox.Show("순번을 입력하세요")
            Return
        End If

        ' Unlike the list handlers, the grid is cleared before the lookup, so a miss leaves it
        ' empty rather than showing older rows.
        dataGridCallList.Rows.Clear()
        Dim agt As Object
        Dim ary As IKTDCallDataEx
        agt = AxKTPCBizX1.GetCallEx(textClSeqno.Text)
        ' A result that is not a COM object is treated the same as no record.
        If (agt Is Nothing) OrElse Not agt.[GetType]().IsCOMObject Then
            MessageBox.Show("순번에 해당하는 통화 내역이 없습니다")
            Return
        End If


        ' If the object does not implement IKTDCallDataEx, nothing is added and no message
        ' appears.
        ary = TryCast(agt, IKTDCallDataEx)
        If ary IsNot Nothing Then
            ' call Direction
            Dim inbound As String = ""
            Select Case (ary.Kind)
                Case 2
                    inbound = "전화걸기"
                Case 3
                    inbound = "수신"
                Case 4
                    inbound = "연결중"
                Case 5
                    inbound = "종료"
                Case 7
                    inbound = "수화중"
                Case Else
                    inbound = ary.Kind.ToString()
            End Select
            ' add item to list
            Dim newitems(6) As String
            newitems(0) = ary.Caller
            newitems(1) = ary.Callee
            newitems(2) = ary.Result
            newitems(3) = ary.DBID
            newitems(4) = ary.Date
            newitems(5) = inbound
            dataGridCallList.Rows.Add(newitems)

        End If


    End Sub
    ''' <summary>
    ''' Deletes the call whose sequence is in textClSeqno, the same box the single-call lookup
    ''' reads, so a call can be viewed and then deleted without retyping. Success (200) is reported
    ''' here, and codes other than 0, 200 and 2000 show nothing.
    ''' </summary>
    Private Sub btnDelCallList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelCallList.Click
        If (bLogin = False) Then Return

        If (textClSeqno.TextLength = 0) Then
            MessageBox.Show("순번을 입력하세요")
            Return
        End If
        Dim iResult As Integer
        iResult = AxKTPCBizX1.DelCall(textClSeqno.Text)
        If (iResult = 0) Then         ' 실패
            MessageBox.Show("통화 내역을 삭제하는데 실패하였습니다")
        ElseIf (iResult = 200) Then      ' 성공
            MessageBox.Show("통화 내역을 삭제하였습니다")
        ElseIf (iResult = 2000) Then  ' CRM SERVER 미기동
            MessageBox.Show("CRM 서버상태 이상입니다")
        End If
    End Sub
    ''' <summary>
    ''' Sends a text at once. The line picked in comboSMSCallNum is always the first argument; the
    ''' second is the same number unless textDisplayNum holds text, which then replaces it.
    ''' </summary>
    Private Sub btnSendSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendSMS.Click
        If (bLogin = False) Then Return

        Dim DisplayNumber As String
        DisplayNumber = Convert.ToString(comboSMSCallNum.SelectedItem)

        Dim SendNumber As String
        SendNumber = DisplayNumber

        ' A picked line shorter than 8 characters is treated as no sender chosen; textDisplayNum
        ' itself gets no length check.
        If (DisplayNumber.Length < 8) Then
            MessageBox.Show("발신자 번호를 선택하세요")
            Return
        End If

        If (textDisplayNum.Text.Length <> 0) Then
            SendNumber = textDisplayNum.Text
        End If

        If (textSMSMsg.Text.Length = 0) Then
            MessageBox.Show("메시지를 입력하세요")
            Return
        End If


        Dim iResult As Integer
        iResult = AxKTPCBizX1.SendSMS(DisplayNumber, SendNumber, textSMSMsg.Text)
        ' Nothing is shown on 200. Here 0 means the request could not be sent, and unlisted codes
        ' show nothing.
        If (iResult <> 200) Then
            If (iResult = 2000) Then       ' 서버 처리 실패
                MessageBox.Show("문자 보내기에 실패하였습니다")
            ElseIf (iResult = 4001) Then   ' 보내기에 실패하였습니다
                MessageBox.Show("보내기에 실패하였습니다")
            ElseIf (iResult = 4003) Then   ' 메시지길이 초과
                MessageBox.Show("메시지길이 초과입니다")
            ElseIf (iResult = 4004) Then  ' 전화번호길이 초과
                MessageBox.Show("전화번호길이 초과입니다")
            ElseIf (iResult = 4005) Then   ' 해외송신
                MessageBox.Show("해외송신 서비스를 지원하지 않습니다")
            ElseIf (iResult = 4006) Then     ' SMS송신수 제한초과
                MessageBox.Show("SMS송신수 제한초과입니다")
            ElseIf (iResult = 0) Then    ' 요청 전송에 실패
                MessageBox.Show("요청 전송에 실패하였습니다")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Books a text for later, with the same sender rules as btnSendSMS_Click plus a 12-character
    ''' time. The returned string goes straight into textReserveSMSSeqno, which edit and cancel
    ''' read, so a booking can be changed or cancelled without retyping.
    ''' </summary>
    Private Sub btnSendReserveSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendReserveSMS.Click
        If (bLogin = False) Then Return

        Dim DisplayNumber As String
        DisplayNumber = Convert.ToString(comboSMSCallNum.SelectedItem)

        Dim SendNumber As String
        SendNumber = DisplayNumber

        If (DisplayNumber.Length < 8) Then
            MessageBox.Show("발신자 번호를 선택하세요")
            Return
        End If

        If (textDisplayNum.Text.Length <> 0) Then
            SendNumber = textDisplayNum.Text
        End If

        If (textSMSMsg.Text.Length = 0) Then
            MessageBox.Show("메시지를 입력하세요")
            Return
        End If

        ' Only the length is checked. 201205071200 has 12 characters and passes, read per the
        ' prompt as year, month, day, hour, minute; digits and ranges are left to the service.
        If (textReserveTime.Text.Length <> 12) Then
            MessageBox.Show("예약시간을 다음과 같은(예: 201205071200 => 2012년 5월 7일 12:00) 포맷으로 입력하세요")
            Return
        End If

        textReserveSMSSeqno.Text = AxKTPCBizX1.SendReserveSMS(DisplayNumber, SendNumber, textSMSMsg.Text, textReserveTime.Text)

        ' Success and failure are told apart only by comparing the returned text with
        ' Local3SC.LIB3SC_STRING_FAIL, and the box keeps the returned text either way.
        If (textReserveSMSSeqno.Text = Local3SC.LIB3SC_STRING_FAIL) Then
            MessageBox.Show("문자예약에 실패입니다")
        End If

    End Sub
    ''' <summary>
    ''' Changes a booked text. The picked line, the sequence in textReserveSMSSeqno, the new message
    ''' and the new 12-character time are sent.
    ''' </summary>
    Private Sub btnEditReserveSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditReserveSMS.Click
        If (bLogin = False) Then Return

        Dim DisplayNumber As String
        DisplayNumber = Convert.ToString(comboSMSCallNum.SelectedItem)

        Dim SendNumber As String
        SendNumber = DisplayNumber

        If (DisplayNumber.Length < 8) Then
            MessageBox.Show("발신자 번호를 선택하세요")
            Return
        End If

        If (textDisplayNum.Text.Length <> 0) Then
            SendNumber = textDisplayNum.Text
        End If

        If (textSMSMsg.Text.Length = 0) Then
            MessageBox.Show("메시지를 입력하세요")
            Return
        End If

        If (textReserveTime.Text.Length <> 12) Then
            MessageBox.Show("예약시간을 다음과 같은(예: 201205071200 => 2012년 5월 7일 12:00) 포맷으로 입력하세요")
            Return
        End If

        If (textReserveSMSSeqno.Text.Length = 0) Then
            MessageBox.Show("수정할 문자예약의 순번을 입력하세요")
            Return
        End If


        Dim iResult As Integer
        iResult = AxKTPCBizX1.EditReserveSMS(DisplayNumber, textReserveSMSSeqno.Text, textSMSMsg.Text, textReserveTime.Text)
        ' 4200 means the booked time has already come, so the text can no longer be edited; 4201
        ' reports invalid data; unlisted codes show nothing.
        If (iResult = 200) Then
            MessageBox.Show("예약문자수정에 성공입니다")
        ElseIf (iResult = 2000) Then
            MessageBox.Show("실패입니다")
        ElseIf (iResult = 4200) Then
            MessageBox.Show("이미 예약시간이 된 수정불능 상태입니다. 수정에 실패하였습니다")
        ElseIf (iResult = 4201) Then
            MessageBox.Show("잘못된 데이터로 수정에 실패하였습니다")
        ElseIf (iResult = 0) Then
            MessageBox.Show("수정에 실패하였습니다")
        End If

    End Sub
    ''' <summary>
    ''' Cancels the booked text whose sequence is in textReserveSMSSeqno, for the picked line.
    ''' </summary>
    Private Sub btnCancelReserveSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelReserveSMS.Click
        If (bLogin = False) Then Return

        Dim DisplayNumber As String
        DisplayNumber = Convert.ToString(comboSMSCallNum.SelectedItem)

        Dim SendNumber As String
        SendNumber = DisplayNumber

        If (DisplayNumber.Length < 8) Then
            MessageBox.Show("발신자 번호를 선택하세요")
            Return
        End If

        If (textReserveSMSSeqno.Text.Length = 0) Then
            MessageBox.Show("취소할 문자예약의 순번을 입력하세요")
            Return
        End If

        Dim iResult As Integer
        iResult = AxKTPCBizX1.CancelReserveSMS(DisplayNumber, textReserveSMSSeqno.Text)
        ' Every result other than 200 and 2000, 0 included, falls into the last branch and is
        ' reported as already sent or not found.
        If (iResult = 200) Then
            MessageBox.Show("예약문자취소에 성공입니다")
        ElseIf (iResult = 2000) Then
            MessageBox.Show("실패입니다")
        Else
            MessageBox.Show("이미 발송된 상태이거나 존재하지 않습니다")
        End If

    End Sub
    ''' <summary>
    ''' Fills dataGridGetSmsList with missed texts. Items are read as IKTDSmsData, which carries
    ''' Result but no DBID or Kind, so the fourth column holds the result here while the paged list
    ''' puts the DBID there.
    ''' </summary>
    Private Sub btnAbsenceSmsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbsenceSmsList.Click
        If (bLogin = False) Then Return

        Dim agt As Object
        agt = AxKTPCBizX1.GetAbsenceSmsList()
        If (agt Is Nothing) Then
            MessageBox.Show("부재중 문자 내역이 없습니다")
            Return
        End If

        Dim arys As Array = CType(agt, Array)
        If arys Is Nothing Then
            MessageBox.Show("oops arys cannot be cast to array")
            Return
        End If

        dataGridGetSmsList.Rows.Clear()

        Dim i As Integer
        For i = 0 To arys.Length - 1
            Dim ary As Object = arys.GetValue(i)
            If ary Is Nothing Then Continue For
            If ary.[GetType]().IsCOMObject = False Then Continue For

            Dim item As IKTDSmsData = TryCast(ary, IKTDSmsData)
            If item IsNot Nothing Then
                ' add item to list
                Dim newitems(5) As String
                ' Five columns: caller, callee, message, result, date. The sixth slot stays
                ' Nothing.
                newitems(0) = item.Caller
                newitems(1) = item.Callee
                newitems(2) = item.Message
                newitems(3) = item.Result
                newitems(4) = item.Date
                dataGridGetSmsList.Rows.Add(newitems)

            End If
        Next

    End Sub
    ''' <summary>
    ''' Pages through text history like btnCallList_Click: comboSmsType.SelectedIndex + 1 picks the
    ''' type, textSmsIndex the start and textSmsCount how many records.
    ''' </summary>
    Private Sub btnGetSmsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSmsList.Click
        If (bLogin = False) Then Return

        If (textSmsIndex.TextLength = 0) OrElse (textSmsCount.TextLength = 0) Then
            MessageBox.Show("시작번호와 개수는 필수입력사항입니다")
            Return
        End If


        Dim agt As Object
        Dim iSmsIndex As Integer
        Dim iSmsCount As Integer
        If Not Integer.TryParse(textSmsIndex.Text, iSmsIndex) OrElse Not Integer.TryParse(textSmsCount.Text, iSmsCount) Then
            MessageBox.Show("시작번호와 개수는 숫자로 입력하세요")
            Return
        End If
        agt = AxKTPCBizX1.GetSmsListEx(comboSmsType.SelectedIndex + 1, iSmsIndex, iSmsCount)
        If (agt Is Nothing) Then
            MessageBox.Show("조건에 해당하는 문자 내역이 없습니다")
            Return
        End If

        Dim arys As Array = CType(agt, Array)
        If arys Is Nothing Then
            MessageBox.Show("oops arys cannot be cast to array")
            Return
        End If

        ' The grid is cleared only once a non-Nothing result arrives, so a "no records" answer
        ' keeps earlier rows.
        dataGridGetSmsList.Rows.Clear()

        Dim i As Integer
        For i = 0 To arys.Length - 1
            Dim ary As Object = arys.GetValue(i)
            If ary Is Nothing Then Continue For
            If ary.[GetType]().IsCOMObject = False Then Continue For

            ' IKTDSmsDataEx adds DBID and Kind, which gives the direction column that the
            ' missed-text list lacks; items that do not implement it are skipped.
            Dim item As IKTDSmsDataEx = TryCast(ary, IKTDSmsDataEx)
            If item IsNot Nothing Then
                ' call Direction
                Dim inbound As String = ""
                ' Reuses the call lists' Kind labels and falls back to the number for unlisted
                ' values.
                Select Case (item.Kind)
                    Case 2
                        inbound = "전화걸기"
                    Case 3
                        inbound = "수신"
                    Case 4
                        inbound = "연결중"
                    Case 5
                        inbound = "종료"
                    Case 7
                        inbound = "수화중"
                    Case Else
                        inbound = item.Kind.ToString()
                End Select
                ' add item to list
                Dim newitems(6) As String
                newitems(0) = item.Caller
                newitems(1) = item.Callee
                newitems(2) = item.Message
                newitems(3) = item.DBID
                newitems(4) = item.Date
                newitems(5) = inbound
                dataGridGetSmsList.Rows.Add(newitems)

            End If
        Next

    End Sub
    ''' <summary>
    ''' Writes the text count for the selected type into textSmsCount, which btnGetSmsList_Click
    ''' then reads as how many records to fetch.
    ''' </summary>
    Private Sub btnGetSmsCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSmsCount.Click
        If (bLogin = False) Then Return

        Dim iCount As Integer = 0
        iCount = AxKTPCBizX1.GetSmsCount(comboSmsType.SelectedIndex + 1)
        textSmsCount.Text = Convert.ToString(iCount)
    End Sub

#Region "Windows Form 디자이너에서 생성한 코드 "
#End Region

End Class
