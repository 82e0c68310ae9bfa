Imports System.Data.OleDb

Partial Public Class SetupWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks for an existing license row and files a request row when none is found. The lookup
    ''' runs outside any Try, so a failure to reach the host propagates to the caller. Only the
    ''' insert step is caught and reported.
    ''' </summary>
    Private Sub ASP인증()
        '20111103 설치시 사업번호 인증 확인
        사업번호added = tb사업번호1.Text.Trim & "-" & tb사업번호2.Text.Trim & "-" & tb사업번호3.Text.Trim
        전화번호added = cb개인.Text.Trim & "-" & tb사업번호2.Text.Trim & "-" & tb사업번호3.Text.Trim

        Dim connstr As OleDbConnection
        Dim dataadapter As OleDbDataAdapter
        Dim datacommand As OleDbCommandBuilder
        Dim dataSet As DataTable
        '== 경영박사1 서버에서 라이선스 발급후 경영박사2 설치 ==============================================================================================
        connstr = New OleDbConnection(Config.HostConnStr)
        Dim kk As String = ""
        Dim saup값 As String = ""
        ' Both branches use the same query text; only the value bound to saup differs. In any
        ' other mode kk stays empty.
        If which제품2_1 = "사업자번호" Then
            ' Matches the newest row for this number and mac whose ddate2 is not before the
            ' formatted date and is not the cancellation marker. Only whether a row exists is
            ' used.
            kk = "select top 1 autokey from drnokey where saup = ? and mac = ? and ddate2 >= ? and ddate2 <> '승인취소' order by autokey desc"
            saup값 = 사업번호added
        ElseIf which제품2_1 = "개인" Then
            kk = "select top 1 autokey from drnokey where saup = ? and mac = ? and ddate2 >= ? and ddate2 <> '승인취소' order by autokey desc"
            saup값 = 전화번호added
        End If

        dataadapter = New OleDbDataAdapter(kk, connstr)
        ' OLE DB binds ? markers by position, not by name, so these three calls must stay in the
        ' order saup, mac, ddate2.
        dataadapter.SelectCommand.Parameters.AddWithValue("saup", saup값)
        dataadapter.SelectCommand.Parameters.AddWithValue("mac", If(xCPU, ""))
        dataadapter.SelectCommand.Parameters.AddWithValue("ddate2", util.DTOC4(x가상시계))
        datacommand = New OleDbCommandBuilder(dataadapter)
        dataSet = New DataTable
        dataadapter.Fill(dataSet)
        If dataSet.Rows.Count = 0 Then
            Try
                '== 경영박사1 서버에서 라이선스 발급후 경영박사2 설치 ==========================================================================================
                dataadapter = New OleDbDataAdapter("select top 1 * from drnokey", connstr)
                ' The command builder derives the INSERT that Update needs from this SELECT.
                datacommand = New OleDbCommandBuilder(dataadapter)
                dataSet = New DataTable
                dataadapter.Fill(dataSet)
                Dim dataRowTemp As DataRow
                dataRowTemp = dataSet.NewRow()
                ' Columns with no real value yet are given a single space rather than left unset.
                dataRowTemp("keycheck") = " "
                dataRowTemp("keycheck2") = " "
                dataRowTemp("keycheck3") = " "
                dataRowTemp("jigwon") = " "
                dataRowTemp("cpu") = " "
                dataRowTemp("ddate") = util.DTOC4(x가상시계)
                dataRowTemp("ddate2") = " "
                dataRowTemp("recent") = util.CTOD("2009.02.10")
                dataRowTemp("mac") = xCPU
                dataRowTemp("prod") = "A"
                dataRowTemp("users") = 1
                dataRowTemp("company") = tb상호.Text
                dataRowTemp("tel") = " "
                ' The same mode test as the lookup, so the request row carries the number that was
                ' searched for.
                If which제품2_1 = "사업자번호" Then
                    dataRowTemp("saup") = 사업번호added
                ElseIf which제품2_1 = "개인" Then
                    dataRowTemp("saup") = 전화번호added
                End If
                dataSet.Rows.Add(dataRowTemp)
                ' Any failure here, from connecting or from the insert, is caught below and
                ' reported only as a failure message; nothing is rethrown.
                dataadapter.Update(dataSet)
                MsgBox("ASP인증신청 성공.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
            Catch ex As Exception
                MsgBox("ASP인증신청 실패", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each of the three buttons has a hover/leave pair: hover sets a pale fill and border, and
    ''' leave restores white and silver.
    ''' </summary>
    Private Sub btn경영박사설치_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn경영박사설치.MouseHover
        btn경영박사설치.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        btn경영박사설치.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(219, Byte), Integer))
    End Sub
    Private Sub btnCloudServer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloudServer.MouseHover
        btnCloudServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        btnCloudServer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(219, Byte), Integer))
    End Sub
    Private Sub btnDemo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDemo.MouseHover
        btnDemo.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        btnDemo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(219, Byte), Integer))
    End Sub
    ''' <summary>
    ''' Undoes the hover colours. The two handlers must agree, or a button keeps its highlight after
    ''' the pointer leaves.
    ''' </summary>
    Private Sub btn경영박사설치_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn경영박사설치.MouseLeave
        btn경영박사설치.BackColor = System.Drawing.Color.White
        btn경영박사설치.FlatAppearance.BorderColor = System.Drawing.Color.Silver
    End Sub
    Private Sub btnCloudServer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloudServer.MouseLeave
        btnCloudServer.BackColor = System.Drawing.Color.White
        btnCloudServer.FlatAppearance.BorderColor = System.Drawing.Color.Silver
    End Sub
    Private Sub btnDemo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDemo.MouseLeave
        btnDemo.BackColor = System.Drawing.Color.White
        btnDemo.FlatAppearance.BorderColor = System.Drawing.Color.Silver
    End Sub
    Private Sub rdMDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdMDB.CheckedChanged
        If rdMDB.Checked Then whichDB = "MDB"

    End Sub

    Private Sub rdMSSQL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdMSSQL.CheckedChanged
        If rdMSSQL.Checked Then whichDB = "MS-SQL"

    End Sub

    ''' <summary>
    ''' After a Yes, clears the three product radios, switches which제품2 to the key-lock path and
    ''' jumps straight to wizard page index 4.
    ''' </summary>
    Private Sub llb키락전환_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llb키락전환.LinkClicked
        Dim Response = MessageBox.Show("USB 키락인증(구방식) 페이지로 이동하시겠습니까?", "경영박사 설치 프로그램", MessageBoxButtons.YesNo)
        If Response = System.Windows.Forms.DialogResult.Yes Then
            rd2007.Checked = False
            rd서버.Checked = False
            rd라이트.Checked = False
            which제품2 = "키락인증"
            is전환clicked = True
            If is전환clicked = False Then stack1.Push(1)
            WizardControl1.SelectedPageIndex = 4
        End If
    End Sub

    ''' <summary>
    ''' Clears the product radios and returns to page index 2 without changing which제품2.
    ''' </summary>
    Private Sub llb제품전환_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llb제품전환.LinkClicked
        Dim Response = MessageBox.Show("제품인증 페이지로 이동하시겠습니까?", "경영박사 설치 프로그램", MessageBoxButtons.YesNo)
        If Response = System.Windows.Forms.DialogResult.Yes Then
            rd2007.Checked = False
            rd서버.Checked = False
            rd라이트.Checked = False
            WizardControl1.SelectedPageIndex = 2
        End If
    End Sub

    ''' <summary>
    ''' Entering business-number mode clears the three boxes and caps them at 3, 2 and 5 characters.
    ''' These are the same lengths at which the TextChanged handlers advance focus.
    ''' </summary>
    Private Sub rb사업번호_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb사업번호.CheckedChanged
        If rb사업번호.Checked Then
            which제품2_1 = "사업자번호"
            tb사업번호1.Text = ""
            tb사업번호2.Text = ""
            tb사업번호3.Text = ""
            tb사업번호1.MaxLength = 3
            tb사업번호2.MaxLength = 2
            tb사업번호3.MaxLength = 5
        End If
    End Sub

    ''' <summary>
    ''' Picks the install folder and always ends it with a backslash: "C:\App" becomes "C:\App\",
    ''' while "C:\" is kept as is. The MDB folder is reset to match, so choose the MDB folder
    ''' afterwards to keep it separate.
    ''' </summary>
    Private Sub bt백업폴더_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt백업폴더.Click
        If dlg설치폴더.ShowDialog = DialogResult.OK Then
            If util.drRIGHT(dlg설치폴더.SelectedPath, 1) = "\" Then
                lb설치폴더.Text = dlg설치폴더.SelectedPath
            Else
                lb설치폴더.Text = dlg설치폴더.SelectedPath & "\"
            End If

            ' Done after the normalisation so the MDB folder also ends with a backslash.
            lbMDB폴더.Text = lb설치폴더.Text
        End If
    End Sub

    ''' <summary>
    ''' Same backslash rule as the install folder. F커넥션 appends "DR.mdb" directly to this text, so a
    ''' folder without the trailing separator would yield a wrong path.
    ''' </summary>
    Private Sub btMDB폴더_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMDB폴더.Click
        If dlgMDB폴더.ShowDialog = DialogResult.OK Then
            If util.drRIGHT(dlgMDB폴더.SelectedPath, 1) = "\" Then
                lbMDB폴더.Text = dlgMDB폴더.SelectedPath
            Else
                lbMDB폴더.Text = dlgMDB폴더.SelectedPath & "\"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 clears the data source and shows it in plain text. Every other index masks it with
    ''' '*', and indexes 1 to 10 also fill in a preset host. An index above 10 masks the box but
    ''' keeps its text.
    ''' </summary>
    Private Sub cb클라우드_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb클라우드.SelectedIndexChanged
        If cb클라우드.SelectedIndex = 0 Then
            tb데이타소스.Text = ""
            tb데이타소스.PasswordChar = ControlChars.NullChar
        Else
            tb데이타소스.PasswordChar = "*"c
        End If
        Select Case cb클라우드.SelectedIndex
            Case 1
                tb데이타소스.Text = "DB1.DBHOST.example,1632"
            Case 2
                tb데이타소스.Text = "DB2.DBHOST.example,1632"
            Case 3
                tb데이타소스.Text = "DB3.DBHOST.example,1632"
            Case 4
                tb데이타소스.Text = "DB4.DBHOST.example,1632"
            Case 5
                tb데이타소스.Text = "DB5.DBHOST.example"
            Case 6
                tb데이타소스.Text = "DB6.DBHOST.example"
            Case 7
                tb데이타소스.Text = "DB7.DBHOST.example"
            Case 8
                tb데이타소스.Text = "DB8.DBHOST.example"
            Case 9
                tb데이타소스.Text = "DB9.DBHOST.example"
            Case 10
                tb데이타소스.Text = "DB10.DBHOST.example"
        End Select

        ' Rebuilds the connection strings at once, so Config.ConnStr follows the newly chosen
        ' source.
        F커넥션()
    End Sub

    ''' <summary>
    ''' Returns True only if a connection on Config.ConnStr opens, either directly or after creating
    ''' the missing database. With is메시지 False, failures return False silently and no creation is
    ''' offered. The missing-input message is shown regardless.
    ''' </summary>
    Public Function F서버테스트(Optional ByVal is메시지 As Boolean = True) As Boolean
        '== 입력확인 ==============================================================================================
        If tb데이타소스.Text.Trim() = "" Or tb데이타베이스.Text.Trim() = "" Or tb아이디.Text.Trim() = "" Or tb패스워드.Text.Trim() = "" Then
            is서버오류 = True
            MsgBox("모든 항목을 입력하세요.", MsgBoxStyle.Critical, "경영박사 설치 프로그램 - 입력오류")
            Return False : Exit Function
        End If

        Cursor = Cursors.WaitCursor
        ' Refreshes Config.ConnStr from the current fields. If rdMDB is checked, the test opens
        ' the Jet file instead of a server.
        F커넥션()

        Dim conn As OleDbConnection = New OleDbConnection(Config.ConnStr)
        Try
            conn.Open()       'SQL서버에 연결.
        Catch ex As Exception
            Dim is생성 As Boolean = False
            Cursor = Cursors.Arrow
            If is메시지 Then
                MsgBox(ex.Message, MsgBoxStyle.Critical, "경영박사 설치 프로그램 - 서버 테스트 실패")
                ' Creation is offered only when the exception message contains this exact text, so
                ' it depends on the server reporting that error in this wording.
                If is클라이언트 = False AndAlso util.drAT("로그인에서 요청한 데이터베이스", ex.Message, False) > 0 Then
                    If MsgBox("SQL서버에 " & tb데이타베이스.Text & "이 없습니다." & vbNewLine & tb데이타베이스.Text & "를 생성 하시겠습니까?.", MsgBoxStyle.YesNo, "경영박사 설치 프로그램 - 서버 테스트 실패") = MsgBoxResult.Yes Then
                        Dim cmd As New OleDbCommand
                        Dim Query As String
                        Dim conn221 As OleDbConnection = Nothing
                        Try
                            ' Swaps the ";database=name;" segment of SQLOLEconnSTR for ";Initial
                            ' Catalog=master;", since the missing database cannot be the login
                            ' target. Example: ";database=ACC;uid=u" becomes ";Initial
                            ' Catalog=master;uid=u".
                            Dim DBconn As String = util.STRT(SQLOLEconnSTR, ";database=" & tb데이타베이스.Text & ";", ";Initial Catalog=master;")

                            conn221 = New OleDbConnection(DBconn)
                            conn221.Open()

                            ' The name is written into a string literal with single quotes doubled
                            ' and into a quoted identifier with double quotes doubled. IF NOT
                            ' EXISTS makes the batch do nothing when the database already exists.
                            Dim 쿼리22 As String = "DECLARE @DB_NAME VARCHAR(20) " & vbNewLine & _
            "SET @DB_NAME='" & tb데이타베이스.Text.ToString().Replace("'", "''") & "' " & vbNewLine & _
            "IF NOT EXISTS(SELECT NAME FROM SYS.SYSDATABASES WHERE NAME=@DB_NAME) " & vbNewLine & _
            "BEGIN " & vbNewLine & _
            " CREATE DATABASE """ & tb데이타베이스.Text.ToString().Replace("""", """""") & """ " & vbNewLine & _
            "END "

                            Query = 쿼리22

                            ' Allows 120 seconds, above the 30-second OleDbCommand default, since
                            ' CREATE DATABASE can take longer.
                            cmd.CommandTimeout = 120
                            cmd.CommandType = CommandType.Text
                            cmd.CommandText = Query
                            cmd.Connection = conn221
                            cmd.ExecuteNonQuery()
                            cmd.Dispose()
                            conn221.Close()
                            conn221.Dispose()
                            ' Retries the original connection now that the database should exist.
                            ' A failure here lands in the inner Catch and returns False.
                            conn.Open()       'SQL서버에 연결.
                            is생성 = True
                        Catch ex2 As Exception
                            cmd.Dispose()
                            If conn221 IsNot Nothing Then conn221.Dispose()
                            MsgBox("쿼리 실행 작업 에러발생" & vbNewLine & ex2.ToString, MsgBoxStyle.OkOnly)
                            is서버오류 = True
                            Return False : Exit Function
                        End Try
                    End If
                End If
            End If

            ' Reached without a database being created when the user declined, messages were off,
            ' is클라이언트 was set, or the message text did not match. All of these count as a failed
            ' test.
            If Not is생성 Then
                is서버오류 = True
                Return False : Exit Function
            End If
        End Try
        ' The test connection is closed on success; nothing stays open after the check.
        conn.Close()

        Cursor = Cursors.Arrow
        If is메시지 Then MsgBox("서버 정상 작동중입니다.", MsgBoxStyle.Information, "경영박사 설치 프로그램 - 서버 테스트")

        Return True
    End Function

    ''' <summary>
    ''' Builds the Jet string from the MDB folder plus "DR.mdb", e.g. "C:\App\" gives Data
    ''' Source=C:\App\DR.mdb. When SQL Server is chosen, it assembles the SQL strings from the text
    ''' boxes instead, and writes the selected one to Config.ConnStr.
    ''' </summary>
    Private Sub F커넥션()
        MDBConnStr임시 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & lbMDB폴더.Text.ToString & "DR.mdb"

        If rdMDB.Checked Then
            Config.ConnStr = MDBConnStr임시
        Else
            Dim 아이디 As String = tb아이디.Text
            Dim 패스워드 As String = tb패스워드.Text

            ' For six of the preset hosts, the login gets a per-host "@" suffix and the password a
            ' fixed addition before the strings are built. The host is compared in upper case, so
            ' letter case in the box does not matter.
            If tb데이타소스.Text.ToUpper = "DB5.DBHOST.EXAMPLE" Then
                아이디 = 아이디 + "@dbserver01"
                패스워드 = 패스워드 + "<DB_PASSWORD_SUFFIX>"
            ElseIf tb데이타소스.Text.ToUpper = "DB6.DBHOST.EXAMPLE" Then
                아이디 = 아이디 + "@dbserver02"
                패스워드 = 패스워드 + "<DB_PASSWORD_SUFFIX>"
            ElseIf tb데이타소스.Text.ToUpper = "DB7.DBHOST.EXAMPLE" Then
                아이디 = 아이디 + "@dbserver03"
                패스워드 = 패스워드 + "<DB_PASSWORD_SUFFIX>"
            ElseIf tb데이타소스.Text.ToUpper = "DB8.DBHOST.EXAMPLE" Then
                아이디 = 아이디 + "@dbserver04"
                패스워드 = 패스워드 + "<DB_PASSWORD_SUFFIX>"
            ElseIf tb데이타소스.Text.ToUpper = "DB9.DBHOST.EXAMPLE" Then
                아이디 = 아이디 + "@dbserver05"
                패스워드 = 패스워드 + "<DB_PASSWORD_SUFFIX>"
            ElseIf tb데이타소스.Text.ToUpper = "DB10.DBHOST.EXAMPLE" Then
                아이디 = 아이디 + "@dbserver06"
                패스워드 = 패스워드 + "<DB_PASSWORD_SUFFIX>"
            End If

            ' The same settings without a Provider. Only SQLOLEconnSTR becomes Config.ConnStr;
            ' both use a 15-second connect timeout.
            SQLconnStr = "Connect Timeout=15;Data Source=" & tb데이타소스.Text & ";database=" & tb데이타베이스.Text & ";uid=" & 아이디 & ";pwd=" & 패스워드
            SQLOLEconnSTR = "Provider=SQLOLEDB;Connect Timeout=15;Data Source=" & tb데이타소스.Text & ";database=" & tb데이타베이스.Text & ";uid=" & 아이디 & ";pwd=" & 패스워드 & ""
            Config.ConnStr = SQLOLEconnSTR
        End If


    End Sub

    ''' <summary>
    ''' rdLite, rdErp and rdServer each copy their own caption into which데모 when checked, so the
    ''' stored value follows the radio Text.
    ''' </summary>
    Private Sub rdLite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdLite.CheckedChanged
        If rdLite.Checked Then
            which데모 = rdLite.Text
        End If
    End Sub

    Private Sub rdErp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdErp.CheckedChanged
        If rdErp.Checked Then
            which데모 = rdErp.Text
        End If
    End Sub

    Private Sub rdServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdServer.CheckedChanged
        If rdServer.Checked Then
            which데모 = rdServer.Text
        End If
    End Sub

    ''' <summary>
    ''' Opens a new modeless help window on every click.
    ''' </summary>
    Private Sub bt제품번호도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제품번호도움말.Click
        Dim win As New SerialNumberHelp
        win.Show()
    End Sub

    ''' <summary>
    ''' The product number is typed as three 4-character parts. Filling a part moves focus to the
    ''' next one, and emptying part 2 or 3 moves focus back.
    ''' </summary>
    Private Sub tb제품번호1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb제품번호1.TextChanged
        If tb제품번호1.TextLength = 4 Then
            tb제품번호2.Focus()
            tb제품번호2.SelectAll()
        End If
    End Sub

    Private Sub tb제품번호2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb제품번호2.TextChanged
        If tb제품번호2.TextLength = 4 Then
            tb제품번호3.Focus()
            tb제품번호3.SelectAll()
        End If
        If tb제품번호2.TextLength = 0 Then
            tb제품번호1.Focus()
        End If
    End Sub

    Private Sub tb제품번호3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb제품번호3.TextChanged
        If tb제품번호3.TextLength = 4 Then
            ' In 개인 mode focus skips tb사업번호1, because the first part of the phone number comes
            ' from cb개인.
            If which제품2_1 = "사업자번호" Then
                tb사업번호1.Focus()
                tb사업번호1.SelectAll()
            ElseIf which제품2_1 = "개인" Then
                tb사업번호2.Focus()
                tb사업번호2.SelectAll()
            End If
        End If
        If tb제품번호3.TextLength = 0 Then
            tb제품번호2.Focus()
        End If
    End Sub

    Private Sub tb사업번호1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb사업번호1.TextChanged
        If tb사업번호1.TextLength = 3 Then
            tb사업번호2.Focus()
            tb사업번호2.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The middle box is full at 2 characters for a business number and at 4 for a phone number. An
    ''' unset mode never advances.
    ''' </summary>
    Private Sub tb사업번호2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb사업번호2.TextChanged
        If which제품2_1 = "사업자번호" Then
            If tb사업번호2.TextLength = 2 Then
                tb사업번호3.Focus()
                tb사업번호3.SelectAll()
            End If
        ElseIf which제품2_1 = "개인" Then
            If tb사업번호2.TextLength = 4 Then
                tb사업번호3.Focus()
                tb사업번호3.SelectAll()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The last box is full at 5 characters for a business number and at 4 for a phone number;
    ''' either way focus then moves to the company name.
    ''' </summary>
    Private Sub tb사업번호3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb사업번호3.TextChanged
        If which제품2_1 = "사업자번호" Then
            If tb사업번호3.TextLength = 5 Then
                tb상호.Focus()
                tb상호.SelectAll()
            End If
        ElseIf which제품2_1 = "개인" Then

            If tb사업번호3.TextLength = 4 Then
                tb상호.Focus()
                tb상호.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking any segment selects its whole text, so typing replaces the segment instead of
    ''' inserting into it.
    ''' </summary>
    Private Sub tb제품번호1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb제품번호1.Click
        tb제품번호1.SelectAll()
    End Sub

    Private Sub tb제품번호2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb제품번호2.Click
        tb제품번호2.SelectAll()
    End Sub

    Private Sub tb제품번호3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb제품번호3.Click
        tb제품번호3.SelectAll()
    End Sub

    Private Sub tb사업번호1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb사업번호1.Click
        tb사업번호1.SelectAll()
    End Sub

    Private Sub tb사업번호2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb사업번호2.Click
        tb사업번호2.SelectAll()
    End Sub

    Private Sub tb사업번호3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb사업번호3.Click
        tb사업번호3.SelectAll()
    End Sub

    Private Sub tb상호_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb상호.Click
        tb상호.SelectAll()
    End Sub

    ''' <summary>
    ''' The cloud option uses the SQL Server connection path, the same as rdMSSQL.
    ''' </summary>
    Private Sub rdCloudServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdCloudServer.CheckedChanged
        If rdCloudServer.Checked Then
            whichDB = "MS-SQL"
        End If
    End Sub
End Class
