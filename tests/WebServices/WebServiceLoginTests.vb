' LoginStr of the served WS_EOrder through the program's own SOAP client, on data: the host tables (PKLGUBS,
' sm_Suppliers) in the SMART database of the site web/start.sh serves (web/Global.asax makes it the host database
' as well), and the company's users (sm_Users) in the company's own Access database, at the path sm_Suppliers names.
Imports System.Data.OleDb

Public Class WebServiceLoginTests

    ' The stand-in keeps the SQLOLEDB catalog SMARTDB as a file of that name in the served site.
    Private ReadOnly smart As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
        IO.Path.Combine(If(Environment.GetEnvironmentVariable("VELNOLIA_WEB_RUN"), "/tmp/velnolia-web"), "site", "SMARTDB")
    Private ReadOnly webId As String = "T" & Guid.NewGuid.ToString("N").Substring(0, 12).ToUpper
    Private ReadOnly client As New VelnoLia.peltefen1443_80_WS_EOrder.WS_EOrder

    Public Sub New()
        If Not IO.File.Exists(New OleDbConnection(smart).DataSource) Then Call New ADOX.Catalog().Create(smart)
        Table(smart, "CREATE TABLE PKLGUBS (회사코드 nvarchar(20), 사번 nvarchar(20), 사용종료일 nvarchar(10), dtCon datetime, X_제휴서비스작업 nvarchar(255))")
        Table(smart, "CREATE TABLE sm_Suppliers (nSupno int, cWEBID nvarchar(20), nStatus int, cHOST_ADDRS nvarchar(10), cHostDB_Path nvarchar(255), cHostDB_Name nvarchar(255), cHostDB_Password nvarchar(255), LCount int, dtLASTDate nvarchar(20), cout_IP nvarchar(50))")
        ' The company's database, on drive C: of the path the service composes from sm_Suppliers.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "VelnoLia_" & webId)
        IO.Directory.CreateDirectory(dir)
        Dim company As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dir & "/LORMELIA.MDB"
        Call New ADOX.Catalog().Create(company)
        ProgramStart.Run(company, "CREATE TABLE sm_Users (c아이디 nvarchar(20), c패스워드 nvarchar(255), c이름 nvarchar(50), cEMPID nvarchar(20))")
        ProgramStart.Run(company, "INSERT INTO sm_Users (c아이디, c패스워드, c이름) VALUES (?,?,?)", webId, "PW1", "김주문")
        ProgramStart.Run(smart, "INSERT INTO sm_Suppliers (nSupno, cWEBID, nStatus, cHOST_ADDRS, cHostDB_Path, cHostDB_Name, cHostDB_Password, LCount) VALUES (?,?,0,'C',?,'LORMELIA.MDB','',4)",
            Environment.TickCount And &HFFFFFF, webId, dir.Trim("/"c).Replace("/", "\"))
    End Sub

    Private Shared Sub Table(ByVal connStr As String, ByVal sql As String)
        Try
            ProgramStart.Run(connStr, sql)
        Catch ex As OleDbException When ex.Message.Contains("already exists")
        End Try
    End Sub

    ' A company whose use runs to 2099 signs in with its user's id and password (any case): the answer is the
    ' program's key of the three (FEncry.F암호걸기: empty on every machine, its DES key is not 8 bytes, see
    ' web/start.sh), and the SMART database counts the login and keeps who made it.
    <Fact>
    Public Sub LoginStrSignsInThroughHostSmartAndCompanyDatabases()
        ProgramStart.Run(smart, "INSERT INTO PKLGUBS (회사코드, 사번, 사용종료일) VALUES (?,?,?)", webId, webId, "2099-12-31")
        Assert.Equal(VelnoLia.FEncry.F암호걸기(webId & "," & webId & ",PW1", False), client.LoginStr(webId, webId.ToLower, "pw1"))
        Assert.Equal(5L, CLng(ProgramStart.Run(smart, "SELECT LCount FROM sm_Suppliers WHERE cWEBID=?", webId)))
        Assert.Equal(webId, ProgramStart.Run(smart, "SELECT cout_IP FROM sm_Suppliers WHERE cWEBID=?", webId))
    End Sub

    ' The refusals, each read from its table: no host entry, use ended (with its date), account blocked, wrong password.
    <Fact>
    Public Sub LoginStrRefusesByTheData()
        Assert.Equal("Not Found Provider.", client.LoginStr(webId, webId, "PW1"))
        ProgramStart.Run(smart, "INSERT INTO PKLGUBS (회사코드, 사번, 사용종료일) VALUES (?,?,?)", webId, webId, "2020-12-31")
        Assert.Equal("Expired: 2020-12-31", client.LoginStr(webId, webId, "PW1"))
        ProgramStart.Run(smart, "UPDATE PKLGUBS SET 사용종료일='2099-12-31' WHERE 회사코드=?", webId)
        Assert.Equal("Sorry, Not Matching Password Value.", client.LoginStr(webId, webId, "PW2"))
        ProgramStart.Run(smart, "UPDATE sm_Suppliers SET nStatus=1 WHERE cWEBID=?", webId)
        Assert.Equal("Sorry, It's blocked account.[Err:Block]", client.LoginStr(webId, webId, "PW1"))
    End Sub

End Class
