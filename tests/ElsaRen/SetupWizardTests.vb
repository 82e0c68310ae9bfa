Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection

''' <summary>
''' The setup wizard (ElsaRen) as its user runs it: its pages stepped through their own buttons and
''' handlers, the install step, the key-lock steps (the device stand-in refuses) and the help windows.
''' Message boxes are answered the way a user would (Yes to its questions, OK to end it) and recorded.
''' </summary>
Public Class SetupWizardTests
    Implements IDisposable

    ' Every table name DBCreate.DBCreate1 knows (its Select Case), in its order.
    Private Shared ReadOnly 테이블 As String() = {"COMMANDER", "MEMOS", "USERSINI", "USERS", "ITEM", "PARTCODE", "GURAE", "SA", "sqMEMBER", "POST",
        "WOL91", "HAL", "GTIT", "PRICE", "VAT", "BALJU", "SUJU", "FAX", "SERIAL", "PART", "EM", "ILHIS", "JUNPO", "MISUSTAT", "USENET", "PASS",
        "JIMOK", "sqGEJONG", "sqCFGSV", "ITSUB", "ITSUB2", "SAPAY2", "ACC05", "SA05", "MISU05", "IL05", "SILSA", "IT05", "IT05001", "ITN05",
        "CID", "SCHEDULE", "VATITEM", "CARD", "BANK", "ITSUB3"}

    ' The wizard's boxes by caption: its questions, the one on the business number the test types, and the end of the setup.
    Private Shared ReadOnly 대답 As New Dictionary(Of String, DialogResult) From {
        {"경영박사 설치 프로그램", DialogResult.Yes}, {"123-45-67891", DialogResult.Yes}, {"경영박사 설치 프로그램 종료", DialogResult.OK}}
    Private ReadOnly 처음 As Integer = ProgramStart.Messages.Count
    Private ReadOnly 폴더 As String = Path.Combine(Path.GetTempPath(), "elsaren_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar

    Public Sub New()
        For Each a In 대답
            ProgramStart.Answers(a.Key) = a.Value
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each a In 대답
            ProgramStart.Answers.Remove(a.Key)
        Next
        If Directory.Exists(폴더) Then Directory.Delete(폴더, True)
    End Sub

    ''' <summary>The message boxes shown since the test began (caption: text).</summary>
    Private ReadOnly Property 메시지 As List(Of String)
        Get
            Return ProgramStart.Messages.Skip(처음).ToList
        End Get
    End Property

    ''' <summary>The user's way to page 2: the full install chosen, the terms accepted, Next.</summary>
    Private Shared Sub 제품번호쪽으로(ByVal w As ElsaRen.SetupWizard, ByVal btNext As Button)
        w.btn경영박사설치.PerformClick()
        w.rd동의함.Checked = True
        btNext.PerformClick()
    End Sub

    ''' <summary> Opens the wizard on its first page and hands it and its Next button to the test; closes it after. </summary>
    Private Sub 마법사로(ByVal 단계 As Action(Of ElsaRen.SetupWizard, Button))
        Directory.CreateDirectory(폴더)
        Dim w As New ElsaRen.SetupWizard
        Try
            w.Show()
            Dim btNext As Button = w.WizardControl1.Controls.OfType(Of Button).First(Function(b) b.Text = w.WizardControl1.NextText)
            단계(w, btNext)
        Finally
            w.lb설치폴더.Text = 폴더
            w.Close()
            w.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DBParaAddsql의_매개변수마다_DBCreate의_열이_있다()
        Dim cat As New ADOX.Catalog
        Directory.CreateDirectory(폴더)
        Dim connStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & 폴더 & "DR.mdb"
        cat.Create(connStr)
        Using conn As New OleDbConnection(connStr)
            conn.Open()
            Dim cmdCreate As OleDbCommand = conn.CreateCommand
            For Each cTable As String In 테이블
                cmdCreate.CommandText = ElsaRen.DBCreate.DBCreate1(cTable)
                cmdCreate.ExecuteNonQuery()
            Next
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
    ''' The demo install, page by page as the user clicks it, into the folder picked with "설치자료위치변경": "설치시작"
    ''' unpacks the program and its database (dr.mdb) from the install archive LormeLia.zip beside the setup (the build
    ''' makes it), makes the year tables up to this year, writes the settings (DRW.INI, STARTYEAR) and the desktop
    ''' shortcut to the program, and ends on the last page.
    ''' </summary>
    <Fact>
    Public Sub 체험판설치는_프로그램과_자료를_풀고_마지막쪽에서_끝난다()
        Dim 바로가기 As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "경영박사 라이트 체험판.lnk")
        Dim 있던바로가기 As Boolean = File.Exists(바로가기)
        마법사로(
            Sub(w, btNext)
                ' The setup's own folder (F실행폴더, the one ElsaRen.exe starts from) is its build output, not the test host's.
                GetType(ElsaRen.SetupWizard).GetField("F실행폴더", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(w,
                    Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "ElsaRen", "src", "bin", "Debug", "net48")) & Path.DirectorySeparatorChar)
                w.btnDemo.PerformClick()
                w.rd동의함.Checked = True
                btNext.PerformClick()
                Assert.Equal(5, w.WizardControl1.SelectedPageIndex)
                w.rdLite.Checked = True
                btNext.PerformClick()
                Assert.Equal(9, w.WizardControl1.SelectedPageIndex)
                w.lb설치폴더.Text = 폴더
                w.lbMDB폴더.Text = 폴더
                btNext.PerformClick()
                Assert.Equal(11, w.WizardControl1.SelectedPageIndex)
                Assert.Empty(메시지)
                Assert.True(File.Exists(폴더 & "DrNet.exe"))
                Assert.Contains("XDB=MDB", File.ReadAllLines(폴더 & "DRW.INI"))
                Dim db As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & 폴더 & "DR.mdb"
                Assert.Equal("2000", ProgramStart.Run(db, "SELECT data FROM sqCFGSV WHERE field=?", "STARTYEAR"))
                Using conn As New OleDbConnection(db)
                    conn.Open()
                    Dim names = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(2))).ToList
                    For Each t In {"MISU", "SA", "ACC", "IL", "IT", "ITN"}
                        Assert.Contains(t & Format(Now, "yy"), names)
                    Next
                End Using
                Assert.True(File.Exists(바로가기))
            End Sub)
        If Not 있던바로가기 Then File.Delete(바로가기)
    End Sub

    ''' <summary>
    ''' Back returns along the pages the user came by: Next on the demo page without an edition keeps the user there
    ''' (the wizard says so), and Back then leads to page 1; the key-lock page, reached by its link on page 2, leads back
    ''' to page 1 and from there to the start page.
    ''' </summary>
    <Fact>
    Public Sub 뒤로는_지나온_쪽으로_돌아간다()
        마법사로(
            Sub(w, btNext)
                Dim btBack As Button = w.WizardControl1.Controls.OfType(Of Button).First(Function(b) b.Text = w.WizardControl1.PreviousText)
                w.btnDemo.PerformClick()
                w.rd동의함.Checked = True
                btNext.PerformClick()
                Assert.Equal(5, w.WizardControl1.SelectedPageIndex)
                btNext.PerformClick()
                Assert.Equal(5, w.WizardControl1.SelectedPageIndex)
                Assert.Equal("경영박사 설치 프로그램: 선택해주세요.", 메시지.Single)
                btBack.PerformClick()
                Assert.Equal(1, w.WizardControl1.SelectedPageIndex)
                btBack.PerformClick()
                Assert.Equal(0, w.WizardControl1.SelectedPageIndex)

                제품번호쪽으로(w, btNext)
                w.llb키락전환.GetType.GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w.llb키락전환, New Object() {New LinkLabelLinkClickedEventArgs(w.llb키락전환.Links(0))})
                Assert.Equal(4, w.WizardControl1.SelectedPageIndex)
                btBack.PerformClick()
                Assert.Equal(1, w.WizardControl1.SelectedPageIndex)
                btBack.PerformClick()
                Assert.Equal(0, w.WizardControl1.SelectedPageIndex)
            End Sub)
    End Sub

    ''' <summary>
    ''' With the full install chosen and the terms accepted, Next probes lock slots 7 to 9; no slot
    ''' answers, so the wizard goes on to page 2, where the product number is typed in.
    ''' </summary>
    <Fact>
    Public Sub 키락단계는_제품번호입력으로_돌린다()
        마법사로(
            Sub(w, btNext)
                w.btn경영박사설치.PerformClick()
                Assert.Equal(1, w.WizardControl1.SelectedPageIndex)
                w.rd동의함.Checked = True
                btNext.PerformClick()
                Assert.Equal(2, w.WizardControl1.SelectedPageIndex)
                Assert.False(w.rd2007.Checked OrElse w.rd서버.Checked OrElse w.rd라이트.Checked)
            End Sub)
    End Sub

    ''' <summary>
    ''' The product-number licence step on page 2: after the user confirms the business number, the wizard
    ''' asks the licence server for its time and the key; the server is not reachable here, so it says so and
    ''' the user stays on page 2.
    ''' </summary>
    <Fact>
    Public Sub 제품번호인증은_인증서버에_닿지않으면_제품번호쪽에_남는다()
        마법사로(
            Sub(w, btNext)
                제품번호쪽으로(w, btNext)
                w.rd경영박사ERP.Checked = True
                w.tb제품번호1.Text = "1234"
                w.tb제품번호2.Text = "5678"
                w.tb제품번호3.Text = "9012"
                w.tb사업번호1.Text = "123"
                w.tb사업번호2.Text = "45"
                w.tb사업번호3.Text = "67891"
                w.tb상호.Text = "시험상사"
                btNext.PerformClick()
                Assert.Equal(2, w.WizardControl1.SelectedPageIndex)
                Assert.Equal(2, 메시지.Count)
                Assert.Equal("123-45-67891: 위 사업자번호(휴대폰)로 경영박사를 사용 및 등록할까요?", 메시지(0))
                Assert.Contains(": 시계동기화 오류 ", 메시지(1))
            End Sub)
    End Sub

    ''' <summary>
    ''' On the key-lock page (reached by its link on page 2) the lock of the chosen product is written and read
    ''' back; the device refuses, so the wizard shows its own refusal and stays on that page.
    ''' </summary>
    <Fact>
    Public Sub 키락쪽은_키락이_응답하지않으면_인식불가로_남는다()
        마법사로(
            Sub(w, btNext)
                제품번호쪽으로(w, btNext)
                w.llb키락전환.GetType.GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w.llb키락전환, New Object() {New LinkLabelLinkClickedEventArgs(w.llb키락전환.Links(0))})
                Assert.Equal(4, w.WizardControl1.SelectedPageIndex)
                w.rd2007.Checked = True
                btNext.PerformClick()
                Assert.Equal(4, w.WizardControl1.SelectedPageIndex)
                Assert.Equal(2, 메시지.Count)
                Assert.StartsWith("경영박사 설치 프로그램 - 인식불가: ", 메시지(1))
            End Sub)
    End Sub

    ''' <summary>
    ''' The wizard's Help button opens the install help window; its list of topics comes from the maker's
    ''' help board, which is not reachable here, so it shows the error and turns off the list and the
    ''' button that opens a topic (QNAhelp).
    ''' </summary>
    <Fact>
    Public Sub 도움말버튼은_설치도움말창을_연다()
        마법사로(
            Sub(w, btNext)
                Dim btHelp As Button = w.WizardControl1.Controls.OfType(Of Button).First(Function(b) b.Text = w.WizardControl1.HelpText)
                ' The window closes once no message box is left over it (its Load may still be ending then); which of its
                ' controls are off is read when the dialog has returned.
                Dim 본창 As New List(Of Form)
                ProgramStart.Answering(Function(f) TypeOf f Is ElsaRen.HelpInstall AndAlso f.Visible,
                                       Sub(f)
                                           본창.Add(f)
                                           f.Close()
                                       End Sub, AddressOf btHelp.PerformClick)
                Assert.Single(메시지)
                Dim off = 본창.Single.Controls.Cast(Of Control).Where(Function(c) Not c.Enabled).Select(Function(c) c.Name)
                Assert.Contains("cb자주사용", off)
                Assert.Contains("bt세부내용보기", off)
                Assert.False(ElsaRen.Config.is설치도움말창)
            End Sub)
    End Sub

    ''' <summary> The "?" beside the product number (page 2, full install) opens the product number help. </summary>
    <Fact>
    Public Sub 제품번호도움말버튼은_제품번호도움말창을_연다()
        마법사로(
            Sub(w, btNext)
                제품번호쪽으로(w, btNext)
                w.rd경영박사ERP.Checked = True
                w.bt제품번호도움말.PerformClick()
                Dim help As ElsaRen.SerialNumberHelp = Application.OpenForms.OfType(Of ElsaRen.SerialNumberHelp).Single
                Assert.True(help.Visible)
                help.Close()
            End Sub)
    End Sub
End Class
