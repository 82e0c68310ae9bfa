''' <summary>
''' A licensing dialog that offers two routes: an emergency key typed by the user and checked
''' locally, or a 12-digit product number checked against a server database through OleDb. The
''' caller sets is정품인증요청 before showing the form. When it is set, Load locks the first two tabs and
''' the third tab's button runs F정품인증; otherwise that button runs F제품번호인증. A matching emergency key
''' fills c제품명 and n유저수 and closes the form with OK. A successful product-number route shows a
''' message and then ends the whole process with End.
''' </summary>
Public Class ddateSOS
    'readonly property 으로 할려면 강제로 호출자의 인터페이스를 통해서만 가능하도록 해야 한다.
    Public is정품인증요청 As Boolean
    ''' <summary>
    ''' Set, with n유저수, only when the emergency key matches, and read by the caller after an OK
    ''' result; the server routes overwrite n유저수 from SVCUSER but then end the process.
    ''' </summary>
    Public c제품명 As String = ""
    Public n유저수 As Integer

    Private tbCRMCHK As String = ""

    ''' <summary>
    ''' Set only after the emergency key matches, so that the Close call that follows passes
    ''' FormClosing without the confirmation prompt.
    ''' </summary>
    Private IsConformClosing As Boolean = False

    Private Sub ddateSOS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.IsConformClosing Then
            DialogResult = DialogResult.OK
            Exit Sub
        End If

        '유저가 종료 요청시 종료 확인 필요
        If MsgBox("지금 종료 하기 전에 정품인증 했는지 확인하셨습니까?", MsgBoxStyle.YesNo, "프로그램 종료 확인") = MsgBoxResult.Yes Then
            ' Answering Yes ends the whole application rather than just the form, so the Cancel
            ' result never reaches the caller.
            DialogResult = DialogResult.Cancel
            End
        Else
            ' Answering No cancels the close and leaves the dialog open.
            e.Cancel = True
        End If
    End Sub

    Private Sub ddateSOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The request number shown to the user is built from drRIGHT(xMacAddrSort, 2) in upper
        ' case, followed by svCOMPVTSN.
        lb인증요청번호.Text = drRIGHT(xMacAddrSort, 2).ToUpper & svCOMPVTSN

        If is정품인증요청 Then
            ' Index 2 is the third tab, which holds the product-number boxes and the button that
            ' here runs F정품인증.
            TabControl1.SelectedIndex = 2

            TabPage1.Enabled = False
            TabPage2.Enabled = False

            TabPage3.Text = "정품인증 실시(인터넷연결되어있으면 클릭)"
            btPC이전설치.Text = "실시"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt긴급인증실시.Click
        '7일내로 도래시 인증신청할 동의서 출력
        If DEV Then
            ' In DEV the emergency button does nothing at all.
            Exit Sub
        End If

        If tb인증키.Text.Trim = "" Then
            MsgBox("인증키를 입력하세요.", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        '임시인증번호 긴급으로 받는다.
        Dim x긴급인증키 As String = F암호걸기(drRIGHT(svCOMPNO, 2) + SUBS(DTOC(Today, True, 0), 2, 5) + xMacAddrSort, False)

        ' The expected key is computed from svCOMPNO, today's date and xMacAddrSort, so it differs
        ' per machine and per day. Zeros are removed, then drLEFT 5 and drRIGHT 3 give the 8
        ' characters compared by F암호유사비교.
        x긴급인증키 = STRT(x긴급인증키, "0", "")
        x긴급인증키 = drLEFT(x긴급인증키, 5) + drRIGHT(x긴급인증키, 3)

        '인증키 비교
        If F암호유사비교(x긴급인증키, tb인증키.Text, 8) Then
            ' Records today's date as the day the emergency activation was used.
            x긴급인증가동일자 = DTOC(Today, False, 0)
            IsConformClosing = True
            c제품명 = drLEFT(svCOMPPROD, 1)
            ' The user count comes from part of svCOMPPROD and is clamped to 1..5 by the two lines
            ' below: 0 becomes 1, 9 becomes 5, and 3 stays 3.
            n유저수 = CInt(drVAL(SUBS(svCOMPPROD, 2, 3), True))
            n유저수 = IntIF((n유저수 < 1), 1, n유저수)
            n유저수 = IntIF((n유저수 > 5), 5, n유저수)

            ' Only G, P, M and S are kept; any other first character, including none, becomes G.
            Select Case c제품명
                Case "G"
                Case "P"
                Case "M"
                Case "S"
                Case Else
                    c제품명 = "G"
            End Select

            DialogResult = DialogResult.OK
            Me.Close()
        Else
            MsgBox("임시인증키가 틀립니다." & vbCrLf & "다시 입력하세요.", MsgBoxStyle.Information, "")
            Exit Sub
        End If

    End Sub

    Private Sub tb제품번호1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb제품번호1.TextChanged
        ' Each box moves focus on at exactly 4 characters, so three full boxes make the 12 digits
        ' the checks below require.
        If tb제품번호1.Text.Trim.Length = 4 Then
            tb제품번호2.SelectAll()
            tb제품번호2.Focus()
        End If
    End Sub

    Private Sub tb제품번호2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb제품번호2.TextChanged
        If tb제품번호2.Text.Trim.Length = 4 Then
            tb제품번호3.SelectAll()
            tb제품번호3.Focus()
        End If
    End Sub

    Private Sub tb제품번호3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb제품번호3.TextChanged
        If tb제품번호3.Text.Trim.Length = 4 Then
            btPC이전설치.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared by both server routes and rebuilt from the three boxes at the start of each.
    ''' </summary>
    Private sv제품번호 As String = ""
    ''' <summary>
    ''' Filled from MMHHTRY of the matched row.
    ''' </summary>
    Private x서버만기일 As Integer

    ''' <summary>
    ''' Activates an unassigned product number. It returns False on any refusal, and Exit Function
    ''' also returns the Boolean default, False. It returns True only after the first matching row
    ''' has been claimed for this machine and written back.
    ''' </summary>
    Function F정품인증() As Boolean
        sv제품번호 = tb제품번호1.Text.Trim + tb제품번호2.Text.Trim + tb제품번호3.Text.Trim

        ' Strips pasted line breaks before the digit check.
        sv제품번호 = STRT(sv제품번호, vbNewLine, "")

        ' The Like pattern accepts exactly 12 digits, so "12345678901" or "1234-5678-90" fails.
        If Not (sv제품번호 Like "############") Then
            MsgBox("입력한 제품번호가 12자리 숫자가 아닙니다.", MsgBoxStyle.Critical, "제품번호12자리 확인")
            Exit Function
        End If

        ' The clock must sync first because x서버시계 is used in the query and in the stamped fields.
        If F시계동기화(False, True) = False Then Exit Function

        'DB에 들어가 해당하는 데이타가 있는지확인
        Dim DA As OleDb.OleDbDataAdapter
        Dim CB As OleDb.OleDbCommandBuilder

        Dim DT As DataTable
        Dim sSql As String
        ' Fill and Update open and close this connection themselves.
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)

        ' Joins KEYNO to COMP and MACADDRESS and keeps only MACADDRESS rows updated on or before
        ' the server clock.
        sSql = " SELECT " + _
        "  KP.*, IP.IP, DS.TIMER, DS.FLGUSE, DS.MMHHOPEN, DS.MMHHTRY  " + _
        " FROM KEYNO KP, COMP DS, MACADDRESS IP " + _
        " WHERE KP.KEYNOL7 =" + sv제품번호 + _
        " And KP.XMACA = IP.XMACI And IP.LUPDATE <= #" + DTOC4(x서버시계, False) + _
        "# And DS.COMPANY = KP.COMPANY And DS.COMPNO = KP.COMPNO "

        DA = New OleDb.OleDbDataAdapter(sSql, conn)
        ' The command builder derives the update and insert commands that DA.Update uses to write
        ' the changed rows back.
        CB = New OleDb.OleDbCommandBuilder(DA)
        DT = New DataTable
        DA.Fill(DT)

        If DT.Rows.Count = 0 Then
            MsgBox("정품인증번호를 정확하게 다시 입력하시요.", MsgBoxStyle.Critical, "정품인증번호와 일치하는 데이타가 없습니다.")
            Return False
        End If

        Dim DR As DataRow
        ' When several rows match, only the first is used.
        DR = DT.Rows(0)

        tbCRMCHK = NullToStr(DR("CRMCHK"))
        n유저수 = NullToNum(DR("SVCUSER"))
        x서버만기일 = NullToNum(DR("MMHHTRY"))

        ' An empty COMPNO marks an unclaimed number, which is filled with this machine's company,
        ' MAC, OS, time and three F암호걸기 texts. A number that already has a COMPNO is refused.
        If NullToStr(DR("COMPNO")).Trim = "" Then
            DR("COMPNO") = svCOMPNO
            DR("COMPANY") = svCOMPANY
            DR("XMACA") = xMacAddrSort
            DR("XOS") = OS2()
            DR("AuthDate") = x서버시계
            DR("AuthText") = F암호걸기(DR("KEYNOL7") & ASPACE(tbCRMCHK, 1) & drSTR(n유저수, 3), False)
            DR("CheckText") = F암호걸기(DR("KEYNOL10") & DR("KEYNOL11") & DR("KEYNOL12"), False)
            DR("SecretText") = F암호걸기(DR("KEYNOL10") & DR("KEYNOL11") & DR("KEYNOL12") & drSTR(DR("USERINC"), 6), False)
        Else
            MsgBox("다른곳에 이미 등록된 제품번호 입니다.", MsgBoxStyle.Critical, "제품번호 이중사용 취득 금지")
            Return False
        End If

        Try
            DA.Update(DT)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "서버 DB에 접속하다가 콘크리트 에러가 났습니다.")
            Return False
        End Try

        DR = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Moves an existing product number to this PC. It requires exactly one matching row, whose
    ''' XMACA differs from this machine and whose XMACA and TIMER are both non-empty. After the user
    ''' confirms, it updates that row and adds a new row for this machine; one Update writes both.
    ''' </summary>
    Function F제품번호인증() As Boolean
        sv제품번호 = tb제품번호1.Text.Trim + tb제품번호2.Text.Trim + tb제품번호3.Text.Trim

        sv제품번호 = STRT(sv제품번호, vbNewLine, "")

        If Not (sv제품번호 Like "############") Then
            MsgBox("입력한 제품번호가 12자리 숫자가 아닙니다.", MsgBoxStyle.Critical, "제품번호12자리 확인")
            Exit Function
        End If

        If F시계동기화(False, True) = False Then Exit Function

        'DB에 들어가 해당하는 데이타가 있는지확인
        Dim DA As OleDb.OleDbDataAdapter
        Dim CB As OleDb.OleDbCommandBuilder

        Dim DT As DataTable
        Dim sSql As String
        Dim DR As DataRow
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.HostConnStr)

        sSql = " SELECT " + _
        "  KP.*, IP.IP, DS.TIMER, DS.FLGUSE, DS.MMHHOPEN, DS.MMHHTRY " + _
        " FROM KEYNO KP, COMP DS, MACADDRESS IP " + _
        " WHERE KP.KEYNOL7 =" + sv제품번호 + _
        " And KP.XMACA = IP.XMACI And IP.LUPDATE <= #" + DTOC4(x서버시계, False) + _
        "# And DS.COMPANY = KP.COMPANY And DS.COMPNO = KP.COMPNO "

        DA = New OleDb.OleDbDataAdapter(sSql, conn)
        CB = New OleDb.OleDbCommandBuilder(DA)
        DT = New DataTable
        DA.Fill(DT)

        If DT.Rows.Count = 0 Then
            MsgBox("제품번호를 정확하게 다시 입력하시요.", MsgBoxStyle.Critical, "제품번호와 일치하는 데이타가 없습니다.")
            Return False
        End If

        DR = DT.Rows(0)

        ' Called once a match exists and before the checks below.
        Call F소프트웨어약관동의체크()

        tbCRMCHK = NullToStr(DR("CRMCHK"))
        n유저수 = NullToNum(DR("SVCUSER"))
        x서버만기일 = NullToNum(DR("MMHHTRY"))

        ' Refuses when the row is already bound to this machine's MAC.
        If NullToStr(DR("XMACA")).Trim = xMacAddrSort Then
            MsgBox("동일한 컴퍼터 입니다. 평가판을 실행 시키지 마시요.", MsgBoxStyle.Critical, "동일한 컴퍼터")
            Return False
        End If

        If DT.Rows.Count = 1 Then
            If NullToStr(DR("XMACA")).Trim = "" OrElse NullToStr(DR("TIMER")).Trim = "" Then
                MsgBox("제품번호가 지정되지 않아 정품인식 번호 발행 할 수 없습니다." + vbNewLine + "제품평가 하시요.", MsgBoxStyle.Critical, "제품번호 확인")
                Return False
            Else
                If MsgBox("제고 시키는 제품번호는 매출용 임시로 방매사이트 DB에서 비사용 상태로 들어가고" + vbNewLine + _
                          "다시 지정하고자 하시는 제품은 CLEAR됩니다." + vbNewLine + _
                          "그래도 좋습니까?", MsgBoxStyle.YesNo, "제품번호 재지정") = MsgBoxResult.Yes Then
                    ' Syncs the clock again after the confirmation dialog, so the timestamps
                    ' reflect the time after the user answered.
                    If F시계동기화(False, True) = False Then Exit Function

                    DR("LUPDATE") = x서버시계
                    ' KEYNODAY is set three days past the server clock; a clock of 1 March gives 4
                    ' March, formatted by DTOC4.
                    DR("KEYNODAY") = DTOC4(x서버시계.AddDays(3), False)
                    DR("AuthText") = F암호걸기(DR("KEYNOL3") & ASPACE(tbCRMCHK, 1) & drSTR(n유저수, 3), False)
                    DR("CheckText") = F암호걸기(DR("KEYNOL4") & DR("KEYNOL5") & DR("KEYNOL6"), False)
                    DR("SecretText") = F암호걸기(DR("KEYNOL4") & DR("KEYNOL5") & DR("KEYNOL6") & drSTR(DR("KEYNOL8"), 6), False)

                    '신규 제품번호 클린
                    Dim NewDR2 As DataRow = DT.NewRow()

                    ' The new row copies company and key parts from the matched row but not
                    ' KEYNOL7.
                    NewDR2("COMPNO") = DR("COMPNO")
                    NewDR2("COMPANY") = DR("COMPANY")
                    NewDR2("KEYNOL1") = DR("KEYNOL1")
                    NewDR2("KEYNOL2") = DR("KEYNOL2")
                    NewDR2("KEYNOL3") = DR("KEYNOL3")
                    NewDR2("KEYNOL4") = DR("KEYNOL4")
                    NewDR2("KEYNOL5") = DR("KEYNOL5")
                    NewDR2("KEYNOL6") = DR("KEYNOL6")
                    NewDR2("KEYNOL8") = DR("KEYNOL8")
                    NewDR2("KEYNOUSE0") = DR("KEYNOUSE0")
                    NewDR2("KEYNOUSE1") = DR("KEYNOUSE1")
                    NewDR2("KEYNOM0") = DTOC4(x서버시계, False)
                    ' The new row's KEYNODAY is set 30 years past the server clock.
                    NewDR2("KEYNODAY") = DTOC4(x서버시계.AddYears(30), False)
                    NewDR2("LUPDATE") = x서버시계
                    NewDR2("LTIME") = "평가판 수정에 의한 제품번호 클리어 " & DR("KEYNOL3") & "/" & DR("KEYNOL4") & "-" & DR("KEYNOL5") & " " & DTOC4(x서버시계, False) & "-" & DR("KEYNOL6")
                    NewDR2("XMACA") = xMacAddrSort
                    NewDR2("XOS") = OS2()
                    NewDR2("AuthText") = F암호걸기(DR("KEYNOL3") & ASPACE(tbCRMCHK, 1) & drSTR(n유저수, 3), False)
                    NewDR2("CheckText") = F암호걸기(NewDR2("CheckText") & NewDR2("KEYNOL5") & DR("KEYNOL6"), False)
                    NewDR2("SecretText") = F암호걸기(NewDR2("CheckText") & NewDR2("KEYNOL5") & DR("KEYNOL6") & drSTR(DR("KEYNOL8"), 6), False)
                    ' Adding the row to DT makes DA.Update insert it, while DR is written back as
                    ' an update.
                    DT.Rows.Add(NewDR2)
                Else
                    Return False
                End If
            End If
        Else
            ' Reached when more than one row matches; the count is shown in the title.
            MsgBox("제품번호 확인", MsgBoxStyle.Critical, "제품번호 이중 사용 체크 : " + CStr(DT.Rows.Count))
            Return False
        End If

        Try
            DA.Update(DT)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "서버 DB에 접속하다가 콘크리트 에러가 났습니다.")
            Return False
        End Try

        DR = Nothing
        Return True
    End Function

    Private Sub btPC이전설치_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPC이전설치.Click
        '<AuthHostStart>
        If is정품인증요청 Then
            ' On success, execution falls through to End below, which terminates the application.
            If Me.F정품인증() = False Then Exit Sub

            MsgBox("정품인증이 완료되었습니다. 소프트웨어가 재시작 됩니다.", _
                    MsgBoxStyle.Information, "시간권 자동등록")
        Else
            If Me.F제품번호인증() = False Then Exit Sub

            MsgBox("재설치 정품인증이 완료되었습니다. 소프트웨어가 재시작 됩니다.", _
                    MsgBoxStyle.Information, _
                    "제품번호인증완료")
        End If

        End
        '<-----<AuthHostEnd>
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Switches to the second tab, which holds the emergency key box.
        TabControl1.SelectedIndex = 1
        tb인증키.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TabControl1.SelectedIndex = 2
        tb제품번호1.Focus()
    End Sub

    Private Sub bt검색법도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색법도움말.Click
        ' Shown modeless, so the dialog stays usable while the help is open.
        Dim helpform As New 스마트폰긴급인증요청도움말

        helpform.Show()
    End Sub
End Class
