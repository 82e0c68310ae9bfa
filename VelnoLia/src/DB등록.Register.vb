Imports System.Data.OleDb

Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the hosting fields, then saves in three steps: the local customer row, the host's
    ''' customer row, then the host's hosting row, and finally reloads the list. A failed save shows
    ''' the SQL and the error but does not stop the later saves.
    ''' </summary>
    Private Sub bt업데이트_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt업데이트.Click
        ' The three match checks run only when a hosting DB name is entered. On the first
        ' mismatch, focus moves to that field and the method returns before any connection is
        ' used.
        If tb호스팅DB이름.Text.Length > 0 Then
            If tbWEBID데이타베이스.Text <> tb호스팅DB이름.Text Then
                tb호스팅DB이름.Focus()
                MsgBox(SR(832) + vbCrLf + SR(834))
                Exit Sub
            End If
            If tbWEBIDDB아이디.Text <> tb호스팅ID.Text Then
                tb호스팅ID.Focus()
                MsgBox(SR(832) + vbCrLf + SR(836))
                Exit Sub
            End If
            If tb호스팅PWD.Text <> tbWEBIDDB패스워드.Text Then
                tbWEBIDDB패스워드.Focus()
                MsgBox(SR(832) + vbCrLf + SR(838))
                Exit Sub
            End If
        End If
        ' Both server checks run even when the hosting DB name is blank. Both must pass before
        ' anything is written.
        If DB있음(cb호스팅DB서버.Text, tb호스팅DB이름.Text) = False Then
            MsgBox(SR(840) + vbCrLf + SR(842))
            Exit Sub
        End If
        If SQL서버아이디있음(cb호스팅DB서버.Text, tb호스팅ID.Text) = False Then
            MsgBox(SR(844) + vbCrLf + SR(842))
            Exit Sub
        End If
        Dim DA등록 As OleDb.OleDbDataAdapter
        Dim DC등록 As OleDb.OleDbCommandBuilder
        ' Only this local connection is opened and closed by hand. HostCN is left closed, so each
        ' Fill and Update on it opens and closes it for that call.
        Dim DB등록 As New OleDb.OleDbConnection(ConnStr)
        Dim DT등록 As System.Data.DataTable
        Dim HostCN As New OleDb.OleDbConnection(HostConnStr)
        Dim Dr As DataRow
        Dim sql As String = ""

        DB등록.Open()
        관리테이블초기화(DB등록)
        sql = "select * from 거래처정보 where 거래처코드 = " & p거래처코드
        DA등록 = New OleDb.OleDbDataAdapter(sql, DB등록)
        ' The command builder derives the UPDATE and INSERT commands that DA등록.Update runs from
        ' this select *. It needs the table's key column in the result for that.
        DC등록 = New OleDbCommandBuilder(DA등록)
        DT등록 = New DataTable
        DA등록.Fill(DT등록)
        ' Only the first matching row is edited. If no local customer row matches, nothing is
        ' written here and no message is shown.
        If DT등록.Rows.Count > 0 Then
            With DT등록.Rows(0)
                .Item("조직업체구분") = tb관리코드.Text
                .Item("업체상호") = tb거래처상호.Text
                .Item("사업자등록번호") = tb거래처사업번호.Text
                .Item("업체기타번호") = tb거래처기타번호.Text
                .Item("동기화로그") = 동기화값
            End With
            Try
                DA등록.Update(DT등록)
            Catch ex As Exception
                MsgBox(sql + vbCrLf + SR(402) + vbCrLf + ex.Message)
            End Try
        End If

        DB등록.Close()

        ' A positive 호스트거래처코드 edits the existing host customer row. Otherwise a second query is
        ' used and a new row is added to its result.
        If 호스트거래처코드 > 0 Then
            sql = "select * from 거래처정보 where 거래처코드 = " & 호스트거래처코드
        Else
            sql = "select * from 거래처정보 where 거래처코드 = 삭제"
        End If

        DA등록 = New OleDbDataAdapter(sql, HostCN)
        DC등록 = New OleDbCommandBuilder(DA등록)
        DT등록 = New DataTable
        DA등록.Fill(DT등록)
        ' An existing host customer row is edited only when the query returns it. With a
        ' non-positive 호스트거래처코드, a new row is added even when the result is empty.
        If DT등록.Rows.Count > 0 OrElse 호스트거래처코드 <= 0 Then
            If 호스트거래처코드 > 0 Then
                With DT등록.Rows(0)
                    .Item("지원번호") = xJIGWON명
                    .Item("조직업체코드") = p거래처코드
                    .Item("업체상호") = tb거래처상호.Text
                    .Item("사업자등록번호") = tb거래처사업번호.Text
                    .Item("업체기타번호") = tb특수업종웹아이디.Text

                    ' The host row takes the web user count and the web order count in the 지역 and
                    ' 동기화로그 columns.
                    .Item("지역") = nud웹사용자수.Value
                    .Item("동기화로그") = nud웹주문수.Value

                    ' The stored code is the list position plus one: the first item stores 1. With
                    ' no item selected, SelectedIndex is -1, so 0 is stored.
                    .Item("업종") = cb특수업종.SelectedIndex + 1

                    ' The term always starts at the server clock and ends 30 years later. Both
                    ' dates go through DTOC4 with the same False flag.
                    .Item("이용시작일") = DTOC4(x서버시계, False)
                    .Item("이용종료일") = DTOC4(x서버시계.AddYears(30), False)
                End With
            Else

                Dr = DT등록.NewRow
                Dr.Item("지원번호") = xJIGWON명
                Dr.Item("조직업체코드") = p거래처코드
                Dr.Item("업체상호") = tb거래처상호.Text
                Dr.Item("사업자등록번호") = tb거래처사업번호.Text
                Dr.Item("업체기타번호") = tb특수업종웹아이디.Text

                Dr.Item("지역") = nud웹사용자수.Value
                Dr.Item("동기화로그") = nud웹주문수.Value

                Dr.Item("업종") = cb특수업종.SelectedIndex + 1

                Dr.Item("이용시작일") = DTOC4(x서버시계, False)
                Dr.Item("이용종료일") = DTOC4(x서버시계.AddYears(30), False)

                DT등록.Rows.Add(Dr)
            End If
            Try
                DA등록.Update(DT등록)
            Catch ex As Exception
                MsgBox(sql + vbCrLf + SR(402) + vbCrLf + ex.Message)
            End Try
        End If

        '호스팅정보
        If 호스팅코드 > 0 Then
            ' The same update-or-insert pattern as the customer row: a positive 호스팅코드 edits that
            ' row, otherwise the 코드=0 query is used and a new row is added. An edit happens only
            ' if the query returns rows.
            sql = "select * from 호스팅정보 where 코드 = " & 호스팅코드
        Else
            sql = "select * from 호스팅정보 where 코드=0"
        End If

        DA등록 = New OleDbDataAdapter(sql, HostCN)
        DC등록 = New OleDbCommandBuilder(DA등록)
        DT등록 = New DataTable
        DA등록.Fill(DT등록)
        If DT등록.Rows.Count > 0 OrElse 호스팅코드 <= 0 Then
            If 호스팅코드 > 0 Then
                With DT등록.Rows(0)
                    .Item("조직업체코드") = p거래처코드
                    .Item("DB이름") = tb호스팅DB이름.Text
                    .Item("DB서버") = cb호스팅DB서버.Text
                    .Item("ID") = tb호스팅ID.Text
                    .Item("password") = tb호스팅PWD.Text
                    .Item("계정상호") = tb호스팅상호.Text
                    .Item("계정사업자등록번호") = tb호스팅사업번호.Text
                    ' The deposit is converted with drVAL rather than stored as the raw text box
                    ' value.
                    .Item("입금액") = drVAL(tb호스팅입금액.Text, True)
                    .Item("입금비고") = tb호스팅비고.Text
                    .Item("사용자수") = nud호스팅사용자수.Value
                    .Item("시작일") = DTOC4(dtp호스팅시작일.Value, False)
                    .Item("종료일") = DTOC4(dtp호스팅종료일.Value, False)
                    ' The update stamp uses the server clock date. The log text joins xJIGWON명 and
                    ' x가상시계 formatted with "INTERNET날짜표시", separated by a colon.
                    .Item("최근업데이트") = DTOC4(x서버시계, False)
                    .Item("최근업데이트로그") = xJIGWON명 + ":" + Format(x가상시계, "INTERNET날짜표시")
                End With
            Else
                Dr = DT등록.NewRow
                Dr.Item("조직업체코드") = p거래처코드
                Dr.Item("DB이름") = tb호스팅DB이름.Text
                Dr.Item("DB서버") = cb호스팅DB서버.Text
                Dr.Item("ID") = tb호스팅ID.Text
                Dr.Item("password") = tb호스팅PWD.Text
                Dr.Item("계정상호") = tb호스팅상호.Text
                Dr.Item("계정사업자등록번호") = tb호스팅사업번호.Text
                Dr.Item("입금액") = drVAL(tb호스팅입금액.Text, True)
                Dr.Item("입금비고") = tb호스팅비고.Text
                Dr.Item("사용자수") = nud호스팅사용자수.Value
                Dr.Item("시작일") = DTOC4(dtp호스팅시작일.Value, False)
                Dr.Item("종료일") = DTOC4(dtp호스팅종료일.Value, False)
                ' 생성일 is set only when a new hosting row is created. Edits keep the stored
                ' creation date.
                Dr.Item("생성일") = DTOC4(x서버시계, False)
                Dr.Item("최근업데이트") = DTOC4(x서버시계, False)
                Dr.Item("최근업데이트로그") = xJIGWON명 + ":" + Format(x가상시계, "INTERNET날짜표시")

                DT등록.Rows.Add(Dr)
            End If
            Try
                DA등록.Update(DT등록)
            Catch ex As Exception
                MsgBox(sql + vbCrLf + SR(402) + vbCrLf + ex.Message)
            End Try
        End If
        '호스팅정보
        목록다시읽기()
    End Sub

    ''' <summary>
    ''' Requires the DB name, login, password and server, and rejects a DB name that DB중복확인 reports.
    ''' Then rd신규 creates an empty database with its login. With rdDB등록, rdMDB hands off to MDB등록,
    ''' and rdMSSQL restores a backup file and attaches the login to it.
    ''' </summary>
    Private Sub bt신규등록실행_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt신규등록실행.Click
        If tb호스팅DB이름.Text.Trim = "" Then
            MsgBox(SR(854))
            tb호스팅DB이름.SelectAll()
            Exit Sub
        End If
        If tb호스팅ID.Text.Trim = "" Then
            MsgBox(SR(856))
            tb호스팅ID.SelectAll()
            Exit Sub
        End If
        If tb호스팅PWD.Text.Trim = "" Then
            MsgBox(SR(858))
            tb호스팅PWD.SelectAll()
            Exit Sub
        End If
        If cb호스팅DB서버.SelectedItem Is Nothing OrElse cb호스팅DB서버.SelectedItem.ToString.Trim = "" Then
            MsgBox(SR(860))
            cb호스팅DB서버.SelectAll()
            Exit Sub
        End If

        ' Any non-zero result from DB중복확인 counts as a duplicate. An exception during the check
        ' also ends the method.
        Try
            If DB중복확인(cb호스팅DB서버.SelectedItem.ToString, tb호스팅DB이름.Text.Trim) <> 0 Then
                MsgBox(SR(862))
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(SR(864) + ex.ToString)
            Exit Sub
        End Try

        If rd신규.Checked Then
            Try
                ' The two empty trailing arguments distinguish a brand-new database from the
                ' restore path, which passes the restored name as the fifth argument.
                DB생성(cb호스팅DB서버.SelectedItem.ToString, tb호스팅DB이름.Text.ToString.Trim, tb호스팅ID.Text.ToString.Trim, tb호스팅PWD.Text.ToString.Trim, "", "")
                MsgBox(SR(866) + cb호스팅DB서버.SelectedItem.ToString + SR(868) + tb호스팅DB이름.Text + SR(870) + tb호스팅ID.Text + SR(872) + tb호스팅PWD.Text + SR(874))
            Catch ex As Exception
                MsgBox(SR(876) + ex.ToString)
            End Try
        ElseIf rdDB등록.Checked Then
            If rdMDB.Checked Then
                ' A path label that is blank or still equals SR(878) counts as no backup file
                ' chosen.
                If lb파일경로.Text.Trim = SR(878) Or lb파일경로.Text.Trim = "" Then
                    MsgBox(SR(880))
                    bt백업파일선택.Select()
                    Exit Sub
                End If
                ' The MDB path depends on the caption of bt서버확인local. The local-server button sets
                ' that caption to SR(846) on success and SR(852) on failure, and the path is
                ' refused while the caption is still SR(882).
                If bt서버확인local.Text = SR(882) Then
                    MsgBox(SR(884))
                    tb서버이름local.SelectAll()
                    Exit Sub
                End If
                MDB등록()
                Exit Sub
            End If
            If rdMSSQL.Checked Then
                If lb파일경로.Text.Trim = SR(878) Or lb파일경로.Text.Trim = "" Then
                    MsgBox(SR(880))
                    bt백업파일선택.Select()
                    Exit Sub
                End If
                Try
                    ' The restore uses the name tb호스팅DB이름 + SR(888). DB생성 then receives that same
                    ' name, and DB복원확인 checks it. Each step ends the method on an exception, so a
                    ' failed restore never reaches login creation.
                    DB복원(cb호스팅DB서버.SelectedItem.ToString, SR(886), tb호스팅DB이름.Text + SR(888), lb파일경로.Text)
                Catch ex As Exception
                    MsgBox(SR(890) + ex.ToString)
                    Exit Sub
                End Try
                Try
                    DB생성(cb호스팅DB서버.SelectedItem.ToString, tb호스팅DB이름.Text.ToString.Trim, tb호스팅ID.Text.ToString.Trim, tb호스팅PWD.Text.ToString.Trim, tb호스팅DB이름.Text + SR(888), "")
                    MsgBox(SR(866) + cb호스팅DB서버.SelectedItem.ToString + SR(868) + tb호스팅DB이름.Text + SR(870) + tb호스팅ID.Text + SR(872) + tb호스팅PWD.Text + SR(874))
                Catch ex As Exception
                    MsgBox(SR(876) + ex.ToString)
                    Exit Sub
                End Try
                Try
                    ' The message appears only when DB복원확인 returns True. A False result ends
                    ' silently.
                    If DB복원확인(cb호스팅DB서버.SelectedItem.ToString, SR(886), tb호스팅DB이름.Text + SR(888)) Then
                        MsgBox(SR(892))
                    End If
                Catch ex As Exception
                    MsgBox(SR(894) + ex.ToString)
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drops the named database on the local server if it exists, then records success by setting
    ''' the button caption that the MDB registration path checks.
    ''' </summary>
    Private Sub bt서버확인local_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt서버확인local.Click
        Dim sql As String
        Try
            ' Doubling quotes keeps the name inside the N'...' literal, and doubling ] keeps it
            ' inside the brackets. For example, a]b becomes [a]]b].
            sql = ("    if exists (select * from dbo.sysdatabases where name = N'" + tbDB이름local.Text.Trim.Replace("'", "''") + "')  " + vbCrLf)
            sql = (sql + "   drop database [" + tbDB이름local.Text.Trim.Replace("]", "]]") + "]")
            ExecuteOnServer(sql, tb서버이름local.Text, SR(846), tbIDlocal.Text, tb패스워드.Text)
            bt서버확인local.Text = SR(846)
            MsgBox(SR(848))
        Catch ex As Exception
            MsgBox(SR(850) + vbCrLf + ex.ToString)
            bt서버확인local.Text = SR(852)
        End Try
    End Sub

    Private Sub btn다시읽기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btn다시읽기.Click
        목록다시읽기()
    End Sub
End Class
