Imports System.Data.OleDb

Partial Public Class Desk교육관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Customer code handed to the payment voucher dialog. A value of 0 stops that dialog from
    ''' opening and shows a message instead.
    ''' </summary>
    Public p거래처코드 As Integer
    ''' <summary>
    ''' Venue name. It filters every session and participant query and the session delete, so only
    ''' this venue's rows are ever read or removed.
    ''' </summary>
    Public p교육장소 As String
    ''' <summary>
    ''' Seat limit for the venue. The free-seat label is this value minus the registrant count, with
    ''' no floor, so 20 seats and 23 registrants shows -3.
    ''' </summary>
    Public p최대인원수 As Integer
    ''' <summary>
    ''' Gate for the session combo handler: while this is False, changing the selection reloads
    ''' nothing.
    ''' </summary>
    Private m_로드완료 As Boolean
    ''' <summary>
    ''' The SMS handler finds each named grid column's index through m_열위치.pos.
    ''' </summary>
    Private m_열위치 As fp유틸

    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents cb교육일정 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Loads this venue's sessions from 30 days ago onward, in date order. It fills both combos
    ''' item for item, so equal indexes point to the same session. It then selects the first session
    ''' dated today or later and refreshes the counts for it.
    ''' </summary>
    Private Sub Show교육일정(ByVal conn As OleDbConnection)
        Dim i, dalteVel As Integer
        Dim strSQL, str교육일, str교육시간 As String
        Dim da As OleDbDataAdapter
        Dim tb As DataTable

        dalteVel = -1
        ' 교육일자를 콤보창에 출력한다. --------------------------------------------------------------------
        strSQL = "SELECT 교육일자, 교육시간, 구분 " & _
                 "FROM 교육일정 " & _
                 "WHERE 교육일자 >= ? " & _
                 "  AND 교육장소 = ? " & _
                 " ORDER BY 교육일자 "
        da = New OleDbDataAdapter(strSQL, conn)
        da.SelectCommand.Parameters.AddWithValue("@교육일자", DTOC4(Today.AddDays(-30), False))
        da.SelectCommand.Parameters.AddWithValue("@교육장소", p교육장소)
        tb = New DataTable
        da.Fill(tb)

        cb교육일정.Items.Clear()
        cb교육신청일.Items.Clear()

        str교육일 = ""
        ' Each row adds one item to both combos. 교육일정 shows 오전 or 오후, while 교육신청일 always shows "[
        ' ]" after the day.
        For i = 0 To tb.Rows.Count - 1
            str교육일 = tb.Rows(i).Item("교육일자")
            str교육시간 = NullToStr(tb.Rows(i).Item("교육시간"))
            ' Any 교육시간 other than "오전", including a null one turned into text, is listed as 오후.
            If str교육시간 = "오전" Then
                cb교육일정.Items.Add(str교육일 & " (" & YOIL(str교육일, False) & ") [오전]")
                cb교육신청일.Items.Add(str교육일 & " (" & YOIL(str교육일, False) & ") " & "[ ]")
            Else
                cb교육일정.Items.Add(str교육일 & " (" & YOIL(str교육일, False) & ") [오후]")
                cb교육신청일.Items.Add(str교육일 & " (" & YOIL(str교육일, False) & ") " & "[ ]")
            End If
            ' Dates compare as text, and dalteVel is set only once. So for sessions dated 30 days
            ' ago, 10 days ago and tomorrow, dalteVel becomes 2.
            If str교육일 >= DTOC4(Today, False) AndAlso dalteVel = -1 Then dalteVel = i
        Next

        ' 교육자에 참여한 숫자를 구한다. -------------------------------------------------------------------
        If cb교육일정.Items.Count > 0 Then
            ' When every loaded session is already past, the first one is selected.
            If dalteVel = -1 Then dalteVel = 0
            cb교육일정.SelectedIndex = dalteVel
            cb교육신청일.SelectedIndex = dalteVel
            ' The counts are refreshed here directly, because the selection handler above does
            ' nothing while m_로드완료 is False.
            Show참가인원(conn)
        End If
    End Sub

    ''' <summary>
    ''' Counts registrants and unpaid entries for the selected session. A participant row adds one
    ''' registrant for a non-blank 거래처그룹 and one for a non-blank 실거래처. It counts as unpaid when 계정구분
    ''' does not begin with "A". For example, rows (G,R,A1), (G,blank,B2) and (blank,R,null) give 4
    ''' registrants and 2 unpaid.
    ''' </summary>
    Private Sub Show참가인원(ByVal conn As OleDbConnection)
        Dim drCNT, drNA As Integer
        Dim da As OleDbDataAdapter
        Dim tb As DataTable
        Dim i As Integer
        Dim str거래처명, strSQL As String

        strSQL = "SELECT 거래처그룹, 실거래처, 계정구분 " & _
                 "FROM 교육참가자 " & _
                 "WHERE 교육일 = ? " & _
                 "  AND 교육장소 = ? " & _
                 "ORDER BY 실거래처 "
        da = New OleDbDataAdapter(strSQL, conn)
        ' The session date is the leading 10 characters of the combo text, which starts with the
        ' stored 교육일자.
        da.SelectCommand.Parameters.AddWithValue("@교육일", drLEFT(cb교육일정.Text, 10))
        da.SelectCommand.Parameters.AddWithValue("@교육장소", p교육장소)
        tb = New DataTable
        da.Fill(tb)

        For i = 0 To tb.Rows.Count - 1
            With tb.Rows(i)
                If NullToStr(.Item(0)).ToString.Trim.Length > 0 Then drCNT += 1
                If NullToStr(.Item(1)).ToString.Trim.Length > 0 Then drCNT += 1
                str거래처명 = NullToStr(.Item("계정구분"))
                If SUBS(str거래처명, 1, 1) <> "A" Then drNA += 1
            End With
        Next

        lb등록수.Text = drCNT
        lb잔여석.Text = p최대인원수 - drCNT
        lb미입금.Text = drNA
    End Sub

    Private Sub cb교육일정_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb교육일정.SelectedIndexChanged
        Dim conn As OleDbConnection
        If m_로드완료 = False Then Exit Sub
        If cb교육일정.Items.Count = 0 Then Exit Sub

        Cursor = Cursors.WaitCursor

        ' Each selection change opens its own host connection. F교육목록조회 and the count refresh share it,
        ' and it is closed before the cursor is restored.
        conn = New OleDbConnection(HostConnStr)
        conn.Open()
        F교육목록조회(conn, "", drLEFT(cb교육일정.Text, 10))
        Show참가인원(conn)
        conn.Close()

        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt교육일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt교육일.Click, bt신청인원.Click
        ' Both buttons rerun the selection handler, so they are also ignored while m_로드완료 is False.
        Call Me.cb교육일정_SelectedIndexChanged(sender, New System.EventArgs)
    End Sub

    Private Sub bt입금확인창_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt입금확인창.Click
        Dim frm As DeskTeltaDex

        If p거래처코드 = 0 Then MsgBox("거래처를 찾을 수 없습니다") : Exit Sub
        frm = New DeskTeltaDex(p거래처코드, 1260)
        ' Only a Yes result marks the entry paid. The note is then written as 전표일자/전표번호번 followed
        ' by 입금일자:입금자:입금액:pID.
        If frm.ShowDialog = System.Windows.Forms.DialogResult.Yes Then
            ck입금완료.Checked = True
            tb비고.Text = frm.p전표일자 & "/" & frm.p전표번호 & "번 " & _
                         frm.p입금일자 & ":" & frm.p입금자 & ":" & frm.p입금액 & ":" & frm.pID
        End If
    End Sub

    ''' <summary>
    ''' Collects one recipient per valid phone from the checked grid rows, asks for confirmation
    ''' with the count, and hands the list to SendSMS.
    ''' </summary>
    Private Sub btSMS문자발송_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSMS문자발송.Click
        Dim code As String
        Dim i, ct, transno As Integer
        Dim arr As ArrayList

        If fpS.RowCount = 0 Then Exit Sub

        ct = fpS.ActiveRowIndex

        arr = New ArrayList

        For i = 0 To fpS.RowCount - 1
            ' Column 0 is the row's selection checkbox.
            If fpS.Cells(i, 0).Value = True Then
                code = fpS.Cells(i, m_열위치.pos("거래처코드", True, True)).Text
                Dim str소속 As String = fpS.Cells(i, m_열위치.pos("소속", True, True)).Text
                Dim str휴대폰1 As String = fpS.Cells(i, m_열위치.pos("휴대폰1", True, True)).Text
                Dim str휴대폰2 As String = fpS.Cells(i, m_열위치.pos("휴대폰2", True, True)).Text
                transno = Val(fpS.Cells(i, m_열위치.pos("전표번호", True, True)).Text)

                ' Rows without a 거래처코드 are skipped even when they are checked.
                If code <> "" Then
                    ' Only numbers starting with "01" are queued. Each entry is {phone, 전표번호, "1"
                    ' or "2"}, where the last field names the phone column. A row with two valid
                    ' phones queues two messages.
                    If drLEFT(str휴대폰1, 2) = "01" Then _
                       arr.Add(New String() {str휴대폰1, transno, "1"})

                    If drLEFT(str휴대폰2, 2) = "01" Then _
                       arr.Add(New String() {str휴대폰2, transno, "2"})
                End If

            End If
        Next

        ' Stops when no checked row yields a usable number.
        If arr.Count = 0 Then MsgBox("문자 메시지를 보낼 수 없습니다.", MsgBoxStyle.Critical, "문자발송을 할 수 없습니다.") : Exit Sub

        If arr.Count > 0 Then
            If MsgBox(arr.Count & "건의 문자를 발송하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call SendSMS(arr)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Queues one short-message row per recipient in the SMS database. It hands the whole list to
    ''' SendLMS when the message is too long or the attendance link is wanted.
    ''' </summary>
    Private Sub SendSMS(ByVal arrRecvTel As ArrayList)
        Dim RecvTel, SendTel, strMsg, str구분 As String
        Dim transno, i As Integer
        Dim conn As OleDbConnection
        Dim IDcmd As OleDbCommand

        strMsg = tb문자발송.Text.Trim
        ' A message whose prtLEN is over 90, or any send with the link box ticked, goes by LMS. At
        ' a length of 91 nothing is written here.
        If prtLEN(strMsg) > 90 Or ck참가확인URL.Checked Then
            Call SendLMS(arrRecvTel)
            Exit Sub
        End If

        conn = New OleDbConnection(SMSConnStr)
        conn.Open()

        IDcmd = conn.CreateCommand

        ' SMS DB에 문자 전송정보를 저장할 파라미터를 바인딩한다.
        IDcmd = conn.CreateCommand
        ' OleDb binds "?" placeholders by position, so the order of these Add calls must match the
        ' column order in the INSERT below.
        IDcmd.Parameters.Add("@Usr_ID", OleDbType.VarChar, 20)
        IDcmd.Parameters.Add("@Usr_IP", OleDbType.VarChar, 20)
        IDcmd.Parameters.Add("@Tel_To", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@Tel_From", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R1", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R2", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R3", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R4", OleDbType.VarChar, 160)
        IDcmd.Parameters.Add("@R5", OleDbType.VarChar, 160)

        ' The default sender number is replaced by the text of rd2 or rd3 when either is checked.
        SendTel = "1500-0000"
        If rd2.Checked Then
            SendTel = rd2.Text
        ElseIf rd3.Checked Then
            SendTel = rd3.Text
        End If

        Try
            ' One command is reused for every recipient, and only the parameter values change
            ' between inserts.
            For i = 0 To arrRecvTel.Count - 1
                RecvTel = arrRecvTel.Item(i)(0)
                transno = arrRecvTel.Item(i)(1)
                str구분 = arrRecvTel.Item(i)(2)

                IDcmd.Parameters("@Tel_To").Value = RecvTel
                IDcmd.Parameters("@Tel_From").Value = SendTel
                IDcmd.Parameters("@R1").Value = strMsg
                IDcmd.Parameters("@R2").Value = ""
                IDcmd.Parameters("@R3").Value = ""
                IDcmd.Parameters("@R4").Value = ""
                IDcmd.Parameters("@R5").Value = ""

                IDcmd.Parameters("@Usr_ID").Value = xCPU
                IDcmd.Parameters("@Usr_IP").Value = ""

                ' Each row is queued with the database server's time, Sent_Flag '0', and no done
                ' time or result.
                IDcmd.CommandText = "INSERT INTO MMT_TRAN(Usr_ID, Usr_IP, Tel_To, Tel_From, R1, R2, R3, R4, R5,  " & _
                                "Sent_Tm, Sent_Flag, Sent_DoneTm, Sent_Result) " & _
                                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ? , GETDATE(), '0', NULL, NULL )"
                IDcmd.ExecuteNonQuery()
            Next

        Catch ex As Exception
            ' An exception ends the loop. Rows already inserted stay, since no transaction wraps
            ' the loop.
            MsgBox(ex.Message)
            Exit Sub
        Finally
            conn.Close()
        End Try

        MsgBox(arrRecvTel.Count & "건의 문자를 발송 성공~!")

    End Sub

    ''' <summary>
    ''' Queues one long-message row per recipient in SMS_HISTORY. The same sender choice applies,
    ''' and each message can carry an attendance link built per recipient.
    ''' </summary>
    Private Sub SendLMS(ByVal arrRecvTel As ArrayList)
        Dim RecvTel, SendTel, strMsg, str구분 As String
        Dim transno, i As Integer
        Dim conn As OleDbConnection
        Dim IDcmd As OleDbCommand

        conn = New OleDbConnection(LMSConnStr)
        conn.Open()

        IDcmd = conn.CreateCommand

        ' LMS DB에 문자 전송정보를 저장할 파라미터를 바인딩한다.
        IDcmd = conn.CreateCommand
        ' These are positional parameters, so their order must follow the column list of the
        ' INSERT.
        IDcmd.Parameters.Add("@Title", OleDbType.VarChar, 60)
        IDcmd.Parameters.Add("@NumTo", OleDbType.VarChar, 15)
        IDcmd.Parameters.Add("@NumFrom", OleDbType.VarChar, 15)
        IDcmd.Parameters.Add("@Msg", OleDbType.VarChar, 2000)
        IDcmd.Parameters.Add("@Param1", OleDbType.VarChar, 32)
        IDcmd.Parameters.Add("@Param2", OleDbType.VarChar, 32)
        IDcmd.Parameters.Add("@Param3", OleDbType.VarChar, 32)
        IDcmd.Parameters.Add("@UserID", OleDbType.VarChar, 20)

        SendTel = "1500-0000"
        If rd2.Checked Then
            SendTel = rd2.Text
        ElseIf rd3.Checked Then
            SendTel = rd3.Text
        End If
        strMsg = tb문자발송.Text.Trim

        Try
            For i = 0 To arrRecvTel.Count - 1
                RecvTel = arrRecvTel.Item(i)(0)
                transno = arrRecvTel.Item(i)(1)
                str구분 = arrRecvTel.Item(i)(2)

                IDcmd.Parameters("@Title").Value = "calmelio SMS"
                IDcmd.Parameters("@NumTo").Value = RecvTel
                IDcmd.Parameters("@NumFrom").Value = SendTel
                ' The link carries the recipient's number, the 전표번호 and the phone-column marker,
                ' so each message gets its own link.
                If ck참가확인URL.Checked Then
                    IDcmd.Parameters("@Msg").Value = strMsg & vbCrLf & vbCrLf & "http://m.event.example/do/mobile/event/event.asp?co=2&no=" & RecvTel & "&co_no=" & transno & "&seq=" & str구분

                Else
                    IDcmd.Parameters("@Msg").Value = strMsg
                End If
                IDcmd.Parameters("@Param1").Value = ""
                IDcmd.Parameters("@Param2").Value = ""
                ' xCPU goes into Param3 here, while the SMS path stores it as Usr_ID.
                IDcmd.Parameters("@Param3").Value = xCPU
                IDcmd.Parameters("@UserID").Value = "롯데아이티msg"

                ' Rows go in with success '0' and the server's current time as SendDate.
                IDcmd.CommandText = "INSERT INTO SMS_HISTORY (Title, NumTo, NumFrom, Msg, SendDate, Param1, Param2, Param3, success,UserID) " & _
                                    "VALUES (? ,? , ? , ?,  GetDate(), ?, ?, ?,'0', ?)"

                IDcmd.ExecuteNonQuery()
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            conn.Close()
        End Try

        MsgBox(arrRecvTel.Count & "건의 문자를 발송 성공~!")

    End Sub

    Private Sub tb문자발송_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb문자발송.TextChanged
        ' The text turns red above a prtLEN of 79, while sending switches to LMS only above 90.
        If prtLEN(tb문자발송.Text) > 79 Then
            tb문자발송.ForeColor = Color.Red
        Else
            tb문자발송.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected session date at this venue after confirmation, then reloads the combos
    ''' on the same connection.
    ''' </summary>
    Private Sub bt교육일삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt교육일삭제.Click
        Dim conn As OleDbConnection
        Dim Cmd As OleDbCommand

        If cb교육일정.Items.Count = 0 Then Exit Sub

        If MsgBox(cb교육일정.Text & " 교육을 삭제 하실려구요 ?", MsgBoxStyle.YesNo, "삭제") = MsgBoxResult.No Then Exit Sub


        conn = New OleDbConnection(HostConnStr)
        conn.Open()

        Cmd = conn.CreateCommand
        With Cmd
            .CommandText = "DELETE FROM 교육일정 " & _
                           "WHERE 교육일자 = ? " & _
                           "  AND 교육장소 = ? "
            ' The delete key is the date part of the combo text together with the venue, so every
            ' row for that date and venue is removed.
            .Parameters.AddWithValue("@교육일자", drLEFT(cb교육일정.Text, 10))
            .Parameters.AddWithValue("@교육장소", p교육장소)
        End With
        Try
            Cmd.ExecuteNonQuery()
            ' The reload only recounts when sessions remain. If the last session was deleted, the
            ' count labels keep their previous values.
            Call Show교육일정(conn)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub bt출석부_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt출석부.Click
        Dim url As String

        url = "http://edu.example/intro.asp?uid="

        ' Opens the attendance page in Internet Explorer, appending the selected session date as
        ' the code parameter.
        Call System.Diagnostics.Process.Start("iexplore.exe", url & "&code=" & drLEFT(cb교육일정.Text, 10))
    End Sub

End Class
