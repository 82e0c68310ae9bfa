Imports LormeLia

Partial Public Class BackUpHomePage

    ''' <summary>
    ''' Only builds the designer controls. Everything that depends on configuration, such as button
    ''' visibility, the stored server choice and the auto-run timer, is set up later in the Load
    ''' handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "  FIELD 및 PROPERTY  "
    ''' <summary>
    ''' Worker thread that runs 박스별조회 for one incremental backup. A new thread replaces it on every
    ''' start, and it is aborted when the form closes or when 작업중지 is pressed.
    ''' </summary>
    Private Multi_Thread As System.Threading.Thread
    Private FORM_ID As String
    ''' <summary>
    ''' Config key under which the window geometry is stored. 폼조정 reads it and the FormClosing
    ''' handler writes it.
    ''' </summary>
    Private fn폼크기위치 As String
    ''' <summary>
    ''' Geometry string as loaded at startup, made of four fixed-width fields: height (4
    ''' characters), width (4), top (5) and left (5). The fields therefore start at offsets 1, 5, 9
    ''' and 14. On closing it is compared with the current value so that unchanged geometry is not
    ''' rewritten.
    ''' </summary>
    Private fn창크기 As String
    ''' <summary>
    ''' Used as the default when no geometry is stored. The top and left position are always taken
    ''' from this string, at offsets 9 and 14.
    ''' </summary>
    Private fn창위치 As String
    ''' <summary>
    ''' Mode flag read by getCreate_SQL, getInsert_Sql and addAddParam. False (the MDB export)
    ''' renames columns listed in mini공통필드 to SHR_ names and turns strings over 255 characters into
    ''' Memo. True (the full and incremental backups) keeps the source names and CHAR types. All
    ''' three methods must see the same value for one table, or the parameter names will not match.
    ''' </summary>
    Private bt_종료클릭 As Boolean
    ''' <summary>
    ''' Number of tables the worker has finished. Timer1 copies it into PBar1, whose Maximum is the
    ''' table count.
    ''' </summary>
    Private nActCNT As Integer
    ''' <summary>
    ''' Set by the worker when it ends, including on early exit. Timer1 polls it on the UI thread
    ''' and then resets the buttons.
    ''' </summary>
    Private bt_개행가능 As Boolean
    ''' <summary>
    ''' Second count taken when a run starts. Timer1 subtracts it from the current second count to
    ''' show elapsed time.
    ''' </summary>
    Private ActCNT As Integer
    ''' <summary>
    ''' Gate for rd홈피서버_CheckedChanged. It starts False and is held False while 폼로딩후조정 sets the
    ''' radio buttons from the database, so those programmatic changes write nothing and start no
    ''' batch file.
    ''' </summary>
    Private bt_Insert확정 As Boolean

    ''' <summary>
    ''' Tables processed by the incremental backup. The full backup also copies rows only for tables
    ''' that appear in this list.
    ''' </summary>
    Private mini백업대상 As String()
    ''' <summary>
    ''' Subset of mini백업대상 for which change text is built and written to BACKUP_LOG. Matched rows
    ''' are updated only for tables in this list.
    ''' </summary>
    Private mini증분백업대상 As String()
    ''' <summary>
    ''' Tables that the full backup drops and recreates, and that the MDB backup exports.
    ''' </summary>
    Private mini전체백업대상 As String()
    ''' <summary>
    ''' Upper-case column names that get the SHR_ prefix when bt_종료클릭 is False.
    ''' </summary>
    Private mini공통필드 As String()
#End Region

    ''' <summary>
    ''' Both radio buttons share a group, so switching either one fires this handler. It stores the
    ''' chosen authentication server in row '01' of DRDR01M0 in the local database and then starts
    ''' drwebstop.bat.
    ''' </summary>
    Private Sub rd홈피서버_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd홈피서버.CheckedChanged
        If bt_Insert확정 = False Then Exit Sub

        Dim Cmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection
        Dim StrCon As String
        Dim fn상태 As String

        fn상태 = "홈피서버"
        ' The stored value is derived only from this button's state: unchecked means MiniERP서버.
        If rd홈피서버.Checked = False Then
            fn상태 = "MiniERP서버"
        Else
            fn상태 = "홈피서버"
        End If
        StrCon = config.SMARTconnStr
        cn = New System.Data.OleDb.OleDbConnection(StrCon)
        cn.Open()
        Try
            Cmd = cn.CreateCommand
            Cmd.CommandType = CommandType.Text
            Cmd.CommandText = "Update DRDR01M0 set co_code='" & fn상태 & "'where row_id = '01'"
            Cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
        ' The batch file is started without waiting for it to finish. The update above has already
        ' run by this point.
        Process.Start("cmd.exe", "/c drwebstop.bat")
    End Sub

    ''' <summary>
    ''' Runs only when closing was not cancelled. For 백업담당 the FormClosing handler always cancels,
    ''' so this handler runs only for other users or forced closes.
    ''' </summary>
    Private Sub Form_폼닫을때(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The icon is hidden before it is disposed so that no stale icon stays in the tray.
        NotifyIcon1.Visible = False
        NotifyIcon1.Dispose()
        If Not Multi_Thread Is Nothing Then Multi_Thread.Abort()
    End Sub
    ''' <summary>
    ''' Saves the window geometry first, so it is stored even when the close is turned into a hide.
    ''' For 백업담당 every Close(), including the one from tm담당자Hide, only sends the form to the tray. A
    ''' running worker keeps running in that case.
    ''' </summary>
    Private Sub Form_폼닫으면(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim fn창크기2 As String

        fn창크기2 = ""
        ' Field order and widths must match the offsets that 폼조정 reads: height and width at 4
        ' characters, top and left at 5.
        fn창크기2 = fn창크기2 + DrStr(Me.Height, 4) ' 세로폭
        fn창크기2 = fn창크기2 + DrStr(Me.Width, 4) ' 가로폭
        fn창크기2 = fn창크기2 + DrStr(Me.Top, 5) ' 상단높이
        fn창크기2 = fn창크기2 + DrStr(Me.Left, 5) ' 좌측위치
        ' Writes only when the geometry changed since load.
        If fn창크기 <> (fn창크기2) Then CFG(Me.fn폼크기위치, fn창크기2)
        If config.xJIGWON = "백업담당" Then
            Me.Hide()
            NotifyIcon1.Visible = True
            e.Cancel = True '창닫기 취소
            Exit Sub
        End If

        If Not Multi_Thread Is Nothing Then Multi_Thread.Abort()

    End Sub

    ''' <summary>
    ''' Order matters. Cross-thread checks are turned off because 박스별조회 sets labels and ListView1
    ''' directly from its worker thread. Then the geometry is restored, the list and the last-backup
    ''' label are prepared, and the stored server choice is applied while bt_Insert확정 blocks writes.
    ''' Only after all that does auto-run start.
    ''' </summary>
    Private Sub BackUpHomePage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        config.XNotifyIcon.Add(NotifyIcon1)

        Call 폼조정()
        ' Users other than 백업담당 cannot start any backup from the buttons. 박스별조회 also exits at once
        ' for them.
        If config.xJIGWON <> "백업담당" Then
            btMDB백업.Visible = False
            btMiniERP전체백업.Visible = False
            btMiniERP증분백업.Visible = False
        End If
        Me.ListView1.View = View.Details
        Me.ListView1.CheckBoxes = False
        Me.ListView1.GridLines = True
        ' One column nearly as wide as the list holds one status line per item, since the header
        ' is hidden.
        Me.ListView1.Columns.Add("", ListView1.Width - 25, HorizontalAlignment.Left)
        bt새로고침_Click(sender, e)
        Call 폼로딩후조정()
        Me.bt_Insert확정 = True
        ' First tick comes after 5000 ms. tm자동실행_Tick then raises the interval to one hour.
        Me.tm자동실행.Enabled = True

    End Sub
    ''' <summary>
    ''' Falls back to fn창위치 when nothing is stored. The width comes from characters 5-8 of the size
    ''' string and the height from characters 1-4, while the top (9-13) and left (14-18) always come
    ''' from fn창위치.
    ''' </summary>
    Private Sub 폼조정()
        fn창크기 = util.cfgRead(fn폼크기위치, fn창위치, "")
        If fn창크기.Trim = "" Then fn창크기 = fn창위치
        F폼조정_독립(Me, CInt(DrVAL(SUBS(fn창위치, 9, 5), True)), CInt(DrVAL(SUBS(fn창위치, 14, 5), True)), _
                   CInt(DrVAL(SUBS(fn창크기, 5, 4), True)), CInt(DrVAL(SUBS(fn창크기, 1, 4), True)), False)
    End Sub
    ''' <summary>
    ''' Selects the radio button from CO_CODE in the first row of DRDR01M0. The Fill call opens and
    ''' closes the connection itself. With no rows, the designer default (홈피서버) stays checked.
    ''' Writes are blocked for the duration, so selecting a button here does not fire the update in
    ''' rd홈피서버_CheckedChanged.
    ''' </summary>
    Private Sub 폼로딩후조정()
        Me.bt_Insert확정 = False
        Dim dt종시간 As DataTable
        Dim da종시간 As OleDb.OleDbDataAdapter
        Dim cn종시간 As OleDb.OleDbConnection

        Dim Strcon As String = config.SMARTconnStr
        cn종시간 = New System.Data.OleDb.OleDbConnection(Strcon)
        Dim sql종시간 As String = "SELECT CO_CODE from DRDR01M0"
        da종시간 = New System.Data.OleDb.OleDbDataAdapter(sql종시간, cn종시간)
        dt종시간 = New DataTable
        da종시간.Fill(dt종시간)
        If dt종시간.Rows.Count > 0 Then
            If dt종시간.Rows(0)("CO_CODE") = "홈피서버" Then
                rd홈피서버.Checked = True
            Else
                rdMiniERP서버.Checked = True
            End If
        End If
        Me.bt_Insert확정 = True
    End Sub

    ''' <summary>
    ''' Exports every table in mini전체백업대상 from the host into a new Access file on the UI thread. For
    ''' each table it reads the column schema, reads the rows, runs CREATE TABLE, builds the
    ''' parameterised INSERT once and then executes it once per row.
    ''' </summary>
    Private Sub bt_mdb_백업_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMDB백업.Click
        If MsgBox("본 작업은 MDB백업 입니다", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' False selects the MDB rules: SHR_ renaming and Memo for long strings.
        Me.bt_종료클릭 = False
        btMDB백업.Enabled = False
        Dim di2 As New System.IO.DirectoryInfo(Application.StartupPath & "\MINIBACUP")
        If di2.Exists = False Then
            di2.Create()
        End If

        ' Each run writes a new file under MINIBACUP, named from the server date and the current
        ' time.
        Dim mdb백업 As String = Application.StartupPath & "\MINIBACUP\" & DTOC4(config.x서버시계, True) & "_" & TIME(True, True) & ".mdb"

        Dim mdb백업커넥션 As String = "provider=Microsoft.Jet.OLEDB.4.0; DATA SOURCE=" & mdb백업
        Dim cat As New ADOX.CatalogClass
        If System.IO.File.Exists(mdb백업) = False Then
            ' The Access file is created through ADOX only when no file with that name exists yet.
            CType(cat, ADOX._Catalog).Create(mdb백업커넥션)
        End If
        Dim cn_mdb백업 As New OleDb.OleDbConnection(mdb백업커넥션)

        Dim dt_local(Me.mini전체백업대상.Length - 1) As DataTable
        Dim 규칙필드Name As String
        Dim mssql규칙 As String = "manager."
        Dim 전체ConnStr As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
        Dim da_local As OleDb.OleDbDataAdapter
        Dim dt_전체 As DataTable
        Dim cnt_row As Integer
        Dim cmd_local백업 As OleDb.OleDbCommand
        Dim cm입력 As OleDb.OleDbCommand
        Dim sql_insert As String

        cn_mdb백업.Open()
        cmd_local백업 = cn_mdb백업.CreateCommand
        Me.Cursor = Cursors.WaitCursor

        For cnt1 As Integer = 0 To Me.mini전체백업대상.Length - 1
            SIGN(Me.mini전체백업대상(cnt1) & " 을 백업하는 중입니다" & "(" & cnt1 + 1 & "/" & Me.mini전체백업대상.Length, 1D, "백업진행", False, False, True)
            dt_local(cnt1) = New DataTable
            ' For dract02t the same manager-qualified query is issued with a table alias ag. The
            ' other tables use the plain form.
            If Me.mini전체백업대상(cnt1) = "dract02t" Then
                규칙필드Name = "select *from " & mssql규칙 & Me.mini전체백업대상(cnt1) & " ag"
            Else
                규칙필드Name = "select *from manager." & Me.mini전체백업대상(cnt1)
            End If
            da_local = New OleDb.OleDbDataAdapter(규칙필드Name, 전체ConnStr)

            ' The schema-only table supplies the names, types, MaxLength, AllowDBNull and
            ' AutoIncrement values used to build the statements. The rows go into the separate
            ' dt_전체.
            da_local.FillSchema(dt_local(cnt1), SchemaType.Source)

            dt_전체 = New DataTable
            Try
                ' A failed read is reported and leaves dt_전체 empty, so only the CREATE runs for
                ' that table.
                da_local.Fill(dt_전체)
            Catch ex As Exception
                F에러리포트(ex.Message & vbCrLf & Me.mini전체백업대상(cnt1), "", False)
            End Try

            Try
                ' A failed CREATE, for example because the table already exists, is reported, and
                ' the inserts are still attempted.
                cmd_local백업.CommandText = getCreate_SQL(Me.mini전체백업대상(cnt1), dt_local(cnt1))
                cmd_local백업.ExecuteNonQuery()
            Catch ex As Exception
                F에러리포트(ex.Message & vbCrLf & Me.mini전체백업대상(cnt1), "", False)
            End Try

            cm입력 = cn_mdb백업.CreateCommand

            ' Parameters are added to cm입력 once per table. Each row below only reassigns their
            ' values.
            sql_insert = getInsert_Sql(Me.mini전체백업대상(cnt1), dt_local(cnt1), cm입력)

            For cnt_row = 0 To dt_전체.Rows.Count - 1

                addAddParam(dt_local(cnt1), cm입력, dt_전체.Rows(cnt_row))

                cm입력.CommandText = sql_insert
                Try
                    cm입력.ExecuteNonQuery()
                Catch ex As Exception
                    F에러리포트(ex.Message & vbCrLf & Me.mini전체백업대상(cnt1), "", False)
                End Try
            Next
        Next

        cn_mdb백업.Close()
        MsgBox("백업이 완료되었습니다.")
        Me.Cursor = Cursors.Arrow
        btMDB백업.Enabled = True

    End Sub

    ''' <summary>
    ''' Fills the parameters that getInsert_Sql created on the same command. It applies the same
    ''' renaming rule, so "@" plus the column name finds the matching parameter. Values are taken by
    ''' position from rowData, so rowData must have the same column order as a_dt; both come from
    ''' the same SELECT. bt_종료클릭 must not change between the two calls.
    ''' </summary>
    Private Sub addAddParam(ByVal a_dt As DataTable, ByVal cm As OleDb.OleDbCommand, ByVal rowData As DataRow)
        Dim ColName As String = ""
        Dim Col As DataColumn

        For cnt_code = 0 To a_dt.Columns.Count - 1
            Col = a_dt.Columns(cnt_code)
            If Array.IndexOf(mini공통필드, Col.ColumnName.ToUpper) > -1 AndAlso _
                Me.bt_종료클릭 = False Then
                ColName = "SHR_" & Col.ColumnName.ToUpper
            Else
                ColName = Col.ColumnName.ToUpper
            End If

            cm.Parameters("@" & ColName).Value = rowData(cnt_code)

            Col = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Builds a positional INSERT and adds one typed parameter per column, in column order. OleDb
    ''' binds "?" markers by order, so that order is what matters. Byte[] maps to
    ''' VarChar(MaxLength), Boolean to Integer, Decimal to Decimal(17,4), DateTime to Date and
    ''' UNKNOWN to Binary. Any other type shows a message box and adds no parameter. Example: table
    ''' T with WRK_DT (DateTime) and AMT (Decimal) gives "insert into T (WRK_DT,AMT) values ( ?,?)".
    ''' </summary>
    Private Function getInsert_Sql(ByVal tbNm As String, ByVal dt As DataTable, ByVal cm As OleDb.OleDbCommand) As String
        Dim cnt_code As Integer
        Dim sql As String
        Dim params As String
        Dim ColName As String
        Dim Col As DataColumn
        Dim DataType As String

        sql = "insert into " & tbNm & " ("
        params = ""
        ColName = ""

        For cnt_code = 0 To dt.Columns.Count - 1
            Col = dt.Columns(cnt_code)
            If Array.IndexOf(mini공통필드, Col.ColumnName.ToUpper) > -1 AndAlso _
                Me.bt_종료클릭 = False Then
                ColName = "SHR_" & Col.ColumnName.ToUpper
            Else
                ColName = Col.ColumnName.ToUpper
            End If
            sql += ColName + ","
            params += "?,"
            ' Strips "System." and upper-cases the type name, so System.DateTime becomes DATETIME
            ' for the comparisons below.
            DataType = STRT(Col.DataType.ToString, "System.", "").ToUpper

            If DataType = "Byte[]".ToUpper Then
                cm.Parameters.Add("@" & ColName, System.Data.OleDb.OleDbType.VarChar, Col.MaxLength)
            ElseIf DataType = "String".ToUpper Then
                cm.Parameters.Add("@" & ColName, System.Data.OleDb.OleDbType.VarWChar, Col.MaxLength)
            ElseIf DataType = "Boolean".ToUpper OrElse DataType = "Int32".ToUpper Then
                cm.Parameters.Add("@" & ColName, System.Data.OleDb.OleDbType.Integer, 4, 0)
            ElseIf DataType = "Decimal".ToUpper Then
                cm.Parameters.Add("@" & ColName, System.Data.OleDb.OleDbType.[Decimal], 17, 4)
            ElseIf DataType = "DateTime".ToUpper Then
                cm.Parameters.Add("@" & ColName, System.Data.OleDb.OleDbType.[Date], 0)
            ElseIf DataType = "UNKNOWN".ToUpper Then
                cm.Parameters.Add("@" & ColName, System.Data.OleDb.OleDbType.[Binary], 0)
            Else
                MsgBox(String.Format("{0}의 컬럼 DataType({1})", tbNm, STRT(Col.DataType.ToString, "System.", "")))
            End If
            Col = Nothing
        Next

        sql = SUBS(sql, 1, sql.Length - 1) + ") values ( "
        params = SUBS(params, 1, params.Length - 1) + ")"
        Return sql + params
    End Function

    ''' <summary>
    ''' Builds a CREATE TABLE statement from the schema columns, using the same renaming rule as
    ''' getInsert_Sql so that the inserted column names exist.
    ''' </summary>
    Private Function getCreate_SQL(ByVal tableName As String, ByVal dt As DataTable) As String
        Dim cnt_code As Integer
        Dim sql As String
        Dim ColName As String
        Dim Col As DataColumn
        Dim DataType As String

        sql = "CREATE TABLE " & tableName & " ("
        ColName = ""
        For cnt_code = 0 To dt.Columns.Count - 1
            Col = dt.Columns(cnt_code)
            If Array.IndexOf(mini공통필드, Col.ColumnName.ToUpper) > -1 AndAlso _
                Me.bt_종료클릭 = False Then
                ColName = "SHR_" & Col.ColumnName.ToUpper
            Else
                ColName = Col.ColumnName.ToUpper
            End If

            sql += ColName + " "

            ' An auto-increment column becomes a COUNTER primary key. It jumps to cnEnd and skips
            ' the nullability suffix.
            If Col.AutoIncrement = True Then
                sql += " COUNTER CONSTRAINT PK PRIMARY KEY,"
                GoTo cnEnd
            End If

            DataType = STRT(Col.DataType.ToString, "System.", "").ToUpper
            If DataType = "String".ToUpper Then
                ' Strings longer than 255 characters become Memo only in MDB mode. In the full
                ' backup they keep CHAR with their source MaxLength.
                If Col.MaxLength > 255 AndAlso _
                    Me.bt_종료클릭 = False Then
                    sql += "Memo"
                    GoTo ColNext
                End If
                sql += "CHAR(" & Col.MaxLength & ")"
                GoTo ColNext
            ElseIf DataType = "Boolean".ToUpper OrElse DataType = "Int32".ToUpper Then
                sql += "INT"
                GoTo ColNext
            ElseIf DataType = "Decimal".ToUpper Then
                sql += "DECIMAL"
            ElseIf DataType = "DateTime".ToUpper Then
                sql += "DATETIME"
            ElseIf DataType = "UNKNOWN".ToUpper Then
                sql += "memo"
            Else
                MsgBox(Col.DataType.ToString, MsgBoxStyle.Critical, "테이블: " & tableName)
            End If

ColNext:
            If Col.AllowDBNull = False Then
                sql += " NOT NULL,"
            Else
                sql += ","
            End If
cnEnd:
            Col = Nothing
        Next
        sql = SUBS(sql, 1, sql.Length - 1) + ")"
        Return sql
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    ''' <summary>
    ''' Shows the last-backup text stored under MiniERP백업시간, which 박스별조회 writes at the end of each
    ''' run, and repeats it as the tray tooltip.
    ''' </summary>
    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        lb최근백업.Text = "최근백업:" & Initial.svRead("MiniERP백업시간", False)
        NotifyIcon1.Text = lb최근백업.Text()

    End Sub

    ''' <summary>
    ''' Runs every 300 ms while a backup is active. It mirrors nActCNT into the bar and shows the
    ''' elapsed time. Once the worker raises bt_개행가능, it resets the UI on this thread, which also
    ''' stops this timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar_Count()
        Dim TimeText As Integer
        ' Example: ActCNT 36000 and a current second count of 36125 give 125, which is formatted
        ' for lbTIME. Zero or negative values leave the label unchanged.
        TimeText = (ToSECOND((Now)) - ActCNT)
        If TimeText > 0 Then
            lbTIME.Text = ToTIME(TimeText, False)
        End If

        If bt_개행가능 Then BT증분백업제어(False)
    End Sub
    ''' <summary>
    ''' Skips the update when Maximum is not positive or nActCNT exceeds it, because
    ''' ProgressBar.Value rejects values above Maximum. Example: Maximum 12 and nActCNT 3 give 25%.
    ''' </summary>
    Private Sub ProgressBar_Count()
        If Me.PBar1.Maximum <= 0 Or Me.nActCNT > Me.PBar1.Maximum Then Exit Sub
        PBar1.Value = Me.nActCNT
        lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"

    End Sub

    ''' <summary>
    ''' Switches the form between its running and idle states. bt종료's text doubles as the state that
    ''' bt종료_Click checks. Both directions clear bt_개행가능 so Timer1 does not repeat the reset, and
    ''' both zero the progress.
    ''' </summary>
    Private Sub BT증분백업제어(ByVal 실행중 As Boolean)
        GC.Collect()
        Me.bt_개행가능 = False
        Timer1.Enabled = 실행중
        btMiniERP증분백업.Enabled = Not 실행중
        bt새로고침.Enabled = Not 실행중
        gb인증서버전환.Enabled = Not 실행중
        If 실행중 Then
            ActCNT = CInt(ToSECOND(Now))
            bt종료.Text = "작업중지"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "반복종료"
        End If
        nActCNT = 0
        ProgressBar_Count()
    End Sub

    ''' <summary>
    ''' Rebuilds the local copy of every table in mini전체백업대상 on the UI thread. For each table it
    ''' reads the host schema (and the host rows only for tables also in mini백업대상), drops the local
    ''' table, recreates it from the schema and copies the rows. Failures are reported per step, and
    ''' the loop moves on.
    ''' </summary>
    Private Sub btMiniERP전체백업_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMiniERP전체백업.Click
        If MsgBox("본 작업은 MiniERP전체백업 입니다", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' True keeps the source column names and CHAR types, which the inserts below rely on.
        Me.bt_종료클릭 = True
        btMiniERP전체백업.Enabled = False
        Dim cn전체백업 As System.Data.OleDb.OleDbConnection
        Dim cm전체백업 As OleDb.OleDbCommand

        cn전체백업 = New OleDb.OleDbConnection(config.SMARTconnStr)
        Dim 규칙필드Name As String
        Dim dt_전체(Me.mini전체백업대상.Length - 1) As DataTable
        Dim da_전체 As OleDb.OleDbDataAdapter

        Dim 전체ConnStr As New OleDb.OleDbConnection(config.HostConnStr)
        Dim dt_local As DataTable
        Dim boTrue As Boolean
        cn전체백업.Open()
        cm전체백업 = cn전체백업.CreateCommand
        Me.Cursor = Cursors.WaitCursor
        lb메시지.Text = "사전조사중입니다"
        For tbCnt As Integer = 0 To Me.mini전체백업대상.Length - 1
            boTrue = False
            lb메시지.Text = Me.mini전체백업대상(tbCnt) & " 정보를 로딩중입니다" & "(" & tbCnt + 1 & "/" & Me.mini전체백업대상.Length
            ' The work runs on the UI thread, so DoEvents lets the status label repaint between
            ' tables.
            Application.DoEvents()
            전체ConnStr.Open()

            규칙필드Name = "select *from manager." & Me.mini전체백업대상(tbCnt)
            da_전체 = New OleDb.OleDbDataAdapter(규칙필드Name, 전체ConnStr)

            dt_전체(tbCnt) = New DataTable
            dt_local = New DataTable

            Try
                F에러리포트("SQL 사전조사 " & Me.mini전체백업대상(tbCnt), "", False)
                da_전체.FillSchema(dt_전체(tbCnt), SchemaType.Source)
            Catch ex As Exception
                F에러리포트(ex.Message & vbCrLf & Me.mini전체백업대상(tbCnt), "", False)
            End Try

            ' Tables outside mini백업대상 are recreated empty.
            If Array.IndexOf(mini백업대상, mini전체백업대상(tbCnt)) > -1 Then
                Try
                    da_전체.Fill(dt_local)
                Catch ex As Exception
                    F에러리포트(ex.Message & vbCrLf & mini전체백업대상(tbCnt), "", False)
                End Try
            End If
            전체ConnStr.Close()

            Try
                F에러리포트("전체백업 드랍 " & Me.mini전체백업대상(tbCnt), "", False)
                ' A failed drop, for example when the table does not exist yet, is reported and
                ' ignored.
                cm전체백업.CommandText = "drop table " & Me.mini전체백업대상(tbCnt)
                cm전체백업.ExecuteNonQuery()

            Catch ex As Exception
                F에러리포트(ex.Message & vbCrLf & Me.mini전체백업대상(tbCnt), "", False)
            End Try


            Try
                cm전체백업.CommandText = getCreate_SQL(Me.mini전체백업대상(tbCnt), dt_전체(tbCnt))
                cm전체백업.ExecuteNonQuery()
                If drAT("drop table ", cm전체백업.CommandText, False) > 0 Then boTrue = True
            Catch ex As Exception
                F에러리포트(ex.Message & vbCrLf & Me.mini전체백업대상(tbCnt), "", False)
            End Try

            If Array.IndexOf(mini백업대상, mini전체백업대상(tbCnt)) > -1 Then
                If boTrue = True Then
                    ' A fresh command is used for each statement. This gives getInsert_Sql an
                    ' empty parameter collection for every table, so parameters never pile up
                    ' across tables.
                    cm전체백업 = cn전체백업.CreateCommand
                    cm전체백업.CommandType = CommandType.Text
                    cm전체백업.CommandText = "SET IDENTITY_INSERT " & Me.mini전체백업대상(tbCnt) & " ON"
                    cm전체백업.ExecuteNonQuery()
                    boTrue = True
                End If

                cm전체백업 = cn전체백업.CreateCommand
                Dim sql_조건 As String
                sql_조건 = getInsert_Sql(Me.mini전체백업대상(tbCnt), dt_전체(tbCnt), cm전체백업)

                For cnt_row = 0 To dt_local.Rows.Count - 1
                    addAddParam(dt_전체(tbCnt), cm전체백업, dt_local.Rows(cnt_row))
                    cm전체백업.CommandText = sql_조건
                    Try
                        cm전체백업.ExecuteNonQuery()
                    Catch ex As Exception
                        F에러리포트(ex.Message & vbCrLf & Me.mini전체백업대상(tbCnt), "", False)
                    End Try
                Next
                If boTrue = True Then

                    cm전체백업 = cn전체백업.CreateCommand
                    cm전체백업.CommandText = "SET IDENTITY_INSERT " & Me.mini전체백업대상(tbCnt) & " OFF"
                    cm전체백업.ExecuteNonQuery()
                End If
            End If
        Next

        cn전체백업.Close()
        lb메시지.Text = "완료"
        Me.Cursor = Cursors.Arrow
        btMiniERP전체백업.Enabled = True

    End Sub

    ''' <summary>
    ''' Puts the UI in its running state first, then starts the worker. The worker reports its end
    ''' only through bt_개행가능.
    ''' </summary>
    Private Sub btMiniERP증분백업_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMiniERP증분백업.Click
        Call BT증분백업제어(True)
        Cursor = Cursors.WaitCursor
        Multi_Thread = New System.Threading.Thread(AddressOf Me.박스별조회)
        Multi_Thread.Start()

    End Sub

    ''' <summary>
    ''' Worker for the incremental backup. For each table in mini백업대상 it reads recent host rows,
    ''' loads the local rows from the smallest host CMP_CD upward and inserts any host rows missing
    ''' locally. It then compares matched rows column by column and writes the differences back
    ''' through a CommandBuilder. For tables in mini증분백업대상 it also writes BACKUP_LOG entries.
    ''' Finally it stores the backup time and raises bt_개행가능.
    ''' </summary>
    Private Sub 박스별조회()
        Dim 로그건수, 삽입합계, 수정합계 As Integer

        ' Stops at once for users other than 백업담당, or when the local and host connection strings
        ' are equal, since the run would then compare a database with itself. The flag is still
        ' raised so Timer1 restores the buttons.
        If config.xJIGWON <> "백업담당" OrElse config.SMARTconnStr = config.HostConnStr Then
            bt_개행가능 = True
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        btMiniERP증분백업.Enabled = False

        Dim da As OleDb.OleDbDataAdapter
        Dim 변경로그 As String
        Dim Insert임시시작 As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim cn백업 As System.Data.OleDb.OleDbConnection
        Dim str주요Data As String = ""
        Dim cm As System.Data.OleDb.OleDbCommandBuilder
        Dim 테이블삽입건수, cnt_col As Integer
        Dim WORK_NO, Strcon As String
        Dim PK_rowCnt As Integer
        Dim 변경된테이블 As String = ""

        ' True keeps source column names, so parameter names and local columns line up.
        bt_종료클릭 = True
        PBar1.Maximum = Me.mini백업대상.Length
        nActCNT = 0

        Strcon = config.SMARTconnStr
        cn백업 = New System.Data.OleDb.OleDbConnection(Strcon)
        Dim str_Change As String
        Dim dt_update, dt, dt_local As DataTable
        Dim 전체ConnStr As New System.Data.OleDb.OleDbConnection(config.HostConnStr)

        lb메시지.Text = "증분백업을 시작합니다"
        lb처리량.Text = ""
        ListView1.Items.Clear()

        Try
        For cnt_field As Integer = 0 To Me.mini백업대상.Length - 1
            Dim 상태, 상태후 As String
            Dim cnt_row As Integer
            Dim 변경여부 As Boolean
            Dim row_cnt, 변경전수량, 변경후수량, aFWORK_seq As Integer
            Dim sql조회, sql_insert, 비고 As String
            Dim bo수정건 As Boolean
            Dim 작업시작 As Integer
            Dim bo행수정 As Boolean
            Dim ts As String
            Dim 경과초 As Integer
            Dim 상태임시 As String

            작업시작 = CInt(ToSECOND(Now))
            lb메시지.Text = Me.mini백업대상(cnt_field) & " 조회중 입니다" & "(" & cnt_field + 1 & "/" & Me.mini백업대상.Length
            ' Chooses how much of each host table to read. kszv96t0 and ksfo03t0 use a rolling
            ' window of the last 15 and 7 days. Several tables match a single date, three are read
            ' whole, and any unlisted table is read whole.
            Select Case Me.mini백업대상(cnt_field).ToLower
                Case "kszv96t0"
                    sql조회 = "select *from " & mini백업대상(cnt_field) & " where 서버일자>='" & DTOC(Now.AddDays(-15), False, 0) & "'"

                Case "dract02t", "dral02t0"
                    sql조회 = "select *from " & mini백업대상(cnt_field) & " where 변경일자='" & DTOC4(Now.AddMonths(-1), False) & "'"

                Case "hish01t9"
                    sql조회 = "select *from " & mini백업대상(cnt_field) & " where 변경일자='" & DTOC(Now.AddMonths(-3), False, 0) & "'"

                Case "hish03t9"
                    sql조회 = "select *from " & mini백업대상(cnt_field) & " where CMP_CD='" & DTOC(Now.AddMonths(-3), False, 0) & "1'"
                Case "kssv11t0"
                    sql조회 = "select *From  " & mini백업대상(cnt_field)

                Case "ksst14t0"
                    sql조회 = "select *From  " & mini백업대상(cnt_field)

                Case "kszv47t0"
                    sql조회 = "select *from " & mini백업대상(cnt_field) & " where 갱신일자='" & DTOC4(Now.AddYears(-1), False) & "'"
                Case "kszv15t0"
                    sql조회 = "select *From  " & mini백업대상(cnt_field)

                Case "ksfo03t0"
                    sql조회 = "select *from " & mini백업대상(cnt_field) & " where 변경일자>='" & DTOC4(Now.AddDays(-7), False) & "'"
                Case Else
                    sql조회 = "select *From  " & mini백업대상(cnt_field)
            End Select

            Try
                da = New OleDb.OleDbDataAdapter(sql조회, 전체ConnStr)
                dt = New DataTable
                da.FillSchema(dt, SchemaType.Source)
                dt_local = New DataTable

                da.Fill(dt_local)
                ' Sorting by CMP_CD puts the smallest key first. Example: host rows with CMP_CD
                ' 5012 to 5100 make the local query load rows with CMP_CD of 5012 or more. An
                ' empty host result leaves 0, so the whole local table is loaded.
                dt_local.DefaultView.Sort = "CMP_CD"
                Insert임시시작 = 0
                If dt_local.DefaultView.Count > 0 Then
                    Insert임시시작 = CInt(dt_local.DefaultView(0)("CMP_CD"))
                End If
                lb메시지.Text = Me.mini백업대상(cnt_field) & " 결과: " & dt_local.Rows.Count & "건" & vbCrLf & "(" & cnt_field + 1 & "/" & Me.mini백업대상.Length

                ' The three tables read whole from the host are also loaded whole locally.
                Select Case Me.mini백업대상(cnt_field).ToLower
                    Case "kssv11t0", "ksst14t0", "kszv15t0"
                        sql조회 = "select *From  " & mini백업대상(cnt_field)
                    Case Else
                        sql조회 = "select *from " & mini백업대상(cnt_field) & " where CMP_CD>=" & Insert임시시작
                End Select

                cn백업.Open()
                cmd = cn백업.CreateCommand
                cmd.CommandType = CommandType.Text

                ' This adapter reads the local table, and the CommandBuilder supplies the UPDATE
                ' that da.Update uses later. It replaces the host adapter held in da.
                da = New OleDb.OleDbDataAdapter(sql조회, cn백업)
                cm = New OleDb.OleDbCommandBuilder(da)
                dt_update = New DataTable
                da.Fill(dt_update)
                ' DefaultView.Find searches the sort key, so this sort is what lets the lookups
                ' below match on CMP_CD. Find returns -1 when there is no match.
                dt_update.DefaultView.Sort = "CMP_CD"

                lb메시지.Text = Me.mini백업대상(cnt_field) & " " & dt_local.Rows.Count & "건" & " 중 " & dt_update.Rows.Count & _
                    " 건에서 변경건 확인중입니다" & vbCrLf & "(" & cnt_field + 1 & "/" & Me.mini백업대상.Length
                ' Lets the inserts supply explicit CMP_CD values. It is switched off again after
                ' the insert loop.
                cmd.CommandText = "SET IDENTITY_INSERT " & Me.mini백업대상(cnt_field) & " ON"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                F에러리포트(ex.Message & " 조회 중 에러발생", "증분백업", False)
                Exit For
            End Try

            '*Insert 
            sql_insert = getInsert_Sql(Me.mini백업대상(cnt_field), dt, cmd)
            테이블삽입건수 = 0
            PK_rowCnt = 0
            For cnt_row = 0 To dt_local.Rows.Count - 1
                Dim row As DataRow = dt_local.Rows(cnt_row)
                ' -1 means the host row has no local counterpart, so it is inserted.
                row_cnt = dt_update.DefaultView.Find(row("CMP_CD"))

                If row_cnt = -1 Then
                    str주요Data = Me.mini백업대상(cnt_field)
                    테이블삽입건수 = 테이블삽입건수 + 1
                    삽입합계 = 삽입합계 + 1
                    addAddParam(dt, cmd, dt_local.Rows(cnt_row))
                    Try
                        cmd.CommandText = sql_insert
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ListView1.Items.Add(ex.Message & ":" & Me.mini백업대상(cnt_field))
                        ListView1.EnsureVisible(ListView1.Items.Count - 1)
                        F에러리포트(ex.Message & ":" & Me.mini백업대상(cnt_field), "insert에러", False)
                    End Try

                    ' Change text is built only for tables in mini증분백업대상.
                    If Array.IndexOf(mini증분백업대상, Me.mini백업대상(cnt_field)) > -1 Then
                        변경로그 = ""
                        For cnt_col = 0 To dt_local.Columns.Count - 1
                            Select Case dt.Columns(cnt_col).ColumnName.ToUpper
                                ' Key and flag columns are left out of the log text.
                                Case "CMP_CD", "GIO_RCV_DATE", "WRK_DT", "WRK_NO", "USR_DCTN_FG", "TRANS_PT_FG", _
                                    "WORK_PT_FG", "CMP_IN_FG", "CMP_BK_FG", "WORK_FG", "CH_SAUP_FG", "SEQ_WRK_FG"

                                ' WRK_FG is logged through the 1-based config.aFWORK table.
                                ' Example: 3 is written as aFWORK(2). Values outside 1 to the
                                ' table length are omitted.
                                Case "WRK_FG"
                                    aFWORK_seq = Convert.ToInt32(NullToNum(row(cnt_col)))
                                    If aFWORK_seq >= 1 And aFWORK_seq <= config.aFWORK.Length Then
                                        변경로그 = 변경로그 & dt.Columns(cnt_col).ColumnName & "=" & config.aFWORK(aFWORK_seq - 1).Trim & " "
                                    End If
                                Case Else
                                    Select Case dt.Columns(cnt_col).DataType.ToString.ToUpper
                                        Case "System.String".ToUpper
                                            If NullToStr(row(cnt_col)).Trim.Length > 0 Then
                                                변경로그 = 변경로그 & (dt.Columns(cnt_col).ColumnName & "=" & row(cnt_col) & " ")
                                            End If
                                        ' Numeric columns equal to zero are skipped entirely by
                                        ' moving to the next column.
                                        Case "System.Int16".ToUpper, "System.Int32".ToUpper, "System.Decimal".ToUpper
                                            If NullToNum(row(cnt_col)) = 0 Then Continue For
                                            변경로그 = 변경로그 & (dt.Columns(cnt_col).ColumnName & "=" & row(cnt_col) & " ")
                                        Case Else
                                            변경로그 = 변경로그 & (dt.Columns(cnt_col).ColumnName & "=" & row(cnt_col) & " ")
                                    End Select
                            End Select
                        Next

                        If 변경로그 <> "" Then
                            로그건수 = 로그건수 + 1
                            ' Each table group supplies the work number, status and remark columns
                            ' that fill the log row. Unlisted tables log empty values.
                            Select Case Me.mini백업대상(cnt_field).ToLower
                                Case "kszv96t0"
                                    WORK_NO = CStr(row("WRK_NO"))
                                    상태 = CStr(row("WRK_FG"))
                                    비고 = NullToStr(row("REMARK"))
                                Case "dract02t", "dral02t0", "hish01t9", "hish03t9", "kszv47t0"
                                    WORK_NO = CStr(row("WRK_NO"))
                                    상태 = CStr(row("WRK_FG"))
                                    비고 = NullToStr(row("REMARK"))
                                Case "ksfo03t0"
                                    WORK_NO = CStr(row("WRK_NO"))
                                    상태 = ""
                                    비고 = NullToStr(row("REMARK"))
                                Case Else
                                    WORK_NO = ""
                                    상태 = ""
                                    비고 = ""
                            End Select
                            ' The positional markers take the values in the order passed to
                            ' 변경로그저장.
                            Try
                                변경로그저장(cn백업, "insert into BACKUP_LOG (TB_NAME, LOG_TIME, CMP_CD, WORK_NO, STATUS_BEFORE, LOG_TEXT, REMARK) values (?, ?, ?, ?, ?, ?, ?)", _
                                    Me.mini백업대상(cnt_field), Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss"), row("CMP_CD"), WORK_NO, 상태, 변경로그, 비고)
                            Catch ex As Exception
                                F에러리포트(ex.Message & " 로그저장에러", "증분백업", False)
                                ' A log failure leaves the row loop for this table only.
                                ' IDENTITY_INSERT is still switched off below.
                                Exit For
                            End Try
                        End If
                    End If
                End If
                row = Nothing
            Next

            Try
                ' Failing to switch IDENTITY_INSERT off ends the whole run.
                cmd.CommandText = "SET IDENTITY_INSERT " & Me.mini백업대상(cnt_field) & " OFF"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                F에러리포트(ex.Message & " 조회 중 에러발생", "증분백업", False)
                Exit For
            End Try

            '************************************************************
            '   <   수정 건 수 >
            '************************************************************
            변경여부 = False
            bo수정건 = False
            bo행수정 = False
            ' Second pass over the sorted host rows: rows found locally are compared and changed
            ' in place in dt_update.
            For cnt_row = 0 To dt_local.DefaultView.Count - 1

                Dim rowView As DataRowView = dt_local.DefaultView(cnt_row)
                변경로그 = ""
                row_cnt = dt_update.DefaultView.Find(rowView("CMP_CD"))

                If row_cnt > -1 Then
                    bo행수정 = False

                    ' Columns are compared by position through both views. This relies on the
                    ' local table having the same column order as the host.
                    For cnt_col = 0 To dt_local.Columns.Count - 1
                        If dt.Columns(cnt_col).ColumnName.ToUpper <> "CPM_CD" Then
                            bo수정건 = False
                            ' A host value over a local null counts as a change. A host null never
                            ' does, and byte arrays are never compared. Everything else is
                            ' compared by value.
                            If IsDBNull(rowView(cnt_col)) = False _
                            AndAlso IsDBNull(dt_update.DefaultView(row_cnt)(cnt_col)) Then
                                bo수정건 = True
                            ElseIf IsDBNull(rowView(cnt_col)) Then
                                bo수정건 = False
                            ElseIf STRT(dt.Columns(cnt_col).DataType.ToString, "System.", "").ToUpper = "Byte[]".ToUpper Then
                                bo수정건 = False
                            ElseIf rowView(cnt_col) <> dt_update.DefaultView(row_cnt)(cnt_col) Then
                                bo수정건 = True
                            End If

                            ' dt_update is only changed inside this branch, so matched rows are
                            ' updated only for tables in mini증분백업대상.
                            If bo수정건 AndAlso Array.IndexOf(mini증분백업대상, Me.mini백업대상(cnt_field)) > -1 Then
                                '변경건 로그저장
                                Select Case dt.Columns(cnt_col).ColumnName.ToLower
                                    ' These columns are neither logged nor copied.
                                    Case "gio_rcv_date", "wrk_dt", "wrk_no", "usr_dctn_fg", "trans_pt_fg", "work_pt_fg", "cmp_in_fg", "cmp_bk_fg", _
                                        "work_fg", "ch_saup_fg", "seq_wrk_fg", "ord_area_fg", "auto_img_fg", "lin_proc_fg", "all_shift"

                                    Case "wrk_fg"
                                        aFWORK_seq = Convert.ToInt32(NullToNum(rowView(cnt_col)))
                                        If aFWORK_seq >= 1 And aFWORK_seq <= config.aFWORK.Length Then
                                            변경로그 = 변경로그 & (dt.Columns(cnt_col).ColumnName & "변경전(A) " & dt_update.DefaultView(row_cnt)(cnt_col) & "→ 변경후(B) " & config.aFWORK(aFWORK_seq - 1).Trim & " ")
                                        Else
                                            변경로그 = 변경로그 & (dt.Columns(cnt_col).ColumnName & "변경전(A) " & dt_update.DefaultView(row_cnt)(cnt_col) & "→ 변경후(B) " & rowView(cnt_col) & " ")
                                        End If
                                        bo행수정 = True
                                        dt_update.DefaultView(row_cnt)(cnt_col) = rowView(cnt_col)
                                    ' Quantity changes log the before value, the after value and
                                    ' the difference. Example: 10 then 12 logs an increase of 2.
                                    Case "qty", "box_qty"
                                        변경전수량 = Convert.ToInt32(NullToNum(dt_update.DefaultView(row_cnt)(cnt_col)))
                                        변경후수량 = Convert.ToInt32(NullToNum(rowView(cnt_col)))
                                        변경로그 = 변경로그 & dt.Columns(cnt_col).ColumnName & "변경전(A) " & 변경전수량 & "→ 변경후(B) " & 변경후수량 & " 증감 " & (변경후수량 - 변경전수량) & " "
                                        bo행수정 = True
                                        dt_update.DefaultView(row_cnt)(cnt_col) = rowView(cnt_col)
                                    ' Price and amount are copied only when the host value is not
                                    ' above the local one. Example: local 1200 and host 1000 is
                                    ' copied, while host 1300 is left as it is.
                                    Case "price", "amt"
                                        If NullToNum(dt_update.DefaultView(row_cnt)(cnt_col)) >= NullToNum(rowView(cnt_col)) Then
                                            bo행수정 = True
                                            변경로그 = 변경로그 & (dt.Columns(cnt_col).ColumnName & "변경전(A) " & dt_update.DefaultView(row_cnt)(cnt_col) & "→ 변경후(B) " & rowView(cnt_col) & " ")
                                            dt_update.DefaultView(row_cnt)(cnt_col) = rowView(cnt_col)
                                        End If
                                    Case Else
                                        변경로그 = 변경로그 & (dt.Columns(cnt_col).ColumnName & "변경전(A) " & dt_update.DefaultView(row_cnt)(cnt_col) & "→ 변경후(B) " & rowView(cnt_col) & " ")
                                        bo행수정 = True
                                        dt_update.DefaultView(row_cnt)(cnt_col) = rowView(cnt_col)
                                End Select
                            End If
                        End If
                    Next

                    ' A row counts once as updated, however many of its columns changed.
                    If bo행수정 Then
                        변경된테이블 = Me.mini백업대상(cnt_field)
                        PK_rowCnt = PK_rowCnt + 1
                        수정합계 = 수정합계 + 1
                        변경여부 = True
                    End If
                End If

                ' row_cnt still holds this row's match. For kszv96t0 and the second table group
                ' the host WRK_FG is copied into dt_update here.
                If Array.IndexOf(mini증분백업대상, Me.mini백업대상(cnt_field)) > -1 AndAlso 변경로그 <> "" Then
                    로그건수 = 로그건수 + 1
                    Select Case Me.mini백업대상(cnt_field).ToLower
                        Case "kszv96t0"
                            WORK_NO = CStr(rowView("WRK_NO"))
                            상태 = CStr(rowView("WRK_FG"))
                            비고 = NullToStr(rowView("REMARK"))
                            상태후 = NullToStr(dt_update.DefaultView(row_cnt).Row("WRK_FG", DataRowVersion.Original))
                            dt_update.DefaultView(row_cnt)("WRK_FG") = rowView("WRK_FG")
                        Case "dract02t", "dral02t0", "hish01t9", "hish03t9", "kszv47t0"
                            WORK_NO = CStr(rowView("WRK_NO"))
                            상태 = CStr(rowView("WRK_FG"))
                            비고 = NullToStr(rowView("REMARK"))
                            상태후 = NullToStr(dt_update.DefaultView(row_cnt).Row("WRK_FG", DataRowVersion.Original))
                            dt_update.DefaultView(row_cnt)("WRK_FG") = rowView("WRK_FG")
                        Case "ksfo03t0"
                            WORK_NO = CStr(rowView("WRK_NO"))
                            상태 = ""
                            비고 = NullToStr(rowView("REMARK"))
                            상태후 = ""
                        Case Else
                            WORK_NO = ""
                            상태 = ""
                            비고 = ""
                            상태후 = ""
                    End Select
                    ' When the two status values are equal, STATUS_AFTER is left empty. Otherwise
                    ' they are swapped, so STATUS_BEFORE holds the value read from dt_update and
                    ' STATUS_AFTER holds the host value.
                    If 상태 = 상태후 Then
                        상태후 = ""
                    Else
                        상태임시 = 상태
                        상태 = 상태후
                        상태후 = 상태임시
                    End If
                    Try
                        변경로그저장(cn백업, "insert into BACKUP_LOG (TB_NAME, LOG_TIME, CMP_CD, WORK_NO, STATUS_BEFORE, STATUS_AFTER, LOG_TEXT, REMARK) values (?, ?, ?, ?, ?, ?, ?, ?)", _
                            Me.mini백업대상(cnt_field), Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss"), rowView("CMP_CD"), WORK_NO, 상태, 상태후, drLEFT(변경로그, 4000), 비고)
                    Catch ex As Exception
                        F에러리포트(ex.Message & " 로그저장에러", "증분백업", False)
                        Exit For
                    End Try
                End If
                rowView = Nothing
            Next

            ' Writes back only when at least one row changed. A failed update is listed and
            ' reported, and the next table still runs.
            If 변경여부 Then
                lb메시지.Text = Me.mini백업대상(cnt_field) & " " & dt_local.Rows.Count & "건 중 " & dt_update.Rows.Count & _
                    "건 변경 저장중입니다" & vbCrLf & "(" & cnt_field + 1 & "/" & Me.mini백업대상.Length & ")"
                Try
                    da.Update(dt_update)
                Catch ex As Exception
                    ListView1.Items.Add(ex.Message & ":" & Me.mini백업대상(cnt_field))
                    ListView1.EnsureVisible(ListView1.Items.Count - 1)
                    F에러리포트(ex.Message & ":" & Me.mini백업대상(cnt_field), "update에러", False)
                End Try
            End If

            ' The local connection is closed per table and reopened at the start of the next one.
            cn백업.Close()
            lb처리량.Text = "삽입 처리건수: " & 삽입합계 & "건" & vbCrLf & "업데이트 처리 건수: " & 수정합계
            경과초 = CInt(ToSECOND(Now) - 작업시작)
            ts = ""

            If 경과초 > 0 Then
                ts = ToTIME(경과초, False)
            End If

            ' The summary line always shows the name, host row count and local row count. Nonzero
            ' insert and update counts follow, then the time. Example: 120 host rows, 130 local, 3
            ' inserted and 2 updated give five tab-separated numbers plus the time. With only one
            ' of the two counts, that number alone does not show which kind it is.
            If 테이블삽입건수 > 0 AndAlso PK_rowCnt > 0 Then
                str_Change = mini백업대상(cnt_field) & vbTab & _
               dt_local.Rows.Count & vbTab & _
               dt_update.Rows.Count & vbTab & _
               테이블삽입건수 & vbTab & _
              PK_rowCnt & vbTab & _
               ts
            ElseIf 테이블삽입건수 > 0 Then
                str_Change = mini백업대상(cnt_field) & vbTab & _
               dt_local.Rows.Count & vbTab & _
               dt_update.Rows.Count & vbTab & _
               테이블삽입건수 & vbTab & _
               ts
            ElseIf PK_rowCnt > 0 Then
                str_Change = mini백업대상(cnt_field) & vbTab & _
               dt_local.Rows.Count & vbTab & _
               dt_update.Rows.Count & vbTab & _
               PK_rowCnt & vbTab & _
               ts
            Else
                str_Change = mini백업대상(cnt_field) & vbTab & _
               dt_local.Rows.Count & vbTab & _
               dt_update.Rows.Count & vbTab & _
               ts
            End If
            ListView1.Items.Add(str_Change)

            ListView1.EnsureVisible(ListView1.Items.Count - 1)
            ' Advances the bar once per table, including tables with no changes.
            nActCNT = nActCNT + 1

        Next
        Finally
            cn백업.Close()
        End Try

        ' The completion flag and timestamp are written even when the run ended early through Exit
        ' For.
        config.isMiniERP증분백업완료 = True
        ListView1.Items.Add("증분백업 완료" & 로그건수 & "건")
        ListView1.EnsureVisible(ListView1.Items.Count - 1)
        cn백업.Close()
        lb메시지.Text = "작업완료"
        F시계동기화(False, True)

        ' Stores the server time and the user ID under the key that bt새로고침 reads.
        Initial.svWrite("MiniERP백업시간", Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss") & " " & config.xID, False, "")

        lb최근백업.Text = "최근백업:" & Initial.svRead("MiniERP백업시간", False)
        NotifyIcon1.Text = lb최근백업.Text
        ' Signals Timer1 on the UI thread to restore the buttons.
        bt_개행가능 = True

    End Sub

    ''' <summary>
    ''' Adds one parameter per value, in order. OleDb binds "?" markers by position, so the values
    ''' must follow the column list in the SQL. Example: the seven-column insert needs exactly seven
    ''' values.
    ''' </summary>
    Private Sub 변경로그저장(ByVal cn As OleDb.OleDbConnection, ByVal sql As String, ByVal ParamArray 값() As Object)
        Dim cm로그 As OleDb.OleDbCommand = cn.CreateCommand
        cm로그.CommandType = CommandType.Text
        cm로그.CommandText = sql
        For cnt As Integer = 0 To 값.Length - 1
            cm로그.Parameters.AddWithValue("@P" & cnt, 값(cnt))
        Next
        cm로그.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The button text carries the state: "반복종료" means idle and closes the form, anything else
    ''' means a run is active.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If bt종료.Text = "반복종료" Then
            Close()
        Else
            ' Aborts the worker mid-table, then resets the UI directly, since the worker will not
            ' raise bt_개행가능.
            Multi_Thread.Abort()
            BT증분백업제어(False)
        End If
    End Sub

    ''' <summary>
    ''' Skips the whole tick in 절전모드, keeping the current interval. The first run comes 5 s after
    ''' load, and every later one comes 3,600,000 ms (one hour) apart.
    ''' </summary>
    Private Sub tm자동실행_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm자동실행.Tick
        If config.x절전모드 Then Exit Sub
        tm자동실행.Interval = 3600000
        btMiniERP증분백업_Click(sender, e)
        ' Three seconds after each automatic start, the backup user's window is sent to the tray.
        tm담당자Hide.Enabled = True
    End Sub

    ''' <summary>
    ''' Brings the window back from the tray and hides the icon again.
    ''' </summary>
    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        NotifyIcon1.Visible = False
        Me.Show()
        WindowState = FormWindowState.Normal
        Me.Focus()
    End Sub

    ''' <summary>
    ''' One-shot: it disables itself first. For 백업담당, Close() is cancelled by FormClosing and turns
    ''' into a hide to the tray.
    ''' </summary>
    Private Sub tm담당자Hide_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm담당자Hide.Tick
        tm담당자Hide.Enabled = False
        If config.xJIGWON = "백업담당" Then
            Close()
        End If
    End Sub

End Class
