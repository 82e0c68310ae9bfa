#Region " Base Class Namespace Imports "

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports dzfunc.common
Imports VelnoLia.frmCommon
Imports dzll
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Net.Json
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Management

#End Region

Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the FTP listing first. If the file is missing, the user sees a message box and then a
    ''' FileNotFoundException goes to the caller, so the caller's own Catch is what stops its
    ''' sequence. When the file exists, the k_FTP calls run in a fixed order: FTP_DB등록 with the
    ''' server, then ChangeDirectory into the folder, then DownloadFile with the local target built
    ''' as 저장경로 &amp; "\" &amp; 파일명.
    ''' </summary>
    Private Sub 파일다운로드(ByVal 서버 As String, ByVal 폴더 As String, ByVal 파일명 As String, ByVal 저장경로 As String)
        If Not 파일존재확인(서버, 폴더, 파일명) Then
            MsgBox("파일 [" & 파일명 & "]이 FTP서버에 존재하지 않습니다.")
            Throw New FileNotFoundException("파일 [" & 파일명 & "]이 FTP서버에 존재하지 않습니다.", 파일명)
        End If

        Try
            Dim ftp As New k_FTP
            ftp.FTP_DB등록(서버)
            ftp.ChangeDirectory(폴더)
            ftp.DownloadFile(저장경로 & "\" & 파일명)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Function 파일존재확인(ByVal 서버 As String, ByVal 폴더 As String, ByVal 파일명 As String) As Boolean
        Try
            Dim request As FtpWebRequest = DirectCast(WebRequest.Create("ftp://" & 서버 & "/" & 폴더), FtpWebRequest)
            request.Credentials = New NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
            request.Method = WebRequestMethods.Ftp.ListDirectory
            Using response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            Using responseStream As StreamReader = New StreamReader(response.GetResponseStream())
            Dim line As String = responseStream.ReadLine()
            ' Matching is exact and case-sensitive against each whole line. The loop stops at the
            ' end of the stream or at the first empty line, so names after an empty line are never
            ' compared. If "cust01.bak" is the first line, True is returned at once.
            Do Until String.IsNullOrEmpty(line)
                If 파일명 = line Then
                    Return True
                End If
                line = responseStream.ReadLine()
            Loop
            responseStream.Close()
            response.Close()
            End Using
            End Using
            Return False

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns True or False instead of throwing. Every exception is caught below, including the
    ''' FileNotFoundException raised here when the existence check fails, so in that case the user
    ''' sees two message boxes and the result is False. The content sent is the local file 저장경로 &amp; "\"
    ''' &amp; 파일명, the same path 파일다운로드 writes to.
    ''' </summary>
    Private Function 파일업로드(ByVal 서버 As String, ByVal 폴더 As String, ByVal 파일명 As String, ByVal 저장경로 As String) As Boolean
        Try
            If Not 파일존재확인(서버, 폴더, 파일명) Then
                MsgBox("파일 [" & 파일명 & "]이 FTP서버에 존재하지 않습니다.")
                Throw New FileNotFoundException("파일 [" & 파일명 & "]이 FTP서버에 존재하지 않습니다.", 파일명)
            End If

            Dim request As FtpWebRequest = DirectCast(WebRequest.Create("ftp://" & 서버 & "/" & 폴더 & "/" & 파일명), FtpWebRequest)
            request.Credentials = New NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
            request.Method = WebRequestMethods.Ftp.UploadFile
            Using 내용 As FileStream = File.OpenRead(저장경로 & "\" & 파일명), 요청 As Stream = request.GetRequestStream()
                내용.CopyTo(요청)
            End Using

            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            MsgBox("파일전송 : " & response.StatusDescription)
            response.Close()

            파일업로드 = True
        Catch ex As Exception
            MsgBox("파일전송중 에러 : " & ex.ToString)
            파일업로드 = False
        End Try
    End Function

    'VXP웹접속 DB정보 데이터베이스파일 적용
    Private Sub bt웹적용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt웹적용.Click

        ' Without the web-access admin permission the click does nothing and no message is shown.
        If 사용자권한.DB등록_VXP웹접속Admin = False Then Exit Sub

        Dim WS As New peltefen80_1443_WS_shop.WS_Shop
        Dim strRtn As String = ""


        '연결끊기
        If bt웹적용.Text = "DB연결" Then
            Dim result = MsgBox("연결하시겠습니까?", MsgBoxStyle.YesNo, tbWEBID.Text & "님이 연결한 정보를 해지합니다.")
            ' Answering No returns before the web service is called, so nothing changes.
            If result = MsgBoxResult.No Then
                Exit Sub
            End If

            strRtn = WS.WBCANC("I" & Me.dlq)

            If strRtn = "OK" Then
                bt웹적용.Text = "연결끊기"
                ckWEBID활성.Checked = False
                MsgBox("정보를 등록하였습니다.", MsgBoxStyle.Information, tbWEBID.Text & "님 연결.")
            Else
                MsgBox(strRtn, MsgBoxStyle.Information, tbWEBID.Text & "님의 인터넷연결 설정 정보를 등록후 사용가능합니다.")
            End If
        Else
            ' The registration fields are appended to "U" and dlq in this fixed order: MAINWORK,
            ' then xUSERS through STRZERO with width 2, then the business number, name, data
            ' source, database, DB login and DB password. The service's reply decides the new
            ' caption and check state.
            strRtn = WS.WBCANC("U" & Me.dlq & "" &
                                config.MAINWORK & "" & util.STRZERO(config.xUSERS, 2) & "" &
                                tbWEBID사업번호.Text & "" & tbWEBID상호.Text & "" &
                                tbWEBID데이타소스.Text & "" & tbWEBID데이타베이스.Text & "" &
                                tbWEBIDDB아이디.Text & "" & tbWEBIDDB패스워드.Text)
            Dim strTemp As String = strRtn
            ' Only the exact replies "OK", "NO" and "STOP" change the UI. Any other reply is shown
            ' verbatim and leaves the caption and the check box as they were.
            Select Case strTemp
                Case "OK"   '등록완료
                    bt웹적용.Text = "연결끊기"
                    Me.ckWEBID활성.Checked = True
                    MsgBox("정보를 등록하였습니다.", MsgBoxStyle.Information, tbWEBID.Text & "님 연결.")
                Case "NO"   '승인대기
                    MsgBox("관리자 승인후 사용이 가능합니다.", MsgBoxStyle.Information, "등록대기")
                    Me.tbWEBID.Focus()
                Case "STOP" '정지중
                    bt웹적용.Text = "연결요청"
                    Me.ckWEBID활성.Checked = False
                    MsgBox("정지중입니다. 관리자에게 문의하여 주세요.", MsgBoxStyle.Information, tbWEBID.Text & "님")
                Case Else
                    MsgBox(strRtn, MsgBoxStyle.Information, "알림")
            End Select
        End If
    End Sub

    Private Sub ckWEBID활성_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckWEBID활성.CheckedChanged

    End Sub

    ''' <summary>
    ''' Copies the customer's name and business number into both the web-access fields and the
    ''' hosting fields, overwriting whatever was typed there.
    ''' </summary>
    Private Sub bt회사정보복사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt회사정보복사.Click
        tbWEBID상호.Text = tb거래처상호.Text
        tbWEBID사업번호.Text = tb거래처사업번호.Text
        tb호스팅상호.Text = tb거래처상호.Text
        tb호스팅사업번호.Text = tb거래처사업번호.Text
    End Sub

    Private Sub bt고객자료복구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt고객자료복구.Click
        ' The four hosting inputs are checked in this order, and the first blank one is selected
        ' and ends the click before the wait cursor is set. Each text value is checked after Trim.
        If tb호스팅DB이름.Text.Trim = "" Then
            MsgBox("서버의 데이타베이스 이름이 공란입니다.")
            tb호스팅DB이름.SelectAll()
            Exit Sub
        End If

        If tb호스팅ID.Text.Trim = "" Then
            MsgBox("서버의 로그인 ID가 공란입니다.")
            tb호스팅ID.SelectAll()
            Exit Sub
        End If

        If tb호스팅PWD.Text.Trim = "" Then
            MsgBox("서버의 로그인 Password가 공란입니다.")
            tb호스팅PWD.SelectAll()
            Exit Sub
        End If

        ' The server must be picked from the list, because SelectedItem is tested and not the
        ' typed text. Later code calls SelectedItem.ToString, which relies on this check.
        If cb호스팅DB서버.SelectedItem Is Nothing OrElse cb호스팅DB서버.SelectedItem.ToString.Trim = "" Then
            MsgBox("서버의 SQL 서버가 공란입니다.")
            cb호스팅DB서버.SelectAll()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        If rdMDB.Checked Then

            ' The label still showing its placeholder "파일 경로", or being blank, means no backup
            ' folder has been chosen yet.
            If lb파일경로.Text.Trim = "파일 경로" Or lb파일경로.Text.Trim = "" Then
                Me.Cursor = Cursors.Arrow
                MsgBox("백업 파일을 다운로드할 DB 서버의 폴더명을 선택하세요")
                bt백업파일선택.Select()
                Exit Sub
            End If

            ' The server-check button must no longer show "서버확인(자동설치)" before the MDB restore
            ' runs.
            If bt서버확인local.Text = "서버확인(자동설치)" Then
                Me.Cursor = Cursors.Arrow
                MsgBox("설치할 서버 이름을 확인하고, 버튼을 클릭하세요.")
                tb서버이름local.SelectAll()
                Exit Sub
            End If

            'DB 존재여부 체크
            Try
                ' A return of 0 from getSQLDB is taken to mean that the database already exists,
                ' which blocks the restore. An exception is reported as the name not existing, and
                ' the restore also stops.
                If getSQLDB(cb호스팅DB서버.Text, tb호스팅DB이름.Text) = 0 Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("이 DB명으로 된 DB는 이미 존재합니다. [SQL제거] 버튼을 눌러서 이전설치 SQL을 제거하셔야 신규 설치가 가능합니다.")
                    Exit Sub
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox("해당 DB명은 존재하지 않습니다. 다른 DB명을 설정하시겠습니까?" & vbCrLf & ex.ToString)
                Exit Sub
            End Try

            'Login 존재여부 체크
            Try
                ' Uses the same convention as the database check. A return of 0 means the login
                ' exists and blocks the restore, and an exception also stops it.
                If getSQLloginname(cb호스팅DB서버.Text, tb호스팅ID.Text) = 0 Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("이 로그인 명은 이미 존재합니다. [SQL제거] 버튼을 눌러서 이전설치 SQL을 제거하셔야 신규 설치가 가능합니다.")
                    Exit Sub
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox("해당 DB로그인ID 명은 존재하지 않습니다. 다른 ID를 설정하시겠습니까?" & vbCrLf & ex.ToString)
                Exit Sub
            End Try

            sql_MDB데이타DB서버복원()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        ElseIf rdMSSQL.Checked Then

            If lb파일경로.Text.Trim = "파일 경로" Or lb파일경로.Text.Trim = "" Then
                Me.Cursor = Cursors.Arrow
                MsgBox("백업 파일을 다운로드할 DB 서버의 폴더명을 선택하세요")
                bt백업파일선택.Select()
                Exit Sub
            End If

            'DB 존재여부 체크
            Try
                If getSQLDB(cb호스팅DB서버.Text, tb호스팅DB이름.Text) = 0 Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("이 DB명으로 된 DB는 이미 존재합니다. [SQL제거] 버튼을 눌러서 이전설치 SQL을 제거하셔야 신규 설치가 가능합니다.")
                    Exit Sub
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox("해당 DB명은 존재하지 않습니다. 다른 DB명을 설정하시겠습니까?" & vbCrLf & ex.ToString)
                Exit Sub
            End Try

            'Login 존재여부 체크
            Try
                If getSQLloginname(cb호스팅DB서버.Text, tb호스팅ID.Text) = 0 Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("이 로그인 명은 이미 존재합니다. [SQL제거] 버튼을 눌러서 이전설치 SQL을 제거하셔야 신규 설치가 가능합니다.")
                    Exit Sub
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox("해당 DB로그인ID 명은 존재하지 않습니다. 다른 ID를 설정하시겠습니까?" & vbCrLf & ex.ToString)
                Exit Sub
            End Try

            ' Fetches the file named after the database plus ".bak" from "회사다운로드폴더" into the path
            ' held in lb파일경로. If this fails, no restore is attempted.
            Try
                파일다운로드(cb호스팅DB서버.SelectedItem.ToString, "회사다운로드폴더", tb호스팅DB이름.Text & ".bak", lb파일경로.Text)
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox("다운로드실패 : " & ex.ToString)
                Exit Sub
            End Try

            ' Only the name of the downloaded backup file is passed on. For example, folder
            ' "D:\bak" and database "cust01" give Name "cust01.bak", which is then used for both
            ' the restore and the upload.
            Dim bakFile As New System.IO.FileInfo(lb파일경로.Text & "\" & tb호스팅DB이름.Text & ".bak")
            '해당폴더에 백업파일을 이동완료후 BackupSet DBLoad
            Try
                MASTER_RESTORE(cb호스팅DB서버.SelectedItem.ToString, Me.tb호스팅DB이름.Text.ToString.Trim, Me.tb호스팅ID.Text.ToString.Trim, Me.tb호스팅PWD.Text.ToString.Trim, bakFile.Name, "")

                MsgBox("SQL서버 : " & cb호스팅DB서버.SelectedItem.ToString & vbCrLf &
                       "데이타베이스 이름 : " & tb호스팅DB이름.Text & vbCrLf &
                       "데이타베이스 ID : " & tb호스팅ID.Text & vbCrLf &
                       "데이타베이스 Password : " & tb호스팅PWD.Text & vbCrLf &
                       "복원이 완료되었습니다.")
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox("오류 : " & ex.ToString)
                Exit Sub
            End Try

            ' 파일업로드 reports its own errors and returns False, so a failed upload shows its own
            ' message here and the "다운로드완료" box is skipped.
            Try
                Dim Path As String = cb호스팅DB서버.SelectedItem.ToString
                Dim Rtn = 파일업로드(Path, "회사업로드폴더", bakFile.Name, lb파일경로.Text)
                If Rtn = True Then
                    MsgBox("다운로드완료")
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox("오류 : " & ex.ToString)
                Exit Sub
            End Try
        End If

        ' This line is reached after the MSSQL path, or when neither format radio button is
        ' checked, in which case only the cursor is reset.
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The four mode handlers switch which panel and which action button are visible. Only 고객복구
    ''' shows the restore button, and the two modes that show bt신규등록실행 differ only in whether
    ''' GrpDB등록 is visible.
    ''' </summary>
    Private Sub rdDB등록_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdDB등록.CheckedChanged
        GrpDB등록.Visible = True
        grp서버복구.Visible = False
        bt신규등록실행.Visible = True
        bt고객자료복구.Visible = False
    End Sub

    Private Sub rd신규_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd신규.CheckedChanged
        GrpDB등록.Visible = False
        grp서버복구.Visible = False
        bt신규등록실행.Visible = True
        bt고객자료복구.Visible = False
    End Sub

    Private Sub rd서버복구_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd서버복구.CheckedChanged
        GrpDB등록.Visible = False
        grp서버복구.Visible = True
        bt신규등록실행.Visible = False
        bt고객자료복구.Visible = False
    End Sub

    Private Sub rd고객복구_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd고객복구.CheckedChanged
        GrpDB등록.Visible = True
        grp서버복구.Visible = False
        bt신규등록실행.Visible = False
        bt고객자료복구.Visible = True
    End Sub

    Private Sub bt서버목록조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt서버목록조회.Click
        Dim dr As DataRow
        ' Without the restore permission the click does nothing.
        If 사용자권한.DB복원버튼 = False Then Exit Sub

        Try
            cb백업목록.Items.Clear()
            dmy.Clear()

            ' The connection string is built from the chosen server alone, with the remaining
            ' three arguments left empty, and the result is filled into dmy.
            CreateDataAdapter(DB백업목록(tb호스팅DB이름.Text), CStr(GetConnectionString(cb호스팅DB서버.Text, "", "", ""))).Fill(dmy)

            ' Items are added in row order, so a combo index equals the dmy row index that the
            ' SelectedIndexChanged handler reads.
            For Each dr In dmy.Rows
                cb백업목록.Items.Add(dr("data_file").ToString)
            Next

            ' Setting index 0 raises SelectedIndexChanged, which fills the backup path from the
            ' first row. When no rows come back, this line throws, and the error is shown by the
            ' Catch below.
            cb백업목록.SelectedIndex = 0
            cb백업목록.Visible = True

        Catch ex As Exception
            MsgBox("에러 : " & ex.ToString)
        End Try
    End Sub

    Private Sub cb백업목록_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb백업목록.SelectedIndexChanged
        Try
            ' Reads the "path" column of the dmy row at the selected index, then shows and enables
            ' the restore button for that backup.
            tb백업경로.Text = dmy.Rows(cb백업목록.SelectedIndex)("path").ToString
            tb백업경로.Visible = True
            bt복구실행.Visible = True
            bt복구실행.Enabled = True
        Catch ex As Exception
            MsgBox("오류 : " & ex.ToString)
        End Try
    End Sub
End Class
