Imports System.IO
Imports dznet

Partial Public Class SetupASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ConnStr holds the Access (Jet OLE DB) string, and DB연결 rebuilds it on every call, even when
    ''' SQL Server is selected.
    ''' </summary>
    Dim ConnStr As String
    ''' <summary>
    ''' ConnStr2 is the SQL Server string without an OLE DB provider; DB연결 builds it but hands
    ''' config only ConnStr3.
    ''' </summary>
    Dim ConnStr2 As String
    Dim ConnStr3 As String
    ''' <summary>
    ''' Worker thread reference; the cancel button and form closing abort it whenever it is set.
    ''' </summary>
    Private Thread As Threading.Thread
    ''' <summary>
    ''' Read by both unzip status handlers and passed back to the unzip component as its abort
    ''' answer; each unzip function resets it to False before starting.
    ''' </summary>
    Private Aborted As Boolean
    ''' <summary>
    ''' Startup folder that always ends in a backslash, so that a zip file name can be appended
    ''' directly.
    ''' </summary>
    Private pth As String
    Private Database종류 As String
    Private Mac소트 As String
    ''' <summary>
    ''' Holds the date fetched from the web service by F시계동기화.
    ''' </summary>
    Private Web서버시간 As Date

    ''' <summary>
    ''' Aborts any running worker thread before the form goes away.
    ''' </summary>
    Private Sub SetupASP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not Thread Is Nothing Then Thread.Abort()
    End Sub

    ''' <summary>
    ''' The unzip event handlers are attached before any extraction can run, and pth is fixed before
    ''' the unzip functions build zip paths from it. At the end, panels are moved onto one another's
    ''' positions.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        is64bit()

        Control.CheckForIllegalCrossThreadCalls = False
        Dim args As String() = Environment.GetCommandLineArgs

        Mac소트 = Mac소트주소()

        Me.Text = (ASPIMSI)
        ' When Database종류 equals either name, the database choice and the Access folder box are
        ' hidden and Access stays selected.
        If Database종류 = (NAME개발) Or Database종류 = (NAME운영) Then
            gb데이타베이스.Visible = False
            rdMDB.Checked = True
            gbMDB설치폴더.Visible = False
        Else
            gb데이타베이스.Visible = True
        End If

        rdMDB.Checked = True

        ' These handlers drive the two progress bars and answer the component's prompts during
        ' F프로그램압축풀기 and F자료압축풀기.
        AddHandler CdUnZipNET1.UnZipMajorStatus, AddressOf CD_Unzip_MajorStatus
        AddHandler CdUnZipNET1.UnZipMinorStatus, AddressOf cdUnzip_MinorStatus
        AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf CD_Unzip_MessageCallback

        tb데이타소스.Text = ""
        tb데이타베이스.Text = ""
        tb아이디.Text = DB아이디
        tb패스워드.Text = ""

        lb설치폴더.Text = (SET6)
        dlg설치폴더.SelectedPath = lb설치폴더.Text

        lbMDB폴더.Text = (SET8)
        dlgMDB폴더.SelectedPath = lbMDB폴더.Text

        ' For example, a startup path "C:\App" becomes "C:\App\", while "C:\" already ends in a
        ' backslash and is kept as it is.
        If drRIGHT(Application.StartupPath, 1) = "\" Then
            pth = Application.StartupPath
        Else
            pth = Application.StartupPath + "\"
        End If
        cb클라우드.SelectedIndex = 0
        Form1_Load(sender, e)

        ' Moved the Panel changing the Location.
        pn다음.Location = New System.Drawing.Point(pn페이지진행.Location.X, pn페이지진행.Location.Y)

        pn설치시작버튼.Location = New System.Drawing.Point(pn페이지진행.Location.X, pn페이지진행.Location.Y)
        pn데이타베이스.Location = New System.Drawing.Point(Pn제품등록.Location.X, Pn제품등록.Location.Y)
        gbMDB설치폴더.Location = New System.Drawing.Point(gbMSSQL설치위치.Location.X, gbMSSQL설치위치.Location.Y)
        pn프로그램설치폴더.Location = New System.Drawing.Point(pn제품선택.Location.X, pn제품선택.Location.Y)


    End Sub 'Form_Load

    ''' <summary>
    ''' Builds the connection string for the selected database and stores it in config.ConnStr. The
    ''' Access string points at drsys_pn.mdb inside the folder in lbMDB폴더. The SQL Server string is
    ''' assembled from the server, database, user id and password boxes.
    ''' </summary>
    Private Sub DB연결()

        ConnStr = "provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + lbMDB폴더.Text + "\drsys_pn.mdb"
        If rdMDB.Checked Then
            config.ConnStr = ConnStr
        Else
            ConnStr2 = "Workstation ID=LormeLia; Network Library=DBMSSOCN;Packet Size=4096;" + _
                                    "server=" + tb데이타소스.Text + ";database=" + tb데이타베이스.Text + "; user id=" + tb아이디.Text + "; password=" + tb패스워드.Text
            ' Same as ConnStr2 plus the SQLOLEDB provider; this is the form passed on to config.
            ConnStr3 = "Provider=SQLOLEDB;Workstation ID=LormeLia; Network Library=DBMSSOCN;Packet Size=4096;" + _
                                    "server=" + tb데이타소스.Text + ";database=" + tb데이타베이스.Text + "; user id=" + tb아이디.Text + "; password=" + tb패스워드.Text
            config.ConnStr = ConnStr3
        End If
    End Sub 'DB연결

    ''' <summary>
    ''' Extracts the program files from the zip under pth into the install folder. It returns False
    ''' after a message if the zip is missing or if the component reports any error code other than
    ''' UZ_OK.
    ''' </summary>
    Public Function F프로그램압축풀기() As Boolean 'As Boolean

        pBar.Maximum = 100
        pbarSUB.Maximum = 100
        lb테이블.Text = (UNZIP)
        Aborted = False
        With CdUnZipNET1
            ' Existing files in the install folder are always overwritten.
            .OverwriteFlag = True
            .MajorStatusFlag = True
            .MinorStatusFlag = True
            .MessageCallbackFlag = True
            .UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.UsePaths
            .ZIPFile = pth + FILENAME1


            If Not System.IO.File.Exists(.ZIPFile) Then
                MsgBox((.ZIPFile + FILENAME2), , Nothing)
                Return False
            End If

            .Filespec = FILENAME3
            .Destination = lb설치폴더.Text
            .RecurseFlag = False  'Only for Nothing filespec.
            .NoDirectoryItemsFlag = True
            .NoDirectoryNamesFlag = True
            ' Assigning ActionDZ triggers the extraction, and ErrorCode is checked right after it
            ' for the result.
            .ActionDZ = CDUnZipNET.DUZACTION.duz_UNZIP_SHOW_BUSY_CURSOR

            If .ErrorCode <> CDUnZipNET.UNZIPRESPONSE.UZ_OK Then
                MsgBox((FILENAME4 + .ErrorCode.ToString), , Nothing)
                Return False
            End If
        End With 'CdUnZipNET1
        Return True

    End Function 'F프로그램압축풀기

    ''' <summary>
    ''' Extracts the database files into the folder in lbMDB폴더. It follows the same pattern as
    ''' F프로그램압축풀기, with its own zip file, file pattern and messages.
    ''' </summary>
    Public Function F자료압축풀기() As Boolean

        lb테이블.Text = (MDBUNZIP)
        pBar.Maximum = 100
        pbarSUB.Maximum = 100


        Aborted = False
        With CdUnZipNET1
            ' Overwrite is switched on here only for SQL Server. For Access, the flag keeps
            ' whatever value the shared component already holds; for example, it stays True if
            ' F프로그램압축풀기 ran first.
            If rdMSSQL.Checked Then .OverwriteFlag = True
            .MajorStatusFlag = True
            .MinorStatusFlag = True
            .MessageCallbackFlag = True
            .UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.UsePaths
            .ZIPFile = pth + FILENAME5

            If Not System.IO.File.Exists(.ZIPFile) Then
                MsgBox((.ZIPFile + FILENAME6), , Nothing)
                Return False
            End If
            ' An existing drsys_pn.mdb is first copied to drsys_pn_OLD.mdb, replacing any earlier
            ' backup, so the previous data survives the extraction.
            If System.IO.File.Exists(lbMDB폴더.Text + "\drsys_pn.mdb") Then
                System.IO.File.Copy(lbMDB폴더.Text + "\drsys_pn.mdb", lbMDB폴더.Text + "\drsys_pn_OLD.mdb", True)
            End If
            .Destination = lbMDB폴더.Text
            .Filespec = FILENAME7
            .RecurseFlag = False  'Only for Nothing filespec.
            .NoDirectoryItemsFlag = True
            .NoDirectoryNamesFlag = True
            .ActionDZ = CDUnZipNET.DUZACTION.duz_UNZIP_SHOW_BUSY_CURSOR

            If .ErrorCode <> CDUnZipNET.UNZIPRESPONSE.UZ_OK Then
                MsgBox((FILENAME8 + .ErrorCode.ToString), , Nothing)
                Return False
            End If
        End With 'CdUnZipNET1
        Return True

    End Function

    ''' <summary>
    ''' Asks for confirmation first. Answering No leaves the wizard running; otherwise any worker
    ''' thread is aborted and the form closes.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox(ASPSETUPSTOP, MsgBoxStyle.YesNo, FreeLormeLia) = MsgBoxResult.No Then
            Exit Sub
        End If
        If Not Thread Is Nothing Then Thread.Abort()

        Close()
    End Sub 'btnCancel_Click

    ''' <summary>
    ''' Called by the unzip component for each stage; shows the stage text and its percent on the
    ''' main bar.
    ''' </summary>
    Private Sub CD_Unzip_MajorStatus(ByVal Stage As System.String, ByVal StagePercent As System.Int32, ByRef Abort As System.Int32)
        'Show the Actual progress message to the end user
        lb테이블.Text = Stage
        pBar.Value = StagePercent
        ' CInt(False) is 0 and CInt(True) is -1, so a nonzero abort answer is sent only once
        ' Aborted becomes True.
        Abort = CInt(Aborted)

    End Sub

    ''' <summary>
    ''' Shows per-file progress on the second bar and gives the same abort answer as the stage
    ''' handler.
    ''' </summary>
    Private Sub cdUnzip_MinorStatus(ByVal FileName As System.String, ByVal FilePercent As System.Int32, ByRef Abort As System.Int32)
        pbarSUB.Value = FilePercent
        Abort = CInt(Aborted)
    End Sub 'cdUnzip_MinorStatus 

    'This event receives status information about the operation
    'Plus, it prompts for OverwriteFlag when needed (untested)
    Private Sub CD_Unzip_MessageCallback(ByVal MessageID As dznet.CDUnZipNET.MSGID, ByVal MsgParam1 As System.UInt32, ByVal ZDStatusCode As System.Int32, ByVal ErrorCode As System.Int32, ByRef MsgString As System.String, ByRef InputString As System.String, ByRef Response As System.Int32)
        Dim msgID As Integer
        ' The enum is converted to an integer so it can be compared with the prompt id below.
        msgID = Convert.ToInt32(MessageID)

        'This plugs into the unzip overwrite features
        'Overwrite Existing File?
        'Overwrite all Existing Files?

        If msgID = 11 Then 'Overwrite Prompt
            Response = 1  'Overwrite Yes Response = 2 for All
        Else
            Response = 0  'for No or Never
        End If
    End Sub 'CD_unzip_MessageCallback

    ''' <summary>
    ''' Backs up the existing config file, then ends the whole program with a message unless
    ''' KEY.lock exists and FAT returns the expected value for it. Finally it deletes KEY1.lock and
    ''' KEY2.lock if they are present.
    ''' </summary>
    Public Sub allg()

        If System.IO.File.Exists(Application.StartupPath + "\LormeLia.config") Then
            System.IO.File.Copy(Application.StartupPath + "\LormeLia.config", Application.StartupPath + "\LormeLia(원본).config", True)
            System.IO.File.Delete(Application.StartupPath + "\LormeLiaEMR.Config")
        End If

        ' OrElse skips the FAT call when the file is missing, so FAT runs only on an existing
        ' KEY.lock.
        If Not System.IO.File.Exists(Application.StartupPath + "\KEY.lock") OrElse FAT(Application.StartupPath + "\KEY.lock", "KEY.lock") <> 155648 Then
            MsgBox(ASPERR)
            End
        End If

        If System.IO.File.Exists(Application.StartupPath + "\KEY1.lock") Then
            System.IO.File.Delete(Application.StartupPath + "\KEY1.lock")
        End If

        If System.IO.File.Exists(Application.StartupPath + "\KEY2.lock") Then
            System.IO.File.Delete(Application.StartupPath + "\KEY2.lock")
        End If


    End Sub

    ''' <summary>
    ''' Shows the licence dialog. On OK, today's date, formatted with Korean year, month and day
    ''' markers and followed by KOR2, is saved through cfg under CFGDB, and True is returned. Any other
    ''' result closes the wizard and returns False.
    ''' </summary>
    Public Function F소프트웨어약관동의체크() As Boolean

        Dim f As New ContractASP
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim 동의날짜 As String = Format(Now(), "yyyy년MM월dd일") + KOR2
            cfg(CFGDB, 동의날짜)
            Return True
        Else
            Close()
        End If


    End Function 'F소프트웨어약관동의체크

    ''' <summary>
    ''' Stores the web service's date in Web서버시간 and always returns True, so the result does not
    ''' show whether a date was obtained.
    ''' </summary>
    Public Function F시계동기화() As Boolean
        Web서버시간 = UtilWebService.GetDate(True)
        Return True
    End Function
End Class 'SetupASP
