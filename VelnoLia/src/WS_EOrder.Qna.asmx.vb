Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Data
Imports System.Data.OleDb
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI

Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService

#Region "문의사항"

    '문의사항
    <WebMethod()> _
    Public Function QnaSearch(ByVal cUserKey As String, ByVal SEARCH As String) As DataTable
        Dim adt As OleDbDataAdapter
        Dim MESSAGE As String
        Dim cConnStr As String = ""
        Dim cFARMCODE As String, xID As String, xPASSWORD As String
        Dim dc As DataColumn
        Dim dt As New DataTable
        Dim dr As DataRow

        ' The name is set before any early return, so even an empty result reaches the client as a
        ' table named EAQNA.
        dt.TableName = "EAQNA"

        cFARMCODE = ""
        xID = ""
        xPASSWORD = ""
        MESSAGE = ""
        ' A result starting with ERROR, or a non-empty farm code after the call, ends the method
        ' with the empty EAQNA table; only keys that leave the farm code blank reach the search.
        cConnStr = UserKeyConStr(cUserKey, cFARMCODE, xID, xPASSWORD)
        If util.drLEFT(cConnStr, 5) = "ERROR" Or cFARMCODE <> "" Then
            Return dt
        End If

        ' mDrWeb must hold the connection string and credentials, and its connection must be open,
        ' before F공통처리초기화읽기 is called with it.
        mDrWeb.ConnStr = cConnStr
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD
        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.ParamConn = mDrWeb.Conn
        mDrWeb.Conn.Open()

        ' Any non-empty message means initialisation failed, and the caller gets the empty table
        ' with no error text.
        MESSAGE = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If MESSAGE <> "" Then
            Return dt
        End If

        Dim dtBBS As DataTable
        Dim cn As OleDbConnection = New OleDbConnection(config.HostConnStr)        '게시판은 Host DBMS를 Access한다.
        Dim i As Integer
        Dim SQLStr As String = ""
        ' The returned value is appended directly to the table name, so it selects which QNA table
        ' is read.
        Dim cULIST As String = RetMaxSeqQna()

        Try
            cn.Open()

            ' One search text is matched against the farm code exactly and against three phone
            ' columns and three name columns as substrings; a row matching any of them is
            ' returned.
            SQLStr = "select * " & _
                     "from   QNA" & cULIST & " a " & _
                     "where  a.FARMCODE = ? " & _
                     " or a.FarmTel like ? " & _
                     " or a.BUYTel like ? " & _
                     " or a.SendTel like ? " & _
                     " or a.FarmName like ? " & _
                     " or a.BUYName like ? " & _
                     " or a.SendName like ? "

            adt = New OleDbDataAdapter(SQLStr, cn)
            ' OleDb binds parameters by position, so these seven must stay in the placeholder
            ' order: the exact farm code first, then six copies wrapped in percent signs. For
            ' example, "010" becomes "%010%", and an empty search becomes "%%", which matches
            ' every non-null value.
            adt.SelectCommand.Parameters.AddWithValue("?", SEARCH)
            adt.SelectCommand.Parameters.AddWithValue("?", "%" & SEARCH & "%")
            adt.SelectCommand.Parameters.AddWithValue("?", "%" & SEARCH & "%")
            adt.SelectCommand.Parameters.AddWithValue("?", "%" & SEARCH & "%")
            adt.SelectCommand.Parameters.AddWithValue("?", "%" & SEARCH & "%")
            adt.SelectCommand.Parameters.AddWithValue("?", "%" & SEARCH & "%")
            adt.SelectCommand.Parameters.AddWithValue("?", "%" & SEARCH & "%")
            adt.Fill(dt)
            dt.TableName = "EAQNA"

        Catch ex As Exception
            ' When the open or the query fails, the caller gets the raw EAQNA table as it stands,
            ' not the BBS000D shape built below.
            cn.Close()
            Return dt
        End Try

        cn.Close()

        ' Builds a fixed shape of twelve string columns, so clients see the same layout whatever
        ' the QNA columns are.
        dtBBS = New DataTable
        dtBBS = New DataTable
        dtBBS.TableName = "BBS000D"
        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "GENDATE"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "GENTIME"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "SANGHO"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "CONTENTS"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "SENDINFO"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "TYPE"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "XDR"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "UDR"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "LTDATE"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "LTTIME"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "LTID"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "SABUN_NM"
        dtBBS.Columns.Add(dc)

        ' Copies each source row field by field; NullToStr turns database nulls into strings
        ' before they are stored in the string columns.
        For i = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)
            Dim drNew As DataRow = dtBBS.NewRow
            drNew("GENDATE") = util.NullToStr(dr("Qnadate"))
            drNew("GENTIME") = util.NullToStr(dr("Qnatime"))
            drNew("SANGHO") = util.NullToStr(dr("FarmcodeName"))
            drNew("CONTENTS") = util.NullToStr(dr("Inputvalue"))
            drNew("SENDINFO") = util.NullToStr(dr("SendInfo"))
            drNew("TYPE") = util.NullToStr(dr("ProductCode"))
            drNew("XDR") = util.NullToStr(dr("XDR"))
            drNew("UDR") = util.NullToStr(dr("XDR"))
            drNew("LTDATE") = util.NullToStr(dr("LastDate"))
            drNew("LTTIME") = util.NullToStr(dr("LastTime"))
            drNew("LTID") = util.NullToStr(dr("LastUser"))
            drNew("SABUN_NM") = util.NullToStr(dr("SABUN_NM"))

            dtBBS.Rows.Add(drNew)
        Next

        ' On success the result is always the BBS000D table; the raw query table is not returned.
        Return dtBBS
    End Function
    <WebMethod()> _
    Public Function Qna(ByVal cUserKey As String, ByVal EAcomplete As Integer) As DataTable
        Dim adt As OleDbDataAdapter
        Dim MESSAGE As String
        Dim cConnStr As String = ""
        Dim cFARMCODE As String, xID As String, xPASSWORD As String
        Dim dc As DataColumn
        Dim dt As New DataTable
        Dim dr As DataRow

        dt.TableName = "EAQNA"

        cFARMCODE = ""
        xID = ""
        xPASSWORD = ""
        MESSAGE = ""
        cConnStr = UserKeyConStr(cUserKey, cFARMCODE, xID, xPASSWORD)
        ' Uses the same gate as QnaSearch: an ERROR-prefixed connection string or a non-empty farm
        ' code gives back the empty EAQNA table.
        If util.drLEFT(cConnStr, 5) = "ERROR" Or cFARMCODE <> "" Then
            Return dt
        End If

        mDrWeb.ConnStr = cConnStr
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD
        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.ParamConn = mDrWeb.Conn
        mDrWeb.Conn.Open()

        MESSAGE = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If MESSAGE <> "" Then
            Return dt
        End If

        Dim dtBBS As DataTable
        Dim cn As OleDbConnection = New OleDbConnection(config.HostConnStr)        '게시판은 Host DBMS를 Access한다.
        Dim cLIST As String
        Dim SQLStr As String = ""
        Dim cULIST As String = RetMaxSeqQna()

        Try
            cn.Open()

            ' The first query loads every inquiry, newest first by date and then by time.
            SQLStr = "select a.* " & _
                     "from   QNA" & cULIST & " a " & _
                     "order by Qnadate DESC , Qnatime Desc "

            adt = New OleDbDataAdapter(SQLStr, cn)
            adt.Fill(dt)
            dt.TableName = "EAQNA"

        Catch ex As Exception
            cn.Close()
            Return dt
        End Try

        ' The number of answered inquiries to add defaults to 20, and a positive EAcomplete
        ' replaces it; for example, 0 or -3 gives top 20 and 5 gives top 5.
        cLIST = CStr(20)

        If EAcomplete > 0 Then
            cLIST = CStr(EAcomplete)
        End If

        ' cLIST is 20 or a positive EAcomplete, so this test holds for every input.
        If CDbl(cLIST) > 0 Then
            Try
                ' Selects answered inquiries, those with LastReplyResult=1, whose LastDate is not
                ' after today. The date is compared as the text produced by DTOC4, so that format
                ' must match the stored LastDate values.
                SQLStr = "select top " & cLIST & " a.* " & _
                         "from   QNA" & cULIST & " a " & _
                         "where  LastReplyResult=1 and LastDate<='" & util.DTOC4(Today, False) & "' " & _
                         "order by Qnadate DESC , Qnatime Desc "

                adt = New OleDbDataAdapter(SQLStr, cn)
                ' Fill adds these rows to the same table, so the answered inquiries appear again
                ' after the full list instead of replacing it.
                adt.Fill(dt)
                ' The rename affects only this intermediate table, because the BBS000D table built
                ' from it is what gets returned.
                dt.TableName = "EALASTQNA"

            Catch ex As Exception
                cn.Close()
                Return dt
            End Try
        End If

        cn.Close()

        dtBBS = New DataTable
        dtBBS = New DataTable
        dtBBS.TableName = "BBS000D"
        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "GENDATE"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "GENTIME"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "SANGHO"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "CONTENTS"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "SENDINFO"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "TYPE"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "XDR"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "UDR"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "LTDATE"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "LTTIME"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "LTID"
        dtBBS.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = System.Type.GetType("System.String")
        dc.ColumnName = "SABUN_NM"
        dtBBS.Columns.Add(dc)

        ' The loop counter is the class field m행번호, not a local variable.
        For m행번호 = 0 To dt.Rows.Count - 1
            dr = dt.Rows(m행번호)
            Dim drNew As DataRow = dtBBS.NewRow
            drNew("GENDATE") = util.NullToStr(dr("Qnadate"))
            drNew("GENTIME") = util.NullToStr(dr("Qnatime"))
            drNew("SANGHO") = util.NullToStr(dr("FarmcodeName"))
            drNew("CONTENTS") = util.NullToStr(dr("Inputvalue"))
            drNew("SENDINFO") = util.NullToStr(dr("SendInfo"))
            drNew("TYPE") = util.NullToStr(dr("ProductCode"))
            drNew("XDR") = util.NullToStr(dr("XDR"))
            drNew("UDR") = util.NullToStr(dr("XDR"))
            drNew("LTDATE") = util.NullToStr(dr("LastDate"))
            drNew("LTTIME") = util.NullToStr(dr("LastTime"))
            drNew("LTID") = util.NullToStr(dr("LastUser"))
            drNew("SABUN_NM") = util.NullToStr(dr("SABUN_NM"))

            dtBBS.Rows.Add(drNew)
        Next

        ' Holds every inquiry followed by the recent answered ones, mapped the same way as in
        ' QnaSearch.
        Return dtBBS
    End Function
