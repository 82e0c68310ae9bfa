Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' The setup wizard (ElsaRen): the tables its DBCreate makes in a new local database through the
''' OleDb stand-in, the parameters DBParaAddsql gives for them, and the key-lock step, which the
''' device stand-in refuses.
''' </summary>
Public Class SetupWizardTests

    ' Every table name DBCreate.DBCreate1 knows (its Select Case), in its order.
    Private Shared ReadOnly 테이블 As String() = {"COMMANDER", "MEMOS", "USERSINI", "USERS", "ITEM", "PARTCODE", "GURAE", "SA", "sqMEMBER", "POST",
        "WOL91", "HAL", "GTIT", "PRICE", "VAT", "BALJU", "SUJU", "FAX", "SERIAL", "PART", "EM", "ILHIS", "JUNPO", "MISUSTAT", "USENET", "PASS",
        "JIMOK", "sqGEJONG", "sqCFGSV", "ITSUB", "ITSUB2", "SAPAY2", "ACC05", "SA05", "MISU05", "IL05", "SILSA", "IT05", "IT05001", "ITN05",
        "CID", "SCHEDULE", "VATITEM", "CARD", "BANK", "ITSUB3"}

    Private Shared Function 새데이터베이스() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "elsaren_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim connStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "DR.mdb")
        Dim cat As New ADOX.Catalog
        cat.Create(connStr)
        Return connStr
    End Function

    ''' <summary> Runs every DBCreate1 statement the way MakeYearTable and SQL테이블작성 do. </summary>
    Private Shared Function 테이블만들기() As OleDbConnection
        Dim conn As New OleDbConnection(새데이터베이스())
        conn.Open()
        Dim cmd As OleDbCommand = conn.CreateCommand
        For Each cTable As String In 테이블
            cmd.CommandText = ElsaRen.DBCreate.DBCreate1(cTable)
            cmd.ExecuteNonQuery()
        Next
        Return conn
    End Function

    <Fact>
    Public Sub 새데이터베이스에_DBCreate의_모든테이블이_생긴다()
        Using conn As OleDbConnection = 테이블만들기()
            Dim dt As DataTable = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            Dim names As New List(Of String)
            For Each r As DataRow In dt.Rows
                names.Add(CStr(r.ItemArray(2)).ToUpper)
            Next
            For Each cTable As String In 테이블
                Assert.Contains(cTable.ToUpper, names)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DBParaAddsql의_매개변수마다_DBCreate의_열이_있다()
        Using conn As OleDbConnection = 테이블만들기()
            For Each cTable As String In 테이블
                Dim dt As New DataTable
                Using ap As New OleDbDataAdapter("select * from " & cTable, conn)
                    ap.FillSchema(dt, SchemaType.Source)
                End Using
                Dim cmd As New SqlCommand
                ElsaRen.DBParaAddsql.SQLParaAdd(cTable, cmd)
                Assert.NotEqual(0, cmd.Parameters.Count)
                For Each p As SqlParameter In cmd.Parameters
                    Assert.True(dt.Columns.Contains(p.ParameterName.Substring(1)), cTable & ": " & p.ParameterName)
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' With the full install chosen and the terms accepted, Next probes lock slots 7 to 9; no slot
    ''' answers, so the wizard goes on to page 2, where the product number is typed in.
    ''' </summary>
    <Fact>
    Public Sub 키락단계는_제품번호입력으로_돌린다()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "elsaren_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(dir)
        Dim w As New ElsaRen.SetupWizard
        Try
            w.Show()
            w.btn경영박사설치.PerformClick()
            Assert.Equal(1, w.WizardControl1.SelectedPageIndex)
            w.rd동의함.Checked = True
            Dim btNext As Button = w.WizardControl1.Controls.OfType(Of Button).First(Function(b) b.Text = w.WizardControl1.NextText)
            btNext.PerformClick()
            Assert.Equal(2, w.WizardControl1.SelectedPageIndex)
            Assert.False(w.rd2007.Checked OrElse w.rd서버.Checked OrElse w.rd라이트.Checked)
        Finally
            w.lb설치폴더.Text = dir
            w.WizardControl1.SelectedPageIndex = 11
            w.Close()
            w.Dispose()
        End Try
    End Sub
End Class
