Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

#Region " 폼 프로퍼티 "

#End Region

    ''' <summary>
    ''' Prompts for a corrected business number for the given grid row, saves it to the client table
    ''' and the grid, and returns the number to use; only the signup branch of jtc calls it.
    ''' </summary>
    Private Function jtb(ByVal top As Integer) As String
        Dim i거래처코드 As Integer
        Dim s변경값 As String
        Dim s사업자번호 As String
        Dim da As System.Data.OleDb.OleDbDataAdapter

        i거래처코드 = FpS.Cells(top, jrw.pos("거래처코드", True, True)).Value
        s사업자번호 = FpS.Cells(top, jrw.pos("사업자번호", True, True)).Text

        s변경값 = InputBox("사업자번호", s사업자번호, s사업자번호)
        ' Cancelling the prompt, or clearing the box, keeps the existing number and writes
        ' nothing.
        If s변경값.Length <= 0 Then Return s사업자번호
        ' An unchanged entry also returns early, so no needless update or change stamp is
        ' recorded.
        If s사업자번호 = s변경값 Then Return s사업자번호
        s사업자번호 = s변경값

        '거래처 자료 변경..
        Dim conn As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
        Dim strSQL As String = ""
        strSQL = "SELECT * FROM 거래처 WHERE 거래처코드=" & i거래처코드
        da = New System.Data.OleDb.OleDbDataAdapter(strSQL, conn)
        ' The builder derives the UPDATE from this SELECT, so the result set must include the
        ' table's key column.
        Dim cb As New System.Data.OleDb.OleDbCommandBuilder(da)

        Dim dt As New System.Data.DataTable
        ' Fill opens and closes the connection itself, so no explicit Open is needed.
        da.Fill(dt)
        ' If the client row is gone, nothing is saved and the grid keeps its old text, yet the
        ' entered number is still returned to the caller.
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                .Item("사업자번호") = s사업자번호.Trim
                ' Change stamp combines the staff name with the virtual-clock date in yyyy.MM.dd
                ' form.
                .Item("거래처신상변경") = config.xJIGWON명 & "에서 변경 " & Format(config.x가상시계, "yyyy.MM.dd")
            End With
            da.Update(dt)

            ' The grid is changed only after the database update, so the screen reflects what was
            ' stored.
            FpS.Cells(top, jrw.pos("사업자번호", True, True)).Text = s사업자번호
        End If

        Return s사업자번호
    End Function

    ''' <summary>
    ''' Builds a comma-separated argument of menu name, poster id, business number, representative,
    ''' the poster's internet address, a Y/N certificate flag and a second business number, then
    ''' launches the external setup tool with it after confirmation.
    ''' </summary>
    Private Sub jtc(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전자대행가입.Click, ctm전자대행수정.Click, ctm전자대행탈퇴.Click, ctm국세청전송조회.Click
        'sender는 MENU 컨트롤이다.
        Dim i_gid, top As Integer
        Dim s업체인터넷주소, s사업자번호, s대표자, s메뉴명 As String
        top = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub
        i_gid = FpS.Cells(top, jrw.pos("게시자번호", True, True)).Value
        Dim i_gcd As Integer
        i_gcd = FpS.Cells(top, jrw.pos("거래처코드", True, True)).Value
        ' A zero 게시자번호 marks a row not enrolled in the transmission system, so nothing is
        ' launched.
        If i_gid = 0 Then util.SIGN("전송체계가입자가 아닙니다.", 2, "", True, False, True) : Exit Sub
        s업체인터넷주소 = FpS.Cells(top, jrw.pos("업체인터넷주소", True, True)).Text

        Dim s인증 As String
        Dim s메시지 As String
        Dim second상호 As String
        Dim second대표자 As String
        Dim second사업자번호 As String
        Dim second인터넷주소 As String
        ' Name and second business number come from the row's 업체인터넷주소 through util.SUBS at
        ' positions 1 and 3.
        second상호 = util.SUBS(s업체인터넷주소, 1, 1)
        second사업자번호 = util.SUBS(s업체인터넷주소, 3, 1)
        ' Representative and internet address for the poster id are read from client records, not
        ' from the grid row.
        second대표자 = DBUtil.GuraeRead("대표자", i_gid, False, False)
        second인터넷주소 = DBUtil.GuraeRead("업체인터넷주소", i_gid, False, False)

        ' Only signup lets staff correct the business number first; the other commands use the
        ' grid value as shown.
        Select Case sender.Name
            Case "ctm전자대행가입", "ctm회계사가입"
                s사업자번호 = jtb(top)
            Case Else
                s사업자번호 = FpS.Cells(top, jrw.pos("사업자번호", True, True)).Text
        End Select
        s대표자 = FpS.Cells(top, jrw.pos("대표자", True, True)).Text
        s인증 = "Y"
        ' A blank business number, whether from the grid or the prompt, stops before any tool is
        ' launched.
        If s사업자번호.Trim = "" Then util.SIGN("", 2, "", True, False, True) : Exit Sub

        Select Case sender.Name
            Case "ctm전자대행가입"
                s메뉴명 = "전자대행가입"
                ' The answer sets the certificate flag carried in the argument string.
                If MsgBox("", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                    s인증 = "Y"
                Else
                    s인증 = "N"
                End If

            Case "ctm전자대행수정"
                s메뉴명 = "전자대행수정"
                s메시지 = "http://www.service-desk.example/site/first.asp?scd=" & s메뉴명 & "," & i_gid & "," & s사업자번호 & "," & _
                          s대표자 & "," & second인터넷주소 & "," & s인증 & "," & second사업자번호
                ' Edit launches the tool once here with the current values, then again after the
                ' confirmation below with the refreshed second number.
                Process.Start(config.기본폴더 & "\지원도구\공인인증\인터넷설정.exe", s메시지)
                util.SIGN("프로그램을 실행합니다.", 5, "", True, False, True)
                Dim edit_second_scdtable As DataTable
                ' A registration row must exist for the client code, since Rows(0) is read
                ' directly.
                edit_second_scdtable = UtilWebService.QryHome("select * from TBSITE_REGBIZ where rbiz_site_code = " & i_gcd, True)

                s업체인터넷주소 = util.NullToStr(edit_second_scdtable.Rows(0).Item("rbiz_attach1")).Trim
                ' The second business number is replaced by the one taken from that row's
                ' rbiz_attach1.
                second사업자번호 = util.SUBS(s업체인터넷주소, 3, 1)

                s메뉴명 = "전자대행수정"
                If MsgBox("", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                    s인증 = "Y"
                Else
                    s인증 = "N"
                End If
            ' Withdrawal follows the same launch-then-refresh sequence as edit but leaves the
            ' certificate flag at Y.
            Case "ctm전자대행탈퇴"
                s메뉴명 = "전자대행탈퇴"
                s메시지 = "http://www.service-desk.example/site/first.asp?scd=" & s메뉴명 & "," & i_gid & "," & s사업자번호 & "," & _
                          s대표자 & "," & second인터넷주소 & "," & s인증 & "," & second사업자번호
                Process.Start(config.기본폴더 & "\지원도구\공인인증\인터넷설정.exe", s메시지)
                util.SIGN("프로그램을 실행합니다.", 5, "", True, False, True)
                Dim exit_second_scdtable As DataTable
                exit_second_scdtable = UtilWebService.QryHome("select * from TBSITE_REGBIZ where rbiz_site_code = " & i_gcd, True)
                s업체인터넷주소 = util.NullToStr(exit_second_scdtable.Rows(0).Item("rbiz_attach1")).Trim
                second사업자번호 = util.SUBS(s업체인터넷주소, 3, 1)

                s메뉴명 = "전자대행탈퇴"
            Case "ctm국세청전송조회"
                ' The query command sends an empty menu name and only the ids and numbers.
                s메뉴명 = ""
        End Select

        ' The argument is rebuilt after the branches so it carries any corrected business number
        ' and refreshed second number.
        s메시지 = "http://www.service-desk.example/site/first.asp?scd=" & s메뉴명 & "," & i_gid & "," & s사업자번호 & "," & _
                  s대표자 & "," & second인터넷주소 & "," & s인증 & "," & second사업자번호

        Dim s = second대표자 & vbCrLf & second인터넷주소 & "                " & s사업자번호 & vbCrLf & s메시지
        If MsgBox(s, MsgBoxStyle.YesNo, sender.Text) = MsgBoxResult.Yes Then
            Process.Start(config.기본폴더 & "\지원도구\공인인증\인터넷설정.exe", s메시지)
            util.SIGN("프로그램을 실행합니다.", 5, "", True, False, True)

            jsd("")
        End If
    End Sub

    '1년연장
    Private Sub jtd(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt1년연장.Click
        ' Extends the selected client's 고용만기 by one year, saves it with a change stamp, then
        ' inserts a ledger row describing the extension into the current year's expense table.
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim i_gcd As Integer
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim cb As System.Data.OleDb.OleDbCommandBuilder

        Dim top As Integer
        top = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        Dim _거래처상호, _사업자번호, _원격업소, _원격사번 As String
        _거래처상호 = FpS.Cells(top, jrw.pos("상호", True, True)).Text
        _사업자번호 = FpS.Cells(top, jrw.pos("사업자번호", True, True)).Text
        _원격업소 = FpS.Cells(top, jrw.pos("원격업소", True, True)).Text
        _원격사번 = FpS.Cells(top, jrw.pos("원격사번", True, True)).Text
        i_gcd = FpS.Cells(top, jrw.pos("거래처코드", True, True)).Text

        jrg = FpS.Cells(top, jrw.pos("고용만기", True, True)).Text
        ' Parses the stored expiry, adds one year and formats it back; AddYears turns a 29
        ' February expiry into 28 February of a non-leap year.
        jrg = util.DTOC4(util.CTOD(jrg).AddYears(1), False)
        ' Declining leaves both tables untouched.
        If MsgBox("1년 연장하시겠습니까?" & jrg, MsgBoxStyle.YesNo, _거래처상호) = MsgBoxResult.No Then Exit Sub

        Dim strSql = "SELECT Top 1 * FROM 거래처 WHERE 거래처코드=" & i_gcd

        Dim conn As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
        da = New System.Data.OleDb.OleDbDataAdapter(strSql, conn)
        cb = New System.Data.OleDb.OleDbCommandBuilder(da)

        Dim dt As System.Data.DataTable
        dt = New System.Data.DataTable
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                .Item("고용만기") = jrg
                .Item("거래처신상변경") = config.xJIGWON명 & "에서 변경 " & Format(config.x가상시계, "yyyy.MM.dd")
            End With
            ' The ledger entry is written only when the client row existed and was updated.
            da.Update(dt)

            ' The ledger uses a different connection string and must be opened explicitly, because
            ' a command, unlike a data adapter, needs an open connection.
            Dim ConnHost = New OleDb.OleDbConnection(config.ConnStr)
            Dim tsh = New TIOSHEET
            Dim t_sb As Integer
            ConnHost.Open()
            ' Fetches a new serial number for the server date; it becomes the entry's @sb.
            t_sb = tsh.F신규번호(ConnHost, util.DTOC(config.x서버시계, False, 0), "", "", True)
            tsh.Dispose()

            ' OLE DB binds ? placeholders by position, not name, so the order parameters are added
            ' must match the column order Fld_Cols returns.
            cmd = ConnHost.CreateCommand
            cmd.Parameters.Add("@sb", OleDb.OleDbType.Integer)
            cmd.Parameters.Add("@gid", OleDb.OleDbType.Integer)
            cmd.Parameters.Add("@perf_date", OleDb.OleDbType.VarChar, 8)
            cmd.Parameters.Add("@cost_div", Data.OleDb.OleDbType.Integer)  '과목구분   
            cmd.Parameters.Add("@item_code", Data.OleDb.OleDbType.Integer)  '과목코드
            cmd.Parameters.Add("@perform", Data.OleDb.OleDbType.Integer)  '고정비
            cmd.Parameters.Add("@perf_detl", Data.OleDb.OleDbType.VarChar, 255)
            cmd.Parameters.Add("@s_amount", Data.OleDb.OleDbType.Decimal)  '린금액
            cmd.Parameters.Add("@v_amount", Data.OleDb.OleDbType.Decimal)  '세액
            cmd.Parameters.Add("@t_amount", Data.OleDb.OleDbType.Decimal)  '합계
            cmd.Parameters.Add("@pnamt", Data.OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("@s_div", Data.OleDb.OleDbType.Integer)
            cmd.Parameters.Add("@senddate", Data.OleDb.OleDbType.Integer)
            cmd.Parameters.Add("@ikey", Data.OleDb.OleDbType.Decimal)
            cmd.Parameters.Add("@jobdate", Data.OleDb.OleDbType.VarChar, 255)
            cmd.Parameters.Add("@dlvr_st", Data.OleDb.OleDbType.Integer)

            cmd.Parameters("@sb").Value = t_sb
            cmd.Parameters("@gid").Value = 0
            cmd.Parameters("@perf_date").Value = util.DTOC(config.x서버시계, False, 0)
            cmd.Parameters("@cost_div").Value = 205
            cmd.Parameters("@item_code").Value = p거래처코드
            cmd.Parameters("@perform").Value = 32
            ' Description joins business number, remote store, the new expiry and the remote staff
            ' number.
            cmd.Parameters("@perf_detl").Value = _사업자번호 & "원격:" & _원격업소 & "/ " & jrg & " 까지 연장" & _원격사번
            cmd.Parameters("@s_amount").Value = 0
            cmd.Parameters("@v_amount").Value = 1
            cmd.Parameters("@t_amount").Value = 0
            cmd.Parameters("@pnamt").Value = 0
            cmd.Parameters("@s_div").Value = config.cfg영업고정코드
            cmd.Parameters("@senddate").Value = 0

            cmd.Parameters("@ikey").Value = 0
            cmd.Parameters("@jobdate").Value = util.TimeStamp()

            cmd.Parameters("@dlvr_st").Value = 0
            ' The server year is built into the table name through util.cYY, so the entry goes to
            ' that year's _expd table; util.REPL("?,", 15) plus the final ? must give exactly the
            ' 16 placeholders for the 16 parameters.
            cmd.CommandText = "insert into Y" & util.cYY(config.x서버시계.Year) & "_expd ( " & Fld_Cols("Y" & util.cYY(config.x서버시계.Year) & "_expd") & ")  " & _
                          "values ( " & util.REPL("?,", 15) & " ?)"
            Try
                cmd.ExecuteNonQuery()
            Catch exp As Exception
                ' A failed insert is only reported; the expiry saved above stays changed.
                MsgBox(exp.Message + "입력에 문제가 있습니다.")
            Finally
                ConnHost.Dispose()
            End Try

            ' Flag tells the client service list to reload its data.
            config.x서비스_거래처REFRESH = True
            jsd("")
        End If
    End Sub
End Class
