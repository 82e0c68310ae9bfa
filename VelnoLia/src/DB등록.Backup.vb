Imports System.IO
Imports System.Data.OleDb

Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only used by F호스팅종료일수정, where a value above zero becomes the 사업자번호 condition of the 호스팅관리
    ''' query; zero or less skips the end-date update entirely.
    ''' </summary>
    Private dln As Integer
    ''' <summary>
    ''' Holds the SQL text of the current DROP or CREATE statement; both schema rebuild loops reuse
    ''' it.
    ''' </summary>
    Private dmi As String
    ''' <summary>
    ''' Step description, set before each risky step so the catch in DB백업 can show where it stopped;
    ''' during a rebuild it holds the failing SQL.
    ''' </summary>
    Private dmj As String
    ''' <summary>
    ''' Table names kept under their own name; StrASCAN returns -1 for names not in it, which sends
    ''' them to the prefix rules.
    ''' </summary>
    Private dmk() As String

    ''' <summary>
    ''' Backup plan of {source table, template name} pairs, built by DB백업 and read in the same order
    ''' by DB생성 and DB비동기백업.
    ''' </summary>
    Private dml As ArrayList

    Private dmn As System.Threading.Thread
    Private dmp As Boolean

    ''' <summary>
    ''' Connection string of the live database: read from during backup, dropped and rebuilt during
    ''' restore.
    ''' </summary>
    Private dms As String
    ''' <summary>
    ''' Folder that backup and restore both create when it is missing.
    ''' </summary>
    Private dmv As String
    ''' <summary>
    ''' Path of the backup file: its existence decides whether a catalog is created, and it is the
    ''' only item zipped.
    ''' </summary>
    Private dmw As String
    ''' <summary>
    ''' Shared backup connection: DB생성 opens and closes it, then DB비동기백업 reopens it, so the two must
    ''' not overlap.
    ''' </summary>
    Private dmx As OleDbConnection

    ''' <summary>
    ''' Classifies the live tables into dml, builds a matching empty schema in the backup database,
    ''' then hands row copying, zipping and the end-date update to a worker thread; any failure
    ''' before the thread starts ends the backup with a message.
    ''' </summary>
    Private Sub DB백업()

        Dim di As New DirectoryInfo(Me.dmv)
        If di.Exists = False Then di.Create()

        Me.dom()

        Dim dt As DataTable
        Dim conn As New OleDbConnection(dms)
        Try
            conn.Open()
            ' The "TABLE" restriction leaves out views and system tables; item 2 of each row is
            ' the table name.
            dt = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            conn.Close()
        Catch ex As Exception
            MsgBox("테이블정보를 읽지못했습니다.오류:" + ex.Message)
            Exit Sub
        End Try

        Dim i As Integer
        Dim bOK As Boolean
        Dim tPos As Integer
        Dim tActive As String
        Dim tNewName As String
        dml = New ArrayList()

        For i = 0 To dt.Rows.Count - 1

            tActive = dt.Rows(i).ItemArray(2)
            tPos = util.StrASCAN(dmk, tActive)

            bOK = True
            If tPos > -1 Then
                tNewName = tActive
            ElseIf util.drLEFT(tActive, 2) = "F1" Then
                If util.LEN(tActive) = 4 Then
                    tNewName = "이력"
                ElseIf util.LEN(tActive) = 5 Then
                    tNewName = "이력"
                Else
                    tNewName = "이력"
                    bOK = False
                End If
            ElseIf util.drLEFT(tActive, 2) = "PP" Then
                '급여이력
                tNewName = "이력"
            ElseIf util.drLEFT(tActive, 4) = "DATA" Then
                '이력연금
                tNewName = "이력"
            ElseIf util.drLEFT(tActive, 2) = "K1" And util.LEN(tActive) = 4 Then
                '구분관리
                tNewName = "환경"
            ElseIf util.drLEFT(tActive, 3) = "TAB" Then
                '차수 수령자
                tNewName = "이력"
            Else
                ' Tables matching no rule are left out of the backup.
                bOK = False
            End If
            If bOK Then
                dml.Add(New String() {tActive, tNewName})
            End If
        Next

        dmj = ""

        Try
            dmj = "백업을 준비합니다"

            Dim catalog As New ADOX.Catalog

            ' A new catalog is created only when the backup file is absent; an existing file is
            ' reused and emptied by DB생성.
            If File.Exists(dmw) = False Then
                dmj = "백업파일을 생성합니다."
                catalog.Create(dmq)
            End If

            dmj = "백업파일을 생성후 열어보았습니다"
            ' Runs inside this Try so a failing DROP or CREATE is reported with its SQL through
            ' dmj.
            DB생성()
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + "가능한 오류유:" + dmj, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "백업생성중")
            Exit Sub
        End Try

        '사본파일 작업을 마치면
        '여기서 비동기 압축 함시작

        dmn = New System.Threading.Thread(AddressOf DB비동기백업)
        ' DB백업 returns at once; the copy continues on dmn.
        dmn.Start()

    End Sub
    ''' <summary>
    ''' Drops every table in the backup database, then creates one table per dml pair from its
    ''' template SQL with the name swapped, e.g. {"F101","이력"} turns "CREATE TABLE 이력 ..." into
    ''' "CREATE TABLE F101 ...", so several sources share one layout.
    ''' </summary>
    Private Sub DB생성()

        dmx = New OleDbConnection(dmq)
        dmx.Open()
        Try

        Dim dt As DataTable
        dt = dmx.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        Dim i As Integer
        Dim xa As String
        Dim comcm2 As OleDbCommand

        For i = 0 To dt.Rows.Count - 1
            xa = dt.Rows(i).ItemArray(2)

            dmi = "DROP TABLE " + xa
            dmj = dmi
            comcm2 = New OleDbCommand(dmi, dmx)

            comcm2.ExecuteNonQuery()
        Next

        Dim ttable As String
        Dim tNewName As String

        For i = 0 To dml.Count - 1
            ttable = dml(i)(0)
            tNewName = dml(i)(1)
            dmi = DBCreate.DBCreate1(tNewName, True)
            dmi = util.STRT(dmi, "CREATE TABLE " + tNewName, "CREATE TABLE " + ttable)
            dmj = dmi
            comcm2 = New OleDbCommand(dmi, dmx)
            comcm2.ExecuteNonQuery()
        Next
        Finally
            ' Closed here; DB비동기백업 opens dmx again for the inserts.
            dmx.Close()
        End Try

    End Sub
    ''' <summary>
    ''' For each pair, builds one parameterized INSERT from the template, reads the whole source
    ''' table into memory, sets parameters by column name and inserts row by row; afterwards it zips
    ''' the file and updates the end date.
    ''' </summary>
    Private Sub DB비동기백업()

        Me.lb테이블.Text = ""
        Me.lb퍼센트.Text = ""

        ' The extra step is for the zip, which F압축생성하기 adds with pBar.Value += 1; with 3 tables
        ' Maximum is 4 and copying ends at 3 (75%).
        pBar.Maximum = dml.Count + 1
        pBar.Value = 0
        pbarSUB.Value = 0

        dmx = New OleDbConnection(dmq)
        dmx.Open()

        Dim tNewName As String
        Dim tOldName As String

        Dim i As Integer
        Dim j As Integer, tj As String
        Dim p As Integer
        Dim tTableDS As DataTable
        Dim tCom As String

        Dim cm1 As OleDbCommand
        Dim xi As OleDbDataAdapter

        Dim pos As Integer
        Dim tDBCreate As String

        For i = 0 To dml.Count - 1

            lb테이블.Text = dml(i)(0)
            tOldName = dml(i)(0)
            tNewName = dml(i)(1)

            tDBCreate = DBCreate.DBCreate1(tNewName, True)

            cm1 = dmx.CreateCommand()
            tCom = DBInsert.DBInsert1(tNewName)

            ' When the template table has a TIMESTAMP column, ",TIMESTAMP" is spliced into the
            ' column list at ",ACCOUNTYEAR" and ",?" into the values at "?,0".
            If util.drAT("TIMESTAMP", tDBCreate, False) > 0 Then
                pos = util.drAT(",ACCOUNTYEAR", tCom, False)
                tCom = util.SUBS(tCom, 1, pos) + ",TIMESTAMP" + util.SUBS(tCom, pos + 1, 10000000)
                pos = util.drAT("?,0", tCom, False)
                tCom = util.SUBS(tCom, 1, pos) + ",?" + util.SUBS(tCom, pos + 1, 10000000)
            End If

            ' The template's table name is matched in lower case and replaced by the source name.
            cm1.CommandText = util.STRT(tCom, tNewName.ToLower, tOldName)
            cm1.Parameters.Clear()
            DBParaAdd.MDBParaAdd(tNewName, cm1)
            If util.drAT("TIMESTAMP", tDBCreate, False) > 0 Then
                ' OLE DB binds ? markers by position, so TIMESTAMP is inserted at the index of the
                ' marker spliced in above.
                cm1.Parameters.Insert(util.SUBS(tCom, 1, pos).Split("?"c).Length - 1, New OleDbParameter("@TIMESTAMP", OleDbType.Double, 7, "0"))
            End If

            ' The adapter reads through the live connection string; a read failure closes dmx and
            ' abandons the run before any zip is made.
            xi = New OleDbDataAdapter("select * from " + tOldName, dms)
            Try
                tTableDS = New DataTable()
                xi.Fill(tTableDS)
            Catch ex As Exception
                dmx.Close()
                MsgBox(ex.Message + "[자료를 읽는 중 오류입니다.또는,응용프로그램이 닫혀있어야햡니다.]")
                Exit Sub
            End Try

            Me.pbarSUB.Maximum = tTableDS.Rows.Count
            Try
            For p = 0 To tTableDS.Rows.Count - 1
                For j = 0 To tTableDS.Columns.Count - 1
                    ' Captions are cut to 13 characters and matched as "@" + name; columns without
                    ' a parameter are skipped, and a parameter with no column keeps its previous
                    ' value.
                    tj = util.drLEFT(tTableDS.Columns(j).Caption, 13)
                    If cm1.Parameters.IndexOf("@" + tj) > -1 Then
                        cm1.Parameters("@" + tj).Value = tTableDS.Rows(p).Item(j)
                    End If
                Next
                cm1.ExecuteNonQuery()
                Me.dmo = p + 1
            Next
            Catch ex As Exception
                dmx.Close()
                MsgBox(ex.Message + "[" + tOldName + " 자료를 저장하는 중 오류입니다.]")
                Exit Sub
            End Try
            pBar.Value = i + 1
            ' Example: after 2 of 4 steps the label shows TRA of 50.
            lb퍼센트.Text = util.TRA((pBar.Value / pBar.Maximum) * 100, "", "", -1, -1)

        Next

        xi = Nothing
        dmx.Close()
        Me.lb테이블.Text = ""


        dox(New Object(), New EventArgs())
        Me.tmBar.Enabled = False
        Me.pbarSUB.Maximum = 100
        Me.lb테이블.Text = "ZIP 파일을 만듭니다."

        F압축생성하기()
        pBar.Value = 0
        pbarSUB.Value = 0
        Me.lb테이블.Text = ""
        Me.lb퍼센트.Text = ""

        ' Runs after the zip attempt whatever its result, still on the worker thread.
        F호스팅종료일수정()

    End Sub

