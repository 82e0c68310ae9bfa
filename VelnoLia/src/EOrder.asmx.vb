' Serves web methods that share state through mDrWeb. request_ASP looks the caller up in ASIIBOSS
' and builds a connection string from that row. It then points mDrWeb at that database, appends
' one EORDER row on the host database and sends a messenger notice. dtBIARR does the same setup
' from a user key and returns a sorted list built from mDrWeb.BIARR. Both must set ConnStr, open
' Conn and run F공통처리초기화읽기, in that order, before using mDrWeb further.
Imports System.Web.Services

Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService



    <WebMethod()> Public Function request_ASP(ByVal key As String) As String
        Dim rDic = util.drSPLIT(key, 전처리.중결합자, 20, 1000)
        Dim structON As String = rDic(0)
        Dim UID As String = rDic(1)
        Dim FKEY As String = rDic(2)
        Dim DRCODE As String = rDic(3)
        Dim LastMSG As String = rDic(4)
        Dim ERRMSG As String = ""

        ' Only a key whose first field is E-ORDER goes on; any other tag returns this message
        ' before a database is opened.
        If structON <> "E-ORDER" Then
            Return "데이타 구조가 E-ORDER가 아닙니다."
        End If

        Dim KeyConn As String = ""
        Dim SMARTconnStr As String = config.SMARTconnStr
        Dim SMARTConn As New OleDb.OleDbConnection(SMARTconnStr)
        Dim rCOMPANY As Object, rCOMPNO As Object, rCOMPTEL As Object

        Try
            '-- 스마트5에서 UID 로 사용자를 찾아 접속 정보를 읽는다.
            SMARTConn.Open()
            Dim cmd As OleDb.OleDbCommand = SMARTConn.CreateCommand
            Dim cmdText As String

            cmdText = "select * from ASIIBOSS WHERE NAME=?"
            cmd.CommandText = cmdText
            ' OleDb binds ? parameters by position, so the name given here does not matter; the
            ' upper-cased UID is what is matched against NAME.
            cmd.Parameters.AddWithValue("?", UID.ToUpper())
            Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader()
            Dim DBNAME As String, UserId As String, PW As String, enDBID As String

            If rdr.Read = True Then
                '업체정보
                If rdr("USERCHAR4") = "E" Then
                    rCOMPANY = util.NullToStr(rdr("USER9"))
                    rCOMPNO = util.NullToStr(rdr("USER11"))
                    rCOMPTEL = util.NullToStr(rdr("USER10"))

                    ' The three company values are kept both on mDrWeb and in locals, which later
                    ' fill the EORDER row and the notice text.
                    mDrWeb.svCOMPANY = rCOMPANY
                    mDrWeb.svCOMPNO = rCOMPNO
                    mDrWeb.svCOMPTEL = rCOMPTEL
                Else
                    Return "해당 사용자는 전자주문 이용자가 아닙니다."
                End If
            Else
                Return "해당 사용자는 저희 회사 고객이 아닙니다."
            End If

            ' Reached only when a row was read and USERCHAR4 is E, so rdr still sits on the
            ' matched row.
            DBNAME = rdr("BOSS_DBNAME").ToString().ToUpper()
            UserId = rdr("BOSS_DBID").ToString().ToUpper()
            PW = rdr("BOSS_DBPW").ToString().ToUpper()
            enDBID = rdr("DBID")

            KeyConn = "Provider=SQLOLEDB.1;Persist Security Info=True;Initial Catalog=" & DBNAME & ";User ID=" & UserId & ";Password=" & PW & ";Data Source=" & FEncry.F디코드(enDBID)
        Catch ex As Exception
            WS_Util1.DB에러리포트(mDrWeb, "ConnOpen() Emsg=" & ex.Message)
            Return "ConnOpen() Emsg=" & ex.Message
        Finally
            ' Finally runs on every exit from this Try, including the early Returns above, so
            ' SMARTConn is closed either way.
            SMARTConn.Close()
        End Try

        ' These fields must be set and Conn opened before F공통처리초기화읽기, which is handed mDrWeb and
        ' works through it.
        mDrWeb.ConnStr = KeyConn
        mDrWeb.xID = FKEY
        mDrWeb.xPASSWORD = LastMSG

        mDrWeb.ini = New Dr_ini_Web()
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()

        ERRMSG = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        ' A non-empty result ends the call before any EORDER row is written.
        If ERRMSG <> "" Then Return ERRMSG

        Dim HostConn As New OleDb.OleDbConnection(config.HostConnStr)
        Try
            Dim da As New OleDb.OleDbDataAdapter("select * from EORDER", HostConn)
            ' The command builder derives the INSERT that da.Update runs from this SELECT, and
            ' Fill gives dt the columns NewRow needs.
            Dim dac As New OleDb.OleDbCommandBuilder(da)
            Dim dt As New DataTable
            da.Fill(dt)

            Dim dr As DataRow
            dr = dt.NewRow
            dr("GUBUN") = "0"
            dr("IPADDRESS") = "WEB"
            dr("PCNAME") = "WEB"
            dr("SENDER") = ""
            dr("RECEIVER") = ""
            dr("SDATE") = util.DTOC4(Now, False)
            dr("KIND") = ""
            dr("REGDATE") = Now
            dr("DRCODE") = DRCODE
            dr("MEMO") = ""

            dr("nHOSPITAL") = 1
            dr("nAprovePC") = rCOMPANY
            dr("BCONTENTS") = rCOMPNO
            dr("XCONTENTS") = rCOMPTEL


            ' For example, DRCODE D7 and FKEY K1 give D7-K1.
            dr("LDATETIME") = DRCODE & "-" & FKEY
            dr("UDATE") = util.DTOC4(Now, False)

            dt.Rows.Add(dr)
            ' Update writes only rows in the Added state, so rows loaded by Fill stay as they are
            ' and only this row is inserted.
            da.Update(dt)

        Catch ex As Exception
            WS_Util1.DB에러리포트(mDrWeb, "request_ASP() OleDbDataAdapter Err=" & ex.Message)
            Return "request_ASP() OleDbDataAdapter Err=" & ex.Message
        Finally
            HostConn.Close()
        End Try

        '--안드로이드 전송---------------------------
        Try
            Dim title As String = "신규 회원"
            ' The message is @ followed by six fields joined by /; if sending throws, the error is
            ' only reported and the method still returns an empty string.
            util.F메신저처리(mDrWeb, "@" & UID & "/" & rCOMPANY & "/" & rCOMPNO & "/" & rCOMPTEL & "/" & mDrWeb.xID & "/" & DRCODE, mDrWeb.xID, "E-ORDER", title, "", util.STRT(DRCODE, UID, ""))


        Catch ex As Exception
            WS_Util1.DB에러리포트(mDrWeb, "IOS PUSH-연동 request_ASP() Emsg=" & ex.Message)
        End Try

        ' Empty means success; each failure path above returns non-empty text.
        Return ""
    End Function

    <WebMethod()> Public Function WebPrint(ByVal cUserKey As String) As String
        ' Any key not starting with P200 is refused before it is split.
        If util.drLEFT(cUserKey, 4) <> "P200" Then
            Return "Err:비정상상 접속1"
        End If

        Dim rDic = util.drSPLIT(cUserKey, 전처리.중결합자, 20, 1000)

        cUserKey = util.SUBS(rDic(0), 5, 10000000)
        ' txtOUT is built from the remainder before the second split, and it alone is returned.
        Dim txtOUT As String = FEncry.F암호걸기(cUserKey, False)

        Dim rHospname As String = rDic(1)
        If rHospname = "" Then
            rHospname = "(알수없음)"
        End If

        Dim rdc2 = util.drSPLIT(cUserKey, 전처리.중결합자, 20, 1000)

        cUserKey = rdc2(0)


        Dim KeyConn As String = "", ConnStr As String = "", xID As String = ""
        Dim xPASSWORD As String = ""
        Dim ERRMSG As String = ""
        Dim oWs As New WS_EOrder
        ' The logging call runs on a new instance; its outcome does not change what WebPrint
        ' returns.
        ERRMSG = oWs.UserKeyConStr_With_Log(cUserKey, KeyConn, ConnStr, xID, rHospname)

        Return txtOUT
    End Function


    <WebMethod>
    Public Function ArrayTest() As String()

        Dim res(2) As String

        res(0) = "1"
        res(1) = "2"
        res(2) = "3"

        Return res

    End Function
    <WebMethod>
    Public Function ArrayNullTest() As String()

        ' An upper bound of -1 makes a zero-length array, so callers get an empty array rather
        ' than Nothing.
        Dim res(-1) As String

        Return res

    End Function

    <WebMethod()> Public Function dtTest(ByVal cUserKey As String, ByVal nGuraeCode As String, ByVal yyyyDATE1 As String, ByVal yyyyDATE2 As String) As DataTable

        Dim dt As DataTable
        dt = New DataTable

        Dim col As System.Data.DataColumn
        dt = New DataTable
        ' A DataTable returned from a web method needs a TableName to be serialized.
        dt.TableName = "dtTest"

        col = New System.Data.DataColumn
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "COL_A"
        dt.Columns.Add(col)

        col = New System.Data.DataColumn
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "COL_B"
        dt.Columns.Add(col)

        col = New System.Data.DataColumn
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "COL_D"
        dt.Columns.Add(col)

        Dim dr As DataRow

        dr = dt.NewRow
        dr("COL_A") = yyyyDATE1
        dr("COL_B") = nGuraeCode
        dr("COL_D") = ""

        dt.Rows.Add(dr)

        Return dt

    End Function

    <WebMethod()> Public Function dtBIARR(ByVal cUserKey As String) As String()

        Dim ConnStr As String = "", KeyConn As String = "", xID As String = "", xPASSWORD As String = ""
        Dim ERRMSG As String = ""

        ConnStr = UserKeyConStr(cUserKey, KeyConn, xID, xPASSWORD)

        mDrWeb.ConnStr = ConnStr
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD

        mDrWeb.ini = New Dr_ini_Web()

        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()

        Dim FCONN As OleDb.OleDbConnection = mDrWeb.Conn

        ' Same order as request_ASP, with GEJONG_READ before the initialization read and LoadCfg
        ' after it.
        mDrWeb.GEJONG_READ(FCONN)

        ERRMSG = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        If ERRMSG <> "" Then
            ' An initialization error comes back as a one-element array holding the message.
            Dim rDD(0) As String
            rDD(0) = ERRMSG
            Return rDD
        End If

        mDrWeb.LoadCfg(False)

        '-------------------------------------------------------------------
        '전역 기종을 이용하여 해당 환자의 기종별 환자에 대하여 검색하여 자료를 읽어들인다.
        '-------------------------------------------------------------------
        Dim 검색용배열(-1) As String

        Dim I As Integer
        For I = 1 To mDrWeb.BIARR.Length - 1
            If util.prtSUBS(mDrWeb.BIARR(I), 5, 16).Trim() <> "" Then
                ' The name part, padded to 16 by ASPACE, comes first so Array.Sort orders entries
                ' by name; the first three characters follow after 중결합자.
                util.arrStrADD(검색용배열, util.ASPACE(util.SUBS(mDrWeb.BIARR(I), 5, 10000000), 16) & 중결합자 & util.SUBS(mDrWeb.BIARR(I), 1, 3))
            End If
        Next
        Array.Sort(검색용배열)

        Dim BIARR As String() = New String(검색용배열.Length) {}
        BIARR(0) = "TEXT"
        For I = 0 To 검색용배열.Length - 1
            ' The code is read back from the last three characters of the sort key and written in
            ' front of the name.
            BIARR(I + 1) = util.STRZERO(util.drVAL(util.drRIGHT(검색용배열(I), 3), True), 3) & 중결합자 & util.STRT(util.SUBS(검색용배열(I), 1, 16), 중결합자, "")
        Next

        Return BIARR
    End Function
End Class
