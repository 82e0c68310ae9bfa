' Web service methods that turn a delimited key into a database connection and return a
' three-column string DataTable of supplier entries for a member. Each method fills the shared
' fields from the split key, gets a connection string from WS_EOrder.UserKeyConStr, opens an OleDb
' connection held in drWeb and closes it in a Finally block. GEJONG_READ and the ini check run
' first, then LoadCfg and F복수공급자배열작성 build the supplier array that the rows are read from.
' dtMultiSaup also appends three lookup rows after the supplier rows.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.XPath
Imports System.Convert
Imports System.Web

Imports System.Web.HttpContext

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' These request values are class fields, so each web method overwrites them on every call.
    ''' </summary>
    Dim iSaup As Integer, sUserID As String
    Dim iSaupja As Integer, sigumGubun As Integer
    Dim iSabun As Integer, sigumIndex As Integer, sigum연대보증인 As Integer

    Dim dt사업장 As DataTable, dc사업장 As DataColumn, dr사업장 As DataRow
    ''' <summary>
    ''' drWeb gets its connection string, login and opened Conn before GEJONG_READ, the ini check
    ''' and LoadCfg are called on it.
    ''' </summary>
    Dim fpsData As Cfps, drWeb As Dr_Web

    ''' <summary>
    ''' Counts grid rows whose HN.DK.YY.LOAD cell converts to a positive integer and returns False
    ''' as soon as the count passes 99. For example, 100 positive rows give False at the hundredth
    ''' and 99 give True. Zero and negative values are not counted.
    ''' </summary>
    Private Function F건수확인() As Boolean
        Dim I As Integer, J As Integer, iCount As Integer
        For I = 0 To fpsData.RowCount - 1
            J = CInt(fpsData.Cells(I, fpsData.Pos(HN.DK.YY.LOAD)).Value) ' 한건에대한 처리
            If J > 0 Then
                iCount = iCount + 1
                If iCount > 99 Then Return False
            End If
        Next
        Return True
    End Function


    <WebMethod()> _
    Public Function dtMultiSaup160426(ByVal key As String) As DataTable
        '세션
        Dim Data() As String, strConnStr As String
        '세션
        Dim Temp, ID, PASSWORD, WEBID, sKey As String

        ' Key fields by position: 0 is the session key, 1 the user id, and 2 to 5 are numbers
        ' passed through drVAL before CInt.
        Data = drSPLIT(key, HN.DK.SPLT, 10, 1000)
        sKey = Data(0)
        sUserID = Data(1)
        iSaupja = CInt(drVAL(Data(2), True)) '사업자
        iSabun = CInt(drVAL(Data(3), True)) '사번
        sigum연대보증인 = CInt(drVAL(Data(4), True))
        sigumGubun = CInt(drVAL(Data(5), True))
        Dim dt1 As New DataTable

        dt사업장 = New DataTable
        dt사업장.TableName = HN.DK.DT2
        dc사업장 = New DataColumn
        dc사업장.DataType = System.Type.GetType(HN.DK.pSTR)
        dc사업장.ColumnName = HN.DK.DT2
        dt사업장.Columns.Add(dc사업장)

        dc사업장 = New DataColumn
        dc사업장.DataType = System.Type.GetType(HN.DK.pSTR)
        dc사업장.ColumnName = HN.DK.DT1
        dt사업장.Columns.Add(dc사업장)

        dc사업장 = New DataColumn
        dc사업장.DataType = System.Type.GetType(HN.DK.pSTR)
        dc사업장.ColumnName = HN.DK.MSG
        dt사업장.Columns.Add(dc사업장)


        strConnStr = ""
        PASSWORD = ""
        Temp = ""
        WEBID = ""
        ID = ""
        Dim ws_Eorder As New WS_EOrder
        ' ID and PASSWORD are copied into drWeb right after this call, which is why they are
        ' cleared before it.
        strConnStr = ws_Eorder.UserKeyConStr(sKey, WEBID, ID, PASSWORD)

        drWeb.ConnStr = strConnStr
        drWeb.xID = ID
        drWeb.xPASSWORD = PASSWORD


        drWeb.ini = New Dr_ini_Web
        drWeb.Conn = New System.Data.OleDb.OleDbConnection(drWeb.ConnStr)
        drWeb.ParamConn = drWeb.Conn
        ' Open runs before Try, so the Finally Close only covers failures after the connection is
        ' open.
        drWeb.Conn.Open()
        Try
        drWeb.GEJONG_READ(drWeb.Conn)

        ' A non-empty result ends the method early with one row holding today's date from DTOC4,
        ' the returned text and an empty MSG. LoadCfg and the supplier lookup never run, but
        ' Finally still closes the connection.
        Temp = drWeb.ini.F공통처리초기화읽기(drWeb)
        If Temp <> "" Then
            dr사업장 = dt사업장.NewRow

            dr사업장.Item(HN.DK.DT2) = DTOC4(Today, False)
            dr사업장.Item(HN.DK.DT1) = Temp
            dr사업장.Item(HN.DK.MSG) = ""
            dt사업장.Rows.Add(dr사업장)
            Return dt사업장

        End If


        drWeb.LoadCfg(False)

        Dim cSaupjaBuBono As Integer
        cSaupjaBuBono = iSabun
        ' The lookup key is the member number, except that sigum연대보증인 is used when sigumGubun is
        ' 22, 23, 28 or 31. For example, sigumGubun 23 with iSabun 5 and sigum연대보증인 9 looks up 9.
        If sigumGubun = 22 Or sigumGubun = 23 Or sigumGubun = 28 Or sigumGubun = 31 Then cSaupjaBuBono = sigum연대보증인

        F복수공급자배열작성(drWeb)

        Dim i복수공급자 As Integer
        ' Reads SG36 from the SAHWGYOJE row with GUBUN 1 and MAGAM 1, with cSaupjaBuBono passed
        ' for :a1. NVL turns a null into 0.
        i복수공급자 = CInt(GuraeReadFast(drWeb.Conn, "Select NVL(SG36,0) From SAHWGYOJE Where  YYYYMM = :a1  AND GUBUN = 1 AND MAGAM = 1", cSaupjaBuBono, False, False))
        ' Only indexes 1 to Count-1 select a single entry, and index 0 never does. With 4 entries,
        ' SG36 = 3 returns only entry 3, while 4 falls through to the fixed setting.
        If i복수공급자 > 0 And i복수공급자 < drWeb.xl복수공급자.Count Then
            iSaup = i복수공급자
            dr사업장 = dt사업장.NewRow

            dr사업장.Item(HN.DK.DT2) = "복수공급자 있음"
            dr사업장.Item(HN.DK.DT1) = "지정됨"
            ' MSG joins elements 1, 0 and 2 with hyphens, then elements 5 and 6 after asterisks.
            ' For example, entry (A, B, C, _, _, F, G) gives B-A-C*F*G.
            dr사업장.Item(HN.DK.MSG) = drWeb.xl복수공급자(iSaup)(1) & "-" & drWeb.xl복수공급자(iSaup)(0) & "-" & drWeb.xl복수공급자(iSaup)(2) & "*" & drWeb.xl복수공급자(iSaup)(5) & "*" & drWeb.xl복수공급자(iSaup)(6)


            dt사업장.Rows.Add(dr사업장)
        Else
            ' With no stored choice, the configured fixed index is tried under the same 1 to
            ' Count-1 range.
            If drWeb.x복수공급자고정 > 0 And drWeb.x복수공급자고정 < drWeb.xl복수공급자.Count Then
                iSaup = drWeb.x복수공급자고정
                dr사업장 = dt사업장.NewRow

                dr사업장.Item(HN.DK.DT2) = "복수공급자 있음"
                dr사업장.Item(HN.DK.DT1) = "지정됨"
                dr사업장.Item(HN.DK.MSG) = drWeb.xl복수공급자(iSaup)(1) & "-" & drWeb.xl복수공급자(iSaup)(0) & "-" & drWeb.xl복수공급자(iSaup)(2) & "*" & drWeb.xl복수공급자(iSaup)(5) & "*" & drWeb.xl복수공급자(iSaup)(6)


                dt사업장.Rows.Add(dr사업장)
            Else
                ' Otherwise every entry up to the last one with a non-empty element 1 is listed,
                ' so blank entries at the end are dropped but blank entries in between are kept.
                ' With 5 entries where only 0 and 2 have element 1 set, rows 0 to 2 are returned.
                ' If none is set, all entries are listed, and an empty array gives no rows.
                Dim iIdx As Integer = drWeb.xl복수공급자.Count - 1
                For iSaup = drWeb.xl복수공급자.Count - 1 To 0 Step -1
                    If drWeb.xl복수공급자(iSaup)(1) <> "" Then
                        iIdx = iSaup
                        Exit For
                    End If
                Next iSaup
                For iSaup = 0 To iIdx
                    dr사업장 = dt사업장.NewRow

                    dr사업장.Item(HN.DK.DT2) = "복수공급자 있음"
                    dr사업장.Item(HN.DK.DT1) = "지정됨"
                    dr사업장.Item(HN.DK.MSG) = drWeb.xl복수공급자(iSaup)(1) & "-" & drWeb.xl복수공급자(iSaup)(0) & "-" & drWeb.xl복수공급자(iSaup)(2) & "*" & drWeb.xl복수공급자(iSaup)(5) & "*" & drWeb.xl복수공급자(iSaup)(6)

                    dt사업장.Rows.Add(dr사업장)
                Next iSaup
            End If
        End If

        Return dt사업장
        Finally
            drWeb.Conn.Close()
        End Try
    End Function
    <WebMethod()> _
    Public Function dtMultiSaup(ByVal key As String) As DataTable
        '세션
        Dim Data() As String, strConnStr As String
        '세션
        Dim Temp, ID, PASSWORD, WEBID, sKey As String


        ' This uses the same field layout as dtMultiSaup160426, but it splits on HN.DK.SPLT2 and
        ' adds a seventh field, sigumIndex, which only the phone row uses.
        Data = drSPLIT(key, HN.DK.SPLT2, 20, 1000)
        sKey = Data(0)
        sUserID = Data(1)
        iSaupja = CInt(drVAL(Data(2), True)) '사업자
        iSabun = CInt(drVAL(Data(3), True)) '사번
        sigum연대보증인 = CInt(drVAL(Data(4), True))
        sigumGubun = CInt(drVAL(Data(5), True))
        sigumIndex = CInt(drVAL(Data(6), True))
        Dim dt1 As New DataTable

        ' The columns here are BRID, BRNM and MSG, under table name HN.DK.DT3.
        dt사업장 = New DataTable
        dt사업장.TableName = HN.DK.DT3
        dc사업장 = New DataColumn
        dc사업장.DataType = System.Type.GetType(HN.DK.pSTR)
        dc사업장.ColumnName = HN.DK.BRID
        dt사업장.Columns.Add(dc사업장)

        dc사업장 = New DataColumn
        dc사업장.DataType = System.Type.GetType(HN.DK.pSTR)
        dc사업장.ColumnName = HN.DK.BRNM
        dt사업장.Columns.Add(dc사업장)

        dc사업장 = New DataColumn
        dc사업장.DataType = System.Type.GetType(HN.DK.pSTR)
        dc사업장.ColumnName = HN.DK.MSG
        dt사업장.Columns.Add(dc사업장)


        strConnStr = ""
        PASSWORD = ""
        Temp = ""
        WEBID = ""
        ID = ""
        Dim ws_Eorder As New WS_EOrder
        strConnStr = ws_Eorder.UserKeyConStr(sKey, WEBID, ID, PASSWORD)

        drWeb.ConnStr = strConnStr
        drWeb.xID = ID
        drWeb.xPASSWORD = PASSWORD


        drWeb.ini = New Dr_ini_Web
        drWeb.Conn = New System.Data.OleDb.OleDbConnection(drWeb.ConnStr)
        drWeb.ParamConn = drWeb.Conn
        drWeb.Conn.Open()
        Try
        drWeb.GEJONG_READ(drWeb.Conn)

        Temp = drWeb.ini.F공통처리초기화읽기(drWeb)
        ' This is the same early return as in the other method, and the three trailing lookup rows
        ' are not added on it.
        If Temp <> "" Then
            dr사업장 = dt사업장.NewRow

            dr사업장.Item(HN.DK.BRID) = DTOC4(Today, False)
            dr사업장.Item(HN.DK.BRNM) = Temp
            dr사업장.Item(HN.DK.MSG) = ""

            dt사업장.Rows.Add(dr사업장)
            Return dt사업장

        End If


        drWeb.LoadCfg(False)

        Dim im As Integer, i복수공급자 As Integer
        im = iSabun
        ' im follows the same substitution rule as cSaupjaBuBono and is also the :a1 value for the
        ' lookups at the end.
        If sigumGubun = 22 Or sigumGubun = 23 Or sigumGubun = 28 Or sigumGubun = 31 Then im = sigum연대보증인
        F복수공급자배열작성(drWeb)
        i복수공급자 = CInt(GuraeReadFast(drWeb.Conn, "Select NVL(SG36,0) From SAHWGYOJE Where  YYYYMM = :a1  AND GUBUN = 1 AND MAGAM = 1", im, False, False))
        If i복수공급자 > 0 And i복수공급자 < drWeb.xl복수공급자.Count Then
            iSaup = i복수공급자
            dr사업장 = dt사업장.NewRow

            dr사업장.Item(HN.DK.BRID) = "복수공급자 있음"
            dr사업장.Item(HN.DK.BRNM) = "지정됨"
            ' MSG here holds only element 1 and element 0, for example B-A.
            dr사업장.Item(HN.DK.MSG) = drWeb.xl복수공급자(iSaup)(1) & "-" & drWeb.xl복수공급자(iSaup)(0)

            dt사업장.Rows.Add(dr사업장)
        Else
            If drWeb.x복수공급자고정 > 0 And drWeb.x복수공급자고정 < drWeb.xl복수공급자.Count Then
                iSaup = drWeb.x복수공급자고정
                dr사업장 = dt사업장.NewRow

                dr사업장.Item(HN.DK.BRID) = "복수공급자 있음"
                dr사업장.Item(HN.DK.BRNM) = "지정됨"
                dr사업장.Item(HN.DK.MSG) = drWeb.xl복수공급자(iSaup)(1) & "-" & drWeb.xl복수공급자(iSaup)(0)

                dt사업장.Rows.Add(dr사업장)
            Else
                Dim iIdx As Integer = drWeb.xl복수공급자.Count - 1
                For iSaup = drWeb.xl복수공급자.Count - 1 To 0 Step -1
                    If drWeb.xl복수공급자(iSaup)(1) <> "" Then
                        iIdx = iSaup
                        Exit For
                    End If
                Next iSaup
                For iSaup = 0 To iIdx
                    dr사업장 = dt사업장.NewRow

                    dr사업장.Item(HN.DK.BRID) = "복수공급자 있음"
                    dr사업장.Item(HN.DK.BRNM) = "지정됨"
                    dr사업장.Item(HN.DK.MSG) = drWeb.xl복수공급자(iSaup)(1) & "-" & drWeb.xl복수공급자(iSaup)(0)

                    dt사업장.Rows.Add(dr사업장)
                Next iSaup
            End If
        End If

        ' Three rows with an empty BRID always follow the supplier rows, so callers can find them
        ' by their BRNM label or as the last three rows.
        dr사업장 = dt사업장.NewRow

        dr사업장.Item(HN.DK.BRID) = ""
        dr사업장.Item(HN.DK.BRNM) = "시군명"
        dr사업장.Item(HN.DK.MSG) = GuraeReadFast(drWeb.Conn, "SELECT CB11 FROM SANG_CODE1 WHERE SB16 = :a1 and SB15='CB'", im, False, False)
        dt사업장.Rows.Add(dr사업장)


        dr사업장 = dt사업장.NewRow

        dr사업장.Item(HN.DK.BRID) = ""
        dr사업장.Item(HN.DK.BRNM) = "지원금 전화번호"
        ' SB12 of the SANG_CODE1 row keyed by sigumIndex is used only when sigumIndex is positive
        ' and the cfg숫자 setting equals 1. Otherwise CB28 of the row keyed by im is used. AndAlso
        ' skips the config read when sigumIndex is 0 or less.
        If sigumIndex > 0 AndAlso drWeb.cfg숫자("CFG_SECTION", "CFG_KEY", "") = 1 Then
            dr사업장.Item(HN.DK.MSG) = SaReadFast(drWeb.Conn, "Select   NVL(SB12,'')   AS TEL3    From SANG_CODE1 Where SB16 = :a1 and sb15='CB'", sigumIndex, True)
        Else
            dr사업장.Item(HN.DK.MSG) = GuraeReadFast(drWeb.Conn, "SELECT CB28 FROM SANG_CODE1 WHERE SB16 = :a1 and SB15='CB'", im, False, False)
        End If
        dt사업장.Rows.Add(dr사업장)


        dr사업장 = dt사업장.NewRow

        dr사업장.Item(HN.DK.BRID) = ""
        dr사업장.Item(HN.DK.BRNM) = "PC결제번호"
        ' SB1 is read from the same SANG_CODE1 'CB' row keyed by im that supplied CB11 for the 시군명
        ' row.
        dr사업장.Item(HN.DK.MSG) = GuraeReadFast(drWeb.Conn, "SELECT SB1  FROM SANG_CODE1 WHERE SB16 = :a1 and SB15='CB'", im, False, False)
        dt사업장.Rows.Add(dr사업장)


        Return dt사업장
        Finally
            drWeb.Conn.Close()
        End Try
    End Function

End Class
