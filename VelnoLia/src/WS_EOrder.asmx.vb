Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Data.OleDb

<System.Web.Services.WebService(Namespace:="http://tempuri.org/")> _
<System.Web.Services.WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
<ToolboxItem(False)> _
Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService
    ''' <summary>
    ''' Not used by any of the methods below.
    ''' </summary>
    Private m행번호 As Integer
    Private asih As Cfps
    Private mDrWeb As New Dr_Web
    Private Const errLEAD As String = "ERROR"
    Private Const chrTAB As String = vbTab

    <WebMethod()> _
Public Function HelloWorld() As String
        ' Returns a fixed greeting followed by config.VER_NO, so a caller can read back the
        ' deployed version number without sending a key or touching a database.
        HelloWorld = "안녕하세요" & config.VER_NO
    End Function

    <WebMethod()> _
    Public Function dtWeather(ByVal key As String) As String()
        ' Passes the key unchanged to the weather reader and returns its string array as is; no
        ' user-key check or database work happens here.
        Dim oWeather As New CWeatherWeb고객용다운로드
        dtWeather = oWeather.F공공서비스읽기(key)
    End Function

    <WebMethod()> _
    Public Function dtWeather170913(ByVal key As String) As String()
        ' Same pass-through as dtWeather, but through the staff-side reader and its XML collection
        ' method.
        Dim oWeather As New CWeather직원업로드용
        dtWeather170913 = oWeather.F공공서비스_직원용XML수집(key)
    End Function

    <WebMethod()> _
    Public Function dtASP(ByVal key As String) As DataTable
        'dtTable과 동일하나 컬럼명을 전부 영문으로 교체함
        Dim adpt As OleDbDataAdapter
        ' Field order is pass flag, user token, start day and end day.
        Dim sP As String : Dim xID As String
        Dim sTK As String : Dim sD As String
        Dim uC As DataColumn
        Dim ono, xQ As String
        Dim dt, dt2 As DataTable
        Dim conn As OleDbConnection
        Dim arr() As String : Dim sUSER As String
        Dim DT0 As String : Dim DT1 As String
        Dim sDTM As String : Dim sDAY As String
        Dim dr As DataRow
        Dim it As Integer

        '1,정상 / -1,비정상
        arr = drSPLIT(key, chrTAB, 10, 1000)
        sP = arr(0) : sTK = arr(1) : DT0 = arr(2) : DT1 = arr(3)

        ' The table and its ten string columns are built before any check, so every early exit
        ' still returns a table with the same schema and simply no rows.
        dt2 = New DataTable
        dt2.TableName = "Table"

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "ono"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "pno"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "sno"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "tno"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "jno"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "cno"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "sdate"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "stime"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "eno"
        dt2.Columns.Add(uC)

        uC = New DataColumn
        uC.DataType = Type.GetType("System.String") '글자타입
        uC.ColumnName = "itemgubun2"
        dt2.Columns.Add(uC)

        sUSER = "" : sD = "" : xID = "" : xQ = "" : ono = ""
        sUSER = UserKeyConStr(sTK, sD, xID, xQ)
        ' Refuses the call unless the pass flag is exactly "1", the user lookup did not return an
        ' errLEAD-prefixed error and sD came back empty.
        If (sP <> "1") Or drLEFT(sUSER, 5) = errLEAD Or sD <> "" Then
            dtASP = dt2
            Exit Function
        End If

        ' Reads the Hairemana table through config.HostConnStr, not through the connection string
        ' returned for the user.
        conn = New OleDbConnection(config.HostConnStr)

        dt = New DataTable
        xQ = "SELECT [ono],[pno],[sno],[tno],[jno],[cno],[wday],[addDate]  FROM [Hairemana]"
        Try
            adpt = New OleDbDataAdapter(xQ, conn)
            ' Any failure while loading is turned into the empty table rather than an exception to
            ' the caller.
            adpt.Fill(dt)
        Catch ex As Exception
            dtASP = dt2
            Exit Function
        End Try

        ' All rows are loaded and the date range is applied here in code, not in the SQL.
        For i As Integer = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                ' A null addDate gives an empty sDTM, whose day part sorts before any non-empty
                ' DT0, so such rows are dropped.
                sDTM = StrIF(IsDBNull(.Item("addDate")), "", Format(.Item("addDate"), "yyyy-MM-dd HH:mm"))
                sDAY = SUBS(sDTM, 1, 10)
                it = NullToNum(.Item("wday"))
                ' The bounds are compared as text, so DT0 and DT1 must use the yyyy-MM-dd form;
                ' both ends are inclusive.
                If (sDAY >= DT0) And (sDAY <= DT1) Then
                    dr = dt2.NewRow
                    dr("ono") = NullToStr(.Item("ono"))
                    dr("pno") = NullToStr(.Item("pno"))
                    dr("sno") = NullToStr(.Item("sno"))
                    dr("tno") = NullToStr(.Item("tno"))
                    dr("jno") = NullToStr(.Item("jno"))
                    dr("cno") = NullToStr(.Item("cno"))
                    dr("sdate") = sDTM
                    ' wday fills two columns: stime as text and eno as the number from NullToNum,
                    ' while itemgubun2 gets the raw addDate text.
                    dr("stime") = NullToStr(.Item("wday"))
                    dr("eno") = it
                    dr("itemgubun2") = NullToStr(.Item("addDate"))
                    dt2.Rows.Add(dr)
                End If
            End With
        Next i

        dtASP = dt2
    End Function

    <WebMethod()> _
    Public Function GuraeAdd(ByVal key As String) As String
        '1,정상 / -1,비정상
        Dim arr() As String : Dim sUSER As String
        Dim sTK As String : Dim sD As String
        Dim xID As String : Dim sPWD As String : Dim xQ As String
        Dim sNM As String : Dim ADDR As String : Dim TEL As String
        Dim HP As String : Dim E As String : Dim WON As String
        Dim sSE As String : Dim urino As Integer : Dim iCNO As Integer
        Dim aTB As String
        Dim WS As WS_EOrder
        Dim adpt As OleDbDataAdapter, oBuilder As OleDbCommandBuilder
        Dim dt As DataTable
        Dim DW As Dr_Web

        ' Fields are token, name, phone, mobile, address, two text values, record index, one more
        ' text value and a number; a record index of 0 means add a new customer.
        arr = drSPLIT(key, chrTAB, 20, 1000) : sTK = arr(0)
        sNM = arr(1).Trim : TEL = arr(2).Trim : HP = arr(3).Trim
        ADDR = arr(4).Trim : sSE = arr(5).Trim : WON = arr(6).Trim
        urino = drVAL(arr(7), True) : E = arr(8).Trim : iCNO = drVAL(arr(9), True)

        sUSER = "" : sD = "" : xID = "" : sPWD = "" : aTB = ""
        ' A separate service instance performs the key check and logs the call under a label
        ' chosen by urino.
        WS = New WS_EOrder
        sUSER = WS.UserKeyConStr_With_Log(sTK, sD, xID, sPWD, StrIF(urino = 0, "eorder.Eorder_Add2_거래처", "eorder.Eorder_Add2_거래처 Insert"))
        ' Errors come back as text starting with errLEAD and are returned to the caller unchanged.
        If drLEFT(sUSER, 5) = errLEAD Then Return sUSER
        Try
        DW = New Dr_Web
        With DW
            .ConnStr = sUSER : .xID = xID : .xPASSWORD = sPWD
            .ini = New Dr_ini_Web : .Conn = New OleDbConnection(.ConnStr)
            ' The connection must be open before F공통처리초기화읽기 runs on DW; any non-empty result it
            ' returns is sent back as the error text.
            .Conn.Open()
            aTB = .ini.F공통처리초기화읽기(DW)
            If aTB <> "" Then Return aTB
        End With

        dt = New DataTable
        ' The adding path selects the whole table only so that the adapter and command builder
        ' know the columns; no existing row is changed.
        If urino = 0 Then
            xQ = "SELECT * FROM [Customer] "
        Else
            xQ = "SELECT * FROM [Customer] WHERE [INDEX]=" & urino
        End If
        adpt = New OleDbDataAdapter(xQ, DW.Conn)
        ' The command builder creates the INSERT and UPDATE commands that adpt.Update uses, based
        ' on this SELECT.
        oBuilder = New OleDbCommandBuilder(adpt)
        dt = New DataTable
        adpt.Fill(dt)

        Dim dr As DataRow
        If urino = 0 Then
            ' Lengths are cut to 50, 4000, 30 and 40 characters; the phone field goes to mobile
            ' and the mobile field goes to biz_tel.
            dr = dt.NewRow
            dr("co_name") = drLEFT(sNM, 50)
            dr("addr2") = drLEFT(ADDR, 4000)
            dr("mobile") = drLEFT(TEL, 30)
            dr("biz_tel") = drLEFT(HP, 40)
            dr("co_he") = 1
            dr("con_gubun") = 0
            dr("enable") = 0
            dr("filter2") = 0
            dr("allow") = 0
            dr("allow2") = 6
            dr("outcode") = ""
            dr("part") = ""
            dr("part2") = WON
            dr("addr") = sSE
            dr("dong") = 0
            dr("cosigned2") = 0
            dr("outdate") = DTOC4(Today, False)
            dr("areano") = E
            dr("cono") = iCNO
            dt.Rows.Add(dr)
        Else
            Dim iRC As Integer : iRC = dt.Rows.Count
            ' An index with no matching row returns a not-found message and writes nothing.
            If iRC = 0 Then Return "미상의 거래처 입니다."
            dr = dt.Rows(0)
            dr("co_name") = drLEFT(sNM, 50)
            dr("addr2") = drLEFT(ADDR, 4000)
            dr("mobile") = drLEFT(TEL, 30)
            dr("biz_tel") = drLEFT(HP, 40)
            dr("part2") = WON : dr("addr") = sSE : dr("areano") = E : dr("cono") = iCNO
            ' Clearing dr only drops the local reference; the edits stay in dt for the update.
            dr = Nothing
        End If

        Try
            ' Update sends the added or changed row; a failure is returned as text with the
            ' exception message, and success returns a fixed message.
            adpt.Update(dt)
        Catch ex As Exception
            Return "MS-ACCESS DB 업데이트 오류 : " & ex.Message
        End Try
        Return "정상처리"
        Finally
            If DW IsNot Nothing AndAlso DW.Conn IsNot Nothing Then DW.Conn.Dispose()
        End Try
    End Function

    <WebMethod()> _
Public Function ItemAdd(ByVal key As String) As String
        '1,정상 / -1,비정상
        Dim arr() As String : Dim sUSER As String
        Dim sP As String : Dim sTK As String : Dim sD As String
        Dim xID As String : Dim sPWD As String : Dim xQ As String
        Dim PJNO As String : Dim sNM As String
        Dim TEL As String
        Dim HP As Decimal : Dim E As String : Dim WON As String
        Dim AMT As Decimal : Dim urino As Integer : Dim iSE As Integer
        Dim aTB As String
        Dim WS As WS_EOrder
        Dim adpt As OleDbDataAdapter, oBuilder As OleDbCommandBuilder
        Dim dt As DataTable
        Dim DW As Dr_Web

        ' Fields are token, project number, name, contact, project text, a text value, then four
        ' numbers and a final number used for cno; a record index of 0 adds a new staff row.
        arr = drSPLIT(key, chrTAB, 20, 1000) : sTK = arr(0)
        PJNO = drVAL(arr(1), True) : sNM = arr(2).Trim
        E = arr(3).Trim : sP = arr(4).Trim : WON = arr(5).Trim
        TEL = drVAL(arr(6), True) : HP = drVAL(arr(7), True) : AMT = drVAL(arr(8), True)
        urino = drVAL(arr(9), True) : iSE = drVAL(arr(10), True)

        sUSER = "" : sD = "" : xID = "" : sPWD = "" : aTB = ""
        WS = New WS_EOrder
        sUSER = WS.UserKeyConStr_With_Log(sTK, sD, xID, sPWD, StrIF(urino = 0, "eorder.Eorder_Add2_DB", "eorder.Eorder_Add2_DB Insert"))
        If drLEFT(sUSER, 5) = errLEAD Then Return sUSER
        Try
        DW = New Dr_Web
        With DW
            .ConnStr = sUSER : .xID = xID : .xPASSWORD = sPWD
            .ini = New Dr_ini_Web : .Conn = New OleDbConnection(.ConnStr)
            .Conn.Open()
            aTB = .ini.F공통처리초기화읽기(DW)
            If aTB <> "" Then Return aTB
        End With

        dt = New DataTable
        ' Only when adding and when the project text is longer than five characters, for example
        ' six, does it check Customer for a row with that pjno and the fixed registered woncont
        ' value; five or fewer skips the check.
        If (urino = 0) AndAlso (sP.Length > 5) Then
            xQ = "SELECT * FROM [Customer] WHERE [pjno]=? AND [woncont]='등록'"
            adpt = New OleDbDataAdapter(xQ, DW.Conn)
            adpt.SelectCommand.Parameters.AddWithValue("@pjno", sP)
            dt = New DataTable
            adpt.Fill(dt)
            ' An existing match blocks the insert with a message instead of creating a second
            ' entry.
            If dt.Rows.Count > 0 Then Return "해당프로젝트에 이미 접수내역이 있습니다."
        End If

        If urino = 0 Then
            ' Rows go to JikWon, and the whole-table select again serves only to give the command
            ' builder its columns.
            xQ = "SELECT * FROM [JikWon] "
        Else
            xQ = "SELECT * FROM [JikWon] WHERE [INDEX]=" & urino
        End If
        adpt = New OleDbDataAdapter(xQ, DW.Conn)
        oBuilder = New OleDbCommandBuilder(adpt)
        dt = New DataTable
        adpt.Fill(dt)

        Dim dr As DataRow

        If urino = 0 Then
            ' pjno stores the numeric project field, while biz_tel stores the project text used in
            ' the duplicate check; most other flags and sort columns start at 0.
            dr = dt.NewRow
            dr("pjno") = PJNO
            dr("co_name") = drLEFT(sNM, 255)
            dr("mobile") = drLEFT(E, 255)
            dr("biz_tel") = drLEFT(sP, 40)
            dr("part2") = HP
            dr("woncont") = ""
            dr("part") = WON
            dr("allow2") = ""
            dr("outcode") = ""
            dr("outdate") = DTOC4(Today, False)
            dr("con_gubun") = 0
            dr("cono") = TEL
            dr("co_he") = 0
            dr("filter") = 0
            dr("cosigned") = AMT
            dr("addr2") = 0
            dr("allow") = 0
            dr("addr") = 0
            dr("dong") = 0
            dr("cosigned2") = 0
            dr("campID") = 0
            dr("pjgubun") = 0
            dr("pjgubun2") = 0
            dr("pjSort") = 0
            dr("pjgubunSort") = 0
            dr("pjgubun2Sort") = 0
            dr("campSort") = 0
            dr("enable") = 0
            dr("points") = 0
            dr("allow22") = 0
            dr("cno") = iSE
            dt.Rows.Add(dr)
        Else
            Dim iRC As Integer : iRC = dt.Rows.Count
            ' An index with no matching JikWon row returns a not-found message and writes nothing.
            If iRC = 0 Then Return "미상의 직원 입니다."
            ' The same fields as the insert are overwritten; pjno and the zeroed columns keep
            ' their stored values.
            dr = dt.Rows(0)
            dr("co_name") = drLEFT(sNM, 255)
            dr("mobile") = drLEFT(E, 255)
            dr("biz_tel") = drLEFT(sP, 40)
            dr("part2") = HP
            dr("part") = WON
            dr("cono") = TEL
            dr("cosigned") = AMT
            dr("cno") = iSE
            dr = Nothing
        End If

        Try
            ' As in GuraeAdd, a failed update is returned as text rather than thrown.
            adpt.Update(dt)
        Catch ex As Exception
            Return "MS-ACCESS DB 업데이트 오류 : " & ex.Message
        End Try
        Return "정상처리"
        Finally
            If DW IsNot Nothing AndAlso DW.Conn IsNot Nothing Then DW.Conn.Dispose()
        End Try
    End Function

End Class
