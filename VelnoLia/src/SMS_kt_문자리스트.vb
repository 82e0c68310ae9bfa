Public Class SMS_kt_문자리스트
    ''' <summary>
    ''' Every handler calls through this control, so it must be assigned and set up by the code that
    ''' opens the window before any button is clicked.
    ''' </summary>
    Public AxKTPCBizX1 As AxKTPCBizLib.AxKTPCBizX

    Dim _폼환경 As util.C폼환경

    Private Sub btnGetSms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#Region "전채 문자리스트"
    ''' <summary>
    ''' Fetches the missed-call message list in one call, with no type, index or count. It fills
    ''' Caller, Callee, Message, Result and Date and leaves the KIND column empty.
    ''' </summary>
    Private Sub btnAbsenceSmsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbsenceSmsList.Click
        Dim vd As Object
        Dim sd As KTPCBizLib.IKTDSmsData

        Dim absList As Array = CType(AxKTPCBizX1.GetAbsenceSmsList(), Array)

        If absList Is Nothing Then
            MessageBox.Show("Failed to get RecentAbsenceList!")
            Return
        End If

        If absList.Length = 0 Then
            MessageBox.Show("Empty list returned!!")
            Return
        End If

        ' The grid is cleared before filling, so it only ever shows the most recent request's
        ' rows.
        dataGridGetSmsList.Rows.Clear()
        For i As Integer = 0 To absList.Length - 1
            vd = absList.GetValue(i)
            If vd Is Nothing Then
                Continue For
            End If

            ' Elements that are null, not COM objects, or lacking the data interface are skipped
            ' silently. A list with only such items leaves an empty grid and no message.
            If Not vd.GetType().IsCOMObject() Then
                Continue For
            End If

            sd = TryCast(vd, KTPCBizLib.IKTDSmsData)

            If sd IsNot Nothing Then
                dataGridGetSmsList.Rows.Add(New String() _
                    {sd.Caller, sd.Callee, sd.Message, sd.Result, sd.Date, Nothing})
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Requests one page of messages of the type chosen in the combo box. The text boxes give the
    ''' start index and count, which default to 0 and 50 in the designer.
    ''' </summary>
    Private Sub btnGetSmsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSmsList.Click
        If textSmsIndex.TextLength = 0 OrElse textSmsCount.TextLength = 0 Then
            MessageBox.Show("SmsIndex and SmsCount required.")
            Return
        End If

        Dim vd As Object
        Dim sd As KTPCBizLib.IKTDSmsDataEx

        Dim smsList As Array

        ' The combo's zero-based position plus one is the type code, so the first item sends 1.
        ' With nothing selected, SelectedIndex is -1 and 0 is sent. Convert.ToInt32 throws on
        ' non-numeric index or count text.
        smsList = CType(AxKTPCBizX1.GetSmsListEx( _
            CType(comboSmsType.SelectedIndex() + 1, Short), Convert.ToInt32(textSmsIndex.Text), _
            Convert.ToInt32(textSmsCount.Text)), Array)

        If smsList Is Nothing Then
            MessageBox.Show("Failed to get SmsList!")
            Return
        End If

        If smsList.Length = 0 Then
            MessageBox.Show("Empty list returned!!")
            Return
        End If

        dataGridGetSmsList.Rows.Clear()
        For i As Integer = 0 To smsList.Length - 1
            vd = smsList.GetValue(i)
            If vd Is Nothing Then
                Continue For
            End If

            If Not vd.GetType().IsCOMObject() Then
                Continue For
            End If

            sd = TryCast(vd, KTPCBizLib.IKTDSmsDataEx)

            If sd IsNot Nothing Then
                Dim kind As String = ""
                ' Kind codes without a name are shown as their digits, so a kind of 6 displays
                ' "6".
                Select Case sd.Kind
                    Case 2
                        kind = "SMS_STORE"
                    Case 3
                        kind = "SMS_FAIL"
                    Case 4
                        kind = "SMS_RECEIVED"
                    Case 5
                        kind = "SMS_SENT"
                    Case 7
                        kind = "SMS_DRAFT"
                    Case Else
                        kind = sd.Kind.ToString()
                End Select

                ' DBID sits in the fourth position, so it appears under the column headed Result.
                ' That is the value to type into the sequence-number box for fetching or deleting
                ' one message.
                dataGridGetSmsList.Rows.Add(New String() _
                    {sd.Caller, sd.Callee, sd.Message, sd.DBID, sd.Date, kind, Nothing})
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the count into the same box that the list request reads as its page size. Clicking
    ''' this and then the list button asks for every message of that type from index 0.
    ''' </summary>
    Private Sub btnGetSmsCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSmsCount.Click
        Dim smsCount As Integer = 0
        smsCount = AxKTPCBizX1.GetSmsCount( _
            CType(comboSmsType.SelectedIndex() + 1, Short))
        textSmsCount.Text = Convert.ToString(smsCount)
    End Sub

    ''' <summary>
    ''' Fetches one message by the DBID typed in the sequence-number box and shows it as the grid's
    ''' only row.
    ''' </summary>
    Private Sub btnGetSms_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSms.Click
        If textSlSeqno.TextLength = 0 Then
            MessageBox.Show("DBID is required to execute GetSms function.")
            Return
        End If

        ' Clearing happens before the call, so a failed lookup leaves the grid empty.
        dataGridGetSmsList.Rows.Clear()
        Dim sms As KTPCBizLib.IKTDSmsDataEx
        Dim _tmp As Object = AxKTPCBizX1.GetSmsEx(textSlSeqno.Text)
        If _tmp Is Nothing OrElse Not _tmp.GetType().IsCOMObject() Then
            MessageBox.Show("GetSms function failed!!")
            Return
        End If
        sms = TryCast(_tmp, KTPCBizLib.IKTDSmsDataEx)
        If sms IsNot Nothing Then
            Dim kind As String = ""
            Select Case sms.Kind
                Case 2
                    kind = "SMS_STORE"
                Case 3
                    kind = "SMS_FAIL"
                Case 4
                    kind = "SMS_RECEIVED"
                Case 5
                    kind = "SMS_SENT"
                Case 7
                    kind = "SMS_DRAFT"
                Case Else
                    kind = sms.Kind.ToString()
            End Select

            dataGridGetSmsList.Rows.Add(New String() {sms.Caller, sms.Callee, _
                sms.Message, sms.DBID, sms.Date, kind, Nothing})
        End If
    End Sub

    Private Sub btnDelSms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelSms.Click
        If textSlSeqno.TextLength = 0 Then
            MessageBox.Show("DBID is required to execute DelSms function.")
            Return
        End If

        ' Only three return codes produce feedback: 0 for success and two codes with their own
        ' messages. Any other code returns with nothing shown.
        Dim ret As Integer = AxKTPCBizX1.DelSms(textSlSeqno.Text)
        If ret = 0 Then
            MessageBox.Show("Successfuly deleted!")
        ElseIf ret = &HC8 Then
            MessageBox.Show("The mesage is permanently locked!")
        ElseIf ret = &H7D0 Then
            MessageBox.Show("DBID is required to execute DelSms function.(Not in Func.Done handler)" & ChrW(10) & "Use DelSmsEx function instead.")
        End If
    End Sub
End Class
