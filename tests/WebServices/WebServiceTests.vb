' Tests of VelnoLia's ASMX services through the program's own SOAP clients, against the services that
' web/start.sh serves on 127.0.0.1:8080 (the address the clients read from My.Settings).
Imports System.Net
Imports System.Xml

Public Class WebServiceTests

    ' The AppServer screen asks the three smart-app servers (84, 86, 87) for HelloWorld, each through its own
    ' client, and shows the first five characters of each answer in that server's label.
    <Fact>
    Public Sub AppServerScreenShowsEachServersAnswer()
        Using f As New VelnoLia.AppServer
            f.Show()
            For Each n As String In New String() {"84", "86", "87"}
                Dim lb As Control = f.Controls.Find("lb앱서버체크" & n, True)(0)
                Assert.EndsWith(" 안녕하세요", lb.Text)
            Next
        End Using
    End Sub

    ' UserKeyConStr and arrUserKeyConStr turn away an empty user key before anything else.
    <Fact>
    Public Sub UserKeyServicesRefuseAnEmptyKey()
        Dim ws As New VelnoLia.peltefen86_1448_WS_EOrder.WS_EOrder
        Dim cWEBID As String = "", c아이디 As String = "", c패스워드 As String = ""
        Assert.Equal("로그인 실패", ws.UserKeyConStr("", cWEBID, c아이디, c패스워드))
        Assert.Equal("", cWEBID & c아이디 & c패스워드)
        Assert.Equal("로그인 실패", ws.arrUserKeyConStr(" "))
    End Sub

    ' dtASP refuses a request whose pass flag is not "1": the answer is the table with its ten columns and no rows.
    <Fact>
    Public Sub DtAspRefusedRequestGivesTheEmptyTable()
        Dim ws As New VelnoLia.peltefen1443_80_WS_EOrder.WS_EOrder
        Dim dt As DataTable = ws.dtASP("0" & vbTab & "" & vbTab & "2024-01-01" & vbTab & "2024-12-31")
        Assert.Equal(0, dt.Rows.Count)
        Assert.Equal("ono,pno,sno,tno,jno,cno,sdate,stime,eno,itemgubun2",
                     String.Join(",", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
    End Sub

    ' Every .asmx answers HelloWorld; WS_IL91 and WS_TioSeek have no client in the program, so they are asked
    ' over the services' HTTP POST binding at the address of the program's client.
    <Theory>
    <InlineData("WS_EOrder.asmx", "안녕하세요")>
    <InlineData("EOrder.asmx", "안녕하세요")>
    <InlineData("WS_IL91.asmx", "Hello World")>
    <InlineData("WS_TioSeek.asmx", "")>
    <InlineData("WS.asmx", "")>
    <InlineData("WS_Tio.asmx", "")>
    Public Sub EveryServiceAnswersHelloWorld(ByVal asmx As String, ByVal expected As String)
        ' WS_TioSeek's greeting is hidden text (number 3690066): the runtime's answer for it.
        If expected = "" Then expected = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3690066)
        Dim url As New Uri(New Uri(New VelnoLia.peltefen1446_84_WS_EOrder.WS_EOrder().Url), asmx & "/HelloWorld")
        Using wc As New WebClient
            wc.Encoding = System.Text.Encoding.UTF8
            wc.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            Dim x As New XmlDocument
            x.LoadXml(wc.UploadString(url, ""))
            Assert.StartsWith(expected, x.DocumentElement.InnerText)
        End Using
    End Sub
End Class
