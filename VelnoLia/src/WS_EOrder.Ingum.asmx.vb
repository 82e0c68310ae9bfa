Option Strict Off
Imports System
Imports System.Web.Services
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService

#Region " 인금정보 "
    ''' <summary>
    ''' 인금정보
    ''' </summary>
    ''' <param name="cUserKey"></param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    <WebMethod()> Public Function dtIngumInfo(ByVal cUserKey As String) As DataTable
        Dim cConnStr As String = ""
        Dim cSqlStr As String = ""
        Dim xID As String = ""
        Dim xPass As String = ""
        Dim cBuffer As String = ""
        Dim da As OleDbDataAdapter
        Dim cmd As OleDbCommand
        Dim dt As DataTable
        Dim dr As DataRow
        Dim dc As DataColumn
        Dim dtReturn As New System.Data.DataTable

        dtReturn.TableName = "RESULT"

        dtReturn = New DataTable
        dtReturn.TableName = "HEADER"

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "요양기관명"
        dtReturn.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.Int16")
        dc.ColumnName = "인금"
        dtReturn.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "요양기관정보사용서"
        dtReturn.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "의료급여정보사용서"
        dtReturn.Columns.Add(dc)

        dc = New DataColumn
        dc.DataType = Type.GetType("System.String")
        dc.ColumnName = "암등록통계사용서"
        dtReturn.Columns.Add(dc)

        ' The connection string it returns, and the xID and xPass values after the call, are
        ' copied into mDrWeb so that the ini check and LoadCfg work on this client's open
        ' connection.
        cConnStr = UserKeyConStr(cUserKey, cSqlStr, xID, xPass)
        mDrWeb.ConnStr = cConnStr
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPass
        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()

        ' A non-empty buffer means the check failed: the message goes into the third column of a
        ' single ERROR row, and no configuration or code rows are produced.
        cBuffer = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        If cBuffer <> "" Then
            dr = dtReturn.NewRow()
            dr("요양기관명") = "ERROR"
            dr("인금") = 0
            dr("요양기관정보사용서") = cBuffer
            dr("의료급여정보사용서") = ""
            dr("암등록통계사용서") = ""
            dtReturn.Rows.Add(dr)
            mDrWeb.Conn.Close()
            Return dtReturn
        End If

        ' Configuration is loaded only after the check has passed. The HOSPITAL row then marks the
        ' start of the code rows, which all carry "2" in the first column.
        mDrWeb.LoadCfg(False)
        dr = dtReturn.NewRow()
        dr("요양기관명") = "HOSPITAL"
        dr("인금") = 0
        dr("요양기관정보사용서") = ""
        dr("의료급여정보사용서") = ""
        dr("암등록통계사용서") = ""
        dtReturn.Rows.Add(dr)

        Dim cQuery As String = ""
        Dim cBrID As String = ""
        ' All IF_YN='Y' rows are read once, and the two loops below select from this same table in
        ' memory through DefaultView.RowFilter.
        cQuery = "SELECT BASEKIHO_CD_ORACLE,NAME,GUBUN,PRICE FROM BASEKIHO_CD_ORACLE WHERE IF_YN='Y' "
        da = New OleDbDataAdapter(cQuery, mDrWeb.Conn)
        dt = New DataTable()
        da.Fill(dt)

        Dim Arr1 As ArrayList = New ArrayList
        Dim Arr2 As ArrayList = New ArrayList

        Dim dr1 As DataRowView
        Dim dr2 As DataRowView

        Dim lBrCode As Boolean
        Dim rdata As OleDbDataReader
        Dim rbRBCode As RadioButton
        Dim i As Integer = 0

        ' Each match becomes one row holding the code, NAME, GUBUN and PRICE, with a null PRICE
        ' passed through util.NullToNum.
        dt.DefaultView.RowFilter = "NAME like '%의료기관정보사용서%'"
        For i = 0 To dt.DefaultView.Count - 1
            dr1 = dt.DefaultView(i)
            dr = dtReturn.NewRow()
            dr("요양기관명") = "2"
            dr("인금") = dr1("BASEKIHO_CD_ORACLE")
            dr("요양기관정보사용서") = dr1("NAME")
            dr("의료급여정보사용서") = dr1("GUBUN")
            dr("암등록통계사용서") = util.NullToNum(dr1("PRICE"))
            dtReturn.Rows.Add(dr)
            dr1 = Nothing
        Next
        ' Setting the filter again replaces the first one, so a NAME matching both patterns is
        ' added twice.
        dt.DefaultView.RowFilter = "NAME Like '%의료급여정보%'"
        For i = 0 To dt.DefaultView.Count - 1
            dr2 = dt.DefaultView(i)
            dr = dtReturn.NewRow()
            dr("요양기관명") = "2"
            dr("인금") = dr2("BASEKIHO_CD_ORACLE")
            dr("요양기관정보사용서") = dr2("NAME")
            dr("의료급여정보사용서") = dr2("GUBUN")
            dr("암등록통계사용서") = util.NullToNum(dr2("PRICE"))
            dtReturn.Rows.Add(dr)
            dr2 = Nothing
        Next

        Dim iCode As Integer = 0
        Dim cName As String = ""
        ' The radio button is never shown. Only its Checked value is used, choosing RBCODE when
        ' True and RBCODES when False.
        rbRBCode = New RadioButton
        lBrCode = False
        rbRBCode.Checked = True
        cBrID = util.StrIF(rbRBCode.Checked, "RBCODE", "RBCODES")

        cmd = mDrWeb.Conn.CreateCommand()
        ' The table name is concatenated into the SQL text, but it can only be one of the two
        ' literals chosen above.
        cmd.CommandText = "SELECT CODE,NAME FROM " + cBrID + " WHERE IF_YN='Y' AND NAME like '%암등록통계사용서%' "
        rdata = cmd.ExecuteReader()
        ' Only the first matching row is used. Any later matches are ignored.
        If rdata.Read() Then
            lBrCode = True
            cName = rdata("NAME")
            iCode = rdata("CODE")
        End If
        rdata.Close()
        If lBrCode = False Then
            ' Copies the matching BASEKIHO_CD_ORACLE rows with IF_YN 'Y', an empty fourth value,
            ' and 18 for RBCODE (127 for RBCODES), so that the SELECT that follows can find the
            ' code.
            cmd.CommandText = "INSERT INTO " + cBrID + " SELECT BASEKIHO_CD_ORACLE,NAME,'Y','', " & _
                                IIf(cBrID = "RBCODE", 18, 127) & " FROM BASEKIHO_CD_ORACLE WHERE IF_YN='Y' AND NAME like '%암등록통계사용서%' "
            ' A failed insert is only written to the trace output. The method goes on, and the SELECT that
            ' follows decides whether a row is added.
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                System.Diagnostics.Trace.WriteLine(ex.ToString())
            End Try
            cmd.CommandText = "SELECT CODE,NAME FROM " + cBrID + " WHERE IF_YN='Y' and NAME like '%암등록통계사용서%'"
            rdata = cmd.ExecuteReader()
            If rdata.Read Then
                lBrCode = True
                cName = rdata("NAME")
                iCode = rdata("CODE")
            End If
            rdata.Close()
        End If
        ' No row is added if the code is still missing after the insert. The fixed 18 matches the
        ' value inserted for RBCODE.
        If lBrCode = True Then
            dr = dtReturn.NewRow()
            dr("요양기관명") = "2"
            dr("인금") = iCode
            dr("요양기관정보사용서") = cName
            dr("의료급여정보사용서") = 18
            dr("암등록통계사용서") = 0
            dtReturn.Rows.Add(dr)
        End If
        ' Unchecking switches cBrID to RBCODES, and lBrCode is reset so the cancer lookup's result
        ' cannot carry over.
        rbRBCode.Checked = False
        lBrCode = False
        cBrID = util.StrIF(rbRBCode.Checked, "RBCODE", "RBCODES")

        cmd = mDrWeb.Conn.CreateCommand()
        cmd.CommandText = "SELECT CODE,NAME FROM " + cBrID + " WHERE IF_YN='Y' and NAME like '%만성질환자등록통계%'"
        rdata = cmd.ExecuteReader()
        If rdata.Read Then
            lBrCode = True
            cName = rdata("NAME")
            iCode = rdata("CODE")
        End If
        rdata.Close()
        If lBrCode = False Then
            cmd.CommandText = "INSERT INTO " + cBrID + " SELECT BASEKIHO_CD_ORACLE,NAME,'Y','', " & _
                                IIf(cBrID = "RBCODE", 18, 127) & " FROM BASEKIHO_CD_ORACLE WHERE IF_YN='Y' and NAME like '%만성질환자등록통계%' "
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                System.Diagnostics.Trace.WriteLine(ex.ToString())
            End Try
            cmd.CommandText = "SELECT CODE,NAME FROM " + cBrID + " WHERE IF_YN='Y' and NAME like '%만성질환자등록통계%'"
            rdata = cmd.ExecuteReader()
            If rdata.Read Then
                lBrCode = True
                cName = rdata("NAME")
                iCode = rdata("CODE")
            End If
            rdata.Close()
        End If
        If lBrCode = True Then
            dr = dtReturn.NewRow()
            dr("요양기관명") = "2"
            dr("인금") = iCode
            dr("요양기관정보사용서") = cName
            ' 127 matches the value inserted for RBCODES above.
            dr("의료급여정보사용서") = 127
            dr("암등록통계사용서") = 0
            dtReturn.Rows.Add(dr)
        End If
        mDrWeb.Conn.Close()
        Return dtReturn
    End Function
#End Region

End Class
