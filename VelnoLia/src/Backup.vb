Imports System.IO
Imports System.Data.OleDb

''' <summary>
''' Backup and restore screen. Its mode is fixed by WORK: "백업화면" shows the backup buttons, and any
''' other value shows the restore button. Zipping and unzipping run through CdZipNET1 and
''' CdUnZipNET1, whose status callbacks feed pbarSUB and lb퍼센트. The damaged-database rebuild runs on
''' bk_thread while tmBar polls v_thread to move the progress bar.
''' </summary>
Public Class Backup
    ''' <summary>
    ''' Mode switch read in Backup_Load: "백업화면" selects backup, and every other value selects
    ''' restore.
    ''' </summary>
    Public WORK As String
    ''' <summary>
    ''' When True and no shutdown was requested, the form closes itself after a successful backup.
    ''' </summary>
    Public is작업후종료 As Boolean
    ''' <summary>
    ''' When True, the permission check in Backup_Activated is skipped and the backup buttons stay
    ''' hidden and disabled.
    ''' </summary>
    Public is긴급복구 As Boolean

    ''' <summary>
    ''' Cancel flag handed to the zip component on every minor-status callback. It is reset to False
    ''' before each zip or unzip run, so the callback passes CInt(False) = 0.
    ''' </summary>
    Private is밀리초 As Boolean
    ''' <summary>
    ''' Stays False until Backup_Load finishes, so the SelectedIndexChanged event raised while Load
    ''' sets cb드라이브.SelectedIndex does not rewrite the folder paths.
    ''' </summary>
    Private is폼로드OK As Boolean
    Private App_Path As String
    ''' <summary>
    ''' Configuration key under which the drive index and the two check-box flags are stored as one
    ''' string.
    ''' </summary>
    Private str_BK키 As String = "BK_DRIVE"
    ''' <summary>
    ''' Fallback read when the key is missing. The bounds check in Load absorbs whatever index it
    ''' yields.
    ''' </summary>
    Private str_BK기본값 As String = "_DEFAUT"
    ''' <summary>
    ''' Settings string read at load. Backup_Closing2 compares it with the current state so the key
    ''' is rewritten only when something changed.
    ''' </summary>
    Private str_드라이브 As String
    ''' <summary>
    ''' Set after a completed restore. Backup_Closing then raises config.x종료.
    ''' </summary>
    Private is언마511 As Boolean

    ''' <summary>
    ''' Shared between both flows: backup reads the finished ZIP's size from it, and restore keeps
    ''' the backup file's LastWriteTime in it for the e-invoice restore.
    ''' </summary>
    Private obj_FileInfo As IO.FileInfo
    ''' <summary>
    ''' Class-level counter, reused as the loop variable when the backup verifies the archive
    ''' listing.
    ''' </summary>
    Private x As Integer
    ''' <summary>
    ''' Server date of the accepted cloud-backup agreement, stored under the "ck클라우드백업" setting.
    ''' </summary>
    Private v_x서버시계 As String

    ''' <summary>
    ''' Worker running Th_작업. It is aborted in Backup_Closing if the form closes while it runs.
    ''' </summary>
    Private bk_thread As System.Threading.Thread
    Private str작업 As String
    Private tempName As String

    ''' <summary>
    ''' One entry per table to rebuild: a two-element String array of {source table name, template
    ''' type passed to DBCreate1/DBInsert1}.
    ''' </summary>
    Private ar_COLUMN As ArrayList
    Private st_SUBTABLE() As String
    ''' <summary>
    ''' Connection to the rebuild target, opened separately by TEMP데이터추가 and by Th_작업.
    ''' </summary>
    Private myconn As OleDbConnection
    ''' <summary>
    ''' Jet connection string for the rebuild target file tempName.
    ''' </summary>
    Private tempConnStr As String
    Private TempName2 As String
    Private catMDB As String
    Private StrSQL As String
    ''' <summary>
    ''' Rows copied so far in the current table. The worker writes it and the tmBar tick copies it
    ''' into pbarSUB.
    ''' </summary>
    Private v_thread As Integer

#Region " Member Form & Event "
    ''' <summary>
    ''' The password boxes and their backing panel appear only while the password option is checked.
    ''' The same flag is persisted as the fourth character of the BK_DRIVE setting.
    ''' </summary>
    Private Sub ck압축패스워드입력_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck압축패스워드입력.CheckedChanged
        tb암호.Visible = ck압축패스워드입력.Checked
        tb암호확인.Visible = ck압축패스워드입력.Checked
        pn압축패스워드.Visible = ck압축패스워드입력.Checked
    End Sub

    ''' <summary>
    ''' Detaches the zip callbacks and stops any running rebuild before the form goes away. Each
    ''' step sits in its own empty Try, so a failure in one does not block the next.
    ''' </summary>
    Private Sub Backup_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            RemoveHandler CdZipNET1.ZipMinorStatus, AddressOf CdZipNET1_ZipMinorStatus
            RemoveHandler CdZipNET1.ZipMessageCallback, AddressOf CdZipNET1_ZipMessageCallback

            RemoveHandler CdUnZipNET1.UnZipMessageCallback, AddressOf CdUnZipNET1_UnZipMessageCallback

        Catch
        End Try

        Try

            ' Thread.Abort raises ThreadAbortException inside Th_작업, so a partly copied rebuild
            ' target is left as it is.
            If bk_thread Is Nothing = False Then
                bk_thread.Abort()
            End If

        Catch

        End Try

        ' After a restore, the data and settings on disk were replaced, so the application-wide
        ' exit flag is raised.
        If is언마511 = True Then
            config.x종료 = True
        End If

    End Sub

    ''' <summary>
    ''' Runs on every activation, not only the first. Users without either backup or restore
    ''' permission are turned away before the title is extended with the DB location and host name.
    ''' </summary>
    Private Sub Backup_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' In the certificate mode this screen only reports that the server holds no certificate
        ' file, then closes at once.
        If config.MAINWORK = "공인인증서" Then MsgBox("서버에 공인인증서 파일이 없습니다." & vbCrLf & "공인인증서를 다른 컴퓨터에 설치하시려면 먼저 서버에 복사하셔야 합니다.", MsgBoxStyle.Critical, "공인인증서 백업") : Me.Close() : Exit Sub

        If is긴급복구 Then

        ElseIf config.ChkPass("6L", 1, "") = False And config.ChkPass("0K", 2, "") = False Then
            MsgBox("관리자 이거나 백업, 복구 권한을 허용한 사용자만 사용가능합니다.")
            Me.Close()
            Exit Sub
        End If

        Me.Text = Me.Text & "  DB위치 : " & util.cfgRead("DBDIR", "", "")
        If config.MAINWORK <> "체크마이소프트" Then
            Me.Text = Me.Text & " (네트워크 컴퓨터명 : " & System.Net.Dns.GetHostName & ")"
        End If

    End Sub

    ''' <summary>
    ''' Builds the drive list, restores the saved drive and check-box choices, and derives the
    ''' default backup folder. It wires the zip callbacks and shows the last cloud backup time.
    ''' Setting is폼로드OK last keeps cb드라이브_SelectedIndexChanged inert while this runs.
    ''' </summary>
    Private Sub Backup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        App_Path = Application.StartupPath
        ' These visibility rules depend on permissions. The WORK check further down assigns bt백업
        ' and bt복구 again and has the final say, while lb클라우드백업일시 takes its value from this first
        ' pass.
        If is긴급복구 Then
            bt백업.Visible = False
        Else
            bt백업.Visible = config.ChkPass("6L", 1, "") AndAlso WORK = "백업화면"
            bt복구.Visible = config.ChkPass("0K", 2, "") AndAlso WORK <> "백업화면"
            If bt복구.Visible Then pnMDB.BackgroundImage = My.Resources.백업2
        End If

        lb클라우드백업일시.Visible = bt백업.Visible

        Dim SPC1 As String
        SPC1 = util.ASCAN값(config.aJigwon, config.xCPU, 0, 2)
        ' Only for these two values does bt손상복구 keep the visibility set in the designer. Otherwise
        ' it is forced hidden.
        If SPC1 = "99" Or SPC1 = "D0" Then

        Else
            bt손상복구.Visible = False
        End If

        Dim strDriveArr As String()
        strDriveArr = Directory.GetLogicalDrives()
        Dim i As Integer
        ' Lists ready fixed, removable and network drives, skipping A: and B:. A drive whose
        ' DriveInfo probe throws is silently left out, so the combo index of a drive can shift
        ' when drives come and go.
        For i = 0 To strDriveArr.Length - 1
            strDriveArr(i) = util.drLEFT(strDriveArr(i), 2)

            Try
                Dim di As New System.IO.DriveInfo(strDriveArr(i))

                If strDriveArr(i) = "A:" Or strDriveArr(i) = "B:" Then

                ElseIf di.IsReady Then

                    If di.DriveType = DriveType.Fixed Or di.DriveType = DriveType.Removable Or di.DriveType = DriveType.Network Then

                        Dim drvLabel As String = di.VolumeLabel

                        ' An unlabeled volume gets a generic label from its drive type, so every
                        ' entry reads like "D: (label)".
                        If drvLabel.Trim = "" Then

                            Select Case di.DriveType
                                Case DriveType.Fixed
                                    drvLabel = "하드디스크"
                                Case DriveType.Removable
                                    drvLabel = "CD롬"
                                Case DriveType.Network
                                    drvLabel = "네트워크"
                            End Select
                        End If

                        cb드라이브.Items.Add(strDriveArr(i) & " (" & drvLabel & ")")
                    End If
                End If

            Catch ex As Exception

            End Try

        Next

        str_드라이브 = util.cfgRead(str_BK키, str_BK기본값, "")

        If str_드라이브 = "" Then
            str_드라이브 = str_BK기본값
        End If

        ' The first two characters of the saved string are the combo index. An index beyond the
        ' list falls back to the last drive, and an empty list gives -1, which clears the
        ' selection.
        Dim j As Integer = CInt(util.drVAL(util.SUBS(str_드라이브, 1, 2), True))
        If j <= cb드라이브.Items.Count - 1 Then
            cb드라이브.SelectedIndex = j
        Else
            cb드라이브.SelectedIndex = cb드라이브.Items.Count - 1
        End If
        ' Characters 3 and 4 hold the open-folder and password flags, written by Backup_Closing2
        ' as "1" for checked and "9" for unchecked.
        ck백업후저장폴더열기.Checked = util.BooIF(util.SUBS(str_드라이브, 3, 1) = "1", True, False)
        ck압축패스워드입력.Checked = util.BooIF(util.SUBS(str_드라이브, 4, 1) = "1", True, False)

        AddHandler CdZipNET1.ZipMinorStatus, AddressOf CdZipNET1_ZipMinorStatus
        AddHandler CdZipNET1.ZipMessageCallback, AddressOf CdZipNET1_ZipMessageCallback

        ' Unzip progress is routed to the zip progress handler, so both operations drive the same
        ' bar and percent label.
        AddHandler CdUnZipNET1.UnZipMinorStatus, AddressOf CdZipNET1_ZipMinorStatus
        AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf CdUnZipNET1_UnZipMessageCallback

        config.XDBDIR = util.cfgRead("DBDIR", "", "")

        lb원본폴더.Text = config.XDBDIR
        dlg원본폴더.SelectedPath = lb원본폴더.Text

        Dim nStart As Integer = Application.StartupPath.LastIndexOf(IO.Path.DirectorySeparatorChar)
        ' Default folder: drive letter, "\BACK\", the virtual-clock year, the last segment of the
        ' startup path, then "_복구". A startup path "C:\Apps\Shop" and drive "D: (data)" give
        ' "D:\BACK\<year>\Shop_복구".
        lb백업폴더.Text = util.drLEFT(cb드라이브.Text, 2) & "\BACK\" & config.x가상시계.Year.ToString & Application.StartupPath.Substring(nStart) & "_복구"

        ' For backups the two-digit day plus "일" is appended, so each day of the month has its own
        ' folder, reused when that day comes round again.
        If WORK = "백업화면" Then
            ck전자계산서복구포함.Visible = False
            lb백업폴더.Text = lb백업폴더.Text & util.STRZERO(config.x가상시계.Day, 2) & "일"
        End If

        dlg백업폴더.SelectedPath = lb백업폴더.Text

        If WORK = "백업화면" Then
            bt백업.Visible = True
            bt복구.Visible = False
        Else
            bt백업.Visible = False
            bt복구.Visible = True
            pnMDB.BackgroundImage = My.Resources.복구
        End If
        bt클라우드안전백업.Visible = bt백업.Visible

        ' Opened only to read the last cloud backup time for the label. There is no Try, so a
        ' connection failure escapes Load before is폼로드OK is set.
        Dim conn As OleDbConnection
        conn = New OleDbConnection(config.ConnStr)

        conn.Open()
        F클라우드백업일시(conn)
        conn.Close()

        is폼로드OK = True

    End Sub


    ''' <summary>
    ''' Validates the password, confirms the target (cloud agreement or a local yes/no), and rotates
    ''' older copies. It zips the data files and settings into velnolia.zip and checks the archive
    ''' listing. On success it optionally uploads, shows the size and then shuts down, closes or
    ''' opens the folder.
    ''' </summary>
    Private Sub bt백업_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt백업.Click
        Dim conn As OleDbConnection
        ' Both boxes must match even when the password option is hidden. Two empty boxes pass and
        ' produce an unencrypted archive.
        If tb암호.Text <> tb암호확인.Text Then
            MsgBox("암호가 일치하지 않습니다...")
            tb암호확인.Text = "" : tb암호.Text = ""
            tb암호.Focus()

            Exit Sub
        End If

        ' "X" marks that no host value was found. The value is appended to the names of the extra
        ' copies made below.
        Dim str_hostOK As String = "X"
        If config.is호스트OK = True Then
            config.dt_drconfig.DefaultView.RowFilter = "code='hostOK'"
            If config.dt_drconfig.DefaultView.Count > 0 Then
                str_hostOK = CStr(config.dt_drconfig.DefaultView(0).Item("값"))
            End If
        End If

        ' A cloud backup requires a password of at least 4 trimmed characters and an accepted
        ' Contract dialog. A cancelled dialog aborts before anything is written.
        If ck클라우드백업.Checked = True AndAlso config.is호스트OK = True Then
            If tb암호.Text.Trim.Length < 4 Then
                MsgBox("클라우드 백업에서는 반드시 백업파일의 보안을 위해서 4자리이상의 암호가 필요합니다.", MsgBoxStyle.Information, "암호 입력후 확인해주세요")
                ck압축패스워드입력.Checked = True
                tb암호.Focus()
                Exit Sub
            End If

            Dim a As New Contract
            a.WORK = "안전백업"
            If a.ShowDialog() = Windows.Forms.DialogResult.OK Then
                v_x서버시계 = Format(config.x서버시계, "yyyy_MM_dd")
            Else
                v_x서버시계 = ""
                Exit Sub
            End If
            util.cfg("ck클라우드백업", v_x서버시계)

        ElseIf MsgBox("PC에 백업을 진행하시겠습니까?", MsgBoxStyle.YesNo, "백업확인") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' Settings are flushed before zipping so the ini files that go into the archive are
        ' current.
        config.ini.SaveIni()

        conn = New OleDbConnection(config.ConnStr)
        conn.Open()
        MainUt.F작업로그기록(conn, 0, "PC보안백업", False)
        conn.Close()

        Me.is밀리초 = False
        CdZipNET1.MinorStatusFlag = True
        CdZipNET1.MessageCallbackFlag = True
        ' AddorUpdate would merge into an existing archive. That is why an old velnolia.zip is
        ' first copied aside and deleted below, so the new archive starts empty.
        CdZipNET1.ZipSubOptions = CDZipNET.ZIPSUBOPTION.znb_AddorUpdate
        If tb암호.Text.Trim <> "" Then
            CdZipNET1.EncryptFlag = True
            CdZipNET1.EncryptCode = Me.tb암호.Text
        End If


        If util.drRIGHT(lb백업폴더.Text, 1) = "\" Then
            CdZipNET1.ZIPFile = lb백업폴더.Text & "velnolia.zip"
        Else
            CdZipNET1.ZIPFile = lb백업폴더.Text & "\velnolia.zip"
        End If


        Dim str_백업본사본 As String = ""

        ' Rotation of older copies, done only when the target folder already exists. str_백업본사본
        ' stays empty otherwise, which also affects the folder opened at the end.
        If Directory.Exists(lb백업폴더.Text) Then

            Try
                Dim nStart As Integer = Application.StartupPath.LastIndexOf(IO.Path.DirectorySeparatorChar)
                ' This is the folder without the day suffix: "D:\BACK\<year>\Shop_복구" sits beside
                ' the daily "…_복구05일" folder that holds velnolia.zip.
                str_백업본사본 = util.drLEFT(cb드라이브.Text, 2) & "\BACK\" & config.x가상시계.Year.ToString & Application.StartupPath.Substring(nStart) & "_복구"

                Dim oFolderInfo As New DirectoryInfo(str_백업본사본)

                Dim ar_localFiles As New ArrayList
                Dim obj_FileInfo As IO.FileInfo

                For Each obj_FileInfo In oFolderInfo.GetFiles("velnolia.zip_*")
                    ar_localFiles.Add(obj_FileInfo.FullName)
                Next
                ' With more than 10 copies, the entry that sorts first as a string is deleted.
                ' Only one file goes per run, so an overfull folder shrinks by one each backup.
                ar_localFiles.Sort()

                If ar_localFiles.Count > 10 Then System.IO.File.Delete(CStr(ar_localFiles(0)))

                ar_localFiles = New ArrayList

                For Each obj_FileInfo In oFolderInfo.GetFiles("초기설정_*")
                    ar_localFiles.Add(obj_FileInfo.FullName)
                Next
                ar_localFiles.Sort()
                If ar_localFiles.Count > 10 Then System.IO.File.Delete(CStr(ar_localFiles(0)))

                ' The previous archive is kept under a server-dated .DRB name and a "초기설정_" name
                ' with the host value. File.Copy here does not overwrite, so a second backup on
                ' the same server date throws. The Catch then skips the Delete below, and the old
                ' archive gets updated instead of replaced.
                If IO.File.Exists(CdZipNET1.ZIPFile) Then
                    Dim str_복사본3 As String
                    str_복사본3 = str_백업본사본 & "\velnolia.zip_" & Format(config.x서버시계, "yyyy年M月d日") & ".DRB"
                    System.IO.File.Copy(CdZipNET1.ZIPFile, str_복사본3)

                    str_복사본3 = str_백업본사본 & "\초기설정_" & Format(config.x서버시계, "yyyy-MM-dd") & "_" & str_hostOK
                    System.IO.File.Copy(CdZipNET1.ZIPFile, str_복사본3)
                End If

                System.IO.File.Delete(CdZipNET1.ZIPFile)
            Catch ex As Exception
            End Try

        End If

        ' Absolute paths of the settings files bundled with the data files.
        Dim str As String = ";" & App_Path & "\DRCONN.ini;" & App_Path & "\DB\DRCONFIG.ini;" & App_Path & "\NetWork.ini"

        str = str & ";" & App_Path & "\filelist.ini;" & App_Path & "\PosX.ini;" & App_Path & "\CommStatus.ini"
        str = str & ";" & App_Path & "\proglist.ini;" & App_Path & "\OIL.ini;" & App_Path & "\UtilConfig.ini"
        str = str & ";" & App_Path & "\CUSTOM.ini;" & App_Path & "\etcAddFunction.ini;" & App_Path & "\Call.ini"

        str = str & ";" & App_Path & "\lormelia.ini"

        ' The source folder may or may not end with a backslash, so both forms produce the same
        ' pattern path.
        If util.drRIGHT(lb원본폴더.Text, 1) = "\" Then
            CdZipNET1.ItemList = "*.vi;*.vd;*.bmp" & vbCrLf & lb원본폴더.Text & "*.dr;*.drq;*.drb" & str
        Else
            CdZipNET1.ItemList = "*.vi;*.vd;*.bmp" & vbCrLf & lb원본폴더.Text & "\*.dr;*.drq;*.drb" & str
        End If

        CdZipNET1.IncludeSysandHiddenFlag = True
        CdZipNET1.RecurseFlag = False
        CdZipNET1.NoDirectoryNamesFlag = True
        ' Assigning ActionDZ is what starts the zip run. ErrorCode is read right after it, so the
        ' call completes before the check.
        CdZipNET1.ActionDZ = CDZipNET.DZACTION.dza_ZipFiles
        ' A failed run deletes any partial archive so the next attempt does not update a broken
        ' one.
        If CdZipNET1.ErrorCode <> 0 Then
            Try
                System.IO.File.Delete(CdZipNET1.ZIPFile)
            Catch ex As Exception

            End Try
            MsgBox("압축 에러 코드 : " & CdZipNET1.ErrorCode.ToString)
        Else

            ' Matches only when the chosen folder ends in a "\DD" segment equal to today's day.
            ' The extra .DRB and host-suffixed copies are then named from the ZIP path with that
            ' segment taken out by util.STRT.
            Dim str0Create As String = "\" & util.STRZERO(config.x가상시계.Day, 2) & "\velnolia.zip"

            '보안백업버전
            If util.drAT(str0Create, CdZipNET1.ZIPFile, False) > 0 Then
                Dim str_복사본2 As String
                str_복사본2 = util.STRT(CdZipNET1.ZIPFile, str0Create, "") & ".DRB"
                System.IO.File.Copy(CdZipNET1.ZIPFile, str_복사본2, True)

                str_복사본2 = util.STRT(CdZipNET1.ZIPFile, str0Create, "") & "_" & str_hostOK
                System.IO.File.Copy(CdZipNET1.ZIPFile, str_복사본2, True)

            End If

            '*****************************************************************************************************
            '
            ' unzip 확인
            '
            '*****************************************************************************************************

            Dim isOK As Boolean = False

            ' Verification step: duz_Info fills ReturnCount, and for each index duz_UnzipString
            ' loads the entry's zi_ fields. Success requires an entry named "velnolia.zip",
            ' compared case-insensitively.
            With CdUnZipNET1
                .ZIPFile = CdZipNET1.ZIPFile
                .ActionDZ = CDUnZipNET.DUZACTION.duz_Info

                For x = 0 To .ReturnCount - 1
                    .UnZIPIndex = x
                    .ActionDZ = CDUnZipNET.DUZACTION.duz_UnzipString

                    Dim v_FileName As String = .zi_FileName
                    Dim v_oSize As Integer = .zi_oSize

                    If v_FileName.ToLower = "velnolia.zip" Then

                        isOK = True
                        Exit For
                    End If

                Next

            End With

            If isOK = True Then

                If ck클라우드백업.Checked AndAlso config.is호스트OK Then

                    Dim v지사코드 As String = config.svCOMPNO
                    v지사코드 = util.STRT(config.svCOMPNO, "-", "")
                    v지사코드 = util.STRT(config.svCOMPNO, "_", "")
                    v지사코드 = util.STRT(config.svCOMPNO, " ", "")

                    ' The service contract code must be at least 10 characters, or the upload is
                    ' skipped with a message while the local backup still counts as done.
                    If v지사코드.Length < 10 Then
                        MsgBox("서비스 계약번호의 지사코드 확인이 안됩니다. : " & v지사코드)
                    Else

                        Me.Cursor = Cursors.WaitCursor
                        Dim f_sign As frmSIGN = util.SIGN("클라우드저장", 0, "클라우드 백업 작업이 시작되었습니다", False, False, True)
                        f_sign.btPause.Visible = False : f_sign.bt확인.Visible = False : f_sign.FormBorderStyle = Windows.Forms.FormBorderStyle.None

                        System.Windows.Forms.Application.DoEvents()

                        ' conn was created and closed earlier in this method, so it is reopened
                        ' here for the cloud bookkeeping.
                        conn.Open()

                        ' A per-installation id (date plus a random number) is generated once and
                        ' stored. Later backups reuse it, so the uploaded file name stays stable
                        ' and each upload replaces the previous one.
                        Dim str클라우드고유번호 As String = Initial.svRead(conn, "클라우드고유번호", True)
                        If str클라우드고유번호.Trim.Length = 0 Then
                            str클라우드고유번호 = Format(Now, "yyyy-MM-dd") & "_" & CStr(util.Random난수(1000000))
                            Initial.svWrite(conn, "클라우드고유번호", str클라우드고유번호, False, "")
                        End If

                        Dim pc파일명 As String = v지사코드 & "-" & config.svCOMPANY & "-" & str클라우드고유번호 & ".zip"

                        ' A relative path, so the copy lands in the process's current directory
                        ' under the upload name.
                        System.IO.File.Copy(CdZipNET1.ZIPFile, pc파일명, True)

                        ' On .NET 4.6 or later, the upload is delegated to a separately launched
                        ' helper. It receives an encrypted "start file, file name, shutdown flag"
                        ' argument, and the completion time is recorded as soon as the helper
                        ' starts.
                        If C닷넷버전.is46이상() Then

                            MainUt.F유틸다운로드("C클라우드백업_호스트기록.is430", 189440, False, "", True)
                            MainUt.F유틸다운로드("C클라우드백업_호스트기록", 1190000, False, "", False)
                            Dim 시작파일 As String = config.XDIR & pc파일명
                            Dim 클라우드백업파일 As String = pc파일명
                            Dim 실행파일 As String = config.XDIR & "C클라우드백업_호스트기록.exe"
                            Dim 실행메모 As String = 시작파일 & "," & 클라우드백업파일 & "," & ck백업후컴퓨터끄기.Checked.ToString
                            Dim 실행문 As String = FEncry.F암호걸기(실행메모, False)
                            System.Diagnostics.Process.Start(실행파일, 실행문)

                            Initial.svWrite(conn, "클라우드백업완료", Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss"), False, "")
                            F클라우드백업일시(conn)

                            C클라우드백업_호스트기록.F기록(pc파일명, str_hostOK)

                        Else
                            ' Older runtimes upload in-process over FTP to a shared directory. The
                            ' completion time is written only after UploadFile returns, and the
                            ' local copy is deleted only on success.
                            Dim str_클라우드 As String = "공용_클라우드_보안백업"

                            Dim k As New k_FTP
                            k.FTP클라우드백업()

                            Try
                                k.ChangeDirectory(str_클라우드)
                                k.UploadFile(pc파일명)

                                Initial.svWrite(conn, "클라우드백업완료", Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss"), False, "")
                                F클라우드백업일시(conn)

                                MainUt.F작업로그기록(conn, "클라우드안전백업완료-" & Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss"), "", False)
                                conn.Close()

                                C클라우드백업_호스트기록.F기록(pc파일명, str_hostOK)
                                System.IO.File.Delete(pc파일명)

                            Catch ex2 As Exception
                                MainUt.F작업로그기록(conn, "클라우드백업실패-" & Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss"), "", False)
                                conn.Close()
                                MsgBox("클라우드 백업 실패 : " & ex2.Message)
                            End Try

                        End If
                        f_sign.Dispose()
                        Me.Cursor = Cursors.Arrow

                    End If
                End If

                obj_FileInfo = New IO.FileInfo(CdZipNET1.ZIPFile)

                ' Bytes divided by 1,048,576. A 5,242,880-byte archive reports 5 Mb.
                Dim 파일크기 As Decimal = obj_FileInfo.Length / (1024 * 1024)
                util.SIGN("백업 완료 " & util.TRA(파일크기, "999,999,999", "9", -1, -1).Trim & "Mb 저장되었습니다", 5, "backup", True, False, True)
                config.ini.WriteDS("백업", "최종날짜&시간", Format(config.x가상시계, "yyyy년M월d일 HH시mm분ss초") & " (" & CdZipNET1.ZIPFile)

                ' Shutdown is done here only when the upload did not go to the helper. In the
                ' helper case the shutdown choice travels in the helper's argument instead.
                If ck백업후컴퓨터끄기.Checked = True Then
                    If ck클라우드백업.Checked = True Then
                        If C닷넷버전.is46이상() = True Then

                        Else
                            Process.Start("shutdown", "/s")
                            Me.Close()
                        End If
                    Else
                        Process.Start("shutdown", "/s")
                        Me.Close()
                    End If

                ElseIf Me.is작업후종료 Then
                    Me.Close()
                ElseIf ck백업후저장폴더열기.Checked = True Then
                    ' Opens the folder holding the rotated copies, not the daily folder. It
                    ' receives an empty path when that folder did not exist at the start of this
                    ' run.
                    Process.Start("explorer.exe", str_백업본사본)
                End If

            ElseIf MsgBox("백업이 실패했습니다., 다시 백업하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                util.F메신저처리("결함확인", "백업실패", "백업", "", "", "", False, False, False, -1, False, "", "", "")

            End If

        End If

        ' Runs on every outcome, including a failed zip, so the bar never stays partly filled.
        pbarSUB.Value = 0

        lb퍼센트.Text = ""

    End Sub

    ''' <summary>
    ''' Shared by zip and unzip runs: it mirrors the component's percentage and answers the cancel
    ''' request from is밀리초.
    ''' </summary>
    Private Sub CdZipNET1_ZipMinorStatus(ByVal FileName As String, ByVal Percentage As Integer, ByRef cancel As Integer)

        pbarSUB.Value = Percentage

        lb퍼센트.Text = CStr(Percentage) & "%"

        cancel = CInt(is밀리초)

    End Sub

    ''' <summary>
    ''' Answers 1 only for zmid_StringEmpty and 0 for every other message id. The same pattern is
    ''' used in the unzip handler below.
    ''' </summary>
    Private Sub CdZipNET1_ZipMessageCallback(ByVal msgID As CDZipNET.MSGID, ByVal size_ As System.UInt32, ByVal fc As Integer, ByVal tc As Integer, ByRef message As String, ByRef logmessage As String, ByRef response As Integer)

        Dim strCase As Integer = Convert.ToInt32(msgID)
        Select Case strCase

            Case CDZipNET.MSGID.zmid_StringEmpty

                response = 1

            Case Else

                response = 0

        End Select

    End Sub

    Private Sub CdUnZipNET1_UnZipMessageCallback(ByVal msgID As CDUnZipNET.MSGID, ByVal size_ As UInt32, ByVal fc As Integer, ByVal tc As Integer, ByRef message As String, ByRef logmessage As String, ByRef response As Integer)

        Dim strCase As Integer = Convert.ToInt32(msgID)
        Select Case strCase

            Case CDUnZipNET.MSGID.umid_FilenamesEmpty

                response = 1

            Case Else

                response = 0

        End Select

    End Sub

    ''' <summary>
    ''' Restores from &lt;backup folder&gt;\config.velnolia. It first test-extracts lormelia.ini, so
    ''' a wrong password or damaged archive stops before any database file is touched. Then it keeps
    ''' a timestamped copy of VELNOLIA.bak, deletes temporary and lock files, extracts the data files
    ''' into the source folder, rewrites the connection settings and closes.
    ''' </summary>
    Private Sub bt복구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt복구.Click

        If config.is도장사용 = True Then
            MsgBox("도장복구모드에서는 백업복구작업은 하지 않습니다", MsgBoxStyle.Information, "도장복구")

            Exit Sub
        End If

        If tb암호.Text <> tb암호확인.Text Then
            MsgBox("암호가 일치하지 않습니다...")
            tb암호확인.Text = "" : tb암호.Text = ""
            tb암호.Focus()

            Exit Sub
        End If

        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        MainUt.F작업로그기록(conn, 0, "PC보안복구", False)
        conn.Close()


        Dim oFolderInfo As DirectoryInfo
        Dim ar_Files As ArrayList
        Dim fi As IO.FileInfo

        Dim x As Integer

        ' In shared mode, the user must agree to end the terminals. This PC's two sharing rows are
        ' then blanked in the config table before restoring.
        If MainUt.F랜용(True) Then
            If MsgBox("공유모드에서는 단말기를 종료해야 작업을 수행할수 있습니다." & vbCrLf & vbCrLf & "단말기를 종료하고 진행하시겠습니까?", MsgBoxStyle.YesNo, "공유모드에서는 단말기종료") = MsgBoxResult.No Then Exit Sub

            conn.Open()

            Dim cmm0 As OleDbCommand = conn.CreateCommand

            cmm0.CommandText = "update config set 값='' where code=?"
            cmm0.Parameters.AddWithValue("@code", config.xCPU & "/단말기공유")
            cmm0.ExecuteNonQuery()
            cmm0.Parameters.Clear()
            cmm0.CommandText = "update config set 값='' where code=?"
            cmm0.Parameters.AddWithValue("@code", config.xCPU & "/단말기공유중")
            cmm0.ExecuteNonQuery()

            conn.Close()

        End If

        If util.drRIGHT(lb백업폴더.Text, 1) = "\" Then
            CdUnZipNET1.ZIPFile = lb백업폴더.Text & "velnolia.zip"
        Else
            CdUnZipNET1.ZIPFile = lb백업폴더.Text & "\velnolia.zip"
        End If
        If IO.File.Exists(CdUnZipNET1.ZIPFile) = False Then
            MsgBox(CdUnZipNET1.ZIPFile & " 파일을 찾을수 없습니다.")
            Exit Sub
        End If

        obj_FileInfo = New IO.FileInfo(CdUnZipNET1.ZIPFile)

        ' Date and byte size are shown so the user can confirm the right backup before anything is
        ' overwritten.
        Dim str작업일시 As String = obj_FileInfo.LastWriteTime.ToString & " (" & util.TRA(obj_FileInfo.Length, "999,999,999,999", "9", -1, -1).Trim & "바이트)"

        If MsgBox("이전백업파일로부터 복구를 진행하겠습니다." & vbCrLf & vbCrLf &
                  "복구파일 " & str작업일시 & vbCrLf & vbCrLf &
                  "년.월.일.시간.분.초(***길이) 확인후 계속진행해주세요", MsgBoxStyle.YesNo, "복구진행") = MsgBoxResult.No Then Exit Sub

        is밀리초 = False
        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True
        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.unz_SystemEntry
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True
        If tb암호.Text.Trim = "" Then
            CdUnZipNET1.DecryptFlag = False
            CdUnZipNET1.DecryptCode = ""
        Else
            CdUnZipNET1.DecryptFlag = True
            CdUnZipNET1.DecryptCode = tb암호.Text
        End If

        Dim v_TempMDBDIR As String = Application.StartupPath & "\mdbdir\"

        Dim di_TempMDBDIR As DirectoryInfo = New DirectoryInfo(v_TempMDBDIR)
        If di_TempMDBDIR.Exists = False Then di_TempMDBDIR.Create()

        ' Test extraction of a single small file into the mdbdir folder under the startup path.
        ' The old copy is deleted first so a stale file cannot hide a failed extraction.
        CdUnZipNET1.Filespec = "lormelia.ini"
        CdUnZipNET1.Destination = v_TempMDBDIR

        If IO.File.Exists(v_TempMDBDIR & CdUnZipNET1.Filespec) Then
            IO.File.Delete(v_TempMDBDIR & CdUnZipNET1.Filespec)
        End If

        ' AllQuiet and the empty Catch mean failure is detected only through ErrorCode below.
        CdUnZipNET1.AllQuiet = True
        Try
            CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.duz_Extract
        Catch ex As Exception
        End Try


        If CdUnZipNET1.ErrorCode <> 0 Then
            MsgBox("압축푸는 에러코드 : " & CdUnZipNET1.ErrorCode.ToString & vbCrLf & "파일복구에 실패하였습니다.", MsgBoxStyle.Critical, "복구실패")
            Exit Sub
        End If

        config.XDBDIR = util.cfgRead("DBDIR", "", "")

        If util.drRIGHT(config.XDBDIR, 1) <> "\" Then config.XDBDIR = config.XDBDIR & "\"
        oFolderInfo = New DirectoryInfo(config.XDBDIR)


        ar_Files = New ArrayList

        Try
            For Each fi In oFolderInfo.GetFiles("VELNOLIA.bak_*")
                ar_Files.Add(fi.FullName)
            Next fi

            ar_Files.Sort()

            ' At most 5 timestamped copies are kept by deleting the first after a string sort. The
            ' yyyyMMdd_HHmmss suffix makes that the oldest. A missing VELNOLIA.bak throws inside
            ' the Try and skips only this step.
            If ar_Files.Count >= 5 Then
                IO.File.Delete(CStr(ar_Files(0)))
            End If

            Dim str_복사본2 As String
            str_복사본2 = config.XDBDIR & "VELNOLIA.bak_" & Format(config.x서버시계, "yyyyMMdd_HHmmss")
            System.IO.File.Copy(config.XDBDIR & "VELNOLIA.bak", str_복사본2, True)

        Catch ex As Exception
        End Try


        ' Temporary databases and lock files are removed before extraction. A file still in use
        ' fails its own Delete and is skipped without stopping the restore.
        ar_Files = New ArrayList

        For Each fi In oFolderInfo.GetFiles("TEMP*.MDB")
            ar_Files.Add(fi.FullName)
        Next fi

        For Each fi In oFolderInfo.GetFiles("TEMP*.LDB")
            ar_Files.Add(fi.FullName)
        Next fi

        For Each fi In oFolderInfo.GetFiles("TEMP*.ldf")
            ar_Files.Add(fi.FullName)
        Next fi

        For Each fi In oFolderInfo.GetFiles("VELNOLIA.ldf")
            ar_Files.Add(fi.FullName)
        Next fi

        For Each fi In oFolderInfo.GetFiles("VELNOLIA.ldb")
            ar_Files.Add(fi.FullName)
        Next fi

        For Each fi In oFolderInfo.GetFiles("VELNOLIA.dat")
            ar_Files.Add(fi.FullName)
        Next fi

        For Each fi In oFolderInfo.GetFiles("VELNOLIA.bakLDB")
            ar_Files.Add(fi.FullName)
        Next fi

        For x = 0 To ar_Files.Count - 1
            Try
                IO.File.Delete(CStr(ar_Files(x)))
            Catch ex As Exception
            End Try
        Next

        ' The main form's timer is held off while the data files are overwritten and switched back
        ' on after Close, on both the success and the error path.
        config.is메인폼타이머 = False

        CdUnZipNET1.Filespec = "*.dr;*.drq;*.drb"
        CdUnZipNET1.Destination = lb원본폴더.Text


        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.duz_Extract
        If CdUnZipNET1.ErrorCode <> 0 Then
            MsgBox("압축푸는 에러코드 : " & CdUnZipNET1.ErrorCode.ToString)
        Else

            ' The settings file extracted from the archive is reloaded. DBDIR is then written back
            ' from the value read before extraction, so a path stored in the backup does not
            ' redirect the database.
            config.ini = New Dr_ini(Application.StartupPath & "\DRCONN.ini")
            util.cfg("DBDIR", config.XDBDIR)
            util.cfg("3VerUpdate", "0")
            config.ini.SaveIni()

            conn = New OleDb.OleDbConnection(config.ConnStr)
            conn.Open()
            MainUt.F작업로그기록(conn, 0, "PC보안복구완료", False)
            conn.Close()

            ' The e-invoice restore gets the backup file's write date and the current date as its
            ' range.
            If ck전자계산서복구포함.Checked Then
                config.ini.F공통처리초기화읽기("", True)
                Initial.LoadCfg(True)
                Dim 자료초기화 As New frm자료초기화
                자료초기화.F전자계산서자료복원(util.DTOC4(obj_FileInfo.LastWriteTime, False), util.DTOC4(Now, False))
            End If

            ' Both answers set the normal-exit flag and is언마511, so closing this form ends the
            ' application. "Yes" also queues the automatic run request.
            If MsgBox("복구 처리완료" & vbCrLf & vbCrLf & "복구작업자료로 진행을 도와드릴까요?", MsgBoxStyle.YesNo, "복구작업완료") = MsgBoxResult.Yes Then
                MainUt.F정상종료플래그(True)
                config.x메인종료및외부실행요청문 = "복구자동실행"
                is언마511 = True
            Else
                MainUt.F정상종료플래그(True)
                is언마511 = True
            End If

        End If

        Me.Close()

        config.is메인폼타이머 = True

        pbarSUB.Value = 0

        lb퍼센트.Text = ""
    End Sub

    ''' <summary>
    ''' Ensures the chosen folder ends with a backslash. The backup and restore paths check for it
    ''' before adding the file name.
    ''' </summary>
    Private Sub bt백업폴더_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt백업폴더.Click
        If dlg백업폴더.ShowDialog = Windows.Forms.DialogResult.OK Then
            If util.drRIGHT(dlg백업폴더.SelectedPath, 1) = "\" Then
                lb백업폴더.Text = dlg백업폴더.SelectedPath
            Else
                lb백업폴더.Text = dlg백업폴더.SelectedPath & "\"
            End If
        End If
    End Sub

    Private Sub bt원본폴더_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt원본폴더.Click

    End Sub

    Private Sub Backup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub


    ''' <summary>
    ''' Swaps only the first two characters, the drive letter and colon, in both the label and the
    ''' dialog path, keeping the rest. "D:\BACK\…" becomes "E:\BACK\…" when E: is chosen.
    ''' </summary>
    Private Sub cb드라이브_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb드라이브.SelectedIndexChanged

        If is폼로드OK = False Then Exit Sub

        lb백업폴더.Text = util.drLEFT(cb드라이브.Text, 2) & util.SUBS(lb백업폴더.Text, 3, 10000000)
        dlg백업폴더.SelectedPath = util.drLEFT(cb드라이브.Text, 2) & util.SUBS(dlg백업폴더.SelectedPath, 3, 10000000)

    End Sub

    ''' <summary>
    ''' Packs the current choices into the 4-character BK_DRIVE string read by Backup_Load. Index 3
    ''' with open-folder checked and password unchecked gives "0319".
    ''' </summary>
    Private Sub Backup_Closing2(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim str_new As String = ""

        str_new = str_new & util.STRZERO(cb드라이브.SelectedIndex, 2)
        str_new = str_new & util.StrIF(ck백업후저장폴더열기.Checked, "1", "9")
        str_new = str_new & util.StrIF(ck압축패스워드입력.Checked, "1", "9")

        If str_드라이브 <> str_new Then util.cfg(str_BK키, str_new)

    End Sub


    Private Sub bt도움말_Click(sender As Object, e As EventArgs) Handles bt도움말.Click
        Dim a As New QNAhelp
        a.url = UtilWebService.url_Help(123)
        a.Show()
    End Sub
#End Region

    ''' <summary>
    ''' With is긴급복구 set, both backup buttons stay disabled whatever isNO is.
    ''' </summary>
    Private Sub FEnabled(ByVal isNO As Boolean)
        bt백업.Enabled = isNO And is긴급복구 = False
        bt클라우드안전백업.Enabled = isNO And is긴급복구 = False

        bt복구.Enabled = isNO
        tb암호.Enabled = isNO
        tb암호확인.Enabled = isNO

        bt백업폴더.Enabled = isNO
    End Sub


    ''' <summary>
    ''' Lists the live database's tables and assigns each a template type, by exact match in
    ''' st_SUBTABLE or by name prefix. Tables matching no rule are skipped. It then prepares the
    ''' target file and hands the row copying to a worker thread, with tmBar showing progress.
    ''' </summary>
    Private Sub bt손상복구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt손상복구.Click
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        Dim i As Integer
        Dim isOK As Boolean
        Dim v_n As Integer
        Dim testTYPE As String = Nothing
        Dim dtData As DataTable = Nothing
        Dim cat As ADOX.Catalog

        Try
            conn.Open()
            dtData = conn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            conn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            FEnabled(True)
            Exit Sub
        End Try


        ar_COLUMN = New ArrayList
        For i = 0 To dtData.Rows.Count - 1
            Dim str테이블명 As String
            str테이블명 = CStr(dtData.Rows(i).ItemArray(2))
            ' An exact match in st_SUBTABLE wins and uses the table's own name as its type.
            ' Otherwise the prefix rules run in order, and a "V_" name splits by length: 4
            ' characters, 5 characters, or any other.
            v_n = util.StrASCAN(st_SUBTABLE, str테이블명)
            isOK = True
            If v_n > -1 Then
                testTYPE = str테이블명
            ElseIf util.drLEFT(str테이블명, 2) = "V_" Then
                If util.LEN(str테이블명) = 4 Then
                    testTYPE = "품목마스터"
                ElseIf util.LEN(str테이블명) = 5 Then
                    testTYPE = "대폐마스터"
                Else
                    testTYPE = "공통마스터"
                End If
            ElseIf util.drLEFT(str테이블명, 2) = "TR" Then
                testTYPE = "거래처마스터"
            ElseIf util.drLEFT(str테이블명, 4) = "FTs_" Then
                testTYPE = "거래처잔고"

            ElseIf util.drLEFT(str테이블명, 2) = "V_" And util.LEN(str테이블명) = 4 Then
                testTYPE = "품목마스터"
            ElseIf util.drLEFT(str테이블명, 3) = "타사_" Then
                testTYPE = "타사마스터"
            Else
                isOK = False
            End If

            If isOK Then ar_COLUMN.Add(New String() {str테이블명, testTYPE})
        Next

        Try
            cat = New ADOX.CatalogClass
            ' The target file is created through ADOX only when missing. TEMP데이터추가 then empties it
            ' and creates the table structures, and any failure there aborts before the worker
            ' starts.
            If IO.File.Exists(tempName) = False Then
                tempConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & tempName
                cat.Create(tempConnStr)
            End If

            TEMP데이터추가()

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "복구작업을 취소하였습니다.", MsgBoxStyle.Critical, "복구실패")
            FEnabled(True)
            Exit Sub
        End Try

        bk_thread = New System.Threading.Thread(AddressOf Th_작업)
        bk_thread.Start()
        tmBar.Interval = 300

        tmBar.Enabled = True

    End Sub


    ''' <summary>
    ''' Drops every table in the target file, then creates one table per ar_COLUMN entry from its
    ''' type's CREATE template. It must finish before Th_작업 runs, because the worker inserts into
    ''' these tables.
    ''' </summary>
    Private Sub TEMP데이터추가()

        Dim oleCMM As OleDb.OleDbCommand
        Dim all As String
        Dim str테이블종류 As String
        Dim dtData As DataTable
        Dim i As Integer

        myconn = New OleDb.OleDbConnection(tempConnStr)
        myconn.Open()

        dtData = myconn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        For i = 0 To dtData.Rows.Count - 1

            all = CStr(dtData.Rows(i).ItemArray(2))
            StrSQL = "DROP TABLE " & all
            oleCMM = New OleDb.OleDbCommand(StrSQL, myconn)
            oleCMM.ExecuteNonQuery()

        Next

        '****************************************************************************************************
        '
        ' 테이블생성
        '
        '****************************************************************************************************
        For i = 0 To ar_COLUMN.Count - 1

            all = CStr(ar_COLUMN(i)(0))
            str테이블종류 = CStr(ar_COLUMN(i)(1))
            StrSQL = DBCreate.DBCreate1(str테이블종류, True)

            ' The template names its table "테이블" plus the type. Replacing that with "테이블" plus the
            ' source name lets several source tables share one template.
            StrSQL = util.STRT(StrSQL, "테이블" & str테이블종류, "테이블" & all)
            oleCMM = New OleDb.OleDbCommand(StrSQL, myconn)
            oleCMM.ExecuteNonQuery()
        Next
        myconn.Close()

    End Sub


    ''' <summary>
    ''' Runs on bk_thread. For each listed table it builds a parameterised INSERT from the type's
    ''' template, reads the source rows from the live database, and inserts them one by one. Per-row
    ''' failures go to the error report and do not stop the copy. The labels, bars, timer and buttons
    ''' are set through Me.Invoke, on the screen's own thread.
    ''' </summary>
    Private Sub Th_작업()

        Dim da As OleDb.OleDbDataAdapter
        Dim oleCMM As OleDb.OleDbCommand

        Dim i As Integer
        Dim x As Integer
        Dim y As Integer
        Dim v_n As Integer
        Dim tablename As String
        Dim str1 As String
        Dim strcolumn As String

        Dim SQL As String
        Dim p2 As String

        Dim SQL2 As String
        Dim dt1 As DataTable = Nothing

        Me.Invoke(New MethodInvoker(Sub()
                                        lb테이블.Text = ""
                                        lb퍼센트.Text = ""

                                        pbarSUB.Value = 0
                                    End Sub))

        myconn = New OleDb.OleDbConnection(tempConnStr)

        myconn.Open()

        For i = 0 To ar_COLUMN.Count - 1

            Me.Invoke(New MethodInvoker(Sub() lb테이블.Text = CStr(ar_COLUMN(i)(0))))
            str1 = CStr(ar_COLUMN(i)(0))
            tablename = CStr(ar_COLUMN(i)(1))


            SQL2 = DBCreate.DBCreate1(tablename, True)

            oleCMM = myconn.CreateCommand()

            SQL = DBInsert.DBInsert1(tablename)

            ' When the CREATE template has a Description column, the word is spliced into the
            ' INSERT's column list and value list at the two "F단가null" markers, so both lists stay
            ' aligned.
            If util.drAT("Description", SQL2, False) > 0 Then
                v_n = util.drAT("(F단가null", SQL, False)
                SQL = util.SUBS(SQL, 1, v_n) & "Description" & util.SUBS(SQL, v_n + 1, 10000000)
                v_n = util.drAT("?F단가null", SQL, False)
                SQL = util.SUBS(SQL, 1, v_n) & "Description" & util.SUBS(SQL, v_n + 1, 10000000)

            End If

            ' The INSERT template refers to the type name in lower case. Replacing it with the
            ' source name targets the right table.
            oleCMM.CommandText = util.STRT(SQL, tablename.ToLower, str1)
            If util.drAT("TIMESTD", SQL2, False) > 0 Then
                oleCMM.Parameters.Add("TIMESTD", OleDbType.Double, 7, CStr(0))

            End If


            DBParaAdd.MDBParaAdd(tablename, oleCMM)
            p2 = ""
            ' A "거래처잔고" table copies only the rows for the virtual-clock month. Select Case takes
            ' the first matching case.
            Select Case tablename
                Case "거래처잔고"
                    p2 = " WHERE 년월=#" & util.DTOC4(config.x가상시계, False) & "#"
                Case "거래처잔고"
                    p2 = " WHERE 년월='" & util.DTOC(config.x가상시계, False, 0) & "'"
            End Select

            da = New OleDb.OleDbDataAdapter("Select * from 테이블" & str1 & p2, config.ConnStr)
            Try
                ' dt1 is replaced before Fill, so a failed read leaves an empty or partial table
                ' for this entry, never the previous table's rows.
                dt1 = New DataTable
                da.Fill(dt1)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, str1 & "                          ")
            End Try

            ' pbarSUB.Maximum is reset per table, so the percentage restarts for each table.
            Me.Invoke(New MethodInvoker(Sub() pbarSUB.Maximum = dt1.Rows.Count))
            For x = 0 To dt1.Rows.Count - 1
                ' A "재고" table gets its structure only. Its rows are never copied.
                If str1 = "재고" Then Exit For

                For y = 0 To dt1.Columns.Count - 1
                    ' Parameter names are "@" plus the first 13 characters of the column caption,
                    ' so DBParaAdd must have created parameters under the same truncated names.
                    strcolumn = util.drLEFT(dt1.Columns(y).Caption, 13)
                    oleCMM.Parameters("@" & strcolumn).Value = dt1.Rows(x).Item(strcolumn)
                Next
                Try
                    oleCMM.ExecuteNonQuery()
                Catch ex As Exception
                    util.F에러리포트(str1 & x, ex.Message, False)
                End Try
                v_thread = x + 1

            Next

        Next '테이블 구성

        myconn.Close()

        Me.Invoke(New MethodInvoker(Sub()
                                        lb테이블.Text = ""

                                        ' Called once directly so the last count is shown before the timer stops.
                                        F진행표시(New Object, New System.EventArgs)

                                        tmBar.Enabled = False
                                        pbarSUB.Value = 0

                                        pbarSUB.Value = 0

                                        lb테이블.Text = ""
                                        lb퍼센트.Text = ""
                                        Call FEnabled(True)
                                    End Sub))

        MsgBox("손상복구완료")

    End Sub


    ''' <summary>
    ''' Timer tick: the percentage is Value / Maximum × 100, and 250 of 1000 rows shows 25. Value
    ''' takes the worker's counter only when it does not exceed the new table's Maximum. A zero
    ''' Maximum returns early to avoid dividing by zero.
    ''' </summary>
    Private Sub F진행표시(sender As Object, e As EventArgs) Handles tmBar.Tick

        If pbarSUB.Maximum = 0 Then Exit Sub

        lb퍼센트.Text = util.TRA(CDec(pbarSUB.Value / pbarSUB.Maximum * 100), "999,999", "9", -1, -1)

        If pbarSUB.Maximum >= v_thread Then
            pbarSUB.Value = v_thread
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        Dim a As New QNAhelp
        a.url = UtilWebService.url_Help(2618)
        a.Show()
        Me.Cursor = Cursors.Arrow

    End Sub


    ''' <summary>
    ''' ck클라우드백업 is hidden, so this button is the path into the cloud branch of bt백업_Click. The flag
    ''' is cleared afterwards so a later plain backup stays local.
    ''' </summary>
    Private Sub bt클라우드안전백업_Click(sender As Object, e As EventArgs) Handles bt클라우드안전백업.Click
        ck클라우드백업.Checked = True
        bt백업_Click(sender, e)
        ck클라우드백업.Checked = False
    End Sub


    ''' <summary>
    ''' Shows the stored completion time of the last cloud backup. SUBS(…, 3, 17) takes 17
    ''' characters from position 3 of the 19-character "yyyy-MM-dd HH:mm:ss" stamp written by
    ''' bt백업_Click.
    ''' </summary>
    Private Sub F클라우드백업일시(conn2 As OleDb.OleDbConnection)

        Dim str클라우드백업일시 As String = Initial.svRead(conn2, "클라우드백업완료", True)

        Dim s As Object = util.SUBS(str클라우드백업일시, 3, 17)
        ' Cloud users always see the time label, even when nothing is stored. Other users see the
        ' failure text while no time is stored.
        If config.x클라우드사용자 Then
            lb클라우드백업일시.Text = "최종클라우드백업 : " & s
        Else
            If str클라우드백업일시.Trim.Length = 0 Then
                lb클라우드백업일시.Text = "클라우드저장 실패"
            Else
                lb클라우드백업일시.Text = "최종클라우드백업 : " & s
            End If

        End If
    End Sub


End Class
