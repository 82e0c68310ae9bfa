Imports System.IO.Ports
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Web.Mail


Partial Public Class SMS_kt
    Inherits System.Windows.Forms.Form

    'COM객체
    Public WithEvents g_pKTPhone As KTPHONEMANAGERLib.KTPhoneManager
    ''' <summary>
    ''' Written into the 전송자 column of every Network_Work row that F데이콤송신 inserts.
    ''' </summary>
    Dim strLastLogDT As String
    ''' <summary>
    ''' Resolves sheet column indexes by header name; every cell access here goes through pos except
    ''' in fp_CellClick, which uses column 0 directly.
    ''' </summary>
    Private p_fp유틸 As fp유틸
    Dim p_안서비스송신 As Boolean           '안서비스(건수인증 유무:0 = 무료서비스, 1 = 건수인증)
    Dim p_안서비스무단송신차단 As Boolean                         '무단송신 차단시 데이터가 모두 정상이었을경우,TRUE로 셋팅되어지며, 
    ''' <summary>
    ''' Read by 전달내용_TextChanged: above zero, over-long text is cut back with prtASPACE instead of
    ''' being marked red.
    ''' </summary>
    Dim p_안서비스패킷전송결과 As Integer
    ''' <summary>
    ''' Reset to False before each 안서비스 bulk send; the send loop stops as soon as it reads True.
    ''' </summary>
    Dim p_안서비스중복송신차단 As Boolean


    ''' <summary>
    ''' Both branches write the same summary and, for each of 결과건수 result rows, read 주소번호 and 결과문자
    ''' from g_pKTPhone.GetData_SMSSend by 결과번호 and row index; only the [O.K]/[X,X] marker and the
    ''' final message differ. The message box is skipped while p_안서비스무단송신차단 is True, which
    ''' bt문자일괄발송_Click sets for the whole bulk send.
    ''' </summary>
    Private Sub SMS송신결과(ByVal 결과코드 As Integer, ByVal 인자2 As Integer, ByVal 성공건수 As Integer, ByVal 총건수 As Integer, ByVal 인자5 As Integer, ByVal 인자6 As Integer, ByVal 인자7 As Integer, ByVal 인자8 As Integer, ByVal 인자9 As Integer, ByVal 문자열1 As String, ByVal 문자열2 As String, ByVal 문자열3 As String, ByVal 결과건수 As Integer, ByVal 결과번호 As Integer)
        '----------------------------------------------------------------------------------------------------
        ' SMS 송신 -> 200번 분기
        '---------------------------------------------------------------------------------------------------- 

        Me.AddUserMsg("SMS_kt.F레디네트워크파일체크(" & 결과코드 & "," & 인자2 & "," & 성공건수 & "," & 총건수 & "," & 인자5 & "," & 인자6 & "," & 인자7 & "," & 인자8 & "," & 인자9 & "," & 문자열1 & "," & 문자열2 & "," & 문자열3 & "," & 결과건수 & "," & 결과번호 & ")")

        If 결과코드 = 0 Then
            Me.AddUserMsg("0.[O.K]")
            Me.AddUserMsg("1.총" & 결과건수 & "건의 결과를 받았습니다.")
            Me.AddUserMsg("2.SMS번호부주소 :" & 결과건수 & "건의 결과를 받았습니다.")
            Me.AddUserMsg("9.SMS번호부주소 :총 " & 총건수 & "건의 SMS를 보냈습니다. 성공건수 " & 성공건수)
            ' With 결과건수 = 0 the loop body never runs and only the summary lines are logged.
            For Ln As Int16 = 0 To 결과건수 - 1
                Dim 주소번호 As Integer = CInt(g_pKTPhone.GetData_SMSSend(결과번호, Ln, "주소번호"))
                Dim 결과문자 As String = g_pKTPhone.GetData_SMSSend(결과번호, Ln, "결과문자")
                Me.AddUserMsg("SMS번호부주소" & 주소번호 & "," & 결과문자)
            Next
            If 총건수 > 성공건수 Then Me.AddUserMsg("* e통신에서 현재 수신처에 어느님트웍도 설치하지않았습니다. (설치되어있지않은 수신처로 전송하였을 경우 건수인증후 반환됩니다..")
            If p_안서비스무단송신차단 = False Then MsgBox("송신완료")
        Else
            Me.AddUserMsg("0.[X,X]")
            Me.AddUserMsg("1.총" & 결과건수 & "건의 결과를 받았습니다.")
            Me.AddUserMsg("2.SMS번호부주소 :" & 결과건수 & "건의 결과를 받았습니다.")
            Me.AddUserMsg("9.SMS번호부주소 :총 " & 총건수 & "건의 SMS를 보냈습니다. 성공건수 " & 성공건수)
            For x As Int16 = 0 To 결과건수 - 1
                Dim 주소번호 As Integer = CInt(g_pKTPhone.GetData_SMSSend(결과번호, x, "주소번호"))
                Dim 결과문자 As String = g_pKTPhone.GetData_SMSSend(결과번호, x, "결과문자")
                AddUserMsg("SMS번호부주소" & 주소번호 & "," & 결과문자)
            Next
            If 총건수 >= 성공건수 Then Me.AddUserMsg("* e통신에서 현재 수신처에 어느님트웍도 설치하지않았습니다.(설치되어있지않은 수신처로 전송하였을 경우 건수인증후 반환됩니다..")
            If p_안서비스무단송신차단 = False Then MsgBox("송신실패")
        End If
    End Sub

    ''' <summary>
    ''' Sends one recipient's message piece by piece through F안서비스SMS송신프로세스 and logs each attempt
    ''' with F에러리포트. Returns -1 at the first piece that gives -1; otherwise it returns the last
    ''' piece's result, or 0 when the splitter yields no pieces.
    ''' </summary>
    Public Function F안서비스SMS송신(ByVal c수신번호 As String,
                                    ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As Integer
        '----------------------------------------------------------------------------------------------------
        ' SMS 송신쪼개어 송신
        '---------------------------------------------------------------------------------------------------- 
        Dim 반환값 As Integer
        Dim s As System.Collections.ArrayList = F송신쪼개기배열(c수신처메모, c비고사항메모, c가변항목1, c가변항목2, c가변항목3)

        For i As Integer = 0 To s.Count - 1
            Dim f전달내용 As String = s(i)
            반환값 = F안서비스SMS송신프로세스(c수신번호, f전달내용)
            F에러리포트(c수신번호 & "," & f전달내용 & "," & 반환값, "F안서비스SMS송신", False)
            ' SIGN runs only between pieces: with 3 pieces it runs after pieces 0 and 1 but not
            ' after the last.
            If i < s.Count - 1 And s.Count >= 2 Then SIGN("", 2, "1. 80자가 초과된 문자는 다음장에 계속됩니다...", True, False, True)      '80byte 이상 복수문자인경우 다음문자에 대한 송신시 이전문자에 대한 결과값을 확인할수있도록 2초정지...
            If 반환값 = -1 Then Return 반환값
        Next
        Return 반환값
    End Function

    ''' <summary>
    ''' Fills the tb전달내용 template with the five given values through STRT, then cuts it with prtSUBS
    ''' into pieces of length 90 starting at positions 1, 91, 181 and so on. Without ck80자초과복수전송
    ''' only the first piece is kept. With it, cutting stops at the first empty piece or once al
    ''' passes 100, so at most 101 pieces come back. An empty template gives an empty list.
    ''' </summary>
    Public Function F송신쪼개기배열(ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As System.Collections.ArrayList
        '----------------------------------------------------------------------------------------------------
        ' SMS 송신쪼개어 송신 
        '---------------------------------------------------------------------------------------------------- 

        Dim strSession3 As String = tb전달내용.Text
        strSession3 = STRT(strSession3, "[수신처메모]", c수신처메모)
        strSession3 = STRT(strSession3, "[비고사항메모]", c비고사항메모)
        strSession3 = STRT(strSession3, "[나의가변항목1]", c가변항목1)
        strSession3 = STRT(strSession3, "[나의가변항목2]", c가변항목2)
        strSession3 = STRT(strSession3, "[나의가변항목3]", c가변항목3)

        Dim 보낼배열 As New System.Collections.ArrayList

        Dim al As Integer = 0
        '--------------------------------------------------------------------------------
        '20080302
        '-복수문자전송이 체크되어있어 90바이트 이상의 긴문자를 전송때 앞쪽 90바이트에 대한 메세지를 먼저 전송한후 다음 메세지를 전송하여 순차적으로 나누어 전송하는 로직필요
        Do While True
            ' Worked example: al = 2 asks prtSUBS for length 90 starting at 2 * 90 + 1 = 181.
            Dim s As String = prtSUBS(strSession3, al * 90 + 1, 90)
            If s.Length > 0 Then
                Call 보낼배열.Add(s)
                If ck80자초과복수전송.Checked = True Then
                    al = al + 1
                Else : Exit Do
                End If
            Else : Exit Do
            End If
            If al > 100 Then Exit Do
        Loop
        Return 보낼배열
    End Function

    ''' <summary>
    ''' Database path for one recipient: normalizes the number with F전화번호체크, then queues each piece
    ''' through F데이콤송신 on the caller's already open connection. It stops at the first -1; otherwise
    ''' it returns the last piece's 순번, or 0 when there are no pieces.
    ''' </summary>
    Public Function F송신(ByVal SMSConn As System.Data.OleDb.OleDbConnection, ByVal c전화번호 As String, ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As Integer
        '----------------------------------------------------------------------------------------------------
        ' SMS 송신쪼개어 송신 
        '---------------------------------------------------------------------------------------------------- 
        c전화번호 = F전화번호체크(c전화번호)

        '문자쪼개기
        Dim s As System.Collections.ArrayList = F송신쪼개기배열(c수신처메모, c비고사항메모, c가변항목1, c가변항목2, c가변항목3)

        '문자발송..
        Dim 반환값 As Integer
        For i As Integer = 0 To s.Count - 1
            Dim f전달내용 As String = s(i)
            반환값 = F데이콤송신(SMSConn, c전화번호, f전달내용, c수신처메모, c비고사항메모)
            If 반환값 = -1 Then Exit For
        Next
        Return 반환값
    End Function

    ''' <summary>
    ''' Inserts one piece into Network_Work with a 순번 from dbo.F_SMS순번(), then reads back MAX(순번)
    ''' for this number and re-selects that 순번 to return it. The callback number comes from
    ''' tb발신전화콜백, 가변항목1 and 가변항목2 are always stored empty, and 취득처 takes config.xCPU. Any exception
    ''' shows a message box and gives -1, as does a False from F송신건수갱신 after the insert.
    ''' </summary>
    Public Function F데이콤송신(ByVal SMSConn As System.Data.OleDb.OleDbConnection, ByVal c전화번호 As String, ByVal c전달내용 As String, ByVal c수신처메모 As String, ByVal c비고사항메모 As String) As Integer
        Dim SMSComm As System.Data.OleDb.OleDbCommand = SMSConn.CreateCommand

        SMSComm.Parameters.Add("@수신전화번호", System.Data.OleDb.OleDbType.VarChar, 20)
        SMSComm.Parameters.Add("@수신전화번호1", System.Data.OleDb.OleDbType.VarChar, 20)
        SMSComm.Parameters.Add("@전달내용", System.Data.OleDb.OleDbType.VarChar, 160)
        SMSComm.Parameters.Add("@수신처메모", System.Data.OleDb.OleDbType.VarChar, 160)
        SMSComm.Parameters.Add("@비고사항메모", System.Data.OleDb.OleDbType.VarChar, 160)
        SMSComm.Parameters.Add("@가변항목1", System.Data.OleDb.OleDbType.VarChar, 160)
        SMSComm.Parameters.Add("@가변항목2", System.Data.OleDb.OleDbType.VarChar, 160)
        SMSComm.Parameters.Add("@취득처", System.Data.OleDb.OleDbType.VarChar, 160)
        SMSComm.Parameters.Add("@전송자", System.Data.OleDb.OleDbType.VarChar, 160)
        SMSComm.Parameters("@수신전화번호").Value = c전화번호
        SMSComm.Parameters("@수신전화번호1").Value = tb발신전화콜백.Text
        SMSComm.Parameters("@전달내용").Value = c전달내용
        SMSComm.Parameters("@수신처메모").Value = c수신처메모
        SMSComm.Parameters("@비고사항메모").Value = c비고사항메모
        SMSComm.Parameters("@가변항목1").Value = ""
        SMSComm.Parameters("@가변항목2").Value = ""
        SMSComm.Parameters("@취득처").Value = config.xCPU
        SMSComm.Parameters("@전송자").Value = strLastLogDT

        SMSComm.CommandText = "INSERT INTO Network_Work(순번, 수신전화번호, 발신전화번호, 전달내용, 수신처메모, 비고사항메모, 가변항목1, 가변항목2, 취득처, 전송자) " &
                            "VALUES (dbo.F_SMS순번(),@수신전화번호,@수신전화번호1, @전달내용,@수신처메모,@비고사항메모,@가변항목1, @가변항목2, @취득처, @전송자)"
        Dim work순번 As Integer
        Try
            SMSComm.ExecuteNonQuery()
            ' The same parameter collection is kept, so @수신전화번호 still binds to this recipient for
            ' the follow-up queries.
            SMSComm.CommandText = "SELECT MAX(순번) FROM Network_Work WHERE 수신전화번호=@수신전화번호"
            Dim 순번 As Integer = SMSComm.ExecuteScalar
            SMSComm.CommandText = "SELECT 순번 FROM Network_Work WHERE 순번=" & 순번

            work순번 = SMSComm.ExecuteScalar

            If F송신건수갱신("1") = False Then Return -1
        Catch ex As Exception
            MsgBox(ex.Message())
            Return -1
        End Try

        Return work순번
    End Function

    '######################################################################################################
    '안서비스 Start
    '######################################################################################################
    Private Sub 전달내용_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb수신처메모.TextChanged, tb비고사항메모.TextChanged, tb전달내용.TextChanged
        '전송가능Byte계산
        Dim strSession3 As String = tb전달내용.Text
        Dim F문자제한_초과 As Boolean = False

        ' Recomputes the preview whenever the template or either memo box changes; the memo boxes
        ' fill their placeholders just as in F송신쪼개기배열.
        Dim f수신처메모 As String = tb수신처메모.Text
        Dim f비고사항 As String = tb비고사항메모.Text

        strSession3 = STRT(strSession3, "[수신처메모]", f수신처메모)
        strSession3 = STRT(strSession3, "[비고사항메모]", f비고사항)

        Dim al정 As Integer = prtLEN(strSession3)           '문자열 크기 정지 반환문자열
        ' al변 measures the [나의가변항목1] placeholder: if prtLEN gives 100 with it and 85 with it
        ' removed, al변 is 15, and when p_안서비스송신 is False the shown size becomes 85.
        Dim al역 As Integer = prtLEN(STRT(strSession3, "[나의가변항목1]", ""))     '치환후 문자열 크기
        Dim al변 As Integer = al정 - al역       '치환되는 문자열 크기
        If p_안서비스송신 = False Then al정 = al정 - al변

        ' Variable items are passed empty, so the count matches a row with no variable items.
        Dim 문자분리 = F송신쪼개기배열(tb수신처메모.Text, tb비고사항메모.Text, "", "", "")

        lb글자수.Text = al정 & "Byte/" & 문자분리.Count & "건"    '문자전송횟수 
        bt송신.Text = 문자분리.Count & "건 일괄송신"
        ' A size over 90 matters only with splitting off. Assigning tb전달내용.Text inside its own
        ' TextChanged handler raises this handler again with the shortened text.
        If ck80자초과복수전송.Checked = False And al정 > 90 Then               '00329 90바이트 초과문자 자동줄임기능 추가
            If p_안서비스패킷전송결과 > 0 Then
                tb전달내용.Text = prtASPACE(tb전달내용.Text, 90, "")
            Else                '패킷전송결과가 성공일 경우, 문자제한초과 문구 Marking            
                tb전달내용.ForeColor = Color.Red
            End If
        Else
            tb전달내용.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Requires a callback number of at least 7 characters and a non-empty template, totals the
    ''' pieces, asks for confirmation, then sends every checked row by the path that p_안서비스송신
    ''' selects.
    ''' </summary>
    Private Sub bt문자일괄발송_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt문자일괄발송.Click
        '건수인증후...송신
        If tb발신전화콜백.Text.Length < 7 Then
            SIGN("발신번호 확인", 1, "발신전화 번호를 확인하여 주십시요.", True, False, True)
            tb발신전화콜백.Focus() : Return
        End If
        If tb전달내용.Text = "" Then
            SIGN("전달내용 확인", 1, "전달내용을 입력하여 주십시요.", True, False, True)
            tb전달내용.Focus() : Return
        End If

        '체크건수 Check
        Dim 체크건수 As Integer = 0
        Dim n문자 As Integer

        ' Every checked row adds the piece count of the template filled from the memo text boxes,
        ' not from that row's own cells; 3 checked rows and a 2-piece template give 6.
        For i As Integer = fpS.RowCount - 1 To 0 Step -1
            If fpS.Cells(i, p_fp유틸.pos("체크", True, True)).Value = True Then
                n문자 = F송신쪼개기배열(tb수신처메모.Text, tb비고사항메모.Text, "", "", "").Count
                체크건수 += n문자
            End If
        Next

        If fpS.RowCount = 0 OrElse 체크건수 = 0 Then
            SIGN("체크건수 확인", 1, "일괄송신할대상이 없습니다.", True, False, True)
            Return
        End If

        If MsgBox(체크건수 & "건의 문자를 송신하시겠습니까?", MsgBoxStyle.YesNo, "[질  문]") = MsgBoxResult.No Then Return

        Dim 송신결과 As Integer
        If p_안서비스송신 = True Then
            ' Set before the loop so SMS송신결과 shows no per-send message box during the bulk run.
            p_안서비스무단송신차단 = True
            p_안서비스중복송신차단 = False
            For i As Integer = 0 To fpS.RowCount - 1
                If fpS.Cells(i, p_fp유틸.pos("체크", True, True)).Value = True Then

                    Dim f휴대폰번호 As String = fpS.Cells(i, p_fp유틸.pos("휴대폰번호", True, True)).Text
                    송신결과 = F안서비스SMS송신(f휴대폰번호, fpS.Cells(i, p_fp유틸.pos("수신처메모", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("비고사항메모", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("가변항목1", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("가변항목2", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("가변항목3", True, True)).Text)
                    SIGN(f휴대폰번호, 1, "송신건수 :" & (i + 1), True, False, True)
                    ' A -1 from any row stops the run. If 중복송신차단 stops it instead, 송신결과 is not -1
                    ' and the completion message is still shown.
                    If 송신결과 = -1 Or p_안서비스중복송신차단 = True Then Exit For
                End If
            Next
            If 송신결과 = -1 Then
                MsgBox("전송중지")
            Else
                MsgBox("문자일괄전송완료")
            End If
        Else
            ' The database path needs F송신건수인증 to accept the piece total first; a False cancels
            ' before anything is queued.
            If F송신건수인증(체크건수) = False Then Return

            Dim SMSConn As New System.Data.OleDb.OleDbConnection(config.SMSConnStr)     '데이콤 SMS Server
            SMSConn.Open()      '데이콤 SMS Server ..
            Dim 결과정상 As Integer
            For i As Integer = 0 To fpS.RowCount - 1
                If fpS.Cells(i, p_fp유틸.pos("체크", True, True)).Value = True Then
                    결과정상 = F송신(SMSConn, fpS.Cells(i, p_fp유틸.pos("휴대폰번호", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("수신처메모", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("비고사항메모", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("가변항목1", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("가변항목2", True, True)).Text, fpS.Cells(i, p_fp유틸.pos("가변항목3", True, True)).Text)
                    If 결과정상 = -1 Then Exit For
                End If
            Next
            SMSConn.Close()
            ' Shown whether the loop finished or stopped at a -1.
            SIGN("데이콤 전송끝", 2, "송신접수완료", True, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Appends the typed number as a new checked row with both memo boxes copied in, after
    ''' requiring at least 7 characters and rejecting a number already in the sheet. The save button
    ''' turns white on red to show unsaved rows, and the new row is made active and scrolled to the
    ''' middle of the view.
    ''' </summary>
    Private Sub bt번호추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt번호추가.Click
        If tb휴대폰번호.Text.Length < 7 Then
            SIGN("휴대폰번호확인", 1, "휴대폰번호를 입력해 주십시요.", True, False, True)
            tb휴대폰번호.Focus() : Return
        End If

        ' F중복체크 returns False when the number is already present.
        If F중복체크(tb휴대폰번호.Text) = False Then
            SIGN("번호부중복", 1, "이미 번호부데이터에 존재하고 있는 데이터입니다.", True, False, True)
            tb휴대폰번호.Focus() : Return
        End If


        fpS.RowCount = fpS.RowCount + 1
        Dim new수행 = fpS.RowCount - 1
        fpS.Cells(new수행, p_fp유틸.pos("체크", True, True)).Value = True         '데이터 추가
        fpS.Cells(new수행, p_fp유틸.pos("휴대폰번호", True, True)).Text = tb휴대폰번호.Text
        fpS.Cells(new수행, p_fp유틸.pos("수신처메모", True, True)).Text = tb수신처메모.Text
        fpS.Cells(new수행, p_fp유틸.pos("비고사항메모", True, True)).Text = tb비고사항메모.Text
        bt저장.BackColor = Color.Red
        bt저장.ForeColor = Color.White

        fpS.SetActiveCell(new수행, 0)
        fpS.AddSelection(new수행, 0, 1, 1)
        fp.ShowRow(0, new수행, FarPoint.Win.Spread.VerticalPosition.Center)
    End Sub

    ''' <summary>
    ''' Clicking the header of column 0 toggles the check column. Rows with an empty 주소구분 are always
    ''' cleared, and every other row gets the opposite of the first such row's current value, so if
    ''' that row is checked, all are cleared.
    ''' </summary>
    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If fpS.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            Dim i As Integer
            Dim Pchk As Boolean = False
            Dim Vchk As Boolean

            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, p_fp유틸.pos("주소구분", True, True)).Text = "" Then
                    fpS.Cells(i, 0).Value = False
                Else
                    If Pchk = False Then
                        Pchk = True
                        Vchk = Not (fpS.Cells(i, 0).Value)
                    End If
                    fpS.Cells(i, 0).Value = Vchk
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns True when no row holds exactly this text in 휴대폰번호, and False at the first match; the
    ''' comparison is exact, so the same number typed with different separators is not caught.
    ''' </summary>
    Public Function F중복체크(ByVal c전화번호 As String) As Boolean
        '번호부중복체크
        Dim i As Integer
        For i = 0 To fpS.RowCount - 1
            If c전화번호 = fpS.Cells(i, p_fp유틸.pos("휴대폰번호", True, True)).Text Then
                Return False
            End If
        Next
        Return True
    End Function

End Class
