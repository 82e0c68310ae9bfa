Imports System.Data.OleDb
Imports VelnoLia

''' <summary>
''' What the start leaves behind the licence check, for the tests that begin there. The start itself stops before
''' it: GetDBconfig picks its settings tables by hidden texts, which no run here can read, and ReadKeyLock refuses.
''' So this does by hand what GetDBconfig sets for a local database (the program's folder, the list of per-user
''' settings, the connection, the settings file), makes that database with the setup's own table definitions
''' (DBCreate), and then runs the program's own steps that follow the check: LoadCfg, PUBARRAY and
''' MainStart.ThreadMainStart (structure upgrade, base data, year and month checks). The tables that no code of any
''' part creates come from the main program's schema file, LORMELIA.sql. The login that follows (LOGO2015.F확인)
''' stays stopped: its rights check ChkPass("", 64) reaches config.F메뉴포인터, whose menu codes no part holds, and
''' that ends the program; so no user is logged in (xID is empty).
''' </summary>
Friend Module ProgramStart

    Private started As Boolean
    ''' <summary>The connection string of the database made here (config.ConnStr, until a test points that elsewhere).</summary>
    Friend Database As String
    ''' <summary>The message boxes the start itself showed (Messages goes on with those of the tests).</summary>
    Friend StartMessages() As String
    Private ReadOnly startLock As New Object

    ''' <summary>
    ''' The message boxes the program shows while a test runs (caption: text), each answered as soon as it is seen, so a
    ''' test reads what the program said instead of waiting for a user.
    ''' </summary>
    Friend ReadOnly Messages As New List(Of String)
    ''' <summary>The button a test presses in a message box, by the box's caption; any other box is closed (Cancel).</summary>
    Friend ReadOnly Answers As New Dictionary(Of String, DialogResult)
    ''' <summary>
    ''' What the screens' own event handlers throw (type: message), from the start on: without a handler Mono's
    ''' WinForms answers such an exception with a dialog or Application.Exit, either of which stops the test run.
    ''' </summary>
    Friend ReadOnly Thrown As New List(Of String)
    Private ReadOnly seen As New HashSet(Of Form)
    Private ReadOnly answer As New Threading.Timer(AddressOf AnswerMessageBoxes, Nothing, 50, 50)

    Private Sub AnswerMessageBoxes(ByVal state As Object)
        If Not Threading.Monitor.TryEnter(seen) Then Return
        Try
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                ' Recorded when first seen and answered on its own thread from the next tick on, again on every tick until gone.
                If f.GetType().Name = "MessageBoxForm" AndAlso f.IsHandleCreated Then
                    If seen.Add(f) Then
                        Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                        SyncLock Messages
                            Messages.Add(f.Text & ": " & CStr(text))
                        End SyncLock
                        Console.WriteLine("message box " & f.Text & ": " & CStr(text))
                    Else
                        f.BeginInvoke(New MethodInvoker(Sub()
                                                            Dim button As DialogResult
                                                            If Answers.TryGetValue(f.Text, button) Then f.DialogResult = button Else f.Close()
                                                        End Sub))
                    End If
                End If
            Next
        Catch ex As InvalidOperationException
            ' The list of windows changed while it was copied: the next tick looks again.
        Finally
            Threading.Monitor.Exit(seen)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a test's step while a timer on the test's thread waits for a window that fits (one the step opens, often
    ''' modal); once it is open and no message box is over it, user does on it what the user does there.
    ''' </summary>
    Friend Sub Answering(ByVal fits As Func(Of Form, Boolean), ByVal user As Action(Of Form), ByVal [step] As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim open = Application.OpenForms.Cast(Of Form).ToList
                               Dim f As Form = open.FirstOrDefault(fits)
                               If f Is Nothing OrElse open.Any(Function(o) o.GetType.Name = "MessageBoxForm") Then Return
                               t.Stop()
                               user(f)
                           End Sub
        t.Start()
        Try
            [step]()
        Finally
            t.Dispose()
        End Try
    End Sub

    ''' <summary>Shows f modally as the POS code does and, once it is up and no message box is over it, runs act and presses key on it.</summary>
    Friend Function AnswerDialog(ByVal f As Form, ByVal key As Keys, Optional ByVal act As Action = Nothing) As DialogResult
        Dim result As DialogResult
        Answering(Function(o) o Is f,
                  Sub()
                      If act IsNot Nothing Then act()
                      GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, New Object() {New KeyEventArgs(key)})
                  End Sub, Sub() result = f.ShowDialog())
        Return result
    End Function

    Private savedUser() As Object

    ''' <summary>
    ''' Acts as a logged-in user (what LOGO2015.F확인 leaves: xID and the permission string read from SYSADMIN.PASSLEVEL,
    ''' "1" grants a position; every right unless passLevel says otherwise), with screens in separate windows: the
    ''' program's own "FORM" = 1 layout (MainMdi's menu-style switch), since an MDI child needs Main shown. Clears Thrown.
    ''' </summary>
    Friend Sub LogIn(Optional ByVal passLevel As String = Nothing)
        savedUser = {config.xID, config.xPassLevel, util.cfg숫자("FORM")}
        config.xID = "MENU"
        config.xPassLevel = If(passLevel, New String("1"c, 400))
        util.cfg("FORM", 1)
        Thrown.Clear()
    End Sub

    Friend Sub LogOut()
        config.xID = CStr(savedUser(0)) : config.xPassLevel = CStr(savedUser(1)) : util.cfg("FORM", savedUser(2))
    End Sub

    ''' <summary>Closes a screen a test opened as the logged-in user, and logs out.</summary>
    Friend Sub Done(ByVal f As Form)
        f.Close()
        f.Dispose()
        Application.DoEvents()
        LogOut()
    End Sub

    ''' <summary>Runs one statement of a test's own data on a database; a SELECT answers its first value.</summary>
    Friend Function Run(ByVal connStr As String, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using conn As New OleDbConnection(connStr)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand
            cmd.CommandText = sql
            For Each v In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            If sql.StartsWith("SELECT") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Const Members As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance

    ''' <summary>Sets a field of one of the program's objects, as the step a test stands in for would have set it.</summary>
    Friend Sub SetField(ByVal o As Object, ByVal name As String, ByVal v As Object)
        o.GetType().GetField(name, Members).SetValue(o, v)
    End Sub

    Friend Function GetField(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetField(name, Members).GetValue(o)
    End Function

    ''' <summary>Runs a method or event handler of one of the program's objects by its name, as its caller or event would.</summary>
    Friend Function Invoke(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Members).Invoke(o, args)
    End Function

    ''' <summary>An open connection of the program's own OleDb (each project compiles its own copy of the OleDb stand-in).</summary>
    Friend Function OwnConnection(ByVal connStr As String) As Object
        Dim cn As Object = Activator.CreateInstance(GetType(MainStart).Assembly.GetType("System.Data.OleDb.OleDbConnection"), connStr)
        cn.Open()
        Return cn
    End Function

    ''' <summary>A grid of the given rows with the columns pos looks up (the screens' Load defines them from settings a run lacks).</summary>
    Friend Function Columns(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal rows As Integer, ByVal ParamArray names() As String) As fp유틸
        Dim fl(names.Length - 1, 2) As String
        For i = 0 To names.Length - 1 : fl(i, 0) = names(i) : fl(i, 1) = "" : fl(i, 2) = "" : Next
        fp.Sheets(0).ColumnCount = names.Length
        fp.Sheets(0).RowCount = rows
        Return New fp유틸(fp) With {.spFIELD = fl}
    End Function

    ''' <summary>The tables the setup makes in a new local database, each from its DBCreate template.</summary>
    Friend ReadOnly SetupTables() As String = {"COMMANDER", "MEMOS", "USERSINI", "USERS", "ITEM", "PARTCODE", "GURAE", "SA", "sqMEMBER", "POST", "WOL91", "HAL", "GTIT", "PRICE", "VAT", "BALJU", "SUJU", "FAX", "SERIAL", "PART", "EM", "ILHIS", "JUNPO", "MISUSTAT", "USENET", "PASS", "JIMOK", "sqGEJONG", "sqCFGSV", "ITSUB", "ITSUB2", "SAPAY2", "ACC05", "SA05", "MISU05", "IL05", "SILSA", "IT05", "IT05001", "ITN05", "CID", "SCHEDULE", "VATITEM", "CARD", "BANK", "ITSUB3"}

    ''' <summary>Runs once per test run; every screen test calls it first.</summary>
    Friend Sub BehindLicenceCheck()
        ' Test classes run side by side: a second caller waits until the first has made the database.
        SyncLock startLock
            If started Then Return
            started = True
            Start()
        End SyncLock
    End Sub

    Private Sub Start()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "VelnoLia_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(dir)
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "LOG"))
        config.XDIR = dir & "\"
        config.XDIR임시MDB = config.XDIR & "임시\"
        config.XDIR임시월이하MDB = config.XDIR & "임시월이하\"
        config.x개별환경리스트 = New ArrayList From {"부가세처리", "임시재고담당자", "호수보기처리", "사용하지않음"}
        config.x개별환경리스트.Sort()
        config.XDB = "Access"
        ' What MainStart.ReadyHost시계 leaves when the maker's host server can't be reached (it never can be here).
        config.is호스트OK = False
        config.ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & config.XDIR & "LORMELIA.MDB"
        Database = config.ConnStr

        Dim cat As New ADOX.Catalog
        cat.Create(config.ConnStr)
        Using conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand
            For Each t In SetupTables
                cmd.CommandText = DBCreate.DBCreate1(t)
                cmd.ExecuteNonQuery()
            Next
            ' The main program's tables that no code creates ship with it as VelnoLia/src/LORMELIA.sql, one statement a line.
            For Each t In IO.File.ReadAllLines(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ProgramStart).Assembly.Location), "..", "..", "..", "..", "VelnoLia", "src", "LORMELIA.sql"))
                If t.StartsWith("CREATE") Then cmd.CommandText = t : cmd.ExecuteNonQuery()
            Next
        End Using

        AddHandler Application.ThreadException, Sub(sender, e) Thrown.Add(e.Exception.GetType().Name & ": " & e.Exception.Message)
        ' MainStart.Start's first step, before the hidden texts stop it: the program's version (VER_NO, VER_NO_SUB).
        GetType(MainStart).GetMethod("VersionSet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(New MainStart, Nothing)
        config.ini = New Dr_ini(config.XDIR & "dr200.ini")
        config.ini.F공통처리초기화읽기("", False)
        LoadCfg(True)
        ' LOGO2015.F체크퇴근's part that the screens read (the staff list and this PC's staff code).
        MainStart.F직체크()
        Initial.PUBARRAY()
        Dim s As New MainStart
        s.ThreadMainStart()
        SyncLock Messages
            StartMessages = Messages.ToArray
        End SyncLock
    End Sub

End Module
