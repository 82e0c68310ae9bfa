Imports System.Data.OleDb
Imports VelnoLia

''' <summary>
''' What the start leaves behind the licence check, for the tests that begin there. The start itself stops before
''' it: GetDBconfig picks its settings tables by hidden texts, which no run here can read, and ReadKeyLock refuses.
''' So this does by hand what GetDBconfig sets for a local database (the program's folder, the list of per-user
''' settings, the connection, the settings file), makes that database with the setup's own table definitions
''' (DBCreate), and then runs the program's own steps that follow the check: LoadCfg, PUBARRAY and
''' MainStart.ThreadMainStart (structure upgrade, base data, year and month checks).
''' </summary>
Friend Module ProgramStart

    Private started As Boolean

    ''' <summary>
    ''' The message boxes the program shows while a test runs (caption: text), each closed as soon as it is seen, so a
    ''' test reads what the program said instead of waiting for a user.
    ''' </summary>
    Friend ReadOnly Messages As New List(Of String)
    Private ReadOnly answer As New Threading.Timer(AddressOf CloseMessageBoxes, Nothing, 200, 200)

    Private Sub CloseMessageBoxes(ByVal state As Object)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType().Name = "MessageBoxForm" AndAlso f.IsHandleCreated AndAlso f.Tag Is Nothing Then
                f.Tag = "seen"
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                SyncLock Messages
                    Messages.Add(f.Text & ": " & CStr(text))
                End SyncLock
                Console.WriteLine("message box " & f.Text & ": " & CStr(text))
                f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
            End If
        Next
    End Sub

    ''' <summary>The tables the setup makes in a new local database, each from its DBCreate template.</summary>
    Friend ReadOnly SetupTables() As String = {"COMMANDER", "MEMOS", "USERSINI", "USERS", "ITEM", "PARTCODE", "GURAE", "SA", "sqMEMBER", "POST", "WOL91", "HAL", "GTIT", "PRICE", "VAT", "BALJU", "SUJU", "FAX", "SERIAL", "PART", "EM", "ILHIS", "JUNPO", "MISUSTAT", "USENET", "PASS", "JIMOK", "sqGEJONG", "sqCFGSV", "ITSUB", "ITSUB2", "SAPAY2", "ACC05", "SA05", "MISU05", "IL05", "SILSA", "IT05", "IT05001", "ITN05", "CID", "SCHEDULE", "VATITEM", "CARD", "BANK", "ITSUB3"}

    ''' <summary>Runs once per test run; every screen test calls it first.</summary>
    Friend Sub BehindLicenceCheck()
        If started Then Return
        started = True
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "VelnoLia_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(dir)
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "LOG"))
        config.XDIR = dir & "\"
        config.XDIR임시MDB = config.XDIR & "임시\"
        config.XDIR임시월이하MDB = config.XDIR & "임시월이하\"
        config.x개별환경리스트 = New ArrayList From {"부가세처리", "임시재고담당자", "호수보기처리", "사용하지않음"}
        config.x개별환경리스트.Sort()
        config.XDB = "Access"
        config.ConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & config.XDIR & "LORMELIA.MDB"

        Dim cat As New ADOX.Catalog
        cat.Create(config.ConnStr)
        Using conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand
            For Each t In SetupTables
                cmd.CommandText = DBCreate.DBCreate1(t)
                cmd.ExecuteNonQuery()
            Next
        End Using

        config.ini = New Dr_ini(config.XDIR & "dr200.ini")
        config.ini.F공통처리초기화읽기("", False)
        LoadCfg(True)
        Initial.PUBARRAY()
        Dim s As New MainStart
        s.ThreadMainStart()
    End Sub

End Module