#End Region

#Region "구러매출처 찾기"

    <WebMethod()> _
    Public Function GuraeSQL(ByVal cUserKey As String, ByVal SEEK_MAIN As String) As String
        Dim MESSAGE As String
        Dim cConnStr As String
        Dim cFARMCODE As String, xID As String, xPASSWORD As String

        cConnStr = ""
        cFARMCODE = ""
        xID = ""
        xPASSWORD = ""
        MESSAGE = ""
        cConnStr = UserKeyConStr(cUserKey, cFARMCODE, xID, xPASSWORD)
        ' This method returns text, so the ERROR-prefixed connection string itself goes back to
        ' the caller. Unlike the inquiry methods, a non-empty farm code does not stop it.
        If util.drLEFT(cConnStr, 5) = "ERROR" Then
            Return cConnStr
        End If

        mDrWeb.ConnStr = cConnStr
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD
        mDrWeb.ini = New Dr_ini_Web

        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()

        ' Unlike the inquiry methods, this one returns a failed initialisation message to the
        ' caller, so the same string result carries either an error or data.
        MESSAGE = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)

        If MESSAGE <> "" Then
            mDrWeb.Conn.Close()
            Return MESSAGE
        End If

        ' Configuration is loaded first, then the search size is forced to 200, which overrides
        ' whatever the loaded configuration held.
        mDrWeb.LoadCfg(False)
        mDrWeb.cfgEA_SEARCHM = 200

        Dim dt As DataTable
        Dim cMAXSEQ As String = ""

        ' Runs the search with the fixed "!" argument and the caller's text; the table it produces
        ' is renamed but never returned, and only cMAXSEQ as it stands after the call is used.
        dt = ItemUT.F검색문자열(mDrWeb, "!", SEEK_MAIN, cMAXSEQ, 0)
        dt.TableName = "M200R"

        mDrWeb.Conn.Close()

        ' Joins the configured cfgFGURCODE and cMAXSEQ with a semicolon; for example, "A" and "12"
        ' give "A;12", and an empty cMAXSEQ gives "A;".
        Return mDrWeb.cfgFGURCODE & ";" & cMAXSEQ

    End Function
#End Region

End Class
