Imports LormeLia
Imports VelnoLia.util_Class
Imports System.Data.OleDb
Imports System.Drawing
Imports System.IO
Imports System.Web.Services

Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService

    <WebMethod()>
    Public Function dtJunpoMain(ByVal cUserKey As String) As DataTable
        Dim mssql As String = ""
        Dim adapter As OleDbDataAdapter = Nothing

        ' UserKeyConStr fills ComErr, cZID and cZPASSWORD through its arguments, alongside the
        ' connection string it returns.
        Dim cConn As String = "" : Dim cZID As String = "" : Dim cZPASSWORD As String = "" : Dim ComErr As String = "", cok As String = ""

        Dim dt As New DataTable() : dt.TableName = "dtResult"

        ' Every result row has three parts: cAlertMsg is a tag the caller switches on, 자료 is a
        ' text payload, and nAlertIndex is an Int16 code.
        dt = New DataTable() : dt.TableName = "dtAlert"
        Dim column As New DataColumn()
        column.DataType = System.Type.GetType("System.String") : column.ColumnName = "cAlertMsg" : dt.Columns.Add(column)
        column = New DataColumn() : column.DataType = System.Type.GetType("System.String") : column.ColumnName = "자료" : dt.Columns.Add(column)
        column = New DataColumn() : column.DataType = System.Type.GetType("System.Int16") : column.ColumnName = "nAlertIndex" : dt.Columns.Add(column)

        cConn = Me.UserKeyConStr(cUserKey, ComErr, cZID, cZPASSWORD)
        Me.mDrWeb.ConnStr = cConn : Me.mDrWeb.xID = cZID : Me.mDrWeb.xPASSWORD = cZPASSWORD
        Me.mDrWeb.ini = New Dr_ini_Web()
        ' The connection must be open before F공통처리초기화읽기 runs, because that call receives the
        ' whole mDrWeb object.
        Me.mDrWeb.Conn = New OleDbConnection(Me.mDrWeb.ConnStr)
        Me.mDrWeb.Conn.Open()
        cok = Me.mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        ' A non-empty result from F공통처리초기화읽기 means initialisation failed. The caller then gets
        ' a single DB_CONNECT_ERROR row carrying that text, and no other checks run.
        If cok <> "" Then
            Dim dRow As DataRow = dt.NewRow()
            dRow("cAlertMsg") = "DB_CONNECT_ERROR"
            dRow("자료") = cok
            dRow("nAlertIndex") = 0
            dt.Rows.Add(dRow)
            Me.mDrWeb.Conn.Close()
            Return dt
        End If
        Me.mDrWeb.LoadCfg(False)
        ' The connection is closed after the configuration loads. Later adapter.Fill calls
        ' open and close mDrWeb.Conn themselves when it is closed.
        Me.mDrWeb.Conn.Close()

        ' DB_CONNECT_ACCEPT is always the first row whenever initialisation succeeded.
        Dim drRow As DataRow = dt.NewRow()
        drRow("cAlertMsg") = "DB_CONNECT_ACCEPT"
        drRow("자료") = ""
        drRow("nAlertIndex") = 0
        dt.Rows.Add(drRow)

        Dim 지점고정 As New C지점고정(mDrWeb)
        Dim i지점고정 As Integer = 지점고정.F지점고정거래처코드(mDrWeb.x지점고정)

        ' Or is not short-circuited in VB, so all four conditions are evaluated. If any holds,
        ' the branch rows are skipped and the password and notice checks run next.
        If mDrWeb.svFJIJOM = 0 Or mDrWeb.svFJIJOM = 2 Or mDrWeb.OUTARR2.Length = 0 Or mDrWeb.x지점고정 = -1 Then
            GoTo NoIJUM '단일점포, 통합점포
        End If

        ' A positive code from F지점고정거래처코드 means one fixed branch. That branch is reported as a
        ' single SUNDONG_JUNPO row with its name looked up by that code.
        If 지점고정.F지점고정거래처코드(mDrWeb.x지점고정) > 0 Then
            drRow = dt.NewRow()
            drRow("cAlertMsg") = "SUNDONG_JUNPO"
            drRow("자료") = DBUtil.GuraeReadFast(mDrWeb.Conn, "거래처코드", i지점고정, False, False) ' 지점고정
            drRow("nAlertIndex") = 지점고정.F지점고정거래처코드(mDrWeb.x지점고정)
            dt.Rows.Add(drRow)
        Else '점포선택메뉴에서 변경
            ' Only entries from index 1 onward are queried, so element 0 never yields a row.
            ' For example, an OUTARR2 of length 3 queries entries 1 and 2.
            For ii As Integer = 1 To mDrWeb.OUTARR2.Length - 1
                mssql = "SELECT 거래처코드, 거래처명 FROM 거래처 WHERE 거래처코드= " & mDrWeb.OUTARR2(ii)
                adapter = New OleDbDataAdapter(mssql, mDrWeb.Conn)
                Dim tbl As New DataTable()
                adapter.Fill(tbl)
                ' A code that has no 거래처 row is skipped silently rather than reported.
                If tbl.Rows.Count > 0 Then
                    drRow = dt.NewRow()
                    drRow("cAlertMsg") = "SELECTED_JUNPO"
                    drRow("자료") = tbl.Rows(0)("거래처명")
                    drRow("nAlertIndex") = mDrWeb.OUTARR2(ii)
                    dt.Rows.Add(drRow)
                End If
            Next
        End If

