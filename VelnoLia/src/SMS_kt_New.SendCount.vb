Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Web
Imports System.Collections

Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form

    '설정모듈
    Dim amgb As DataTable
    ''' <summary>
    ''' amgc is inserted as the select list of the smsbox subquery that F송신건수재계산 joins against.
    ''' </summary>
    Dim amgc As String

    '유틸모듈
    Dim amge As fp유틸

    ''' <summary>
    ''' amgm is read only by the text-change handler; when it is False, the character count leaves
    ''' out the length attributed to the "&lt;삽입글자수제한&gt;" marker.
    ''' </summary>
    Dim amgm As Boolean
    ''' <summary>
    ''' amgn is set True when a bulk send starts.
    ''' </summary>
    Dim amgn As Boolean
    ''' <summary>
    ''' amgw is reset to False before a bulk send and checked after every row, so setting it True
    ''' stops the send loop after the current row.
    ''' </summary>
    Dim amgw As Boolean

    ''' <summary>
    ''' One handler serves all three text boxes, so editing the recipient memo, the remark memo or
    ''' the message body all refresh the count label and the send button.
    ''' </summary>
    Private Sub tb전달내용_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb수신처메모.TextChanged, tb비고사항메모.TextChanged, tb전달내용.TextChanged
        Dim strMsg As String
        Dim strSuNato As String
        Dim strBiGo As String
        Dim bs80자초과복수전송여부 As Boolean = False

        strSuNato = Me.tb수신처메모.Text
        strBiGo = Me.tb비고사항메모.Text

        strMsg = Me.tb전달내용.Text

        ' Placeholders are replaced before counting, so the count reflects the message as it will
        ' read with the memo texts filled in.
        strMsg = STRT(strMsg, "<수신처>", strSuNato)
        strMsg = STRT(strMsg, "<비고>", strBiGo)

        '입력문자수
        Dim intInputLen As Integer = prtLEN(strMsg)
        Dim intInputLenOverFrom80 As Integer

        ' The marker's share is the length with the marker minus the length without it. For
        ' example, if prtLEN gives 90 with the marker and 75 without, the share is 15, and when
        ' amgm is False the shown count becomes 75.
        intInputLenOverFrom80 = prtLEN(STRT(strMsg, "<삽입글자수제한>", ""))
        intInputLenOverFrom80 = intInputLen - intInputLenOverFrom80
        If Not Me.amgm Then
            intInputLen = intInputLen - intInputLenOverFrom80
        End If

        ' The count depends only on the two memo boxes passed here, not on the message body or the
        ' grid rows.
        Dim int송신건수 As Integer = F송신쪼개기배열(Me.tb수신처메모.Text, Me.tb비고사항메모.Text, "", "", "").Count()


        lb글자수.Text = intInputLen & "자 (" & int송신건수 & "건)"
        Me.bt송신.Text = int송신건수 & "건"


        ' The body is rewritten only when multi-part sending is unchecked and the count exceeds
        ' 80. Assigning Text raises TextChanged again whenever the new text differs, so this
        ' handler re-enters with the rewritten body.
        If Me.ck80자초과복수전송.Checked = False And intInputLen > 80 Then

            Me.tb전달내용.Text = prtASPACE(Me.tb전달내용.Text, 80, "<삽입글자수제한>")

        Else
            Me.tb전달내용.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' A bulk send checks the callback number and the body, totals the selected rows, asks for
    ''' confirmation, and then sends each selected row in grid order.
    ''' </summary>
    Private Sub bt문자일괄발송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt문자일괄발송.Click
        Dim intResult As Integer
        Dim strSendPhoneNum As String
        Dim intRow As Integer = 0

        '콜백전화번호 입력했는지 점검
        If Me.tb발신전화콜백.Text.Length < 7 Then
            SIGN("발신번호를 확인하세요.")
            Me.tb발신전화콜백.Focus()
            Exit Sub
        End If

        '전달내용 입력했는지 점검
        If Me.tb전달내용.Text = "" Then
            SIGN("전달내용을 확인하세요.")
            Me.tb전달내용.Focus()
            Exit Sub
        End If

        '총 보낼건수!
        Dim int총발송예정건수 As Integer = 0

        For intRow = fpS.RowCount - 1 To 0 Step -1
            Dim intRows As Integer
            ' Each selected row adds the same count, the one taken from the memo text boxes. So 3
            ' selected rows and a count of 2 give 6.
            If fpS.Cells(intRow, amge.pos("선택", True, True)).Value = True Then
                intRows = F송신쪼개기배열(Me.tb수신처메모.Text, Me.tb비고사항메모.Text, "", "", "").Count()
                int총발송예정건수 += intRows
            End If
        Next

        ' Nothing is sent when the grid is empty or no row is selected.
        If Me.fpS.RowCount = 0 OrElse int총발송예정건수 = 0 Then
            SIGN("송신대상을 선택해주세요.")
            Exit Sub
        End If

        If MsgBox(int총발송예정건수 & "건을 발송 하시겠습니까? ", MsgBoxStyle.YesNo, "문자일괄발송 ") = MsgBoxResult.No Then Exit Sub

        Me.amgn = True
        Me.amgw = False

        '전송시작
        For intRow = 0 To fpS.RowCount - 1


            ' Every field passed to the sender comes from the row's own cells, located by column
            ' caption.
            If Me.fpS.Cells(intRow, amge.pos("선택", True, True)).Value = True Then
                '수신처전화번호
                strSendPhoneNum = Me.fpS.Cells(intRow, amge.pos("수신처휴대폰", True, True)).Text

                '문자전송시작
                intResult = F안서비스SMS송신(strSendPhoneNum, Me.fpS.Cells(intRow, amge.pos("수신처명", True, True)).Text, Me.fpS.Cells(intRow, amge.pos("수신처비고", True, True)).Text, Me.fpS.Cells(intRow, amge.pos("발송자비고사항", True, True)).Text, Me.fpS.Cells(intRow, amge.pos("수신처PK", True, True)).Text, Me.fpS.Cells(intRow, amge.pos("SMS전달내용", True, True)).Text)
                '전송진행상태
                SIGN(strSendPhoneNum, 1, "SMS전송중... " & intRow + 1, True)
                ' Sending stops at the first row that returns -1, or as soon as amgw has been set.
                If intResult = -1 Or Me.amgw Then Exit For
            End If

        Next


        ' Only the last sent row's result is tested, so the success message appears whenever that
        ' row did not return -1.
        If intResult = -1 Then
            MsgBox("문지전송 중 오류가 발생하였습니다. " & vbCrLf & "다시 시도하여 주시기 바래요 ")
        Else
            MsgBox("문자전송이 완료되었습니다.")
        End If

    End Sub
    ''' <summary>
    ''' A number is added only if it has at least 7 characters and is not already in the grid. The
    ''' new row is appended as selected, with the current memo texts copied into the name and remark
    ''' columns.
    ''' </summary>
    Private Sub bt번호추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt번호추가.Click
        '휴대폰번호 입력했는지 점검
        If Me.tb휴대폰번호.Text.Length < 7 Then
            SIGN("휴대폰번호를 확인하세요")
            Me.tb휴대폰번호.Focus()
            Exit Sub
        End If


        If F중복체크(Me.tb휴대폰번호.Text) = False Then
            SIGN("중복된 휴대폰번호입니다.")
            Me.tb휴대폰번호.Focus()
            Exit Sub
        End If


        Me.fpS.RowCount = Me.fpS.RowCount + 1
        Dim intRow As Integer = Me.fpS.RowCount - 1

        Me.fpS.Cells(intRow, amge.pos("선택", True, True)).Value = True
        Me.fpS.Cells(intRow, amge.pos("수신처휴대폰", True, True)).Text = Me.tb휴대폰번호.Text
        Me.fpS.Cells(intRow, amge.pos("수신처명", True, True)).Text = Me.tb수신처메모.Text
        Me.fpS.Cells(intRow, amge.pos("수신처비고", True, True)).Text = Me.tb비고사항메모.Text

        ' The save button is painted red with white text once a row has been added.
        Me.bt저장.BackColor = Color.Red
        Me.bt저장.ForeColor = Color.White

        '마지막줄로이동하게
        Me.fpS.SetActiveCell(intRow, 0)
        Me.fpS.AddSelection(intRow, 0, 1, 1)
        fp.ShowRow(0, intRow, FarPoint.Win.Spread.VerticalPosition.Center)


    End Sub
    ''' <summary>
    ''' Clicking the header of column 0 toggles the selection of every row.
    ''' </summary>
    Private Sub fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        Dim intRow As Integer
        Dim bs첫행 As Boolean
        Dim bs토글 As Boolean

        If Me.fpS.RowCount <= 0 Then Exit Sub

        If e.ColumnHeader And e.Column = 0 Then

            For intRow = 0 To Me.fpS.RowCount - 1
                ' Rows without a phone number are always cleared. The first row that has a number
                ' decides the new state by inverting its current value, so if that row was
                ' checked, every numbered row becomes unchecked.
                If Me.fpS.Cells(intRow, amge.pos("수신처휴대폰", True, True)).Text = "" Then
                    Me.fpS.Cells(intRow, 0).Value = False
                Else
                    If bs첫행 = False Then
                        bs첫행 = True
                        bs토글 = CBool(Not Me.fpS.Cells(intRow, 0).Value)
                    End If

                    Me.fpS.Cells(intRow, 0).Value = bs토글

                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' The comparison is an exact string match against the phone column, so "010-1234" and
    ''' "0101234" count as different numbers. The function returns False on a duplicate.
    ''' </summary>
    Function F중복체크(ByVal c전화번호 As String) As Boolean
        Dim intRow As Integer


        '그리드 내 중복체크.
        For intRow = 0 To Me.fpS.RowCount - 1

            If c전화번호 = Me.fpS.Cells(intRow, amge.pos("수신처휴대폰", True, True)).Text Then
                Return False
            End If
        Next

        '중복되는게 있으면 F
        '중복되는게 없으면 T
        Return True

    End Function

    ''' <summary>
    ''' SMSConn must already be open, because GetOleDbSchemaTable needs an open connection. Only the
    ''' schema read and the server-time query are inside the Try; errors from the counting queries
    ''' further down reach the caller.
    ''' </summary>
    Function F송신건수재계산(ByVal SMSConn As OleDbConnection) As Boolean

        '송신건수 재계산 하여 DB와 화면을 갱신시킨다.

        Dim int송신건수합계 As Integer
        Dim arr테이블리스트 As New ArrayList

        Dim RCONN As New OleDbConnection(config.HostConnStr)
        Dim cmd As OleDbCommand
        Dim dblDB현재시간 As DateTime
        Dim strSQL As String


        Try

            '1. 금년 1월경부터 이번달까지 테이블 존재 확인
            Dim dt As DataTable = SMSConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})


            Dim intSelectedRow As Integer
            For intSelectedRow = 0 To dt.Rows.Count - 1
                ' Item 2 of each schema row is TABLE_NAME. The restriction array limits the list
                ' to base tables.
                arr테이블리스트.Add(CType(dt.Rows(intSelectedRow).ItemArray(2), String))
            Next

            RCONN.Open()

            cmd = RCONN.CreateCommand
            ' The current time comes from the host database through getdate(), not from the local
            ' clock, so the month range follows the server.
            cmd.CommandText = "select getdate()"
            dblDB현재시간 = CType(cmd.ExecuteScalar(), DateTime)
            RCONN.Close()
        Catch ex As Exception
            RCONN.Close()
            MsgBox("송신건수의 재계산 중 오류발생" & vbCrLf & "송신건수는 표시될 수 없습니다.", MsgBoxStyle.Critical, "문자메시지 송신건수의 재계산 오류")

            Return False
        End Try

        '2. 송신건수를 월단위로 계산

        Dim dblDBSetting시간 As String

        dblDBSetting시간 = util.NullToStr(Me.amgb.Rows(0).Item("SMS재계산시작일"))
        If dblDBSetting시간 < "20100101" Then dblDBSetting시간 = "20100101"


        Dim dbl재계산시작시간 As DateTime = DateTime.ParseExact(dblDBSetting시간, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        '테이블 조인 문자열
        Dim str테이블조인문구 As String = " (select " & Me.amgc & " from smsbox where userCode not in ('_ALERT','_XMS','_MMS','_NEW') and recordData like '___Y%') as a"

        ' The loop moves forward one month per pass while the DTOC4-derived prefix of the start
        ' date does not exceed that of the database time.
        While util.drLEFT(DTOC4(dbl재계산시작시간, False), 7) <= util.drLEFT(DTOC4(dblDB현재시간, False), 7)

            Dim strTABLE As String = "smsbox" & CType(dbl재계산시작시간.Year, String) & STRZERO(dbl재계산시작시간.Month, 2)

            ' A month is counted only when its table name appears in the schema list.
            ' ArrayList.IndexOf compares case-sensitively.
            If arr테이블리스트.IndexOf(strTABLE) > -1 Then

                strSQL = "SELECT count(*) FROM " & strTABLE & " as doc INNER JOIN" & str테이블조인문구
                Dim da As OleDbDataAdapter = New OleDbDataAdapter(strSQL, SMSConn)
                Dim dt As DataTable = New DataTable()
                da.Fill(dt)

                ' Item(0) is an Object, so this addition relies on late-bound conversion.
                int송신건수합계 = int송신건수합계 + dt.Rows(0).Item(0)
            End If


            dbl재계산시작시간 = dbl재계산시작시간.AddMonths(1)


        End While

        '3. 이번달 건수 계산  
        strSQL = "SELECT count(*) FROM smsbox as doc INNER JOIN" & str테이블조인문구
        Dim da1 As OleDbDataAdapter = New OleDbDataAdapter(strSQL, SMSConn)
        Dim dt1 As DataTable = New DataTable()
        da1.Fill(dt1)

        ' The count from the live smsbox table is added on top of the monthly totals, and the sum
        ' is written through F송신건수갱신.
        int송신건수합계 = int송신건수합계 + dt1.Rows(0).Item(0)

        '4. 최신건수를 DB 및 화면에 최신

        Return F송신건수갱신(CStr(int송신건수합계))

    End Function

    ''' <summary>
    ''' Before the call, amgb must hold a row. amgb is replaced by the permission row whose 권한보유건수
    ''' equals the current SMS송신인정건수; an empty result leaves amgb with no rows.
    ''' </summary>
    Function F송신건수인증(ByVal n발송예정건수 As Integer) As Boolean
        '보낼예정건수만큼 보낼수 있느냐!
        Dim intOK송신건수 As Integer
        Dim int잔여건수 As Integer
        Dim intSMS발송건수 As Integer

        intOK송신건수 = CType(Me.amgb.Rows(0).Item("SMS송신인정건수"), Integer)

        Dim xConn空 As New OleDbConnection(config.HostConnStr)

        Dim Da要 As New OleDbDataAdapter("select * from 문자송수신권한 where 권한보유건수 =" & intOK송신건수, xConn空)

        Me.amgb = New DataTable()
        Da要.Fill(amgb)
        xConn空.Close()

        Dim ds要_row As DataRow

        If Me.amgb.Rows.Count = 0 Then
            MsgBox("발송권한정보 파악에 실패하였습니다. SMS메시지를 발송할 수 없습니다 ", MsgBoxStyle.Critical, "문자메시지 발송실패")
            Return False
        End If

        Dim intSMS총발송건수 As Integer

        ds要_row = Me.amgb.Rows(0)

        intSMS발송건수 = Convert.ToInt32(util.NullToNum(ds要_row.Item("SMS발송건수")))
        intSMS총발송건수 = Convert.ToInt32(util.NullToNum(ds要_row.Item("SMS발송가능건수")))

        int잔여건수 = intSMS총발송건수 - intSMS발송건수


        ' Remaining is the allowance minus the sent count. With 1000 allowed and 950 sent, 50
        ' remain: a request for 60 fails and disables the three buttons, while a request for
        ' exactly 50 passes.
        If int잔여건수 - n발송예정건수 < 0 Then
            MsgBox("발송가능한 건수를 초과하였습니다. " & vbCrLf & _
                    "총 발송건수 : " & intSMS발송건수 & "건" & vbCrLf & _
                    "잔여발송가능건수 : " & int잔여건수 & "건" & vbCrLf)

            Me.bt송신.Enabled = False
            Me.bt문자일괄발송.Enabled = False
            Me.bt검색.Enabled = False

            Return False
        End If
        '다 보낼 수 있으면

        ds要_row = Nothing

        Return True

    End Function
    ''' <summary>
    ''' The sent count is written to the row matching SMS권한ID. amgb is then reloaded, and the label
    ''' shows the sent and remaining counts.
    ''' </summary>
    Function F송신건수갱신(ByVal sql건수 As String) As Boolean
        '송수신권한 갱신시킨다.
        Dim intID As Integer = CType(Me.amgb.Rows(0).Item("SMS권한ID"), Integer)
        Dim xConn空 As New OleDbConnection(config.HostConnStr)

        Dim cmd As OleDbCommand

        xConn空.Open()


        cmd = xConn空.CreateCommand()
        ' sql건수 is concatenated into the statement unchanged, so it must be a numeric string.
        cmd.CommandText = "update 문자송수신권한 set SMS발송건수=" & sql건수 & " where SMS권한ID = " & intID

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            xConn空.Close()
            MsgBox("SMS권한 테이블의 발송건수의 갱신 중 오류발생 오류" & vbCrLf & vbCrLf & "체크하여 주시기 바랍니다.", MsgBoxStyle.Critical, "문자메시지 발신권한의 발송건수 갱신중 오류발생")
            Return False
        End Try

        Dim Da要 As New OleDbDataAdapter("select * from 문자송수신권한 where SMS권한ID =" & intID, xConn空)
        Me.amgb = New DataTable()
        Da要.Fill(amgb)

        xConn空.Close()

        If Me.amgb.Rows.Count = 0 Then
            MsgBox("SMS발송권한 파악시 오류가 발생하였습니다. 권한을 재파악 후 시도바랍니다. ", MsgBoxStyle.Critical, "문자메시지 발송권한 파악 오류")
            Return False
        End If

        Dim ds要_row As DataRow
        ds要_row = Me.amgb.Rows(0)

        Dim intSMS총발송건수 As Integer
        Dim intSMS발송건수 As Integer
        Dim int잔여건수 As Integer

        intSMS발송건수 = Convert.ToInt32(util.NullToNum(ds要_row.Item("SMS발송건수")))
        intSMS총발송건수 = Convert.ToInt32(util.NullToNum(ds要_row.Item("SMS발송가능건수")))

        int잔여건수 = intSMS총발송건수 - intSMS발송건수

        Me.lb송신건수.Text = " " & intSMS발송건수 & "건, 잔여 " & int잔여건수 & "건"
        ' A remaining count below 1 disables the send, bulk-send and search buttons but still
        ' returns True. For example, 500 allowed and 500 sent leaves 0 remaining.
        If int잔여건수 < 1 Then
            Me.bt송신.Enabled = False
            Me.bt문자일괄발송.Enabled = False
            Me.bt검색.Enabled = False
            Return True
        End If

        ds要_row = Nothing
        Return True

    End Function
End Class
