Imports System.Net
Imports System.Threading
Imports ADOX
Imports VelnoLia.config
Imports VelnoLia.util
Imports VelnoLia.MainUt
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.IO
Imports System.ServiceProcess
Imports System.Management

Partial Public Class BackupSQL
    Inherits Form


    Private 백업MDB연결문 As String
    Private zu As String
    Private 서버연결문 As String
    Private 진행단계문 As String
    Private zz() As String
    ''' <summary>
    ''' Filled by bt백업_Click with one {table name, format} pair for each server table that will be
    ''' copied.
    ''' </summary>
    Private aaa As ArrayList
    Private 백업스레드 As Thread
    Private is화면준비완료 As Boolean
    Private 프로그램폴더 As String
    Private 백업MDB파일 As String
    Private 사용자폴더 As String
    Private 백업설정키 As String
    Private 백업설정기본값 As String
    Private 백업설정값 As String

    Private 백업MDB연결 As OleDbConnection
    Private is복구완료 As Boolean
    ''' <summary>
    ''' Created in code rather than wired up as a WithEvents control; F화면출력 sets it up but leaves it
    ''' hidden.
    ''' </summary>
    Private aap As CheckBox
    Private 클라우드백업일시 As String
    ''' <summary>
    ''' Set to True only when the partial-backup dialog is accepted; is거래처백업 through isID권한백업 then hold that
    ''' dialog's choices.
    ''' </summary>
    Private is부분백업 As Boolean
    Private is거래처백업 As Boolean
    Private is품목백업 As Boolean
    Private is사원백업 As Boolean
    Private is명함백업 As Boolean
    Private isID권한백업 As Boolean

    ''' <summary>
    ''' The password and confirmation boxes and their panel are shown only while compress-password
    ''' entry is checked.
    ''' </summary>
    Private Sub ck압축패스워드입력_CheckedChanged(ByVal 보낸이 As Object, ByVal 인수 As EventArgs) Handles ck압축패스워드입력.CheckedChanged
        tb암호.Visible = ck압축패스워드입력.Checked
        tb암호확인.Visible = ck압축패스워드입력.Checked
        pn압축패스워드.Visible = ck압축패스워드입력.Checked
    End Sub
    Private Sub BackupSQL_FormClosing(ByVal 보낸이 As Object, ByVal 인수 As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Aborts the copy thread started by bt백업_Click if it exists, so a close mid-copy stops it.
        If 백업스레드 IsNot Nothing Then 백업스레드.Abort()

        ' Saves the settings as two drive-index digits followed by one flag character for each
        ' checkbox, "," meaning checked; for example, drive 3 with open-folder checked and
        ' password unchecked gives "03, ".
        Dim XD As String = "" ''폴더 콤보에 폴더지정
        XD += STRZERO(cb드라이브.SelectedIndex, 2)
        XD += StrIF(ck백업후저장폴더열기.Checked, ",", " ")
        XD += StrIF(ck압축패스워드입력.Checked, ",", " ")
        ' Writes only when the value differs from what F화면출력 loaded into 백업설정값.
        If 백업설정값 <> XD Then cfg(백업설정키, XD)
        CdUnZipNET1.Dispose()
        CdZipNET1.Dispose()
        ' When no partial backup was chosen, closing closes the OLE DB connection and calls
        ' F에러리포트, which logs and deletes the file at 백업MDB파일.
        If is부분백업 = False Then
            Try
                If 백업MDB연결 IsNot Nothing AndAlso 백업MDB연결.State = ConnectionState.Open Then 백업MDB연결.Close()
            Catch ex As Exception

            End Try
            F에러리포트("BackupSQL.vb")
        End If

        If is복구완료 = True Then x종료 = True
    End Sub

    Private Sub F에러리포트(ByVal 에러 As String)
        ' The report text starts with the backup file path, then a carriage return and the event
        ' message.
        util.F에러리포트(백업MDB파일 & "(" & Chr(13) & " " & 에러, "BackupSQL.vb", False)
        Try
            If 백업MDB연결 IsNot Nothing AndAlso 백업MDB연결.State = ConnectionState.Open Then 백업MDB연결.Close()

            ' Deletes the backup file; a failure here is logged again with the exception message.
            If File.Exists(백업MDB파일) Then File.Delete(백업MDB파일)
        Catch ex As Exception
            util.F에러리포트(백업MDB파일 & " : backup file delete FAIL" & Chr(13) & "Event Msg:" & 에러 & Chr(13) & "Error Message:" & ex.Message, "BackupSQL.vb", False)
        End Try
    End Sub

    Private Sub F화면출력준비(ByVal 인수 As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Emergency-restore mode skips the check; otherwise the form closes unless one of the two
        ' ChkPass checks passes.
        If is긴급복구 = False AndAlso (config.ChkPass(pass1, 1, "") = False And config.ChkPass(pass1Master, 2, "") = False) Then MsgBox("접근권한이 없습니다.") : Me.Close() : Exit Sub

        Me.Text += " DataBase_연결에관한_환경설정파일 : " & cfgRead("DBpath", "", "")
        ' Adds the host name to the title when MAINWORK differs from this PC's name.
        If MAINWORK <> config.PC_NAME Then Me.Text += " PC_NAME:[" & Dns.GetHostName() & "]"
    End Sub


    Private Sub F화면출력(ByVal 인수 As Object, ByVal e As EventArgs)
        Me.KeyPreview = True

        aap.AutoSize = True
        aap.Location = New Point(281, 200)
        aap.Name = "aap"
        aap.Size = New Size(238, 16)
        aap.TabIndex = 40
        aap.Text = "BACKUPEDINV.zip 파일포함"
        aap.Visible = False
        ' Records the startup path in 프로그램폴더.
        프로그램폴더 = Application.StartupPath
        lb클라우드백업일시.Visible = bt백업.Visible
        bt고속백업.Visible = bt백업.Visible

        ' Builds the drive list from ready fixed, removable and network drives; an exception on
        ' one drive is swallowed so the rest still list.
        Dim drva() As String = IO.Directory.GetLogicalDrives
        For k As Integer = 0 To drva.Length - 1
            drva(k) = drLEFT(drva(k), 2)
            Try
                Dim di As New System.IO.DriveInfo(drva(k))
                If drva(k) <> "A" AndAlso drva(k) <> "B" AndAlso di.IsReady Then
                    If di.DriveType = DriveType.Fixed OrElse _
                       di.DriveType = DriveType.Removable OrElse _
                       di.DriveType = DriveType.Network Then
                        Dim di_Volume As String = CStr(di.VolumeLabel)
                        ' Blank labels get a placeholder text for fixed and removable drives;
                        ' network drives keep the blank label.
                        If di_Volume.Trim = "" Then
                            Select Case di.DriveType
                                Case DriveType.Fixed

                                    di_Volume = "[하드]"
                                Case DriveType.Removable

                                    di_Volume = "[이동]"
                                Case DriveType.Network

                                Case Else

                            End Select
                        End If
                        cb드라이브.Items.Add(drva(k) & " " & di_Volume)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

        ' Reads the saved settings under key 백업설정키, falling back to the default 백업설정기본값 when nothing is
        ' stored.
        백업설정값 = cfgRead(백업설정키, 백업설정기본값)
        If 백업설정값 = "" Then 백업설정값 = 백업설정기본값
        ' The saved index is clamped to the last item; with 3 drives, a saved "05" selects index
        ' 2, and with no drives the selection becomes -1.
        Dim n As Integer = Val(SUBS(백업설정값, 1, 2))
        If n <= cb드라이브.Items.Count - 1 Then cb드라이브.SelectedIndex = n Else cb드라이브.SelectedIndex = cb드라이브.Items.Count - 1

        ' The third and fourth characters are the flags written in the same positions on close.
        ck백업후저장폴더열기.Checked = BooIF(SUBS(백업설정값, 3, 1) = ",", True, False)
        ck압축패스워드입력.Checked = BooIF(SUBS(백업설정값, 4, 1) = ",", True, False)

        ' Zip and unzip progress and messages from both components go to the same two handlers.
        AddHandler CdZipNET1.ZipMinorStatus, AddressOf S묶음파일상태
        AddHandler CdZipNET1.ZipMessageCallback, AddressOf S묶음파일상태2
        AddHandler CdUnZipNET1.UnZipMinorStatus, AddressOf S묶음파일상태
        AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf S묶음파일상태2

        tb데이타소스.Text = XDBSOURCE
        tb데이타베이스.Text = XDBDATABAS
        tb아이디.Text = XDBID
        tb패스워드.Text = ""
        tb패스워드.Focus()

        ' Server, database and ID come from the global settings and are locked; only the password
        ' is typed here.
        tb데이타소스.ReadOnly = True : tb데이타베이스.ReadOnly = True : tb아이디.ReadOnly = True


        Dim imsi As Integer = Application.StartupPath.LastIndexOf("DISK\BAK")
        If imsi < 0 Then imsi = Application.StartupPath.Length
        ' The path is the drive letter, "\BACKUPS\", the current year and the part of the startup
        ' path from its last "DISK\BAK" onward, so a startup path ending in "DISK\BAK1" yields a
        ' folder ending in "DISK\BAK1\".
        lb백업폴더.Text = drLEFT(cb드라이브.Text, 2) & "\BACKUPS\" & x가상시계.Year.ToString & Application.StartupPath.Substring(imsi) & "\"
        If WORK = "DBIMAGE" Then ck전자계산서복구포함.Visible = False : lb백업폴더.Text += STRZERO(x가상시계.Day, 2) & "\"
        dlg백업폴더.SelectedPath = lb백업폴더.Text
        If WORK = "DBIMAGE" Then bt백업.Visible = True : bt복구.Visible = False Else bt백업.Visible = False : bt복구.Visible = True : pnSQL.BackgroundImage = My.Resources.rr
        bt고속백업.Visible = bt백업.Visible
        bt클라우드안전백업.Visible = bt백업.Visible

        ''로그 남기기
        Dim cn As New OleDbConnection(config.ConnStr)
        ' Logs that backup mode was opened, using a connection opened and closed just for this
        ' entry.
        cn.Open() : F작업로그기록(cn, "F화면출력", "백업모드실행", False, , , "LormeLia.exe")
        cn.Close()

        ' Set only after setup has fully run.
        is화면준비완료 = True
    End Sub
    Private Sub F접속DB정보()

        Dim s아이디 As String = tb아이디.Text.Trim
        Dim s패스워드 As String = tb패스워드.Text.Trim
        ' The typed ID and password go through LOGO2015.ID클라우드 before they are placed into the
        ' connection strings.
        LOGO2015.ID클라우드(s아이디, s패스워드, XDBSOURCE)

        서버연결문 = "Provider=SQLOLEDB;Data Source=" & XDBSOURCE & ";Initial Catalog=" & XDBDATABAS & ";uid=" & s아이디 & ";password=" & s패스워드
        zu = "Provider=SQLOLEDB;Data Source=" & XDBSOURCE & ";Initial Catalog=" & XDBDATABAS & ";uid=" & s아이디 & ";password=" & s패스워드
        ' A Jet provider string that points at the Access backup file path.
        백업MDB연결문 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & 백업MDB파일
    End Sub

    Private Sub bt백업_Click(ByVal 보낸이 As Object, ByVal 인수 As EventArgs) Handles bt백업.Click

        is부분백업 = False
        ' Only a fixed code typed into the conditional-backup box opens the partial-backup dialog.
        If tb조건부백업암호.Text.ToUpper = "1221" Then
            Dim p As New BackUp일부
            If p.ShowDialog = DialogResult.OK Then
                is부분백업 = True : is거래처백업 = p.ck거래처.Checked : is품목백업 = p.ck품목.Checked : is사원백업 = p.ck사원.Checked : is명함백업 = p.ck명함.Checked : isID권한백업 = p.ckID및권한설정.Checked
            End If
        End If

        ' An empty password stops the backup before anything is written; every early exit below
        ' also unchecks cloud backup.
        If tb패스워드.Text.Trim.Length = 0 Then
            MsgBox(지능형착오예방시스템 & "데이터베이스에서 읽어,BACKUP파일과 사업자번호 중복체크 합니다.", MsgBoxStyle.Critical, "패스워드입력")
            tb패스워드.Focus()
            ck클라우드백업.Checked = False : Exit Sub
        End If

        ' A cloud copy needs a compress password of at least 4 characters and an accepted contract
        ' dialog, whose server time becomes the saved cloud timestamp.
        If ck클라우드백업.Checked AndAlso is호스트OK Then
            If tb암호.Text.Trim.Length < 4 Then
                MsgBox("지능형 '착오예방시스템 과 ㈜Example Co.,LTD.'간의 계약서상 고객님의 사업자번호외 암호를 입력바랍니다.계약서전문9,10,11,12조 ", MsgBoxStyle.Information, "입력 오류")
                ck압축패스워드입력.Checked = True : tb암호.Focus() : ck클라우드백업.Checked = False : Exit Sub
            End If
            Dim frm As New Contract
            With frm
                .WORK = "NEED.클라우드"
                If .ShowDialog = DialogResult.OK Then
                    클라우드백업일시 = Format(x서버시계, "yyyy-MM-dd HH:mm:ss")
                Else : 클라우드백업일시 = "" : ck클라우드백업.Checked = False : Exit Sub
                End If
            End With
            cfg("ck클라우드백업", 클라우드백업일시)
        Else
            ' Without a cloud copy, the user must confirm with Yes to go on.
            If MsgBox("백업된 데이타로 복구하면 현재 데이타는 사라집니다." & Chr(13) & "계속 진행 하시겠습니까?", MsgBoxStyle.YesNo, msg1) <> MsgBoxResult.Yes Then ck클라우드백업.Checked = False : Exit Sub
        End If
        ini.SaveIni()
        Dim cn As New OleDbConnection(config.ConnStr)
        cn.Open() : F작업로그기록(cn, "bt백업_Click", "백업모드 백업 실행", False, "", 0, "LormeLia.exe") : cn.Close()
        사용자폴더 = WIN_NOTE & cfgRead("UserDir", "", "")
        ' When the hidden checkbox is on and the zip exists, only that archive is handled and no
        ' database copy takes place.
        If aap.Checked = True AndAlso File.Exists(사용자폴더 & "\BACKUPEDINV.zip") = True Then
            F전자계산서백업복구()  '단순압축해제
            ck클라우드백업.Checked = False : Exit Sub
        End If
        백업폴더생성임시(False)
        F접속DB정보()
        Dim sch2 As DataTable
        Dim c1 As OleDbConnection
        Dim nIndex As Integer
        Dim bOK1 As Boolean

        Dim nFind As Integer

        Dim s형식 As String
        Dim s화일 As String = ""

        c1 = New OleDbConnection(서버연결문)

        Try
            c1.Open()
            ' Lists only user tables; the table name is column 2 of each schema row.
            sch2 = c1.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            c1.Close()

        Catch ex As Exception

            ' On a connection failure the temporary backup folder setup is reversed before
            ' exiting.
            MsgBox("DATA BASE 연결에 문제가 있습니다.:" & ex.Message)
            백업폴더생성임시(True)
            ck클라우드백업.Checked = False : Exit Sub

        End Try
        aaa = New ArrayList
        For nIndex = 0 To sch2.Rows.Count - 1


            s화일 = sch2.Rows(nIndex).ItemArray(2)
            nFind = StrASCAN(zz, s화일)

            bOK1 = True

            ' Names found in zz keep their own name as the format; prefixed names map to fixed
            ' patterns, and any other name is skipped.
            If nFind > -1 Then '_______사내부속데이타전체
                s형식 = s화일
            ElseIf drLEFT(s화일, 2) = "AA" Then '_______일반장부번호
                ' "AA12" becomes "AA0000", "AA123" becomes "AA00000", and "AA123456" is not added.
                If LEN(s화일) = 4 Then s형식 = "AA0000" Else If LEN(s화일) = 5 Then s형식 = "AA00000" Else s형식 = "해당없음:AA+" : bOK1 = False
            ElseIf drLEFT(s화일, 2) = "RD" Then '_______결재장부번호
                s형식 = "RD000000"
            ElseIf drLEFT(s화일, 4) = "CARL" Then '_______차량일지
                s형식 = "CARL000000"
            ElseIf drLEFT(s화일, 2) = "DT" And LEN(s화일) = 4 Then '_______전표
                s형식 = "DT0000"
            ElseIf drLEFT(s화일, 3) = "TEX" Then '_______전자계산처작업화일
                s형식 = "TEX00000000000000" '16자리
            Else
                bOK1 = False
            End If

            If bOK1 Then
                aaa.Add(New String() {s화일, s형식})
            End If

        Next
        진행단계문 = ""
        Dim ad As ADOX.Catalog

        Try
            ' 진행단계문 records the last stage reached, so the error box shows where creation failed.
            진행단계문 = "-----Backup화일 생성을 위한 Catalog New Create:"
            ad = New ADOX.Catalog


            ' An existing Access file is reused; the catalog is created only when the file is
            ' missing.
            If Not File.Exists(백업MDB파일) Then
                진행단계문 = "-----'Backup화일 New Create SUCCESS:"
                ad.Create(백업MDB연결문)

            End If

            진행단계문 = "-----Backup화일에 Table 생성을 위한 Catalog Set ActiveConnection:"
            백업화일생성()


        Catch ex As Exception
            MsgBox(ex.Message & "   ???????????????? " & Chr(13) & 진행단계문, MsgBoxStyle.Critical, msg1)
            백업폴더생성임시(True)
            ck클라우드백업.Checked = False : Exit Sub

        End Try

        ' Tables are copied on a background thread while tmBar polls every 300 ms; closing the
        ' form aborts this thread.
        백업스레드 = New Thread(AddressOf 테이블CreateInsert)
        백업스레드.Start()


        tmBar.Interval = 300
        tmBar.Enabled = True


    End Sub
End Class