NoIJUM:
        ' The change-log check runs only when ChkPass returns False. It counts rows with
        ' classification 77 dated today or later in the current year's table, whose name comes
        ' from util.cYY.
        If Not mDrWeb.ChkPass("주문방법고정", 77, "") Then
            mssql = "SELECT COUNT(*) FROM 자료변경_" & util.cYY(Today.Year) & " WHERE 변경분류코드=77" & " AND 변경일 >=" & util.DTOC(Today, False, 0)
            adapter = New OleDbDataAdapter(mssql, mDrWeb.Conn)
            Dim 자료변경 As New DataTable() : adapter.Fill(자료변경)
            If 자료변경.Rows(0)(0) > 0 Then
                drRow = dt.NewRow()
                drRow("cAlertMsg") = "비밀번호 유효기간 체크"
                drRow("자료") = ""
                drRow("nAlertIndex") = ""
                dt.Rows.Add(drRow)
            End If
        End If

        ' The existence of a notice table is enough to raise the alert. Its name ends with the
        ' first two characters of DTOC applied to the date one year from now; no rows are
        ' read.
        If DBUtil.BeTable(mDrWeb.Conn, "공지_원격_" & util.drLEFT(util.DTOC(Now.AddYears(1), False, 0), 2)) Then
            drRow = dt.NewRow()
            drRow("cAlertMsg") = "공지 체크"
            drRow("자료") = ""
            drRow("nAlertIndex") = ""
            dt.Rows.Add(drRow)
        End If

        'SAJANJANGYONGFOOD
        If mDrWeb.x사원고정 > 0 Then
            ' When x사원고정 is positive, the row carries that entry's name and department joined
            ' by a space. The method then returns at once, so distribution centres are never
            ' added in this case.
            drRow = dt.NewRow()
            drRow("cAlertMsg") = "SAJANJANGYONGFOOD"
            drRow("자료") = DBUtil.SaReadFast(mDrWeb.Conn, "거래처명", mDrWeb.x사원고정, True) & " " & DBUtil.SaReadFast(mDrWeb.Conn, "부서명", mDrWeb.x사원고정, True)
            drRow("nAlertIndex") = mDrWeb.x사원고정
            dt.Rows.Add(drRow)
            Return dt
        End If

        ' Distribution centres are listed only when cfgFJUNINP17 is 2 or more.
        If mDrWeb.cfgFJUNINP17 <= 1 Then
            Return dt
        End If

        mssql = "SELECT 거래처코드, 거래처명 FROM 거래처 WHERE 거래처구분명='" & "물류센터" & "'"

        adapter = New OleDbDataAdapter(mssql, mDrWeb.Conn)
        Dim tblJuIpWareHouse As New DataTable()
        adapter.Fill(tblJuIpWareHouse)
        For ii As Integer = 0 To tblJuIpWareHouse.Rows.Count - 1
            drRow = dt.NewRow()
            drRow("cAlertMsg") = "JUIP_CENTER"
            ' 자료 joins code and name with a space, so code 1001 named X gives "1001 X", while
            ' nAlertIndex holds the code alone.
            drRow("자료") = tblJuIpWareHouse.Rows(ii)("거래처코드") & " " & tblJuIpWareHouse.Rows(ii)("거래처명")
            drRow("nAlertIndex") = tblJuIpWareHouse.Rows(ii)("거래처코드")
            dt.Rows.Add(drRow)
        Next

        Return dt
    End Function

    <System.Web.Services.WebMethod()>
    Public Function LoadTargetItemDistrict(ByRef errMessage As String) As Boolean
        ' Always succeeds and hands back the same fixed message through errMessage.
        errMessage = "아직 처리 안된 자료 없습니다."
        Return True
    End Function

    <System.Web.Services.WebMethod()>
    Public Function imgDataTest() As Byte()
        Dim str코드 As String = "260400212"
        Dim conn As New OleDbConnection(config.HostConnStr)
        Dim hsSQL As String = "" : Dim strTable As String = ""

        ' Any failure lands in the empty Catch, and the method then returns Nothing.
        Try
            conn.Open()
            hsSQL = "SELECT Photo FROM " & strTable _
                                & " WHERE 거래처코드=" & str코드

            Dim cmd As New OleDbCommand(hsSQL, conn)
            ' ExecuteScalar returns Nothing when no row matches, and that Nothing is returned
            ' as is.
            Dim retImage As Byte() = DirectCast(cmd.ExecuteScalar(), Byte())
            conn.Close()
            Return retImage
        Catch ex As Exception

        Finally
            conn.Close()
        End Try
        Return Nothing
    End Function

    <WebMethod()>
    Public Function VIP(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String) As DataTable
        Dim constr As String = ""
        Dim adapter As OleDbDataAdapter
        Dim mssql As String = ""
        Dim tblVIP As New DataTable()
        tblVIP.TableName = "tblVIP"

        Dim dt As New DataTable()
        dt.TableName = "dtResult"

        Dim cZID As String = ""
        Dim cZPASSWORD As String = ""
        Dim cAuth As String = ""
        Dim ComErr As String = ""

        constr = UserKeyConStr(cUserKey, cAuth, cZID, cZPASSWORD)
        ' Rejected keys get an empty table named tblVIP. A key is rejected when the connection
        ' string begins with ERROR or the authorisation value is not "Dr".
        If util.drLEFT(constr, 5) = "ERROR" Or cAuth <> "Dr" Then
            Return tblVIP
        End If

        mDrWeb.ConnStr = constr
        mDrWeb.xID = cZID
        mDrWeb.xPASSWORD = cZPASSWORD
        mDrWeb.ini = New Dr_ini_Web()
        mDrWeb.Conn = New OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.ParamConn = mDrWeb.Conn
        mDrWeb.Conn.Open()
        ComErr = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If ComErr <> "" Then
            Return tblVIP
        End If

        Dim str약품코드 As String = util.STRT(P1, "get000", "")
        Dim str약품명_약품약명 As String = util.STRT(P2, "", "")

        ' The query joins each matching 약품 row to its supplier in 거래처 on 최종매입처코드. LEFT JOIN
        ' keeps products that have no supplier match.
        mssql = "SELECT pharm.약품코드,약품명,약품약명,주성분,총수량,최종판매일자,최종매입처코드,문자매입처명 as ""최종매입처명"",최종매입일자,단가1,단가2,단가3,사업자등록번호 " _
                & "FROM (SELECT * FROM 약품 WHERE 약품명 LIKE ?  OR 약품약명 LIKE ?) pharm " _
                & " LEFT JOIN (SELECT 매입처코드 as ""최종매입처코드"",사업자등록번호,거래처명 AS ""문자매입처명"" FROM 거래처) company ON pharm.최종매입처코드 = company.최종매입처코드 "
        ' The search runs on a separate connection built from config.HostConnStr, not on
        ' mDrWeb.Conn.
        adapter = New OleDbDataAdapter(mssql, New OleDbConnection(config.HostConnStr))
        ' OleDb binds parameters by position, not by name. The first placeholder (약품명) gets
        ' the P2-derived pattern, and the second (약품약명) gets the P1-derived pattern, each with
        ' a trailing %.
        adapter.SelectCommand.Parameters.AddWithValue("@P2", str약품명_약품약명 & "%")
        adapter.SelectCommand.Parameters.AddWithValue("@P1", str약품코드 & "%")

        tblVIP.TableName = "dtResult"
        ' If the fill fails, tblVIP stays empty and the result has no columns.
        Try
            adapter.Fill(tblVIP)
        Catch ex As Exception

        End Try

        ' The result is rebuilt with every column typed as String, keeping the names and order
        ' of the query's columns.
        For ii As Integer = 0 To tblVIP.Columns.Count - 1
            Dim column As New DataColumn()
            column.DataType = System.Type.GetType("System.String")
            column.ColumnName = tblVIP.Columns(ii).ColumnName
            dt.Columns.Add(column)
        Next
        For ii As Integer = 0 To tblVIP.Rows.Count - 1
            Dim tblVIPRow As DataRow = tblVIP.Rows(ii)
            Dim dRow As DataRow = dt.NewRow()
            For j As Integer = 0 To tblVIP.Columns.Count - 1
                ' Each cell passes through NullToStr, so database nulls become strings before
                ' they reach the caller.
                dRow(j) = util.NullToStr(tblVIPRow(j))
            Next
            dt.Rows.Add(dRow)
        Next
        Return dt
    End Function

    <WebMethod()>
    Public Function SerializeImage(ByVal cUserKey As String, ByVal autokey As String) As String
        Dim conn As New OleDbConnection(config.HostConnStr)
        Dim hsSQL As String = ""
        Dim strTable As String = ""
        ' Records the last stage reached, so an error message shows how far serialisation got
        ' before failing.
        Dim [step] As String = ""

        Try
            conn.Open()
            hsSQL = "SELECT Photo FROM " & strTable _
                                & " WHERE AutoKey=?"

            Dim cmd As New OleDbCommand(hsSQL, conn)
            cmd.Parameters.AddWithValue("@AutoKey", autokey)
            Dim retImage As Byte() = DirectCast(cmd.ExecuteScalar(), Byte())
            conn.Close()
            ' Reached only when no row matches. A DBNull photo fails the DirectCast instead
            ' and is reported through the Catch.
            If retImage Is Nothing Then Return "retImage is NULL"

            Dim ms As New MemoryStream()
            Using input As New MemoryStream(retImage, 0, retImage.Length)
                [step] = "READ RETIMAGE SUCCESS"
                input.Write(retImage, 0, retImage.Length)
                [step] = "INPUT RETIMAGE SUCCESS"
                ' The stored bytes are decoded, whatever their format, and re-encoded as JPEG
                ' into ms before Base64 encoding.
                Using test As Image = Image.FromStream(input, True, True)
                    test.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                    ms.Flush()
                    [step] = "READ SAVESTREAM SUCCESS"
                    Return Convert.ToBase64String(ms.GetBuffer())
                End Using
            End Using
        Catch ex As Exception
            ' Failures return text rather than throwing, so callers must tell an error string
            ' apart from Base64 data.
            Return "SERIALIZE ERROR " & [step] & " + " & ex.Message
        End Try
    End Function

    Public Shared Function ConvertToJpeg(ByVal imgStream As Stream) As Image
        Dim ImageRsult As Image = Nothing
        Dim strmImg As Stream = New MemoryStream()

        ' Both flags are True, so embedded colour management is applied and the image data is
        ' validated while decoding.
        Using myImage As Image = Image.FromStream(imgStream, True, True)
            myImage.Save(strmImg, System.Drawing.Imaging.ImageFormat.Jpeg)
            strmImg.Flush()
        End Using
        Return ImageRsult
    End Function

    <WebMethod()>
    Public Function QnaSub(ByVal cUserKey As String, ByVal autokey As Integer) As DataTable
        ' Passes the call straight to WS_Util1.QnaSub and returns its table unchanged.
        Return WS_Util1.QnaSub(cUserKey, autokey)
    End Function
End Class
