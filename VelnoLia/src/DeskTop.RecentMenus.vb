Imports System.Data.OleDb ' OleDbConnection, OleDbCommand 제공

Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ledger code that the edit depends on: zero blocks the edit. 전표찾기 sets it from the voucher
    ''' dialog when that returns a positive code, and the head-office log entry stores it negated in
    ''' 총건수.
    ''' </summary>
    Private g거래처번호 As Integer                                    '-- 개별거래처 코드
    ''' <summary>
    ''' User code chosen for the entry. It is written into 사업자번호 on update, and comparing it with
    ''' the row's 닥터ID against 1422 decides whether a head-office log entry is added, cancelled or
    ''' only re-texted.
    ''' </summary>
    Private g선택유저코드 As Integer
    ''' <summary>
    ''' Grid helpers through which cells are read by column caption with pos instead of fixed column
    ''' indexes.
    ''' </summary>
    Private fp최근내역 As fp유틸
    Private fp메신저유틸 As fp유틸
    ''' <summary>
    ''' Each row's FileName must equal this value for the row to be changed or deleted; it is also
    ''' sent as DBNO in the head-office log insert.
    ''' </summary>
    Private g진행거래처명 As String

    ''' <summary>
    ''' Corrects today's intake row in the recent grid. It reads the row's values, passes every
    ''' gate, updates 거래처원장, then takes one of three head-office branches, and finally refreshes the
    ''' service text display.
    ''' </summary>
    Private Sub ctm최근내역변경_Click(ByVal 보낸사람 As System.Object, ByVal e As System.EventArgs) Handles ctm최근내역변경.Click
        If 기능잠금(기능_공통업무) Then Exit Sub
        ' The active row is read before the empty check, but it is only used after that check
        ' passes.
        Dim n As Integer = Fp최근거래S.ActiveRowIndex
        If Fp최근거래S.RowCount = 0 Then
            SIGN("변경할 최근내역이 없습니다.", 2, "알림", True, False, True)
            Exit Sub
        End If
        ' The cell text is converted implicitly to Integer, so a blank or non-numeric cell raises
        ' a conversion error here and is not shown as a message.
        Dim nCus As Integer = Fp최근거래S.Cells(n, fp최근내역.pos("거래처원장", True, True)).Text
        Dim nDrSaID As Integer = drVAL(Fp최근거래S.Cells(n, fp최근내역.pos("닥터ID", True, True)).Text, True)
        ' Used as the 총건수 value that locates head-office log rows; the text-only update branch
        ' runs only when it is above zero.
        Dim mPrice As Decimal = drVAL(Fp최근거래S.Cells(n, fp최근내역.pos("매입원가", True, True)).Text, True)
        Dim nPrice As Integer = Fp최근거래S.Cells(n, fp최근내역.pos("단가", True, True)).Text
        Dim DT = Fp최근거래S.Cells(n, fp최근내역.pos("진행파악", True, True)).Text
        Dim g분류 As Integer = drVAL(Fp최근거래S.Cells(n, fp최근내역.pos("분류코드", True, True)).Text, True)
        Dim OpenName As String = Fp최근거래S.Cells(n, fp최근내역.pos("FileName", True, True)).Text
        Dim SaUID As String = Fp최근거래S.Cells(n, fp최근내역.pos("U_ID", True, True)).Text

        ' Only rows of the current 진행거래처 dated today by the server clock pass. A row entered
        ' yesterday fails the DTOC comparison and is refused.
        If g진행거래처명 <> OpenName Or DT <> DTOC(x서버시계, False, 0) Then
            SIGN("선택하신 최근내역은 수정불가능한 내역입니다.", 1, "알림", True, False, True)
            tb거래처검색.Focus()
            Exit Sub
        End If
        ' Only rows with 분류코드 32 can be changed; any other code stops here.
        If g분류 <> 32 Then
            SIGN("수부건이 아닙니다.", 1, "알림", True, False, True)
            tb거래처검색.Focus()
            Exit Sub
        End If
        If g거래처번호 = 0 Then                        '  검사조건 -1
            SIGN("거래처코드 정보가 없습니다.", 1, "알림", True, False, True)
            tb거래처검색.Focus()
            Exit Sub
        End If
        If g선택유저코드 = 0 Then                           '  검사조건 -2
            SIGN("수부건 변경할 사용자가 선택되지 않았습니다.", 1, "알림", True, False, True)
            Exit Sub
        End If
        If tb서비스내역.Text.Trim = "" Then                           '   검사조건 -3
            SIGN("서비스내역이 입력되지 않았습니다.", 1, "알림", True, False, True)
            tb서비스내역.Focus()
            Exit Sub
        End If
        ' The dialog title shows the unit price and U_ID so staff can confirm the row; answering
        ' No ends before any database work.
        If MsgBox("잘못 선택하셨습니까?", MsgBoxStyle.YesNo, nPrice & "   " & SaUID) = MsgBoxResult.No Then Exit Sub
        '--------------------------------- 커넥션 연결 및 변경
        Dim Conn As New OleDbConnection(ConnStr), cmd As OleDbCommand

        ' Conn stays open through the head-office branch because GuraeReadFast reads through it
        ' and the 주사업장알림 statements run on it; it is closed near the end.
        Conn.Open()
        cmd = Conn.CreateCommand
        '--------------------------------   일반거래처
        cmd.CommandText = "Update 거래처원장 Set 회계=" & Chr(39) & cYY(x서버시계.Year) & Chr(39) & ",적요=?,사업자번호=" & Chr(39) & g선택유저코드 & Chr(39) & " where 번호=" & nCus
        cmd.Parameters.Add("적요", OleDb.OleDbType.VarChar, 3000).Value = tb서비스내역.Text
        cmd.ExecuteNonQuery()

        '--------------------------------- 본사통신비건(1422)이면 본사 트랜잭션에 대해 조치
        Dim HostConn As New OleDbConnection(HostConnStr)
        ' Compares the row's stored 닥터ID with the newly chosen user. Moving to 1422 adds a log
        ' entry and a notice, moving away from 1422 cancels, and otherwise only the text changes.
        ' Example: 닥터ID 1422, user 1422 and mPrice 5 takes the last branch.
        If nDrSaID <> 1422 And g선택유저코드 = 1422 Then
            HostConn.Open()
            cmd = HostConn.CreateCommand  '---- 본사 트랜잭션 추가
            ' OleDb binds parameters by position, so the order of these Add calls must match the
            ' order of the placeholders in the values list below.
            cmd.Parameters _
            .Add("U_ID", OleDb.OleDbType.VarChar, 50).Value = "Lormelia"
            cmd.Parameters _
            .Add("DBNO", OleDb.OleDbType.VarChar, 50).Value = g진행거래처명
            cmd.Parameters _
            .Add("거래명", OleDb.OleDbType.VarChar, 50).Value = "Drnet고객지원 ID생성및 변경: "
            cmd.Parameters _
            .Add("적요", OleDb.OleDbType.VarChar, 3000).Value = tb서비스내역.Text
            cmd.Parameters _
            .Add("처리내역", OleDb.OleDbType.VarChar, 3000).Value = "주사무소지출"
            cmd.Parameters _
            .Add("출발시간", OleDb.OleDbType.VarChar, 50).Value = DBUtil.GuraeReadFast(Conn, "dn거래처원장출발", g거래처번호, False, False)
            cmd.Parameters _
            .Add("완료시간", OleDb.OleDbType.VarChar, 50).Value = DBUtil.GuraeReadFast(Conn, "dn거래처원장완료", g거래처번호, False, False)
            cmd.Parameters _
            .Add("SYS", OleDb.OleDbType.VarChar, 50).Value = xCPU
            cmd.Parameters _
            .Add("조직직급", OleDb.OleDbType.VarChar, 50).Value = "0"
            cmd.Parameters _
            .Add("교육범위", OleDb.OleDbType.VarChar, 50).Value = ""
            cmd.Parameters _
            .Add("거래처번호", OleDb.OleDbType.VarChar, 50).Value = ""
            cmd.Parameters _
            .Add("I_Num1", OleDb.OleDbType.VarChar, 50).Value = ""
            ' Stores the ledger code negated; for example, code 250 is saved as -250.
            cmd.Parameters _
            .Add("총건수", OleDb.OleDbType.Integer, 50).Value = g거래처번호 * -1
            cmd.Parameters _
            .Add("결과건수", OleDb.OleDbType.Integer, 50).Value = 0
            ' 출발일자 comes from StrGetDate and 소요시간 is left empty. 수행여부 1 marks the entry active,
            ' and the cancel paths later set it to 0.
            cmd.CommandText = _
            "Insert into dnDailyLogData (출발일자,U_ID,DBNO,거래명,적요,처리내역,출발시간,완료시간,소요시간,SYS,조직직급,교육범위,거래처번호,I_Num1,총건수,결과건수,수행여부) " + _
            "values(" & Chr(39) & StrGetDate & Chr(39) & ",@U_ID,@DBNO,@거래명,@적요,@처리내역,@출발시간,@완료시간,'',@SYS,@조직직급,@교육범위,@거래처번호,@I_Num1,@총건수,@결과건수,1)"
            cmd.ExecuteNonQuery()           '------- 본사 트랜잭션 추가
            ' @@Identity must be read on this same open connection right after the insert, before
            ' HostConn is closed.
            cmd.CommandText = "Select @@Identity"
            Dim lSa지사번호 As Integer = cmd.ExecuteScalar()
            HostConn.Close()
            cmd = Conn.CreateCommand        '---- 본사 알림 추가
            ' Links the new head-office entry number to this ledger row for the current year in
            ' the local notice table.
            cmd.CommandText = "Insert into 주사업장알림 (회계,본사번호,거래처코드) " & _
                               "values(" & Chr(39) & cYY(x서버시계.Year) & Chr(39) & "," & _
                               lSa지사번호 & "," & nCus & ")"
            cmd.ExecuteNonQuery()           '------- 본사 알림 추가
        ElseIf nDrSaID = 1422 And Not (g선택유저코드 = 1422) Then
            '  본사통신비건이 아니게 바뀌면 본사 트랜잭션을 취소시킴
            HostConn.Open()
            cmd = HostConn.CreateCommand
            ' Cancels by setting 수행여부 to 0 instead of deleting. Every head-office row whose 총건수
            ' equals mPrice is affected.
            cmd.CommandText = "Update dnDailyLogData set 수행여부=0  where 총건수 =" & mPrice
            cmd.ExecuteNonQuery()
            HostConn.Close()
            cmd = Conn.CreateCommand
            ' Removes the local notice for this year and ledger row, with 본사번호 taken from mPrice.
            cmd.CommandText = "Delete from 주사업장알림 where 회계=" & Chr(39) & cYY(x서버시계.Year) & Chr(39) & " and 본사번호=" & mPrice & " and 거래처코드=" & nCus
            cmd.ExecuteNonQuery()
        ElseIf mPrice > 0 Then
            '  본사 트랜잭션의 적요 변경
            HostConn.Open()
            cmd = HostConn.CreateCommand
            cmd.CommandText = "Update dnDailyLogData set 적요=? where 총건수=" & mPrice
            cmd.Parameters.Add("적요", OleDb.OleDbType.VarChar, 3000).Value = tb서비스내역.Text
            cmd.ExecuteNonQuery()
            HostConn.Close()
        End If
        Conn.Close()
        ' Reloads the service text display for the current ledger code after the write.
        tb서비스내역표시(g거래처번호, "", "")
        ' The red label reports the unit price that was handled.
        lb서비스내역.Text = nPrice & "에 대한 금액변경0이면 수정안됨,그외정상"
        lb서비스내역.ForeColor = Color.Red

        tb서비스내역.Text = ""
        tb거래처검색.SelectAll()
        tb거래처검색.Focus()
        Me.Cursor = Cursors.Arrow                       '마우스 포인터 변경
    End Sub
    ''' <summary>
    ''' A click of either button copies the row's service text into tb서비스내역, so an edit starts from
    ''' the stored text. A right click also makes that row active, so the context menu acts on it.
    ''' </summary>
    Private Sub fp최근거래_CellClick(ByVal 보낸사람 As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp최근거래.CellClick
        Dim nRowD As Integer = e.Row
        If Fp최근거래S.RowCount = 0 Then Exit Sub
        If e.Button = MouseButtons.Right Then            '만약 마우스 오른쪽 버튼이 클릭되면 그 셀을 선택
            Fp최근거래S.SetActiveCell(nRowD, 0)
            Fp최근거래S.AddSelection(nRowD, 0, 1, 1)
        End If
        tb서비스내역.Text = Fp최근거래S.Cells(nRowD, fp최근내역.pos("서비스내역", True, True)).Text
    End Sub
    ''' <summary>
    ''' Deletes today's intake row under the same ownership, date and 분류 gates as the edit, without
    ''' checking the ledger code, user or text.
    ''' </summary>
    Private Sub ctm최근내역삭제_Click(ByVal 보낸사람 As System.Object, ByVal e As System.EventArgs) Handles ctm최근내역삭제.Click
        If 기능잠금(기능_공통업무) Then Exit Sub

        Dim ActiveRow As Integer = Fp최근거래S.ActiveRowIndex
        If Fp최근거래S.RowCount = 0 Then
            SIGN("삭제할 최근내역이 없습니다.", 2, "알림", True, False, True)
            Exit Sub
        End If
        '-- 삭제할 데이터 근본
        Dim nCus As Integer = Fp최근거래S.Cells(ActiveRow, fp최근내역.pos("거래처원장", True, True)).Text
        Dim mPrice As Decimal = drVAL(Fp최근거래S.Cells(ActiveRow, fp최근내역.pos("매입원가", True, True)).Text, True)
        Dim nPrice As Integer = Fp최근거래S.Cells(ActiveRow, fp최근내역.pos("단가", True, True)).Text
        Dim DT = Fp최근거래S.Cells(ActiveRow, fp최근내역.pos("진행파악", True, True)).Text
        Dim g분류 As Integer = drVAL(Fp최근거래S.Cells(ActiveRow, fp최근내역.pos("분류코드", True, True)).Text, True)
        Dim OpenName As String = Fp최근거래S.Cells(ActiveRow, fp최근내역.pos("FileName", True, True)).Text
        Dim SaUID As String = Fp최근거래S.Cells(ActiveRow, fp최근내역.pos("U_ID", True, True)).Text
        If g진행거래처명 <> OpenName Or DT <> DTOC(x서버시계, False, 0) Then
            SIGN("선택하신 최근내역은 삭제불가능한 내역입니다.", 1, "알림", True, False, True)
            tb거래처검색.Focus()
            Exit Sub
        End If
        If g분류 <> 32 Then
            SIGN("수부건이 아닙니다.", 1, "알림", True, False, True)
            tb거래처검색.Focus()
            Exit Sub
        End If
        If MsgBox("잘못 선택하셨습니까?", MsgBoxStyle.YesNo, nPrice & "   " & SaUID) = MsgBoxResult.No Then Exit Sub
        Dim Conn As New OleDbConnection(ConnStr), cmd As OleDbCommand
        Conn.Open()
        cmd = Conn.CreateCommand
        ' The delete matches only when 회계 equals the current server year.
        cmd.CommandText = "DELETE from 거래처원장 where 회계=" & Chr(39) & cYY(x서버시계.Year) & Chr(39) & " and 번호=" & nCus
        ' A failure is only shown in a message; execution continues to the head-office cancel and
        ' the refresh.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message & " : 거래처원장 삭제오류")
        Finally
            Conn.Close()
        End Try

        ' The head-office cancel runs whether or not the local delete succeeded, and only when the
        ' row's 매입원가 is above zero.
        If mPrice > 0 Then
            Dim HostConn As New OleDbConnection(HostConnStr)
            HostConn.Open()
            cmd = HostConn.CreateCommand
            cmd.CommandText = "Update dnDailyLogData set 수행여부=0  where 총건수 =" & mPrice
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message & " : 본사내역 취소오류")
            Finally
                HostConn.Close()
            End Try
        End If      '------ 본사트랜잭션
        tb서비스내역표시(g거래처번호, "", "")

        lb서비스내역.Text = nPrice & "서비스내역지움"
        lb서비스내역.ForeColor = Color.Red
        tb서비스내역.Text = ""
        tb거래처검색.SelectAll()
        tb거래처검색.Focus()
        Me.Cursor = Cursors.Arrow           '마우스 포인터 변경
    End Sub
    Private Sub ctm전표찾기_Click(ByVal 보낸사람 As System.Object, ByVal e As System.EventArgs) Handles ctm전표찾기.Click
        전표찾기(False)
    End Sub
    ''' <summary>
    ''' Opens the voucher search dialog; a영업건 selects which account condition string is passed in.
    ''' </summary>
    Private Sub 전표찾기(ByVal a영업건 As Boolean)
        ' Continues only when 기능잠금 returns True.
        If Not 기능잠금(기능_공통업무) Then Exit Sub
        Dim conn As New OleDbConnection(ConnStr)
        conn.Open()
        Dim f전표찾기 As New Tio전표찾기
        If a영업건 Then
            ' Restricts the search to the fixed sales code and excludes 분류 values from 1101 to
            ' 1122.
            f전표찾기.psql계정조건 = _
                " and a.영업사원=" & cfg영업고정코드 & _
                " and 분류 not between 1101 and 1122"
        Else
            f전표찾기.psql계정조건 = _
                " and a.영업사원<>" & cfg영업고정코드
        End If


        f전표찾기.ctmAS상담표시기능 = False
        ' The dialog's date is today by the server clock, in the same DTOC format the grid rows
        ' are compared with.
        f전표찾기.mDate = DTOC(x서버시계, False, 0)
        ' The dialog uses this open connection, which is closed only after ShowDialog returns.
        f전표찾기.ParamConn = conn
        f전표찾기.MinimizeBox = False
        f전표찾기.ShowDialog()
        conn.Close()
        ' A code of zero or less leaves g거래처번호 and the display unchanged.
        If f전표찾기.p거래처코드 > 0 Then
            g거래처번호 = f전표찾기.p거래처코드
            tb서비스내역표시(g거래처번호, "", "")
        End If
        Me.Cursor = Cursors.Arrow                       '마우스 포인터 변경
    End Sub
    Private Sub ctm서비스통계_Click(ByVal 보낸사람 As System.Object, ByVal e As System.EventArgs) Handles ctm서비스통계.Click
        ' Only staff whose xJIGWON is 영업지원실 can open the statistics window; all others return
        ' silently.
        If xJIGWON <> "영업지원실" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        F독립폼관리(New ASreport, "", False, False)
        Me.Cursor = Cursors.Arrow                       '마우스 포인터 변경
    End Sub

    Private Sub ctm가비아서버_Click(ByVal 보낸사람 As System.Object, ByVal e As System.EventArgs) Handles ctm가비아서버.Click
    End Sub

    Private Sub ctm서비스현황_Click(ByVal 보낸사람 As System.Object, ByVal e As System.EventArgs) Handles ctm서비스현황.Click
        ' The status window is built with the current server clock value.
        F독립폼관리(New DeskASstat(x서버시계), "", False, False)
    End Sub

    ''' <summary>
    ''' A right click shows the device identification of the clicked row. The three copied values
    ''' remain in xMAC복사 after the message closes.
    ''' </summary>
    Private Sub Fp메신저_CellClick(ByVal 보낸사람 As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp메신저.CellClick
        If 기능잠금(기능_공통과제연계) Then Exit Sub
        If Fp메신저S.RowCount = 0 Then Exit Sub
        Dim nRowD As Integer = e.Row
        If e.Button = MouseButtons.Right Then            '만약 마우스 오른쪽 버튼이 클릭되면 그 셀을 선택
            Fp메신저S.SetActiveCell(nRowD, 0)
            Fp메신저S.AddSelection(nRowD, 0, 1, 1)
            xMAC복사(0) = Fp메신저S.Cells(nRowD, fp메신저유틸.pos("MAC주소", True, True)).Text
            xMAC복사(1) = Fp메신저S.Cells(nRowD, fp메신저유틸.pos("네트카드", True, True)).Text
            xMAC복사(2) = Fp메신저S.Cells(nRowD, fp메신저유틸.pos("비    고", True, True)).Text
            ' In the message, the MAC주소 column appears under 주기기명 and the 네트카드 column under CPUid;
            ' the title combines the ledger number, the user and the MAC address.
            Dim TotalString As String = "주기기명:" & xMAC복사(0) & vbCrLf & "CPUid:" & xMAC복사(1) & vbCrLf & _
                                        "현금거래처[" & xMAC복사(2) & "]" & vbCrLf & "사  용  자:" & Fp메신저S.Cells(nRowD, fp메신저유틸.pos("사  용  자", True, True)).Text & vbCrLf & _
                                        "시스템접속정보:" & Fp메신저S.Cells(nRowD, fp메신저유틸.pos("시스템접속정보", True, True)).Text
            Dim style1 = MsgBoxStyle.Information
            MsgBox(TotalString, style1, Fp메신저S.Cells(nRowD, fp메신저유틸.pos("거래처원장번호", True, True)).Text & "의 장비 주기기선택필요 " & _
                   Fp메신저S.Cells(nRowD, fp메신저유틸.pos("사  용  자", True, True)).Text & " / " & _
                   Fp메신저S.Cells(nRowD, fp메신저유틸.pos("MAC주소", True, True)).Text)
        End If
    End Sub
    Private Sub ctmMAC추가_Click(ByVal 보낸사람 As System.Object, ByVal e As System.EventArgs) Handles ctmMAC추가.Click
        ' The add and delete menu items both call F맥갱신, differing only in the mode string passed.
        F맥갱신("전체추가")
    End Sub
    Private Sub ctmMAC삭제_Click(ByVal 보낸사람 As System.Object, ByVal e As System.EventArgs) Handles ctmMAC삭제.Click
        F맥갱신("전체삭제")
    End Sub
End Class
