Imports System.Data.OleDb
Imports System.IO

Partial Public Class BackupSQL

    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

    Private Sub bt고속백업_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt고속백업.Click

        ' The handler stops here, before any connection is opened, whenever system1.KEYSUB(300)
        ' returns True.
        If system1.KEYSUB(300) Then Exit Sub

        ' A password that is empty or only whitespace ends the handler before anything is logged
        ' or backed up.
        If tb패스워드.Text.Trim.Length = 0 Then
            MsgBox("권한이 없습니다. 관리자에게 문의하세요" & Chr(13) & Chr(13) & "백업 패스워드가 없습니다. 패스워드를 입력해주세요", MsgBoxStyle.Critical, "고속백업")
            tb패스워드.Focus()
            Exit Sub
        End If
        진행단계문 = "DB고속백업시작"


        ' This connection uses config.ConnStr and only writes the log entry, so it is closed
        ' before the backup. The backup itself runs on cnt1, which uses the 서버연결문 connection string.
        Dim cnt As New OleDbConnection(config.ConnStr) : Dim cmd As OleDbCommand

        cnt.Open()

        MainUt.F작업로그기록(cnt, "DB고속백업", "", False, "", 0, "백업화면-고속백업:F4키")


        cnt.Close()

        백업폴더생성임시(False)
        진행단계문 = "화면구성설정"
        f화면구성설정()

        Dim cnt1 As New OleDbConnection(서버연결문)

        '---------------------------------------------------------------------------------------
        '백업경로


        Dim 저장상대위치, 저장절대위치, 저장폴더, 쿼리문 As String
        저장폴더 = util.drLEFT(cb드라이브.Text, 2) & "\LormeLiaTools\_DRBACK" & "\" & config.x가상시계.Year.ToString & "-" & CInt(config.x가상시계.DayOfWeek) & "\"
        ' 저장폴더 is the first two characters of the drive box, then the year and the weekday number
        ' (Sunday is 0). For example, "D:" on a Wednesday gives a folder ending in "-3\", so the
        ' same seven folders come back each week of a year.
        Dim myDir As New System.IO.DirectoryInfo(저장폴더)
        If myDir.Exists = False Then
            진행단계문 = "폴더생성"
            myDir.Create()
        End If


        Dim DB호스트IP As Integer = CInt(util.drVAL(config.XDBSOURCE, True))
        ' The upper-cased source must appear in config.a임대서버IP to count as a rented server.
        Dim 임대서버체크 As Boolean = Array.IndexOf(config.a임대서버IP, config.XDBSOURCE.ToUpper) > -1

        Dim frm대기화면 As New frmSIGN
        ' The wait form used from here on is the instance util.SIGN returns.
        frm대기화면 = util.SIGN("", -1, "", False, False, True)
        ' DoEvents lets the wait form paint before the blocking backup command starts.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        If 임대서버체크 Then

            Try

                frm대기화면.lb안내.Text = "디비 백업 시작"
                Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor


                cnt1.Open()
                cmd = cnt1.CreateCommand

                저장절대위치 = 저장폴더 & config.XDBDATABAS & ".BAK"
                저장상대위치 = "" & config.XDBDATABAS & "" & util.DTOC(config.x가상시계, True, 0) & ".BAK"

                쿼리문 = "BACKUP DATABASE [" & config.XDBDATABAS & "] TO  DISK = N'" & 저장상대위치 & "' WITH NOFORMAT, NOINIT, NAME = N'-Full Database Backup', SKIP, REWIND, NOUNLOAD,  STATS = 10" : 진행단계문 = 쿼리문 : cmd.CommandTimeout = 0 : cmd.CommandText = 쿼리문 : cmd.ExecuteNonQuery()


                '임대서버 전용


                frm대기화면.lb안내.Text = "FTP에서 백업파일 다운로드 시작"
                Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor


                ' Both the download and the delete below pass the backup name through the same
                ' util.STRT call, so they address the same server-side file.
                Dim 임대서버 As New k_FTP(util.STRT(config.XDBSOURCE, "\", ""), "", "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER", 1630)
                Try

                임대서버.ChangeDirectory("TMP")
                ' The server copy is deleted only after DownloadFile returns. If the download
                ' throws, control jumps to Catch and the file stays on the server.
                Dim list() As String = 임대서버.GetFileList("")

                frm대기화면.lb안내.Text = "실행중인 파일을 백업한 파일로 변경중"
                Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor

                '디비 백업파일 일단 백업폴더로 보냄
                임대서버.DownloadFile(util.STRT(저장상대위치, "\", ""), 저장절대위치)

                '서버에서 파일 삭제
                임대서버.DeleteFile(util.STRT(저장상대위치, "\", ""))

                Finally
                    'FTP 끊기
                    임대서버.CloseConnection()
                End Try

                '대기화면 정리
                frm대기화면.Text = "백업완료"
                ' The finished message names the local path the file was downloaded to, not the
                ' server-side name.
                frm대기화면.lb안내.Text = 저장절대위치 & " 로 백업 완료"

                frm대기화면.lb안내.ForeColor = Color.Red

                'ini에 기록
                config.ini.WriteDS("백업화면", "고속백업", Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss") & " 백업파일위치 : " & 저장절대위치)
                ' Explorer opens on the whole dated folder, and only when the checkbox is ticked.
                If ck백업후저장폴더열기.Checked Then
                    Process.Start("explorer", 저장폴더)
                End If

            Catch ex As Exception
                ' 진행단계문 is appended to the message, so the user sees the step or the SQL text that
                ' was running when the error occurred.
                frm대기화면.Close()
                MsgBox(config.XDBSOURCE & "의" & ex.Message & " " & 진행단계문, MsgBoxStyle.Critical, "백업중 오류 (Not Found)")
            End Try
        Else

            Try

                cnt1.Open()
                ' Here SQL Server first writes the backup to C:\ on its own machine.
                cmd = cnt1.CreateCommand

                저장절대위치 = 저장폴더 & config.XDBDATABAS & ".BAK"
                저장상대위치 = "C:\" & config.XDBDATABAS & ".BAK"

                쿼리문 = "BACKUP DATABASE [" & config.XDBDATABAS & "] TO  DISK = N'" & 저장상대위치 & "' WITH NOFORMAT, INIT, NAME = N'-Full Database Backup', SKIP, REWIND, NOUNLOAD,  STATS = 10" : 진행단계문 = 쿼리문 : cmd.CommandTimeout = 0 : cmd.CommandText = 쿼리문 : cmd.ExecuteNonQuery()


                ' The condition holds when the source number is 0, or it is 192 and util.drAT
                ' returns 0 for "168" in the first four characters. In that case the server's C:\
                ' file is taken to be reachable from this machine and is copied to the drive
                ' folder. Otherwise a second backup is written straight to 저장절대위치.
                If (DB호스트IP = 0 OrElse (DB호스트IP = 192 AndAlso util.drAT("168", util.drLEFT(config.XDBSOURCE, 4), False) = 0)) Then

                    진행단계문 = "저장경로로 이동"
                    Try
                        ' Overwrite is True, so last week's file for the same weekday is replaced.
                        ' If the copy throws, the backup is rerun directly to the destination
                        ' instead.
                        File.Copy(저장상대위치, 저장절대위치, True)
                    Catch ex As Exception
                        진행단계문 = "다른 이름으로 백업"
                        쿼리문 = "BACKUP DATABASE [" & config.XDBDATABAS & "] TO  DISK = N'" & 저장절대위치 & "' WITH NOFORMAT, INIT, NAME = N'-Full Database Backup', SKIP, REWIND, NOUNLOAD,  STATS = 10" : 진행단계문 = 쿼리문 : cmd.CommandText = 쿼리문 : cmd.ExecuteNonQuery()
                    End Try

                Else
                    쿼리문 = "BACKUP DATABASE [" & config.XDBDATABAS & "] TO  DISK = N'" & 저장절대위치 & "' WITH NOFORMAT, INIT, NAME = N'-Full Database Backup', SKIP, REWIND, NOUNLOAD,  STATS = 10" : 진행단계문 = 쿼리문 : cmd.CommandText = 쿼리문 : cmd.ExecuteNonQuery()
                End If

                '대기화면 정리
                frm대기화면.Text = "백업완료"
                frm대기화면.lb안내.Text = 저장절대위치 & " 로 백업 완료"

                frm대기화면.lb안내.ForeColor = Color.Red

                'ini에 기록
                config.ini.WriteDS("백업화면", "고속백업", Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss") & " 백업파일위치 : " & 저장절대위치)
                If ck백업후저장폴더열기.Checked Then
                    Process.Start("explorer", 저장폴더)
                End If

            Catch ex As Exception
                frm대기화면.Close()
                MsgBox(config.XDBSOURCE & "의" & ex.Message & " " & 진행단계문, MsgBoxStyle.Critical, "백업중 오류 (Error)")
            End Try

        End If

        ' cnt1 is closed after both branches whether or not they succeeded.
        cnt1.Close()

        백업폴더생성임시(True)

        ' The cursor is reset only here, so the wait cursor stays on for the whole handler.
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt고속백업도움말_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt고속백업도움말.Click


        Dim frm As New QNAhelp
        frm.url = UtilWebService.url_Help(609) : frm.Show()

    End Sub

    Private Sub Button2_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles Button2.Click

        Me.Cursor = Cursors.WaitCursor

        Dim frm As New QNAhelp
        frm.url = UtilWebService.url_Help(2618) : frm.Show()
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt클라우드안전백업_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt클라우드안전백업.Click

        ck클라우드백업.Checked = True
        ' The cloud checkbox is ticked first, so the shared bt백업_Click handler runs its cloud path
        ' with the same sender and arguments.
        bt백업_Click(a, b)

    End Sub


    Private Sub F클라우드백업일시(ByVal cnt1 As OleDbConnection)

        Dim a백업날짜 As String : Dim b클라우드사용자 As Object

        a백업날짜 = Initial.svRead(cnt1, "백업화면--클라우드", True)
        b클라우드사용자 = util.SUBS(a백업날짜, 3, 17)

        ' Cloud users always get the sync wording, even when nothing is stored. Only other users
        ' see "없음" for an empty record.
        If config.x클라우드사용자 Then
            lb클라우드백업일시.Text = "마지막 클라우드 동기화 일시 : " & b클라우드사용자
        ElseIf a백업날짜.Trim.Length = 0 Then
            lb클라우드백업일시.Text = "마지막 클라우드 동기화 일시 : 없음"
        Else
            lb클라우드백업일시.Text = "마지막 클라우드 백업 일시 : " & b클라우드사용자
        End If

    End Sub
End Class