#Region "각 Form 에서 시스템적인 작업을 추가함"
    ''' <summary>
    ''' First writes the database name and ID together with the selected server through ExecuteSql, then
    ''' stores dtp호스팅종료일 as 종료일 in the first matching 호스팅관리 row; a failed write, including no server
    ''' selected, stops before the update.
    ''' </summary>
    Private Sub F호스팅종료일수정()

        Dim tConn As OleDbConnection
        Dim tDA As OleDbDataAdapter
        Dim tCB As OleDbCommandBuilder
        Dim tDS As DataTable

        Try
            ExecuteSql(GetResetUserModeSql(tb호스팅DB이름.Text), CStr(GetConnectionString(cb호스팅DB서버.SelectedItem.ToString(), "", "", "")))
            ExecuteSql(GetDetachAttachSql(tb호스팅ID.Text), CStr(GetConnectionString(cb호스팅DB서버.SelectedItem.ToString(), "", "", "")))
        Catch ex As Exception
            MsgBox("시스템 INI파일에 기록중 오류가 발생하였습니다" + vbCrLf + ex.ToString)
            Exit Sub
        End Try

        tConn = New OleDbConnection(config.HostConnStr)
        Dim sSQL As String
        sSQL = ""
        If dln > 0 Then
            sSQL = "select * from 호스팅관리 where 사업자번호=" + CStr(dln)
            tDA = New OleDbDataAdapter(sSQL, tConn)
            ' The command builder derives the UPDATE from this SELECT, which requires a key column
            ' in 호스팅관리.
            tCB = New OleDbCommandBuilder(tDA)
            tDS = New DataTable()
            tDA.Fill(tDS)
            If tDS.Rows.Count > 0 Then
                With tDS.Rows(0)
                    .Item("종료일") = util.DTOC4(dtp호스팅종료일.Value, False)
                End With
                Try
                    tDA.Update(tDS)
                Catch ex2 As Exception
                    MsgBox(sSQL + "수정중 오류:" + ex2.Message)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Zips only the backup file, encrypted with the business number text, into spnetdat.spd, then
    ''' reports the ErrorCode from that action.
    ''' </summary>
    Private Sub F압축생성하기()

        dmp = False
        CdZipNET1.MinorStatusFlag = True ' ProgressEvent 에서 압축중인 자세한 화일명을 알려줌 
        CdZipNET1.MessageCallbackFlag = True
        CdZipNET1.ZipSubOptions = CDZipNET.ZIPSUBOPTION.optEncrypt  '암호적용

        CdZipNET1.EncryptFlag = True '압축화일에 암호문자를 지정
        ' The same text is needed as the password when the archive is opened.
        CdZipNET1.EncryptCode = Me.tb호스팅사업번호.Text

        '압축대상 화일 적움
        CdZipNET1.ItemList = "" + dmw + ""

        Dim tZipFile As String
        tZipFile = "spnetdat.spd"
        ' A backslash is added only when the folder lacks one: "D:\Save" becomes
        ' "D:\Save\spnetdat.spd".
        If util.drRIGHT(Me.lb파일저장경로.Text, 1) = "\" Then
            CdZipNET1.ZIPFile = Me.lb파일저장경로.Text + tZipFile
        Else
            CdZipNET1.ZIPFile = Me.lb파일저장경로.Text + "\" + tZipFile
        End If

        CdZipNET1.IncludeSysandHiddenFlag = True
        CdZipNET1.RecurseFlag = False
        CdZipNET1.NoDirectoryNamesFlag = True

        CdZipNET1.ActionDZ = CDZipNET.DZACTION.Zip
        Me.pBar.Value += 1
        lb테이블.Text = "ZIP 파일 생성"
        dox(New Object(), New EventArgs())
        Me.tmBar.Enabled = False

        If CdZipNET1.ErrorCode <> CDZipNET.ZIPRESPONSE.ERROR_NONE Then
            MsgBox("압축중 오류발생:" + CType(CdZipNET1.ErrorCode, CDZipNET.ZIPRESPONSE).ToString())
        Else
            MsgBox("생성을 마쳤습니다")
        End If

    End Sub

    ''' <summary>
    ''' Restores in reverse: unpacks the archive, updates the backup's structure, maps its tables
    ''' into dmm, rebuilds the live schema and starts dov on a thread with tmBar running.
    ''' </summary>
    Private Sub sql_MDB데이타DB서버복원()

        Dim di As New DirectoryInfo(Me.dmv)
        If di.Exists = False Then di.Create()

        If F압축풀기() = False Then Exit Sub

        If File.Exists(dmw) = False Then
            MsgBox(dmw + "[파일이 존재하지않습니다.]")
            Exit Sub
        End If

        Me.don()

        Dim i As Integer
        Dim conn As New OleDbConnection(dmq)
        conn.Open()
        Dim dt As DataTable
        Try
        dt = DBUtil.F전체테이블(conn)
        ' The table list is read again after these calls so dmm reflects the structure they leave.
        MainUt.DB구조업데이트(conn, "0")
        MainUt.YEAR_Extender(conn)
        MainUt.YEAR_미수감축(conn, False)

        dt = DBUtil.F전체테이블(conn)

        Finally
            conn.Close()
        End Try

        Dim tTableName As String
        Dim tPos As Integer
        Dim tNewName As String

        dmm = New ArrayList()

        ' Same rules as DB백업, with an empty name meaning skip; F1 names not 4 or 5 characters long
        ' are skipped.
        For i = 0 To dt.Rows.Count - 1

            tTableName = dt.Rows(i).ItemArray(2)
            tPos = util.StrASCAN(dmk, tTableName)

            tNewName = ""
            If tPos > -1 Then
                tNewName = tTableName
            ElseIf util.drLEFT(tTableName, 2) = "F1" Then
                If util.LEN(tTableName) = 4 Then
                    tNewName = "이력"
                ElseIf util.LEN(tTableName) = 5 Then
                    tNewName = "이력"
                Else
                    tNewName = "이력"
                    tNewName = ""
                End If
            ElseIf util.drLEFT(tTableName, 2) = "PP" Then
                '급여이력
                tNewName = "이력"
            ElseIf util.drLEFT(tTableName, 4) = "DATA" Then
                '이력연금
                tNewName = "이력"
            ElseIf util.drLEFT(tTableName, 2) = "K1" And util.LEN(tTableName) = 4 Then
                '구분관리
                tNewName = "환경"
            ElseIf util.drLEFT(tTableName, 3) = "TAB" Then
                '차수 수령자
                tNewName = "이력"
            End If
            If tNewName <> "" Then
                dmm.Add(New String() {tTableName, tNewName})
            End If
        Next

        dmj = ""

        Try
            dmj = "백업을 준비합니다"
            ' Live tables are dropped here before dov starts; if a statement fails, the tables
            ' already dropped stay dropped and no copy thread runs.
            F원본DB재생성()

        Catch ex As Exception
            MessageBox.Show("오류:" + ex.Message)
            Exit Sub
        End Try

        Me.dmn = New System.Threading.Thread(AddressOf dov)
        dmn.Start()

        ' tmBar ticks every 300 ms while the restore thread runs.
        tmBar.Interval = 300
        tmBar.Enabled = True


    End Sub
    ''' <summary>
    ''' Same drop-and-create pass as DB생성, applied to the live database with dmm and DBCreate1
    ''' called with False.
    ''' </summary>
    Private Sub F원본DB재생성()

        Dim conn As OleDbConnection
        conn = New OleDbConnection(dms)
        conn.Open()
        Try

        Dim dt As DataTable
        dt = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        Dim i As Integer
        Dim xa As String
        Dim comcm2 As OleDbCommand

        For i = 0 To dt.Rows.Count - 1
            xa = dt.Rows(i).ItemArray(2)

            dmi = "DROP TABLE " + xa
            dmj = dmi
            comcm2 = New OleDbCommand(dmi, conn)

            comcm2.ExecuteNonQuery()
        Next

        Dim ttable As String
        Dim tNewName As String

        For i = 0 To dmm.Count - 1

            ttable = dmm(i)(0)
            tNewName = dmm(i)(1)

            dmi = DBCreate.DBCreate1(tNewName, False)
            dmi = util.STRT(dmi, "CREATE TABLE " + tNewName, "CREATE TABLE " + ttable)

            dmi = util.STRT(dmi, ")", ")")

            dmj = dmi
            comcm2 = New OleDbCommand(dmi, conn)

            comcm2.ExecuteNonQuery()

        Next
        Finally
            conn.Close()
        End Try

    End Sub
#End Region


End Class
