' Runs a Windows Forms installer: the user picks an edition, a database type (Jet MDB, or SQL
' Server through OLE DB) and folders, and bt설치_Click then checks the agreement and, for paid
' editions, a key-lock read. It then extracts PROGRAM.zip and the data archive and records
' settings through cfg (ini file) and sv (SYSVAR_W table). For SQL Server, the tables of the
' extracted MAIN.MDB are mapped to template names and recreated on the server, and their rows are
' copied on a background thread while a timer mirrors the row counter into a progress bar.
' Successful paths end in F바로가기생성, which writes the shortcut, saves the ini and closes the form.
' The order matters: CreateConnectString runs before database calls, and CreateTableAChangeList
' runs before CreateTableMSSQL and DefaultValue.
Imports System.Data.Oledb

Public Class SetupKEYLOCK
    ''' <summary>
    ''' cConnStr is the Jet string for MAIN.MDB in the MDB folder, used as the copy source.
    ''' cConnStr제어DB has no Provider and feeds SqlClient in DefaultValue. cConnStr결과DB is the
    ''' SQLNCLI OLE DB form used for table creation and stored in config.ConnStr.
    ''' </summary>
    Dim cConnStr, cConnStr제어DB, cConnStr결과DB As String
    ''' <summary>
    ''' Worker thread that runs DefaultValue; closing or cancelling the form aborts it.
    ''' </summary>
    Dim thUnzip As System.Threading.Thread
    ''' <summary>
    ''' Rows done in the current table. The worker thread writes it and tmBar_Tick reads it.
    ''' </summary>
    Dim n변경수 As Integer
    ''' <summary>
    ''' Returned as the Cancel answer by both unzip status callbacks. Each unzip routine sets it to
    ''' False first.
    ''' </summary>
    Dim b라이트접속키 As Boolean
    Dim cProgramPath As String
    Dim a파일배열 As String()
    ''' <summary>
    ''' Pairs {actual table name, template name} built by CreateTableAChangeList and consumed by
    ''' CreateTableMSSQL and DefaultValue.
    ''' </summary>
    Dim aTable As ArrayList
    ''' <summary>
    ''' Product code and display name, chosen in bt설치_Click or bt키락테스트_Click. The code becomes the
    ''' shortcut argument and the name becomes the shortcut file name.
    ''' </summary>
    Dim c구입제품, c제품명 As String
    Dim setup설치도움말 As HelpInstall

    Public xCPU As String
    ''' <summary>
    ''' Rows of {id, name, value} filled in F계정정보가져오기. xJIGWON is the third column of the row whose
    ''' first column equals xCPU.
    ''' </summary>
    Public aJigwon As ArrayList
    Public xJIGWON As String
    ''' <summary>
    ''' True when the client or web-client edition is selected. Client installs skip the data
    ''' archive, table creation and PROCYEAR.
    ''' </summary>
    Dim b클라이언트 As Boolean
    ''' <summary>
    ''' Aborts a running copy thread so DefaultValue does not keep touching controls of a closed
    ''' form.
    ''' </summary>
    Private Sub SetupKEYLOCK_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not thUnzip Is Nothing Then
            thUnzip.Abort()
        End If
    End Sub
    Private Sub SetupKEYLOCK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DefaultValue updates labels and progress bars from the worker thread, so the
        ' cross-thread check is switched off for the whole application.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        Dim args As String() = System.Environment.GetCommandLineArgs()
        Me.Text = "설치시작(" + c제품명 + " " + c구입제품 + ")"
        If c구입제품 = "NEW2005LITE" Or c구입제품 = "NEW2005" Then
            gb데이타베이스.Visible = False
            rdMDB.Checked = True
            gb메인MDB.Visible = False
        Else
            gb데이타베이스.Visible = True
        End If

        ' Jet MDB is the default database type whatever the branch above did.
        rdMDB.Checked = True


        ' The three unzip callbacks are wired once here and are shared by all three extraction
        ' routines.
        AddHandler CdUnZipNET1.UnZipMajorStatus, AddressOf F압축풀기_UnZipMajorStatus
        AddHandler CdUnZipNET1.UnZipMinorStatus, AddressOf F압축풀기_UnZipMinorStatus
        AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf F압축풀기_UnZipMessageCallback

        tb데이타소스.Text = ""
        tb데이타베이스.Text = ""
        tb아이디.Text = "sa"
        tb패스워드.Text = ""

        lb설치폴더.Text = "C:\FENRETEC"
        dlg설치폴더.SelectedPath = lb설치폴더.Text
        lbMDB폴더.Text = "C:\FENRETEC"
        dlgMDB폴더.SelectedPath = lbMDB폴더.Text
        ' The year track bar runs up to the current year, as computed by YEAR4/drLEFT/DTOC from
        ' today.
        tbYear.Maximum = Val(YEAR4(drLEFT(DTOC(Today, False, 0), 2)))
        tbYear.Text = 2000

        ' cProgramPath always ends in a backslash, so archive names can be appended directly.
        If drRIGHT(Application.StartupPath, 1) = "\" Then
            cProgramPath = Application.StartupPath
        Else
            cProgramPath = Application.StartupPath + "\"
        End If


        cb클라우드.SelectedIndex = 0

        ' Runs before anything else can happen. F키락읽기 ends the application when its ini/drp check
        ' fails.
        F키락읽기()

        F계정정보가져오기()

        ' When DAO360.DLL is present, the folder, database and year choices are locked and the
        ' install is forced to the demo edition.
        If System.IO.File.Exists("C:\Program Files\Common Files\microsoft shared\DAO\DAO360.DLL") Then
            bt키락테스트.Visible = False
            gb설치폴더.Enabled = False
            gb메인MDB.Enabled = False
            gb데이타베이스.Enabled = False
            gb처리연도.Enabled = False

            ck데모용.Checked = True
            ck데모용.Enabled = False

        End If


        ' Preselects the edition from marker ini files in system32: drp07 gives 라이트, drp08 gives
        ' 서버, and neither gives 2007.
        If System.IO.File.Exists("c:\WINDOWS\system32\drp07.ini") Then
            rd라이트.Checked = True
        ElseIf System.IO.File.Exists("c:\WINDOWS\system32\drp08.ini") Then
            rd서버.Checked = True
        Else
            rd2007.Checked = True
        End If


    End Sub
    ''' <summary>
    ''' Builds the connection strings and sets config.ConnStr, which every other database call in
    ''' this form uses. It must be called again after the database fields change.
    ''' </summary>
    Private Sub CreateConnectString()

        ' The Jet string is always built, because DefaultValue and CreateTableAChangeList read
        ' MAIN.MDB even for SQL Server installs.
        cConnStr = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" + lbMDB폴더.Text + "\MAIN.MDB"


        If rdMDB.Checked Then
            config.ConnStr = cConnStr
        Else
            ' Both SQL Server strings carry the same source, catalog, user and password. Only the
            ' second names an OLE DB provider, because the first is handed to SqlClient.
            cConnStr제어DB = "Data Source=" + tb데이타소스.Text + ";Initial Catalog=" + tb데이타베이스.Text + ";User ID=" + tb아이디.Text + ";Password=" + tb패스워드.Text
            cConnStr결과DB = "Provider=SQLNCLI;Data Source=" + tb데이타소스.Text + ";Initial Catalog=" + tb데이타베이스.Text + ";User ID=" + tb아이디.Text + ";Password=" + tb패스워드.Text


            config.ConnStr = cConnStr결과DB
        End If

    End Sub
    ''' <summary>
    ''' Extracts PROGRAM.zip from the installer's folder into the install folder. Files go in flat,
    ''' with no subfolders, and only older files are replaced. It returns False, after a message,
    ''' when the archive is missing or the unzip reports an error.
    ''' </summary>
    Public Function F프로그램압축풀기() As Boolean


        pBar.Maximum = 100
        pbarSUB.Maximum = 100

        lb테이블.Text = "프로그램다운로드"

        b라이트접속키 = False
        CdUnZipNET1.OverwriteFlag = True
        CdUnZipNET1.MajorStatusFlag = True
        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True
        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.Freshen_Older_Files
        CdUnZipNET1.ZIPFile = cProgramPath + "PROGRAM.zip"
        If Not System.IO.File.Exists(CdUnZipNET1.ZIPFile) Then
            MsgBox(CdUnZipNET1.ZIPFile + " 파일이 없습니다!")
            Return False
        End If

        CdUnZipNET1.Filespec = "*.*"
        CdUnZipNET1.Destination = lb설치폴더.Text
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True
        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.Unzip
        ' ErrorCode is read right after ActionDZ is set to Unzip, so the extraction has finished
        ' when this check runs.
        If CdUnZipNET1.ErrorCode <> CDUnZipNET.UNZIPRESPONSE.SUCCESS Then MsgBox("Unzip Error: " & CdUnZipNET1.ErrorCode.ToString) : Return False
        Return True

    End Function
    ''' <summary>
    ''' Extracts kslpc.zip into the MDB folder for the data files. Like F프로그램압축풀기, it returns False
    ''' on a missing archive or an unzip error.
    ''' </summary>
    Public Function F자료압축풀기() As Boolean
        lb테이블.Text = "자료한글압축풀기"

        pBar.Maximum = 100
        pbarSUB.Maximum = 100

        b라이트접속키 = False

        ' OverwriteFlag is set only for SQL Server. For MDB it keeps whatever value the previous
        ' extraction left, which F프로그램압축풀기 always sets to True.
        If rdMSSQL.Checked Then
            CdUnZipNET1.OverwriteFlag = True
        End If
        CdUnZipNET1.MajorStatusFlag = True
        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True
        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.Freshen_Older_Files
        CdUnZipNET1.ZIPFile = cProgramPath + "kslpc.zip"
        If Not System.IO.File.Exists(CdUnZipNET1.ZIPFile) Then
            MsgBox(CdUnZipNET1.ZIPFile + " 파일이 없습니다!")
            Return False
        End If

        '메인MDB폴더
        If System.IO.File.Exists(lbMDB폴더.Text + "\MAIN2.MDB") Then
            ' An existing MAIN2.MDB is copied to MAIN2.BAK before extraction, overwriting any
            ' older backup.
            System.IO.File.Copy(lbMDB폴더.Text + "\MAIN2.MDB", lbMDB폴더.Text + "\MAIN2.BAK", True)
        End If

        CdUnZipNET1.Destination = lbMDB폴더.Text
        CdUnZipNET1.Filespec = "*.*"
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True
        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.Unzip
        If CdUnZipNET1.ErrorCode <> CDUnZipNET.UNZIPRESPONSE.SUCCESS Then MsgBox("Unzip Error: " & CdUnZipNET1.ErrorCode.ToString) : Return False


        Return True

    End Function
    ''' <summary>
    ''' Cancel button: it stops a running copy thread before closing.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If Not thUnzip Is Nothing Then
            thUnzip.Abort()
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' Startup check of the key-lock files in the application folder. DRP08.ini is promoted to
    ''' DRP09.ini. DRP09.ini must then exist and FAT must report 155648 for DRP09.drp with "SIZE",
    ''' otherwise End terminates the whole process. Leftover DRP07/DRP08.ini files are then removed.
    ''' </summary>
    Public Sub F키락읽기()

        If System.IO.File.Exists(Application.StartupPath + "\DRP08.ini") Then
            System.IO.File.Copy(Application.StartupPath + "\DRP08.ini", Application.StartupPath + "\DRP09.ini", True)
            System.IO.File.Delete(Application.StartupPath + "\DRP08.ini")
        End If

        If Not (System.IO.File.Exists(Application.StartupPath + "\DRP09.ini")) OrElse FAT(Application.StartupPath + "\DRP09.drp", "SIZE") <> 155648 Then
            MsgBox("DRP09.ini 및 DRP09.drp 가 없습니다!")
            End
        End If


        If System.IO.File.Exists(Application.StartupPath + "\DRP07.ini") Then
            System.IO.File.Delete(Application.StartupPath + "\DRP07.ini")
        End If

        If System.IO.File.Exists(Application.StartupPath + "\DRP08.ini") Then
            System.IO.File.Delete(Application.StartupPath + "\DRP08.ini")
        End If


    End Sub
    ''' <summary>
    ''' Shows the agreement dialog. On OK it stores a timestamp followed by "동의" under CONTRACTKey
    ''' (cfg truncates the key to CONTRACTKE) and returns True. Otherwise the form is closed and the
    ''' function ends with its default value, False.
    ''' </summary>
    Public Function F소프트웨어약관동의체크() As Boolean

        Dim frmCONTRACT As New ContractKeyLock
        If frmCONTRACT.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim cNew As String = Format(Now(), "yyyyMMddHHmmss") & "동의"
            cfg("CONTRACTKey", cNew)
            Return True
        Else
            Me.Close()
            Exit Function
        End If


    End Function


    ''' <summary>
    ''' Main install flow: agreement, edition and key check, optional server test, program unzip,
    ''' data unzip, table setup, and settings. Every failure path either re-enables the controls or
    ''' leaves them untouched before returning.
    ''' </summary>
    Private Sub bt설치_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt설치.Click

        If Not F소프트웨어약관동의체크() Then Exit Sub

        Me.Cursor = Cursors.WaitCursor  '커서모양변환
        Dim b자료압축 As Boolean
        Dim sb As New System.Text.StringBuilder()

        b자료압축 = True
        ' Demo installs need no key read. The edition radio button alone picks the demo product
        ' code.
        If ck데모용.Checked Then
            If rd2007.Checked Then
                c구입제품 = "NEW2007DEMO"
                c제품명 = "올랜드2007데모버젼"
            ElseIf rd라이트.Checked Then
                c구입제품 = "NEW2008LITEDEMO"
                c제품명 = "올랜드2008Lite데모버젼"
            ElseIf rdWEBClient.Checked Then
                c구입제품 = "NEW2008WEBCLIENTDEMO"
                c제품명 = "올랜드2008WEBClient데모버젼"
            Else
                c구입제품 = "NEW2009DEMO"
                c제품명 = "올랜드2009데모버젼"
            End If
        Else

            ' Client and web-client editions need no key. The other editions need a successful
            ' NRead_sio for number 7, 8 or 9, the same numbers bt키락테스트_Click writes for each
            ' edition. Without it the frmKEY dialog is shown and the install stops.
            If rd클라이언트.Checked Then
                c구입제품 = "NEW2008CLIENT"
                c제품명 = "올랜드클라이언트버젼"
            ElseIf rdWEBClient.Checked Then
                c구입제품 = "NEW2008WEBCLIENT"
                c제품명 = "올랜드WEBClient버젼"
            ElseIf rd2007.Checked AndAlso KeyLock.NRead_sio(7, 1, sb) Then
                c구입제품 = "NEW2007"
                c제품명 = "올랜드2007정식버젼"
            ElseIf rd서버.Checked AndAlso KeyLock.NRead_sio(8, 1, sb) Then
                c구입제품 = "NEW2008SERVER"
                c제품명 = "올랜드2008(MDB2000)서버버젼"
            ElseIf rd라이트.Checked AndAlso KeyLock.NRead_sio(9, 1, sb) Then
                c구입제품 = "NEW2008LITE"
                c제품명 = "올랜드2008라이트버젼"
            Else
                Dim frm As New frmKEY
                frm.ShowDialog()

                Me.Cursor = Cursors.Arrow
                Exit Sub

            End If
        End If



        ' A SQL Server install must pass a silent F서버테스트 before any file is touched. Web-client
        ' installs skip this test.
        If Not rdWEBClient.Checked AndAlso rdMSSQL.Checked AndAlso Not F서버테스트(False) Then
            Me.Cursor = Cursors.Arrow '커서원상태로
            MsgBox("지정한 클라우드의 연결에 실패했습니다! 입력항목을 확인하시오", MsgBoxStyle.Critical, "지정한 클라우드DB와 연결 실패 - 클라우드 연결문자열")
            Exit Sub
        End If

        If System.IO.File.Exists(lb설치폴더.Text + "\CONTRACTKey.ini") Then
            System.IO.File.Delete(lb설치폴더.Text + "\CONTRACTKey.ini")
        End If


        ' Controls stay disabled from here on. Only the unzip and MDB-check failures below
        ' re-enable them, and success closes the form.
        SED활성화(False)

        '연결문자열 생성
        CreateConnectString()

        '프로그램 압축풀기
        If Not F프로그램압축풀기() Then
            SED활성화(True)
            Exit Sub
        End If

        ' Web client stops after the program files: no data, tables or year, just the dbtype
        ' setting and the shortcut.
        If rdWEBClient.Checked Then
            cfg("dbtype", "WEBCLIENT")
            F바로가기생성()
            Me.Cursor = Cursors.Arrow  '커서모양변환
            Exit Sub

        End If

        '테이블이없으면
        If Not b클라이언트 Then


            ' In MDB mode BeTable reports only whether MAIN.MDB exists, so an existing MAIN.MDB
            ' skips the data archive. In SQL Server mode it looks for a MEDICAL table on the
            ' server.
            If BeTable("MEDICAL") Then
                b자료압축 = False
            End If

            '실제자료압축풀기
            If b자료압축 AndAlso Not F자료압축풀기() Then
                SED활성화(True)
                Exit Sub
            End If
        End If

        '테이블
        If rdMDB.Checked Then
            ' After a fresh data unzip, medical.mdb must be in the MDB folder, otherwise the
            ' install stops with the controls re-enabled.
            If b자료압축 AndAlso Not b클라이언트 AndAlso Not System.IO.File.Exists(lbMDB폴더.Text + "\medical.mdb") Then
                MsgBox(lbMDB폴더.Text + " 폴더에 압축이 않된것같습니다! 파일이 존재하지 않습니다", MsgBoxStyle.Critical, "MDB 압축결과 \medical.mdb 파일존재않됨 - DB생성실패!!")
                SED활성화(True)

                Exit Sub
            End If

            CreateTableAW()

            ' cfg uppercases keys, so "DBTYPE" here and "dbtype" elsewhere write the same entry.
            cfg("DBTYPE", "MDB")
            cfg("메인MDB폴더", lbMDB폴더.Text)
            If Not b클라이언트 Then sv("PROCYEAR", tbYear.Value)
        Else
            cfg("dbtype", "MSSQL")

            cfg("dbname", tb데이타소스.Text)
            cfg("db", tb데이타베이스.Text)
            cfg("dbid", tb아이디.Text)
            ' The password is stored only after FEncry.F인코드 has encoded it.
            cfg("dbpw", FEncry.F인코드(tb패스워드.Text))

            If b자료압축 AndAlso Not b클라이언트 Then
                '3.기본데이타(sql경우)생성
                CreateTableAChangeList()
                CreateTableMSSQL()

                thUnzip = New System.Threading.Thread(AddressOf DefaultValue)
                thUnzip.Start()

                tmBar.Interval = 300
                tmBar.Enabled = True


                Exit Sub
            End If

        End If

        F바로가기생성()
        Me.Cursor = Cursors.Arrow     '커서모양변환

    End Sub
    ''' <summary>
    ''' Optional fax component step, taken only when ck인터넷팩스 is checked. It downloads install.html
    ''' to the install folder, extracts kslpc.zip found there, starts install64.exe or install.exe
    ''' to match is64bit, and opens the page in Internet Explorer.
    ''' </summary>
    Private Sub F업데이트파일다운()

        If Not ck인터넷팩스.Checked Then Exit Sub

        Me.Cursor = Cursors.WaitCursor  '커서모양변환
        Dim webClient As New System.Net.WebClient
        webClient.DownloadFile("http://www.daum.net/install.html", lb설치폴더.Text + "\install.HTML")

        ' A missing downloaded file aborts this step only. The install itself has already
        ' finished.
        If Not System.IO.File.Exists(lb설치폴더.Text + "\install.html") Then
            Me.Cursor = Cursors.Arrow  '커서모양변환
            MsgBox("인터넷팩스 파일이 업데이트되지 않았습니다! 다시 업데이트 해 주시기 바랍니다!", MsgBoxStyle.Critical, "통합팩스 업데이트 실패!")
            Exit Sub

        End If

        lb테이블.Text = "인터넷팩스압축풀기"

        pBar.Maximum = 100
        pbarSUB.Maximum = 100

        b라이트접속키 = False

        If rdMSSQL.Checked Then
            CdUnZipNET1.OverwriteFlag = True
        End If
        CdUnZipNET1.MajorStatusFlag = True
        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True
        CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.Freshen_Older_Files
        CdUnZipNET1.ZIPFile = lb설치폴더.Text + "\kslpc.zip"
        If Not System.IO.File.Exists(CdUnZipNET1.ZIPFile) Then
            MsgBox(CdUnZipNET1.ZIPFile + " 파일이 없습니다!")
            Exit Sub
        End If

        CdUnZipNET1.Destination = lb설치폴더.Text
        CdUnZipNET1.Filespec = "*.*"
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True
        CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.Unzip
        Me.Cursor = Cursors.Arrow  '커서모양변환

        '데몬실행
        If CdUnZipNET1.ErrorCode <> CDUnZipNET.UNZIPRESPONSE.SUCCESS Then MsgBox("Unzip Error: " & CdUnZipNET1.ErrorCode.ToString) : Exit Sub

        If is64bit() Then
            Diagnostics.Process.Start(lb설치폴더.Text + "\install64.exe")
        Else
            Diagnostics.Process.Start(lb설치폴더.Text + "\install.exe")
        End If

        Diagnostics.Process.Start("IEXPLORE.EXE", lb설치폴더.Text + "\install.html")


    End Sub
    ''' <summary>
    ''' Final step of every successful install: shortcut, ini save, optional fax download,
    ''' completion message, then closing the form. It may run on the copy thread when called from
    ''' DefaultValue.
    ''' </summary>
    Private Sub F바로가기생성()
        F바로가기수정()
        F바로가기(lb설치폴더.Text, c제품명, c구입제품)
        config.ini.SaveIni()

        '인터넷팩스파일내려받을때
        F업데이트파일다운()


        MsgBox("설치완료되었습니다!", MsgBoxStyle.Information, "설치완료")

        Me.Close()
    End Sub
    ''' <summary>
    ''' Lists the user tables of MAIN.MDB through cConnStr and maps each name to a template name in
    ''' aTable. Names found in a파일배열 keep their own name, and prefixes map to shared templates. For
    ''' example, MD01 (4 chars) becomes MDESC and MD012 (5 chars) becomes MDESCS. Longer MD names
    ''' are dropped, and unknown names are reported and dropped.
    ''' </summary>
    Private Sub CreateTableAChangeList()

        '테이블리스트
        Dim cTable As String
        Dim TablesList As DataTable = Nothing
        Dim conn별칭 As OleDb.OleDbConnection '결과DB생성
        Dim sTable As String

        conn별칭 = New OleDb.OleDbConnection(cConnStr)
        conn별칭.Open()
        TablesList = conn별칭.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        'TablesList :    TABLE_CATALOG  TABLE_SCHEMA TABLE_NAME   TABLE_TYPE   TABLE_ID   TABLE_PROPID   TABLE_DATE_CREATED TABLE_DATE_MODIFIED TABLE_DESCRIPTION

        conn별칭.Close()

        '테이블리스트화일생성
        aTable = New ArrayList
        Dim m As Integer = 0
        For m = 0 To TablesList.Rows.Count - 1

            ' Column 2 of the schema row is TABLE_NAME.
            cTable = TablesList.Rows(m).ItemArray(2)

            Dim row = StrASCAN(a파일배열, cTable)

            sTable = ""

            If row > -1 Then

                sTable = cTable

            ElseIf drLEFT(cTable, 2) = "MD" Then

                If LEN(cTable) = 4 Then
                    sTable = "MDESC"
                ElseIf LEN(cTable) = 5 Then
                    sTable = "MDESCS"
                Else
                    sTable = "MDESC"
                    sTable = ""
                End If


            ElseIf drLEFT(cTable, 2) = "MC" Then
                sTable = "MCFIELD"

            ElseIf drLEFT(cTable, 4) = "m921" Then
                sTable = "M921"

            ElseIf drLEFT(cTable, 2) = "MU" And LEN(cTable) = 4 Then

                sTable = "MUSEDOC"

            ElseIf drLEFT(cTable, 3) = "mdr" Then

                sTable = "MDR"

            Else
                MsgBox("정의테이블이 아닙니다: " + cTable, MsgBoxStyle.OkOnly)
            End If

            If sTable <> "" Then
                aTable.Add({cTable, sTable})
            End If

        Next


    End Sub
    ''' <summary>
    ''' Drops every user table in the target SQL Server database, then creates one table per aTable
    ''' entry from the DDL DBCreate1 gives for its template. STRT is given the template's CREATE
    ''' TABLE header and the one for the actual name. NOT NULL IDENTITY(1,1) is reduced to NOT NULL,
    ''' so copied rows supply their own values.
    ''' </summary>
    Private Sub CreateTableMSSQL()

        Dim comm As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(cConnStr결과DB)
        Dim cTable, sTable As String
        Dim i As Integer
        Dim TablesList As DataTable
        Dim sSql As String = ""

        conn.Open()
        Try
        TablesList = conn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        '기존테이블삭제
        For i = 0 To TablesList.Rows.Count - 1
            cTable = TablesList.Rows(i).ItemArray(2)
            sSql = "DROP TABLE " + cTable
            comm = New OleDb.OleDbCommand(sSql, conn)
            comm.ExecuteNonQuery()
        Next

        '테이블생성
        For i = 0 To aTable.Count - 1
            cTable = aTable(i)(0)
            sTable = aTable(i)(1)
            sSql = DBCreate1(sTable, False)
            sSql = STRT(sSql, "CREATE TABLE " + sTable, "CREATE TABLE " + cTable)
            sSql = STRT(sSql, "NOT NULL IDENTITY(1,1)", "NOT NULL")
            comm = New OleDb.OleDbCommand(sSql, conn)
            comm.ExecuteNonQuery()
        Next
        Finally
            conn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Runs on thUnzip. It copies every table in aTable from MAIN.MDB into SQL Server through
    ''' SqlClient, one parameterised INSERT per row. pBar advances per table, and n변경수 counts rows
    ''' for tmBar. It then creates the yearly tables, stores PROCYEAR for non-client installs, and
    ''' finishes through F바로가기생성.
    ''' </summary>
    Private Sub DefaultValue()
        Dim i, j As Integer
        Dim sCOMMAND, cField, cTable As String
        Dim dta As OleDbDataAdapter
        Dim dt As DataTable = Nothing
        Dim sTable As String
        Dim bOK As Boolean

        Dim conn As SqlClient.SqlConnection
        Dim command As SqlClient.SqlCommand
        Dim s변환 As String
        Dim sInsert As String


        cField = ""


        lb테이블.Text = ""
        lb퍼센트.Text = ""

        pBar.Maximum = aTable.Count
        pBar.Value = 0
        pbarSUB.Value = 0

        conn = New SqlClient.SqlConnection(cConnStr제어DB)
        conn.Open()


        Dim al As New ArrayList
        For j = 0 To aTable.Count - 1
            lb테이블.Text = aTable(j)(0)
            cTable = aTable(j)(0) '원래테이블명
            sTable = aTable(j)(1) '바뀔테이블명
            ' The source is always the Jet file (cConnStr), read whole into dt before any insert.
            dta = New OleDbDataAdapter("SELECT * FROM " + cTable, cConnStr)

            Try
                dt = New DataTable
                dta.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message)
                Me.Close()
            End Try
            pbarSUB.Maximum = dt.Rows.Count
            bOK = False

            s변환 = DBCreate1(sTable, False)

            '기본DB있는경우테이블삭제
            If drAT("##BASICDB##", s변환) > 0 Then
                command = conn.CreateCommand()
                command.CommandType = CommandType.Text
                command.CommandText = "DELETE FROM " + cTable + " WHERE NewTYPE='1'"
                command.ExecuteNonQuery()
                bOK = True
            End If

            command = conn.CreateCommand()
            sInsert = DBInsert1(sTable) 'insert문생성
            ' For templates marked ##IDENTITY##, the marker is spliced into the INSERT text at the
            ' positions drAT finds for "INSERT INTO" and "VALUES". An extra @NewID decimal
            ' parameter is added below.
            If drAT("##IDENTITY##", s변환) > 0 Then
                i = drAT("INSERT INTO", sInsert)
                sInsert = SUBS(sInsert, 1, i) + " ##IDENTITY## " + SUBS(sInsert, i + 1, 10000000)

                i = drAT("VALUES", sInsert)
                sInsert = SUBS(sInsert, 1, i) + " ##IDENTITY## " + SUBS(sInsert, i + 1, 10000000)
            End If

            command.CommandType = CommandType.Text
            ' The INSERT is generated for the template name, so the lowercase template name is
            ' exchanged for the actual table name.
            command.CommandText = STRT(sInsert, sTable.ToLower, cTable)
            command.Parameters.Clear()
            If drAT("##IDENTITY##", s변환) > 0 Then
                command.Parameters.Add("@NewID", SqlDbType.Decimal, 7, 0)
            End If
            DBParaAddsql.SQLParaAdd(sTable, command)

            sCOMMAND = ""
            Dim b오류 As Boolean = False
            For i = 0 To dt.Rows.Count - 1

                For k = 0 To dt.Columns.Count - 1
                    ' Column names are cut to 13 characters to match the parameter names. Columns
                    ' without a matching parameter are skipped, and the last one is kept in
                    ' cField.
                    sCOMMAND = drLEFT(dt.Columns(k).Caption, 13)
                    If Not command.Parameters.IndexOf("@" + sCOMMAND) <= -1 Then
                        command.Parameters("@" + sCOMMAND).Value = dt.Rows(i).Item(sCOMMAND)
                    Else
                        cField = sCOMMAND

                    End If
                Next

                ' A failing row does not stop the table. Only the first error per table is shown,
                ' and the remaining rows are still tried.
                Try
                    command.ExecuteNonQuery()
                Catch ex As Exception
                    If Not b오류 Then MsgBox(cTable + ": " + ex.Message)
                    b오류 = True
                End Try
                n변경수 = i + 1

            Next

            If bOK = True Then
                '기본DB있는경우테이블복구
                command = conn.CreateCommand()
                command.CommandText = "UPDATE " + cTable + " SET NewTYPE='0' WHERE NewTYPE='1'"
                command.ExecuteNonQuery()
            End If

            pBar.Value = j + 1
            ' Percent of tables done, for example 3 of 12 tables gives 25.
            lb퍼센트.Text = TRA((pBar.Value / pBar.Maximum) * 100, "999.99", " ", -1, -1) + " %"


        Next

        conn.Close()

        CreateTableAW()
        ' One last manual tick pushes the final row count to the bar before the timer stops.
        tmBar_Tick(New Object(), New EventArgs())
        tmBar.Enabled = False

        If b클라이언트 = False Then sv("PROCYEAR", tbYear.Value)
        F바로가기생성()

    End Sub
    ''' <summary>
    ''' Creates yearly tables in the current database (config.ConnStr). For each year from 2001 to
    ''' now and each of the six prefixes, the name is the prefix plus cYY(year), built from
    ''' TABLE_AW's template. None of these prefixes match the TABLE_AW rules, so every name takes
    ''' the TABLES template. Each statement ignores its own error, so tables that already exist are
    ''' simply skipped.
    ''' </summary>
    Private Sub CreateTableAW()

        Dim sFrom(5) As String
        Dim cv, cForm, cSql As String
        Dim i As Integer

        sFrom(0) = "SCHEMA_"
        sFrom(1) = "TABLES_"
        sFrom(2) = "COLUMNS_"
        sFrom(3) = "COLUMNS3__"
        sFrom(4) = "COLUMNS4__"
        sFrom(5) = "COLUMNS5__"


        Dim conn As OleDbConnection
        conn = New OleDbConnection(config.ConnStr)

        Dim comm As OleDbCommand
        comm = conn.CreateCommand()

        Try
            conn.Open()

            Dim nYear As Integer
            For nYear = 2001 To Now.Year

                For i = 0 To sFrom.Length - 1

                    cForm = sFrom(i) + cYY(nYear)

                    cv = TABLE_AW(cForm)
                    ' The second DBCreate1 argument is True only for MDB, and the IDENTITY removal
                    ' applies only to SQL Server.
                    cSql = DBCreate1(cv, BooIF(rdMSSQL.Checked, False, True))
                    If rdMSSQL.Checked Then
                        cSql = STRT(cSql, "NOT NULL IDENTITY(1,1)", "NOT NULL")
                    End If

                    comm.CommandText = STRT(cSql, "CREATE TABLE " + cv, "CREATE TABLE " + cForm)
                    Try
                        comm.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
                ' One view per year, each selecting from COLUMNS5D_W_. Its failure is ignored like
                ' the tables above.
                comm.CommandText = "CREATE VIEW COLUMNS5G_" + cYY(nYear) + "W_ as SELECT * FROM COLUMNS5D_W_"
                Try
                    comm.ExecuteNonQuery()
                Catch ex As Exception
                End Try

            Next
        Catch ex As Exception
        Finally
            conn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Template lookup with rules in the same order as CreateTableAChangeList, except that MD names
    ''' of other lengths fall back to MDESC, and anything else gives TABLES.
    ''' </summary>
    Private Function TABLE_AW(ByVal cForm As String) As String

        If drLEFT(cForm, 2) = "MC" Then
            Return "MCFIELD"
        End If
        If drLEFT(cForm, 4) = "m921" Then
            Return "M921"
        End If
        If drLEFT(cForm, 2) = "MU" And LEN(cForm) = 4 Then
            Return "MUSEDOC"
        End If
        If drLEFT(cForm, 3) = "mdr" Then
            Return "MDR"
        End If
        If drLEFT(cForm, 2) = "MD" Then
            If LEN(cForm) = 4 Then
                Return "MDESC"
            End If
            If LEN(cForm) = 5 Then
                Return "MDESCS"
            End If
            Return "MDESC"
        End If
        Return "TABLES"

    End Function

    ''' <summary>
    ''' Overall unzip progress: it shows the current path and percent, and answers Cancel with
    ''' b라이트접속키.
    ''' </summary>
    Private Sub F압축풀기_UnZipMajorStatus(ByVal DestPath As String, ByVal Percent As Integer, ByRef Cancel As Integer)
        lb테이블.Text = DestPath
        pBar.Value = Percent
        Cancel = b라이트접속키
    End Sub
    Private Sub F압축풀기_UnZipMinorStatus(ByVal DestPath As String, ByVal Percent As Integer, ByRef Cancel As Integer)
        pbarSUB.Value = Percent
        Cancel = b라이트접속키
    End Sub
    ''' <summary>
    ''' Answers the component's prompts: an overwrite prompt gets 1 and all others get 0, so the
    ''' unzip never waits on the user.
    ''' </summary>
    Private Sub F압축풀기_UnZipMessageCallback(ByVal MessageID As CDUnZipNET.MSGID, ByVal ErrCode As UInteger, ByVal LinesNeeded As Integer, ByVal nBytes As Integer, ByRef sLine1 As String, ByRef sLine2 As String, ByRef response As Integer)

        Select Case Convert.ToInt32(MessageID)
            Case CDUnZipNET.MSGID.Overwrite_Dialog_Message
                response = 1
            Case Else
                response = 0
        End Select

    End Sub

    ''' <summary>
    ''' The chosen install folder always ends in a backslash and is copied to the MDB folder as
    ''' well.
    ''' </summary>
    Private Sub bt백업폴더_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt백업폴더.Click
        If dlg설치폴더.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If drRIGHT(dlg설치폴더.SelectedPath, 1) = "\" Then
                lb설치폴더.Text = dlg설치폴더.SelectedPath
            Else
                lb설치폴더.Text = dlg설치폴더.SelectedPath + "\"
            End If
            lbMDB폴더.Text = lb설치폴더.Text
        End If
    End Sub
    ''' <summary>
    ''' Handles both database radio buttons. The form is taller only when SQL Server is chosen with
    ''' the database group visible and web client off. The MDB folder group is shown only for MDB
    ''' without web client.
    ''' </summary>
    Private Sub rdDUBON_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdMDB.CheckedChanged, rdMSSQL.CheckedChanged
        If Not rdWEBClient.Checked And rdMSSQL.Checked And gb데이타베이스.Visible Then
            Me.Height = 489
        Else
            Me.Height = 368
        End If

        gb메인MDB.Visible = rdMDB.Checked And Not rdWEBClient.Checked
    End Sub
    ''' <summary>
    ''' Handles every edition radio button. It sets b클라이언트 and swaps the install folder only when it
    ''' holds one of the two exact strings tested. It hides the year and MDB groups for client
    ''' editions, then re-applies the database layout.
    ''' </summary>
    Private Sub rd라이트_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd라이트.CheckedChanged, rdWEBClient.CheckedChanged, rd서버.CheckedChanged, rd2007.CheckedChanged, rd클라이언트.CheckedChanged

        If rd클라이언트.Checked Or rdWEBClient.Checked Then
            b클라이언트 = True
            If lb설치폴더.Text = "C:\FENRETECCp" Then lb설치폴더.Text = "C:\DAINW"
        Else
            b클라이언트 = False
            If lb설치폴더.Text = "C:\FENRETECWp" Then lb설치폴더.Text = "C:\FENRETEC"
        End If

        ' gb처리연도 visibility follows the edition only when the product code does not start with
        ' "M".
        If drLEFT(c구입제품, 1) <> "M" Then gb처리연도.Visible = Not b클라이언트
        gb메인MDB.Visible = Not b클라이언트
        rdDUBON_CheckedChanged(sender, e)

    End Sub


    Private Sub bt서버테스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt서버테스트.Click

        '서버테스트
        F서버테스트(True)

    End Sub
    ''' <summary>
    ''' Tries to open config.ConnStr after rebuilding it, so the test uses MDB when rdMDB is
    ''' checked. All four fields, including the password, must be non-blank, otherwise it returns
    ''' the default False. is메시지 False suppresses every message, for use from bt설치_Click.
    ''' </summary>
    Public Function F서버테스트(Optional ByVal is메시지 As Boolean = True) As Boolean
        If tb데이타소스.Text.Trim = "" Or tb데이타베이스.Text.Trim = "" Or tb아이디.Text.Trim = "" Or tb패스워드.Text.Trim = "" Then
            If is메시지 Then MsgBox("암호를 제외한 나머지 연결문자열은 반드시 입력이 되어야 합니다.", MsgBoxStyle.Critical, "클라우드 연결압축풀기")

            Exit Function
        End If

        Me.Cursor = Cursors.WaitCursor  '커서모양변환

        CreateConnectString()
        Dim conn As OleDbConnection
        conn = New OleDbConnection(config.ConnStr)
        Try
            conn.Open()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow    '커서모양변환
            If is메시지 Then MsgBox(ex.Message, MsgBoxStyle.Critical, "연결압축풀기")
            Return False
        End Try
        conn.Close()
        Me.Cursor = Cursors.Arrow    '커서모양변환
        If is메시지 Then MsgBox("클라우드서버 부분은 문제가 없습니다!", MsgBoxStyle.Information, "연결압축풀기")

        Return True

    End Function
    Private Sub bt메인MDB폴더_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMDB폴더.Click

        If dlgMDB폴더.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If drRIGHT(dlgMDB폴더.SelectedPath, 1) = "\" Then
                lbMDB폴더.Text = dlgMDB폴더.SelectedPath
            Else
                lbMDB폴더.Text = dlgMDB폴더.SelectedPath + "\"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the worker's row count into pbarSUB only while it is within Maximum, because a
    ''' ProgressBar rejects values above its Maximum.
    ''' </summary>
    Private Sub tmBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmBar.Tick
        If pbarSUB.Maximum >= n변경수 Then pbarSUB.Value = n변경수
    End Sub

    ''' <summary>
    ''' Reads or writes the RUNTIMEIF section of drnet.ini. The key is cut to 10 characters and
    ''' uppercased. An empty cWrite means read, so an empty value cannot be written. config.ini is
    ''' created on first use from the install folder at that moment, and later folder changes do not
    ''' move it.
    ''' </summary>
    Public Function cfg(ByVal cField As String, Optional ByVal cWrite As String = "") As String
        cField = drLEFT(cField, 10)
        If config.ini Is Nothing Then
            config.ini = New Dr_ini(lb설치폴더.Text + "\drnet.ini")
        End If
        If cWrite = "" Then
            Return config.ini.Read("RUNTIMEIF", cField.ToUpper, cWrite)
        Else
            config.ini.WriteDS("RUNTIMEIF", cField.ToUpper, cWrite)
        End If
        Return ""

    End Function

    ''' <summary>
    ''' Enables or disables every input group and the install button together.
    ''' </summary>
    Private Sub SED활성화(ByVal aa As Boolean)
        gb설치방법.Enabled = aa
        gb데이타베이스.Enabled = aa
        gb설치폴더.Enabled = aa
        gb메인MDB.Enabled = aa
        bt설치.Enabled = aa
        gb처리연도.Enabled = aa

    End Sub

    ''' <summary>
    ''' Also resets cConnStr to the Jet MAIN.MDB string. With MDB selected the result is only
    ''' whether MAIN.MDB exists, whatever cTable is. Otherwise it is a case-insensitive name match
    ''' in the server schema, and a connection error shows a message and returns False.
    ''' </summary>
    Public Function BeTable(ByVal cTable As String) As Boolean

        cConnStr = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" + lbMDB폴더.Text + "\MAIN.MDB"

        If rdMDB.Checked Then

            If System.IO.File.Exists(lbMDB폴더.Text + "\MAIN.MDB") Then
                Return True
            Else
                Return False
            End If

        Else
            Dim conn As OleDbConnection
            Dim dt As DataTable
            Dim i As Integer
            conn = New OleDbConnection(config.ConnStr)
            Try
                conn.Open()
                dt = conn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i).ItemArray(2).ToUpper = cTable.ToUpper Then
                        Return True
                    End If
                Next

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                conn.Close()
            End Try

            Return False

        End If


    End Function

    Private Sub F바로가기수정()

    End Sub
    ''' <summary>
    ''' Ensures column 칼럼 of table cCOMMAND_WRK can hold 길이 characters: a shorter string column is
    ''' altered to nvarchar(길이). A missing column is added, with 소수점 -1 giving nvarchar(길이) and 0
    ''' giving Image. A missing table returns without changes.
    ''' </summary>
    Private Function 테이블확인길이형(ByVal cCOMMAND_WRK As String, ByVal 칼럼 As String, ByVal 길이 As Integer, ByVal 소수점 As Integer)


        Dim conn As OleDbConnection
        Dim comm As OleDbCommand
        Dim dt As OleDbDataAdapter
        Dim dta As DataTable
        Dim TablesList As DataTable
        Dim bTable As Boolean
        Dim bColum칼럼 As Boolean
        Dim i As Integer

        Dim n길이 As Integer
        Dim str타입 As String

        conn = New OleDbConnection(config.ConnStr)
        comm = conn.CreateCommand()
        dta = New DataTable
        bTable = False
        bColum칼럼 = False
        str타입 = ""
        conn.Open()
        Try
        TablesList = conn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        For i = 0 To TablesList.Rows.Count - 1
            If TablesList.Rows(i).ItemArray(2).ToUpper = cCOMMAND_WRK.ToUpper Then
                bTable = True
                Exit For
            End If
        Next

        If Not bTable Then Exit Function

        ' 동적으로 테이블 만드는  SQL공통프로세스
        dt = New OleDbDataAdapter("SELECT * FROM " + cCOMMAND_WRK, conn)
        dt.FillSchema(dta, SchemaType.Source)

        For i = 0 To dta.Columns.Count - 1
            If dta.Columns(i).ColumnName.ToUpper = 칼럼.ToUpper Then
                bColum칼럼 = True
                n길이 = dta.Columns(i).MaxLength
                str타입 = dta.Columns(i).DataType.ToString.ToUpper
                Exit For
            End If
        Next

        'VarChar, Char/ 연동


        If bColum칼럼 Then

            If str타입 = "SYSTEM.STRING" Then

                If n길이 < 길이 Then
                    comm.CommandText = "Alter Table " + cCOMMAND_WRK + " Alter column " + 칼럼 + " nvarchar(" + CStr(길이) + ")"
                    comm.ExecuteNonQuery()
                End If
            End If
        Else


            Select Case 소수점
                Case -1
                    comm.CommandText = "Alter Table " + cCOMMAND_WRK + " Add column " + 칼럼 + " nvarchar(" + CStr(길이) + ")"
                Case 0
                    comm.CommandText = "Alter Table " + cCOMMAND_WRK + " Add column " + 칼럼 + " Image"
                Case Else
                    comm.CommandText = "Alter Table " + cCOMMAND_WRK + " Add column " + 칼럼 + " nvarchar(" + CStr(길이) + "." + CStr(소수점) + ")"

            End Select


            comm.ExecuteNonQuery()

        End If
        Finally
            conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Writes "11111" to key-lock number 7, 8 or 9, following the selected edition, then reads the
    ''' same number back. Only a matching read counts as success.
    ''' </summary>
    Private Sub bt키락테스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt키락테스트.Click

        Dim sb As New System.Text.StringBuilder()

        Dim nNum As Integer
        If rd2007.Checked Then
            nNum = 7
            c제품명 = "올랜드키락테스트"
        ElseIf rd서버.Checked Then
            nNum = 8
            c제품명 = "MDB2000서버버젼테스트"
        ElseIf rd라이트.Checked Then
            nNum = 9
            c제품명 = "라이트버젼테스트"
        Else
            Me.Cursor = Cursors.Arrow '커서원상태로
            MsgBox("선택하신 항목을 찾지 못했습니다. 시험하고자 하는 버젼을 선택해 주시기 바랍니다", MsgBoxStyle.Critical, "클라우드연결압축풀기-버젼읽기실패")
            Exit Sub

        End If

        KeyLock.NWrite_sio(nNum, 1, "11111")

        KeyLock.NRead_sio(nNum, 1, sb)

        If sb.ToString = "11111" Then
            MsgBox("성공적으로 키락을 수행했습니다.", MsgBoxStyle.Information, c제품명)
        Else
            MsgBox("키락실패!", MsgBoxStyle.Critical, "KEY LLOCK 실패!")
        End If

    End Sub
    ''' <summary>
    ''' Fills aJigwon, then looks up xJIGWON by exact, case-sensitive match of the CPU() result
    ''' against the first column. No match gives "".
    ''' </summary>
    Private Sub F계정정보가져오기()

        aJigwon = New ArrayList
        aJigwon.Add({"btd", "성명", "아이디"})
        aJigwon.Add({"PCID9", "직원01", "직원02"})
        aJigwon.Add({"PCID10", "직원03", "직원03"})
        aJigwon.Add({"PCID4", "직원04", "직원04"})
        aJigwon.Add({"PCID5", "직원05", "직원05"})
        aJigwon.Add({"PCID6", "직원06", "직원06"})
        aJigwon.Add({"PCID7", "직원07", "직원07"})
        aJigwon.Add({"PCID8", "직원08", "직원08"})
        aJigwon.Add({"pcid1", "직원09", "직원09"})
        aJigwon.Add({"PCID3", "직원10", "직원10"})

        aJigwon.Add({"PCID2", "직원11", "직원11"})

        xCPU = CPU()
        xJIGWON = ASCAN값(aJigwon, xCPU, 0, 2)

    End Sub

    ''' <summary>
    ''' Returns the first qualifying MAC address. If MacAddress2008 throws, including when no
    ''' adapter qualifies, it falls back to the IP-derived string.
    ''' </summary>
    Function CPU() As String

        Try
            Return MacAddress2008()
        Catch ex As Exception
        End Try
        Return IPAddress()

    End Function

    ''' <summary>
    ''' 1-based position of cSEAR in cTEXT, 0 when absent. drAT("b", "abc") gives 2.
    ''' </summary>
    Function drAT(ByVal cSEAR As String, ByVal cTEXT As String) As Integer
        Return cTEXT.IndexOf(cSEAR) + 1
    End Function
    ''' <summary>
    ''' Keeps adapters whose physical address string is 12 characters, passes the two blank-pattern
    ''' checks, and whose description contains none of the listed words (case-sensitive). It returns
    ''' the first in enumeration order, and Mac_Addresses(0) throws when the list is empty.
    ''' </summary>
    Function MacAddress2008() As String

        Dim nics As System.Net.NetworkInformation.NetworkInterface()
        nics = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Dim Info As System.Net.NetworkInformation.NetworkInterface
        Dim Return_MAC, 존재 As String
        Dim Mac_Addresses As ArrayList
        Return_MAC = ""
        존재 = ""

        Mac_Addresses = New ArrayList

        For Each Info In nics
            Return_MAC = Info.GetPhysicalAddress.ToString
            존재 = 존재 + String.Format("NIC: {0} | MAC: {1} | Type: {2} | Status: {3}", _
                  Info.Description, _
                  Info.GetPhysicalAddress(), _
                  Info.NetworkInterfaceType, _
                  Info.OperationalStatus) + vbCr

            If (Return_MAC.Length = 12) AndAlso (drLEFT(Return_MAC, 12) <> REPL("0", 12)) AndAlso (drLEFT(Return_MAC, 12) <> SPACE(12)) AndAlso drAT("Wan", Info.Description) = 0 AndAlso drAT("AsynchronousTransferModeandOtherbased", Info.Description) = 0 AndAlso drAT("Xircom", Info.Description) = 0 AndAlso drAT("WiMax", Info.Description) = 0 AndAlso drAT("RAMDriver", Info.Description) = 0 _
                AndAlso drAT("Virtual", Info.Description) = 0 AndAlso drAT("VMware", Info.Description) = 0 AndAlso drAT("Npcap", Info.Description) = 0 AndAlso drAT("Bluetooth", Info.Description) = 0 AndAlso drAT("Loopback", Info.Description) = 0 _
                AndAlso drAT("Hyper-V", Info.Description) = 0 AndAlso drAT("Tunnel", Info.Description) = 0 AndAlso drAT("Teredo", Info.Description) = 0 AndAlso drAT("Miniport", Info.Description) = 0 AndAlso drAT("TAP-Win", Info.Description) = 0 Then
                Mac_Addresses.Add(Return_MAC)
            End If
        Next

        Return Mac_Addresses(0)

    End Function

    ''' <summary>
    ''' Takes the last address the host name resolves to, splits it on dots, and concatenates each
    ''' part after STRZERO with width 3.
    ''' </summary>
    Function IPAddress() As String

        Dim cIP As String
        Dim tam() As String
        Dim e As Net.IPHostEntry

        e = Net.Dns.GetHostByName(Net.Dns.GetHostName)
        cIP = e.AddressList(UBound(e.AddressList)).ToString()

        tam = cIP.Split(CChar("."))

        cIP = ""
        For Each v As String In tam
            cIP += STRZERO(Val(v), 3)
        Next

        Return cIP


    End Function


    ''' <summary>
    ''' Linear search: it returns column n값컬럼 of the first row whose column n컬럼 equals cSEAR, else
    ''' "".
    ''' </summary>
    Function ASCAN값(ByVal al As ArrayList, ByVal cSEAR As String, ByVal n컬럼 As Integer, ByVal n값컬럼 As Integer) As String
        Dim i As Integer
        For i = 0 To al.Count - 1
            If al(i)(n컬럼) = cSEAR Then
                Return al(i)(n값컬럼)
            End If
        Next
        Return ""
    End Function

    Private Sub rd라이트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd서버.Click
    End Sub

    Private Sub bt상세설명_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세설명.Click

        '계속해서 도움말창실행
        Me.Cursor = Cursors.WaitCursor  '커서모양변환

        ' When config.is설치도움말창 is true, the HelpInstall instance already held by this form is
        ' focused; otherwise a new one is created and shown.
        If config.is설치도움말창 Then
            setup설치도움말.Focus()
        Else
            setup설치도움말 = New HelpInstall
            setup설치도움말.Show()
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Creates a desktop shortcut named after the product name plus "366 PLUS", pointing to
    ''' program.exe in the install folder. It passes the product code as the only argument.
    ''' </summary>
    Public Function F바로가기(ByVal lb설치폴더 As String, ByVal c제품명 As String, ByVal c구입제품 As String) As Boolean

        Dim sDesktopDir As String
        Dim ob As IWshRuntimeLibrary.WshShell
        Dim obShortcut As IWshRuntimeLibrary.IWshShortcut


        ob = New IWshRuntimeLibrary.WshShell

        sDesktopDir = ob.SpecialFolders.Item("Desktop").ToString

        obShortcut = ob.CreateShortcut(sDesktopDir + "\" + c제품명 + "366 PLUS" + ".lnk")

        With obShortcut
            .TargetPath = lb설치폴더 + "\program.exe"
            .IconLocation = lb설치폴더 + "\program.exe"
            .WindowStyle = 1
            .WorkingDirectory = lb설치폴더
            .Description = "program"
            .Arguments = c구입제품
            .Save()
        End With

        obShortcut = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Creates an update.lnk desktop shortcut to update.exe in the given folder.
    ''' </summary>
    Public Function F업데이터바로가기(ByVal lb설치폴더 As String) As Boolean

        Dim sDesktopDir As String
        Dim ob As IWshRuntimeLibrary.WshShell
        Dim obShortcut As IWshRuntimeLibrary.IWshShortcut

        ob = New IWshRuntimeLibrary.WshShell

        sDesktopDir = ob.SpecialFolders.Item("Desktop").ToString

        obShortcut = ob.CreateShortcut(sDesktopDir + "\" + "update.lnk")

        With obShortcut
            .TargetPath = lb설치폴더 + "\update.exe"
            .IconLocation = lb설치폴더 + "\update.exe"
            .WindowStyle = 1
            .WorkingDirectory = lb설치폴더
            .Description = "업데이트"
            .Save()
        End With

        obShortcut = Nothing
        Return True

    End Function
    ''' <summary>
    ''' Creates a desktop shortcut to a fixed web page, using internet.ico from the given folder.
    ''' </summary>
    Public Function F업데이터바로가기링크(ByVal lb설치폴더 As String) As Boolean

        Dim sDesktopDir As String
        Dim ob As IWshRuntimeLibrary.WshShell
        Dim obShortcut As IWshRuntimeLibrary.IWshShortcut

        ob = New IWshRuntimeLibrary.WshShell

        sDesktopDir = ob.SpecialFolders.Item("Desktop").ToString

        obShortcut = ob.CreateShortcut(sDesktopDir + "\" + "올랜드최신정보다운.lnk")

        With obShortcut
            .TargetPath = "http://update.example/checkversion/"
            .IconLocation = lb설치폴더 + "\internet.ico"
            .WindowStyle = 1

            .Description = "업데이트"
            .Save()
        End With

        obShortcut = Nothing
        Return True

    End Function
    ''' <summary>
    ''' Reads or writes one row of SYSVAR_W in config.ConnStr, keyed by the uppercased field name.
    ''' For reads, szAttr "L" returns intData as a number and "C" returns True when szData is "YES".
    ''' Any other value returns szData as text. An empty newData means read.
    ''' </summary>
    Public Function sv(ByVal cField As String, Optional ByVal newData As String = "")

        Dim conn As OleDbConnection
        Dim rs As OleDbDataReader
        Dim comm As OleDbCommand
        conn = New OleDbConnection(config.ConnStr)
        conn.Open()
        comm = conn.CreateCommand()

        If newData = "" Then
            Dim s As Object
            ' OLE DB parameters are positional (?), so their order, not their names, must follow
            ' the placeholders.
            comm.CommandText = "SELECT * FROM SYSVAR_W WHERE szField=?"
            comm.Parameters.AddWithValue("@szField", cField.ToUpper)
            rs = comm.ExecuteReader()
            ' The result of Read is not checked, so the requested field must already exist in
            ' SYSVAR_W.
            rs.Read()
            s = rs("szAttr")
            If s = "L" Then
                sv = NullToNum(rs("intData"))
            ElseIf s = "C" Then
                If NullToStr(rs("szData")) = "YES" Then
                    sv = True
                Else
                    sv = False
                End If
            Else
                sv = NullToStr(rs("szData"))
            End If

            rs.Close()
            conn.Close()
            Exit Function
        End If
        comm.CommandText = "SELECT COUNT(*) FROM SYSVAR_W WHERE szField=?"
        comm.Parameters.AddWithValue("@szField", cField.ToUpper)
        ' Inserts when the field is new and updates otherwise. For the UPDATE, szData is added
        ' before szField to match the placeholder order.
        If comm.ExecuteScalar = 0 Then
            comm.CommandText = "INSERT INTO SYSVAR_W (szField,szData) VALUES (?,?)"
            comm.Parameters.Clear()
            comm.Parameters.AddWithValue("@szField", cField.ToUpper)
            comm.Parameters.AddWithValue("@szData", newData)
        Else
            comm.CommandText = "UPDATE SYSVAR_W SET szData=? WHERE szField=?"
            comm.Parameters.Clear()
            comm.Parameters.AddWithValue("@szData", newData)
            comm.Parameters.AddWithValue("@szField", cField.ToUpper)
        End If

        comm.ExecuteNonQuery()
        conn.Close()


    End Function

    ''' <summary>
    ''' Entry 0 means manual entry: the source box is cleared and shown in plain text, since ChrW(0)
    ''' turns masking off. Other entries fill a preset source and mask it with '*'.
    ''' </summary>
    Private Sub cb클라우드_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb클라우드.SelectedIndexChanged
        If cb클라우드.SelectedIndex = 0 Then
            tb데이타소스.Text = ""
            tb데이타소스.PasswordChar = ChrW(0)
        Else
            tb데이타소스.PasswordChar = "*"
        End If

        Select Case cb클라우드.SelectedIndex
            Case 1
                tb데이타소스.Text = "203.0.113.20,39539"
            Case 2
                tb데이타소스.Text = "203.0.113.20,49682"
            Case 3
                tb데이타소스.Text = "db71.cloud.example;"
        End Select
    End Sub
End Class
