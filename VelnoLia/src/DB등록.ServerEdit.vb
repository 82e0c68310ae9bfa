Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports System.Drawing.Printing

Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the e-mail group and hides the file-save group, and rd파일저장_CheckedChanged does the
    ''' exact reverse, so after either runs one group is visible and the other hidden. Neither
    ''' handler tests Checked, so each also runs when its button is cleared.
    ''' </summary>
    Private Sub rdEmail_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdEmail.CheckedChanged
        bt저장경로.Visible = False
        lb파일저장경로.Visible = False
        bt파일저장실행.Visible = False

        tbEmail.Visible = True
        bt메일전송.Visible = True
        lbl이메일주소.Visible = True
    End Sub

    Private Sub rd파일저장_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rd파일저장.CheckedChanged
        tbEmail.Visible = False
        bt메일전송.Visible = False
        lbl이메일주소.Visible = False

        bt저장경로.Visible = True
        lb파일저장경로.Visible = True
        bt파일저장실행.Visible = True
    End Sub


    ''' <summary>
    ''' Assigning a value outside nud웹사용자수's Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub nud호스팅사용자수_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nud호스팅사용자수.ValueChanged
        nud웹사용자수.Value = nud호스팅사용자수.Value
    End Sub

    ''' <summary>
    ''' Copies the index rather than the item, so it relies on both combo boxes listing servers in
    ''' the same order, and an index of -1 clears the hosting server selection.
    ''' </summary>
    Private Sub cbDB서버수정후_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbDB서버수정후.SelectedIndexChanged
        cb호스팅DB서버.SelectedIndex = cbDB서버수정후.SelectedIndex
    End Sub
    ''' <summary>
    ''' This handler and the next two mirror each edit, so the hosting name, ID and password always
    ''' equal the latest 수정후 text.
    ''' </summary>
    Private Sub tbDB이름수정후_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDB이름수정후.TextChanged
        tb호스팅DB이름.Text = tbDB이름수정후.Text
    End Sub

    Private Sub tbID수정후_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbID수정후.TextChanged
        tb호스팅ID.Text = tbID수정후.Text
    End Sub

    Private Sub tbPWD수정후_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbPWD수정후.TextChanged
        tb호스팅PWD.Text = tbPWD수정후.Text
    End Sub


    Private Sub btDB서버업데이트_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btDB서버업데이트.Click
        ' Compares indices, so picking the same server again falls to the else branch even when
        ' other fields differ.
        If cbDB서버수정전.SelectedIndex <> cbDB서버수정후.SelectedIndex Then

            Try
                ' The stamp is 14 digits, from year through second, so runs at least a second
                ' apart get distinct Pub_SysName values.
                Dim Pub_SysName As String = "DB서버" & Now.ToString("yyyyMMddHHmmss")

                ' Each step in this chain shows a message and then rethrows on failure, so a
                ' failing step stops every later step and the exception leaves the handler.
                Call 그레이드드로프(cbDB서버수정전.SelectedItem.ToString, tb호스팅DB이름.Text, Pub_SysName, "")
            Catch ex As Exception
                MsgBox("DB서버 Backup 실패 : " & ex.ToString)
                Throw ex
            End Try

            Try
                ' The file name is the old DB name, an underscore, the 14-digit stamp and
                ' _backup.bak, so "shop" gives shop_ followed by 14 digits and _backup.bak. The
                ' next two steps rebuild that name from their own Now call.
                Call 그레이드드로프(cbDB서버수정전.SelectedItem.ToString, tbDB이름수정전.Text, "lormelia", tbDB이름수정전.Text & "_" & Now.ToString("yyyyMMddHHmmss") & "_backup.bak")
            Catch ex As Exception
                MsgBox("BackupService Backup 실패 : " & ex.ToString)
                Throw ex
            End Try


            Try
                Call 파일리스토어(cbDB서버수정전.SelectedItem.ToString, "lormelia", tbDB이름수정전.Text & "_" & Now.ToString("yyyyMMddHHmmss") & "_backup.bak", "")
            Catch ex As Exception
                MsgBox("BackupService Restore 실패 : " & ex.ToString)
                Throw ex
            End Try


            Try
                Call 본서버리스토어(cbDB서버수정후.SelectedItem.ToString, "lormelia", tbDB이름수정후.Text & "" & Now.ToString("") & "", "" & tbDB이름수정전.Text & "_" & Now.ToString("yyyyMMddHHmmss") & "_backup.bak")
            Catch ex As Exception
                MsgBox("본서버 Restore 실패 : " & ex.ToString)
                Throw ex
            End Try

            Try
                ' Passes the new server, name, ID and password, a stamped copy of the new name,
                ' and the old name.
                Call DB사용자설정(cbDB서버수정후.SelectedItem.ToString, tbDB이름수정후.Text, tbID수정후.Text, tbPWD수정후.Text, tbDB이름수정후.Text & "_" & Now.ToString("yyyyMMddHHmmss") & "", tbDB이름수정전.Text)
            Catch ex As Exception
                MsgBox("BackupService Restore 실패 : " & ex.ToString)
                Throw ex
            End Try

            Try
                ' Both connection strings here are built from the old server, with the other three
                ' arguments empty.
                Call ExecuteSql(쿼리_SERVER_ROLE_로긴id_조회(tbDB이름수정전.Text), CStr(GetConnectionString(cbDB서버수정전.SelectedItem.ToString, "", "", "")))
            Catch ex As Exception
                MsgBox("쿼리_SERVER_ROLE_로긴id_조회 실패 : " & ex.ToString)
                Throw ex

            End Try

            Try
                Call ExecuteSql(쿼리_서버역할로긴id_조회(tbID수정전.Text), CStr(GetConnectionString(cbDB서버수정전.SelectedItem.ToString, "", "", "")))
            Catch ex As Exception
                MsgBox("쿼리_서버역할로긴id_조회 실패 : " & ex.ToString)
                Throw ex
            End Try

        Else ' DB서버가 변경되지않아서 로그인만 바꾸는 작업

            ' Because of the ElseIf, a password change is applied only when the ID is unchanged; a
            ' new ID takes its password from tbPWD수정후 in this step.
            If tbID수정전.Text <> tbID수정후.Text Then
                Try
                    Call ExecuteSql(sp_password_추가(tbID수정후.Text, tbPWD수정후.Text), CStr(GetConnectionString(tbDB이름수정후.Text, "", "", "")))
                Catch ex As Exception
                    MsgBox("로그인 추가 실패 : " & ex.ToString)
                    ' A failure here or in the third step ends the handler, but a failure in the
                    ' second step only shows a message and lets the next step run.
                    Exit Sub
                End Try

                Try
                    Call ExecuteSql(sp_db유저_추가(tbDB이름수정후.Text, tbID수정후.Text), CStr(GetConnectionString(tbDB이름수정후.Text, "", "", "")))
                Catch ex As Exception
                    MsgBox("로그인 추가 실패 : " & ex.ToString)
                End Try

                Try
                    Call ExecuteSql(쿼리_서버역할로긴id_조회(tbID수정전.Text), CStr(GetConnectionString(tbDB이름수정전.Text, "", "", "")))
                Catch ex As Exception
                    MsgBox("db_owner_role_해제 실패 : " & ex.ToString)
                    Exit Sub
                End Try

            ElseIf tbPWD수정전.Text <> tbPWD수정후.Text Then

                Try
                    Call ExecuteSql(로그인_변경(tbID수정후.Text, tbPWD수정후.Text), CStr(GetConnectionString(cbDB서버수정후.SelectedItem.ToString(), "", "", "")))
                Catch ex As Exception
                    MsgBox("사용자 비밀번호수정 실패 : " & ex.ToString)
                End Try


            End If

            ' DB이름 수정전 후가 같지 않으면 ********************
            If tbDB이름수정전.Text <> tbDB이름수정후.Text Then

                Try
                    ' Runs whether or not the login branch above ran, so one click can apply both
                    ' a login change and a name change, and every step here rethrows on failure.
                    ' The _backup_delete.bak suffix keeps this file name apart from the
                    ' _backup.bak names of the server-move path.
                    Call 그레이드드로프(cbDB서버수정전.SelectedItem.ToString, tbDB이름수정전.Text, "lormelia", tbDB이름수정전.Text & "_" & Now.ToString("yyyyMMddHHmmss") & "_backup_delete.bak")
                Catch ex As Exception
                    MsgBox("본서버 Restore 실패 : " & ex.ToString)
                    Throw ex
                End Try


                Try
                    Call DB사용자설정(cbDB서버수정후.SelectedItem.ToString, tbDB이름수정후.Text, tbID수정후.Text, tbPWD수정후.Text, tbDB이름수정후.Text & "_" & Now.ToString("yyyyMMddHHmmss") & "", tbDB이름수정전.Text)
                Catch ex As Exception
                    MsgBox("BackupService Restore 실패 : " & ex.ToString)
                    Throw ex
                End Try

                Try
                    ' db_owner_role_해제 receives the new name, the old name and the new name again.
                    Call ExecuteSql(db_owner_role_해제(tbDB이름수정후.Text, tbDB이름수정전.Text, tbDB이름수정후.Text), CStr(GetConnectionString(cbDB서버수정후.SelectedItem.ToString(), "", "", "")))
                Catch ex As Exception
                    MsgBox("db_owner_role_해제 실패 : " & ex.ToString)
                    Throw ex
                End Try

                Try
                    Call ExecuteSql(sp_db유저_추가(tbDB이름수정후.Text, tbID수정후.Text), CStr(GetConnectionString(cbDB서버수정후.SelectedItem.ToString(), "", "", "")))
                Catch ex As Exception
                    MsgBox("db_owner_role_추가 실패 : " & ex.ToString)
                    Throw ex
                End Try

                Try
                    ' Connects to the old server from cbDB서버수정전, while the three steps before it
                    ' use the new one.
                    Call ExecuteSql(쿼리_SERVER_ROLE_로긴id_조회(tbDB이름수정전.Text), CStr(GetConnectionString(cbDB서버수정전.SelectedItem.ToString, "", "", "")))
                Catch ex As Exception
                    MsgBox("쿼리_서버역할로긴id_조회 실패 : " & ex.ToString)
                    Throw ex
                End Try

            End If

        End If

    End Sub


End Class
