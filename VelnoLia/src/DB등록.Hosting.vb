Imports System.IO
Imports System.Data.OleDb
Imports dznet
Imports BarcodeLib
Imports Microsoft.Win32
Imports System.Web.Services.Protocols
Imports System.Management


Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Account index read from the customer record; it is forced into 1 to config.x계정최대인덱스 before
    ''' it is used to index config.GURARR.
    ''' </summary>
    Dim oIndex As Integer
    Dim 계정번호 As String
    Dim 수정가능 As Boolean
    Dim 수정중 As Boolean
    ''' <summary>
    ''' The next three strings are filled by 복원스크립트구성 or 복원스크립트복구용구성, whichever ran last; each call
    ''' overwrites all three.
    ''' </summary>
    Dim 이관백업문자열 As String
    Dim 이관복원문자열 As String
    Dim 복원문자열 As String
    ''' <summary>
    ''' Set by F압축풀기 to the chosen zip so its write time and size can be shown before anything is
    ''' extracted.
    ''' </summary>
    Dim fl백업파일 As FileInfo
    ''' <summary>
    ''' Folder whose files F압축풀기 deletes before it extracts the backup into it a second time.
    ''' </summary>
    Dim 이관백업메인파일 As String
    Dim 이관복원메인파일 As String

    ''' <summary>
    ''' The message and early exit run when IsValidEmail returns False for the trimmed address; only
    ''' a valid address goes on to the timestamped command.
    ''' </summary>
    Private Sub 전자우편변환(ByVal a As Object, ByVal b As EventArgs) Handles bt메일전송.Click
        If Not Me.IsValidEmail(Me.tbEmail.Text.Trim) Then
            MsgBox("전자우편 형식을 정확히 입력하셔야 합니다")
            tbEmail.SelectAll()
            Exit Sub
        End If

        Dim 명령문 As String
        ' The stamp format has a single "s", so seconds below 10 get no leading zero and the stamp
        ' is 13 or 14 characters long.
        Try
            명령문 = "Restore Database " & Now.ToString("yyyyMMddHHmms")
            이관복원시행(cb호스팅DB서버.SelectedItem.ToString, tb호스팅DB이름.Text, 명령문, "")
        Catch ex As Exception
            ' Any failure in the call is shown with the full exception text, and the success
            ' message is skipped.
            MsgBox("전송 실패" & ex.ToString)
            Exit Sub
        End Try

        MsgBox("전송 성공")
    End Sub

    Private Sub bt저장경로_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt저장경로.Click
        Dim fb As New FolderBrowserDialog
        If fb.ShowDialog = DialogResult.OK Then
            lb파일저장경로.Text = fb.SelectedPath.ToString
        End If
    End Sub
    ''' <summary>
    ''' Runs the timestamped backup command against the selected server and database, then calls
    ''' com실행.
    ''' </summary>
    Private Sub bt파일저장실행_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt파일저장실행.Click
        ' The label still holding its initial text means no folder has been picked through bt저장경로
        ' yet.
        If lb파일저장경로.Text = "경로지정" Then
            MsgBox("먼저 저장경로를 지정하셔야 합니다")
            bt저장경로.Select()
            Exit Sub
        End If

        Dim 명령문 As String

        Try
            명령문 = "BACKUP DATABASE " + Now.ToString("yyyyMMddHHmms")
            이관복원시행(cb호스팅DB서버.SelectedItem.ToString, tb호스팅DB이름.Text, 명령문, tb호스팅DB이름.Text)
        Catch ex As Exception
            MsgBox("백업 실패" & ex.ToString)
            Exit Sub
        End Try

        ' Reached only when 이관복원시행 did not throw, because the Catch exits first.
        com실행()
    End Sub

    Private Sub cb호스팅DB서버_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles cb호스팅DB서버.SelectedIndexChanged
        ' The edit combo is synced by index, not by text, so both combos must list the servers in
        ' the same order.
        cbDB서버수정후.SelectedIndex = cb호스팅DB서버.SelectedIndex
        ' The WEBID data source is always the selected server name followed by a fixed instance
        ' suffix.
        tbWEBID데이타소스.Text = cb호스팅DB서버.Text + "\CYBELIABAS"
    End Sub
    Private Sub btn상태확인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btn상태확인.Click
        ' The label's TextChanged handler then shows or hides the block and unblock buttons.
        lb상태값.Text = 이관온라인확인(cb호스팅DB서버.SelectedItem.ToString, tb호스팅DB이름.Text)
    End Sub
    ''' <summary>
    ''' Exactly one action button is offered per state: "Online" shows bt차단해지, "Restricted" shows
    ''' bt오프라인, and any other text hides both.
    ''' </summary>
    Private Sub lb상태값_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles lb상태값.TextChanged
        If lb상태값.Text = "Online" Then
            bt오프라인.Visible = False
            bt차단해지.Visible = True
        ElseIf lb상태값.Text = "Restricted" Then
            bt오프라인.Visible = True
            bt차단해지.Visible = False
        Else
            bt오프라인.Visible = False
            bt차단해지.Visible = False
        End If
    End Sub

    Private Sub bt오프라인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt오프라인.Click
        Try
            이관온라인대기복원제한제거(cb호스팅DB서버.SelectedItem.ToString, tb호스팅DB이름.Text, lb상태값.Text)
        Catch ex As Exception
            MsgBox("상태 변화 실패" & ex.ToString)
            Exit Sub
        End Try
        ' The prefix is added only when the state change did not throw, because the Catch exits
        ' first.
        tb관리코드.Text = "*INACTIVE* - " & tb관리코드.Text
        MsgBox("DB가 차단되었습니다")
        ' Re-querying the status updates lb상태값, which in turn re-toggles the buttons through its
        ' TextChanged handler.
        btn상태확인_Click(a, b)
    End Sub
    Private Sub bt차단해지_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt차단해지.Click
        Try
            이관온라인대기복원제한제거(cb호스팅DB서버.SelectedItem.ToString, tb호스팅DB이름.Text, lb상태값.Text)
        Catch ex As Exception
            MsgBox("상태 변화 실패" & ex.ToString)
            Exit Sub
        End Try

        ' Replace removes every occurrence of the exact prefix, so a code blocked twice
        ' ("*INACTIVE* - *INACTIVE* - A") comes back to "A".
        tb관리코드.Text = tb관리코드.Text.Replace("*INACTIVE* - ", "")
        MsgBox("DB가 해지되었습니다")
        btn상태확인_Click(a, b)
    End Sub


    Private Sub tb특수업종웹아이디_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb특수업종웹아이디.TextChanged, tbWEBID.TextChanged
        ' While 수정가능 is False, none of the paired-field handlers recolour or copy anything.
        If 수정가능 = False Then
            Exit Sub
        End If
        tbWEBID.ForeColor = SystemColors.ControlText
        tb특수업종웹아이디.ForeColor = SystemColors.ControlText
        ' The comparison ignores case, so "abc" and "ABC" stay black; only a real difference turns
        ' both boxes red.
        If tbWEBID.Text.ToUpper <> tb특수업종웹아이디.Text.ToUpper Then
            tb특수업종웹아이디.ForeColor = System.Drawing.Color.Red
            tbWEBID.ForeColor = System.Drawing.Color.Red
        End If
    End Sub
    ''' <summary>
    ''' The mismatch colour is decided before the copies below, so the red state reflects the values
    ''' the user entered.
    ''' </summary>
    Private Sub tb호스팅DB이름_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb호스팅DB이름.TextChanged, tbWEBID데이타베이스.TextChanged
        If 수정가능 = False Then
            Exit Sub
        End If
        tbWEBID데이타베이스.ForeColor = SystemColors.ControlText
        tb호스팅DB이름.ForeColor = SystemColors.ControlText
        If tbWEBID데이타베이스.Text.ToUpper <> tb호스팅DB이름.Text.ToUpper Then
            tbWEBID데이타베이스.ForeColor = System.Drawing.Color.Red
            tb호스팅DB이름.ForeColor = System.Drawing.Color.Red
        End If
        ' The hosting DB name is fanned out to the local, after-edit, hosting ID and WEBID boxes.
        ' Setting tb호스팅ID raises tb호스팅ID_TextChanged, which also copies the value into tbID수정후.
        tbDB이름local.Text = tb호스팅DB이름.Text
        tbDB이름수정후.Text = tb호스팅DB이름.Text

        tb호스팅ID.Text = tb호스팅DB이름.Text

        ' This handler also runs for tbWEBID데이타베이스, so a value typed there is replaced by the
        ' hosting DB name.
        tbWEBID데이타베이스.Text = tb호스팅DB이름.Text
        tbWEBIDDB아이디.Text = tb호스팅DB이름.Text
    End Sub

    Private Sub tb호스팅ID_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb호스팅ID.TextChanged, tbWEBIDDB아이디.TextChanged
        If 수정가능 = False Then
            Exit Sub
        End If
        tb호스팅ID.ForeColor = SystemColors.ControlText
        tbWEBIDDB아이디.ForeColor = SystemColors.ControlText
        If tbWEBIDDB아이디.Text.ToUpper <> tb호스팅ID.Text.ToUpper Then
            tbWEBIDDB아이디.ForeColor = System.Drawing.Color.Red
            tb호스팅ID.ForeColor = System.Drawing.Color.Red
        End If
        ' Only the hosting ID feeds tbID수정후, even when the change came from the WEBID box.
        tbID수정후.Text = tb호스팅ID.Text
    End Sub
    Private Sub tb호스팅PWD_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb호스팅PWD.TextChanged, tbWEBIDDB패스워드.TextChanged
        If 수정가능 = False Then
            Exit Sub
        End If
        tb호스팅PWD.ForeColor = SystemColors.ControlText
        tbWEBIDDB패스워드.ForeColor = SystemColors.ControlText
        ' Passwords are also compared without regard to case, so two passwords that differ only in
        ' case are not flagged.
        If tb호스팅PWD.Text.ToUpper <> tbWEBIDDB패스워드.Text.ToUpper Then
            tb호스팅PWD.ForeColor = System.Drawing.Color.Red
            tbWEBIDDB패스워드.ForeColor = System.Drawing.Color.Red
        End If
        ' Only the hosting password is copied into the after-edit field.
        tbPWD수정후.Text = tb호스팅PWD.Text
    End Sub

    Private Sub tb호스팅등록_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb호스팅등록.TextChanged
    End Sub

    Private Sub cb특수업종웹아이디_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles cb특수업종웹아이디.SelectedIndexChanged
        ' The combo text is stored in 계정번호 before B_계정정보 runs on an open host connection.
        If 수정가능 = False Then Exit Sub
        계정번호 = cb특수업종웹아이디.Text
        Dim 노하우 As OleDbConnection = New OleDbConnection(config.HostConnStr)
        노하우.Open()
        Try
            B_계정정보(노하우)
        Finally
            노하우.Close()
        End Try
    End Sub

    Private Sub bt거래처코드변경_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt거래처코드변경.Click
        Dim strValue() As String
        Dim intCode As Integer
        Dim 거래처, con As OleDbConnection
        Dim strResult As String

        ' A first value of 0 from G_EDIT means no customer was chosen; the form is left unchanged.
        strValue = MAINUT3.G_EDIT(0, tb거래처상호.Text, False, True, False, False)
        If strValue(0) = 0 Then Exit Sub
        intCode = strValue(0)
        p거래처코드 = intCode

        거래처 = New OleDbConnection(config.ConnStr)
        con = New OleDbConnection(config.HostConnStr)
        strResult = ""

        거래처.Open()
        Try
        ' Each field is read separately from the customer database by code, and the connection
        ' stays open until the index lookup below is done.
        tb관리코드.Text = DBUtil.GuraeReadFast(거래처, "관리코드", intCode, False, False)
        tb거래처상호.Text = DBUtil.GuraeReadFast(거래처, "건물명칭", intCode, False, False)
        tb거래처사업번호.Text = DBUtil.GuraeReadFast(거래처, "사업등록번호", intCode, False, False)
        tb거래처기타번호.Text = DBUtil.GuraeReadFast(거래처, "기타전화번호", intCode, False, False)
        oIndex = DBUtil.GuraeReadFast(거래처, "계정번호", intCode, False, False)


        ' Out-of-range indexes fall back to 1. For example, 0 or x계정최대인덱스 + 1 both become 1, so
        ' tb구분 shows config.GURARR(1).
        If (1 <= oIndex And oIndex <= config.x계정최대인덱스) = False Then
            oIndex = 1
        End If
        tb구분.Text = config.GURARR(oIndex)
        Finally
            거래처.Close()
        End Try
        ' Customer name and business number are mirrored into the WEBID and hosting boxes so they
        ' can be compared side by side.
        tbWEBID상호.Text = tb거래처상호.Text
        tbWEBID사업번호.Text = tb거래처사업번호.Text
        tb호스팅상호.Text = tb거래처상호.Text
        tb호스팅사업번호.Text = tb거래처사업번호.Text
    End Sub
    ''' <summary>
    ''' Returns True only if the zip exists, the user confirms it, and both extractions report no
    ''' error. It first extracts into the BK folder under the startup path. It then clears 이관백업메인파일
    ''' and extracts there again.
    ''' </summary>
    Public Function F압축풀기() As Boolean
        Dim destFolder As String
        Dim strDir As DirectoryInfo
        Dim dirInfo As DirectoryInfo
        Dim destFiles As ArrayList
        Dim singleFile As FileInfo
        Dim i As Integer

        수정중 = False

        ' These flags request status and message callbacks and keep directory names out of the
        ' extracted output.
        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True
        CdUnZipNET1.UnzipSubOptions = dznet.CDUnZipNET.UNZIPSUBOPTION.usoUseDirNames

        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True
        ' An empty or blank password turns decryption off. Otherwise the text is used as typed,
        ' without trimming.
        If tb복구암호.Text.Trim = "" Then
            CdUnZipNET1.DecryptFlag = False
            CdUnZipNET1.DecryptCode = ""
        Else
            CdUnZipNET1.DecryptFlag = True
            CdUnZipNET1.DecryptCode = tb복구암호.Text
        End If


        CdUnZipNET1.ZIPFile = lb파일경로.Text
        If File.Exists(CdUnZipNET1.ZIPFile) = False Then
            MsgBox(CdUnZipNET1.ZIPFile & ":: 압축파일이 존재하지 않습니다")
            Return False
        End If


        fl백업파일 = New FileInfo(CdUnZipNET1.ZIPFile)

        ' Write time and formatted size are shown so the user can check the file before anything
        ' on disk changes.
        Dim strTime As String = fl백업파일.LastWriteTime.ToString & "  ::  " & util.TRA(fl백업파일.Length, 3, ",", -1, -1).Trim & " 바이트"

        If MsgBox("파일을 선택하셨습니다" & vbNewLine & strTime & vbNewLine + vbNewLine + "이것이 맞습니까?", MsgBoxStyle.YesNo, "하나") = MsgBoxResult.No Then
            Return False
        End If

        ' The folder is created when missing so the first extraction has a target.
        destFolder = Application.StartupPath & BK
        dirInfo = New DirectoryInfo(destFolder)
        If dirInfo.Exists = False Then
            dirInfo.Create()
        End If

        '압축파일을 푼다
        CdUnZipNET1.Filespec = "*"
        CdUnZipNET1.Destination = destFolder
        If File.Exists(destFolder & CdUnZipNET1.Filespec) Then
            File.Delete(destFolder & CdUnZipNET1.Filespec)
        End If

        CdUnZipNET1.AllQuiet = True
        ' An exception from the extraction is ignored here; success is judged only by ErrorCode on
        ' the next line.
        Try
            Me.CdUnZipNET1.ActionDZ = dznet.CDUnZipNET.DUZACTION.duzExtract
        Catch ex As Exception
        End Try
        If CdUnZipNET1.ErrorCode <> CDUnZipNET.UNZIPRESPONSE.uzrOK Then
            MsgBox("오류 발생 - 이유 코드: " & CdUnZipNET1.ErrorCode.ToString & _
              " 빠른 도움을 원하시면 관리자에게 문의하세요", 16, "오류")
            Return False
        End If

        strDir = New DirectoryInfo(이관백업메인파일)
        destFiles = New ArrayList


        destFiles = New ArrayList
        ' File names are collected before deleting, so the folder is not changed while it is being
        ' enumerated.
        For Each singleFile In strDir.GetFiles("*")
            destFiles.Add(singleFile.FullName)
        Next

        '=========압축파일 풀기전 이관폴더 파일 다 지우기==================
        For i = 0 To destFiles.Count - 1
            ' Each delete is caught on its own, so one locked file does not stop the others from
            ' being removed.
            Try
                File.Delete(destFiles(i))
            Catch ex As Exception
            End Try
        Next


        pbarSUB.Maximum = 100
        lb테이블.Text = "복구 중입니다"

        CdUnZipNET1.Filespec = "*"
        CdUnZipNET1.Destination = 이관백업메인파일

        ' This second extraction writes the same archive into the cleared 이관백업메인파일 folder, and its
        ' ErrorCode alone decides the result.
        CdUnZipNET1.ActionDZ = dznet.CDUnZipNET.DUZACTION.duzExtract
        pBar.Value += 1
        If CdUnZipNET1.ErrorCode = 0 Then
            Return True
        Else
            MsgBox("복구 중 오류" + CdUnZipNET1.ErrorCode.ToString)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds the restore and backup strings from the hosting fields, with BS appended to the
    ''' server name. Calls LOGO2015.ID클라우드 with the trimmed ID, password and server first.
    ''' </summary>
    Private Sub 복원스크립트구성()
        Dim sv As String
        Dim 데이타베이스이름 As String
        Dim ID, PWD As String

        sv = cb호스팅DB서버.Text & BS
        데이타베이스이름 = tb호스팅DB이름.Text.Trim
        ID = tb호스팅ID.Text.Trim
        PWD = tb호스팅PWD.Text.Trim

        Dim ID_cloud, PWD_cloud As String
        ID_cloud = tb호스팅ID.Text.Trim
        PWD_cloud = tb호스팅PWD.Text.Trim
        ' The strings below use ID_cloud and PWD_cloud as they stand after this call.
        LOGO2015.ID클라우드(ID_cloud, PWD_cloud, sv)

        복원문자열 = "" & sv & "" & 데이타베이스이름 & "" & ID_cloud & "" & PWD_cloud

        이관복원문자열 = "" & sv & "" & 데이타베이스이름 & "" & ID_cloud & "" & PWD_cloud

        이관백업문자열 = "" & 이관복원메인파일
    End Sub
    ''' <summary>
    ''' Same as 복원스크립트구성, but the server, DB, ID and password come from the local boxes, and the
    ''' server name gets no BS suffix.
    ''' </summary>
    Private Sub 복원스크립트복구용구성()
        Dim sv As String
        Dim 데이타베이스이름 As String
        Dim ID, PWD As String

        sv = tb서버이름local.Text
        데이타베이스이름 = tbDB이름local.Text.Trim
        ID = tbIDlocal.Text
        PWD = tb패스워드.Text

        Dim ID_cloud, PWD_cloud As String
        ID_cloud = tbIDlocal.Text.Trim
        PWD_cloud = tb패스워드.Text.Trim
        ' The local ID and password are trimmed before this call.
        LOGO2015.ID클라우드(ID_cloud, PWD_cloud, sv)

        복원문자열 = "" & sv & "" & 데이타베이스이름 & "" & ID_cloud & "" & PWD_cloud

        이관복원문자열 = "" & sv & "" & 데이타베이스이름 & "" & ID_cloud & "" & PWD_cloud

        이관백업문자열 = "" & 이관복원메인파일
    End Sub

End Class
