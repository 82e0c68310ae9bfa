' Adds three key-checked web methods that write to databases: PermitVIP stores a contact number on
' a host 거래처 row and may insert one row into the current year's 청취 table, while SqlNonQueryHOST
' and SqlNonQuery run a caller-supplied statement on the host or the user's own database. Each
' method passes the key to UserKeyConStr on a separate WS_EOrder instance, loads the returned
' connection string and credentials into the shared mDrWeb field, opens that connection and runs
' F공통처리초기화읽기 before other work. Results are text: "ERROR"-prefixed or init messages on failure, a
' success text otherwise.
Imports System.Data.OleDb
Imports System.Web.Services
Imports VelnoLia.util
Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService
    <WebMethod()>
    Public Function PermitVIP(
                                    ByVal cUserKey As String,
                                    ByVal P1 As String,
                                    ByVal P2 As String,
                                    ByVal P3 As String,
                                    ByVal P4 As String,
                                    ByVal P5 As String,
                                    ByVal P6 As String,
                                    ByVal P7 As String,
                                    ByVal CUST As String, ByVal PHONE As String
                                     ) As String

        Dim dt거래처 As New DataTable
        dt거래처.TableName = "거래처"
        Dim dt사원 As New DataTable
        dt사원.TableName = "사원"

        Dim 청취코드 As Integer

        Dim ServiceReturnValue As String = ""

        Dim cUser As String = ""
        Dim cSysName As String = ""
        Dim cSysPASS As String = ""
        Dim MSG As String = ""
        Dim ws As New WS_EOrder

        ServiceReturnValue = ws.UserKeyConStr(cUserKey, cUser, cSysName, cSysPASS)
        ' A failed lookup, or a user other than DBAGNT, gets a bare "ERROR" before any connection
        ' is opened.
        If drLEFT(ServiceReturnValue, 5) = "ERROR" Or Not cUser = "DBAGNT" Then Return "ERROR"

        mDrWeb.ConnStr = ServiceReturnValue
        mDrWeb.xID = cSysName
        mDrWeb.xPASSWORD = cSysPASS


        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        ' The connection must be open before F공통처리초기화읽기 runs; because mDrWeb is an instance field,
        ' each early return below closes its Conn itself.
        mDrWeb.Conn.Open()
        MSG = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        If Not MSG = "" Then mDrWeb.Conn.Close() : Return MSG

        ' Key only echoes P1 to P7 and CUST in query-string form, for example "&P1=7&P2=..."; it
        ' appears in the error texts and the success text.
        Dim Key As String = "&P1=" & P1 + "&P2=" & P2 + "&P3=" & P3 + "&P4=" & P4 + "&P5=" & P5 + "&P6=" & P6 + "&P7=" & P7 + "&CUST=" & CUST

        Dim notes As String
        Dim csKEY As String
        Dim tel As String
        Dim csIP As String
        Dim 전화구분 As String
        Dim 전화번호 As String
        Dim 처리자 As String
        Dim itel As Integer

        csKEY = P1
        tel = P2
        csIP = P3
        전화구분 = P4
        notes = P5
        전화번호 = P6
        처리자 = P7
        itel = drVAL(CUST, True)

        ' The host 거래처 table is reached through HostConnStr on its own connection, which the
        ' adapter opens and closes itself during Fill and Update.
        Dim connSocket As New OleDbConnection(HostConnStr)

        Dim cUPDATE As String
        cUPDATE = ""
        Try

            cUPDATE = "SELECT 거래처.NO, 거래처.비상전화, 거래처.비상전화1, 거래처.비상전화2, 거래처.직원, 거래처.처리메모No FROM 거래처 WHERE 거래처.NO = ?"
            Dim da00 As New OleDbDataAdapter(cUPDATE, connSocket)
            da00.SelectCommand.Parameters.AddWithValue("@NO", csKEY)
            Dim cm00 As New OleDbCommandBuilder(da00)
            Dim dt00 As New DataTable
            da00.Fill(dt00)
            ' When no host row has NO equal to csKEY, nothing is written there and the method
            ' carries on.
            If dt00.Rows.Count > 0 Then
                With dt00.Rows(0)
                    ' 전화구분 "1" or "2" stores 전화번호 as a number through drVAL; any other value
                    ' stores the raw text in 비상전화. 처리메모No gets cSysName, a backtick and today's
                    ' date as yyyy-MM-dd.
                    Select Case 전화구분
                        Case "1"
                            .Item("비상전화1") = drVAL(전화번호, True)
                        Case "2"
                            .Item("비상전화2") = drVAL(전화번호, True)
                        Case Else
                            .Item("비상전화") = 전화번호
                    End Select
                    .Item("직원") = 처리자
                    .Item("처리메모No") = cSysName + "`" + Format(Now, "yyyy-MM-dd")
                End With
                da00.Update(dt00)
            End If
        Catch ex As Exception
            ' A failure in the host update closes the user connection and returns "ERROR" with the
            ' exception message.
            mDrWeb.Conn.Close()
            Return "ERROR" + ex.Message

        End Try


        Dim GUBUN As Boolean
        GUBUN = False
        ' A positive CUST is taken as the customer number directly; otherwise the first row found
        ' by tel and csIP supplies NO. With neither, GUBUN stays False, no 청취 row is inserted, and
        ' the call still ends in the success text.
        If itel > 0 Then
            GUBUN = True
        Else
            dt거래처 = dt거래처읽기(tel, "", csIP)
            If Not dt거래처.Rows.Count = 0 Then
                itel = dt거래처.Rows(0).Item("NO")
                GUBUN = True
            End If
        End If

        Try
            ' The first 사원 row for cSysName sets cfg영업고정코드, later written as @영업; with no row the
            ' field keeps whatever value mDrWeb already held.
            dt사원 = dt사원읽기(mDrWeb.Conn, cSysName)
            If dt사원.Rows.Count > 0 Then
                mDrWeb.cfg영업고정코드 = dt사원.Rows(0).Item("NO")
            End If
        Catch ex As Exception
            mDrWeb.Conn.Close()
            Return "ERROR 사원찾기 " + Key + " 사원 찾기" + "<br>" + ex.Message
        End Try

        If GUBUN = True Then
            Try
                청취코드 = F신규번호(mDrWeb, DTOC(Now, False, 0))
            Catch ex As Exception
                mDrWeb.Conn.Close()
                Return "ERROR 청취코드 " + Key + " 신규번호" + "<br>" + ex.Message
            End Try


            ' OleDb binds ? markers by position, so the parameters must be added in the same order
            ' as the column list in the INSERT below.
            Dim tCmd_청취 As OleDbCommand = mDrWeb.Conn.CreateCommand
            tCmd_청취.Parameters.Add("@NO", OleDbType.Integer)
            tCmd_청취.Parameters.Add("@MEMO", OleDbType.Integer)
            tCmd_청취.Parameters.Add("@일자", OleDbType.VarChar, 8)
            tCmd_청취.Parameters.Add("@구분", OleDbType.Integer)
            tCmd_청취.Parameters.Add("@업체", OleDbType.Integer)
            tCmd_청취.Parameters.Add("@직원", OleDbType.Integer)
            tCmd_청취.Parameters.Add("@NOTES", OleDbType.VarChar, 255)
            tCmd_청취.Parameters.Add("@AMT", OleDbType.Decimal)
            tCmd_청취.Parameters.Add("@CASH", OleDbType.Decimal)
            tCmd_청취.Parameters.Add("@CARD", OleDbType.Decimal)
            tCmd_청취.Parameters.Add("@VAT", OleDbType.Decimal)
            tCmd_청취.Parameters.Add("@영업", OleDbType.Integer)
            tCmd_청취.Parameters.Add("@총무", OleDbType.Integer)
            tCmd_청취.Parameters.Add("@AMT2", OleDbType.Decimal)
            tCmd_청취.Parameters.Add("@REMARK", OleDbType.VarChar, 255)
            tCmd_청취.Parameters.Add("@전표", OleDbType.Integer)
            tCmd_청취.Parameters("@NO").Value = 청취코드
            tCmd_청취.Parameters("@MEMO").Value = 0
            tCmd_청취.Parameters("@일자").Value = DTOC(Now, False, 0)
            tCmd_청취.Parameters("@구분").Value = 205 '콜센타
            tCmd_청취.Parameters("@업체").Value = itel
            tCmd_청취.Parameters("@직원").Value = 32
            tCmd_청취.Parameters("@NOTES").Value = notes
            tCmd_청취.Parameters("@AMT").Value = 0
            tCmd_청취.Parameters("@CASH").Value = 1
            tCmd_청취.Parameters("@CARD").Value = 0
            tCmd_청취.Parameters("@VAT").Value = 0
            tCmd_청취.Parameters("@영업").Value = mDrWeb.cfg영업고정코드
            tCmd_청취.Parameters("@총무").Value = 0
            tCmd_청취.Parameters("@AMT2").Value = 0
            tCmd_청취.Parameters("@REMARK").Value = TimeStamp(cSysName)
            tCmd_청취.Parameters("@전표").Value = 0

            ' The target table name is 청취 followed by cYY of the current year; the VALUES list
            ' needs sixteen markers, one for each parameter added above.
            tCmd_청취.CommandText = "INSERT INTO 청취" + cYY(Now.Year) + "(NO, MEMO, 일자, 구분, 업체, 직원, NOTES, AMT, CASH, CARD, VAT, 영업, 총무, AMT2, REMARK, 전표) VALUES(" + REPL("?,", 15) + "?)"
            cUPDATE = tCmd_청취.CommandText

            Try
                tCmd_청취.ExecuteNonQuery()
            Catch ex As Exception
                Return "ERROR 청취입력" + cUPDATE + "<br>" + Key + "<br>" + ex.Message
            Finally
                ' The Finally closes the connection whether the insert succeeds or fails.
                mDrWeb.Conn.Close()
            End Try
        End If

        ' On the insert path the connection is already closed, and closing again is allowed; when
        ' GUBUN is False this is the only close.
        mDrWeb.Conn.Close()
        PermitVIP = "성공" + Key
    End Function

    <WebMethod()>
    Public Function SqlNonQueryHOST(ByVal cUserKey As String, ByVal sql As String) As String
        Dim cmd As OleDbCommand
        Dim cUser As String = ""
        Dim cSysName As String = ""
        Dim cstring As String = ""
        Dim cSysPASS As String = ""
        Dim ErrMsg As String
        Dim ws As New WS_EOrder
        ErrMsg = ""

        ' As in PermitVIP, only DBAGNT passes this check.
        cstring = ws.UserKeyConStr(cUserKey, cUser, cSysName, cSysPASS)
        If drLEFT(cstring, 5) = "ERROR" Or Not cUser = "DBAGNT" Then Return "ERROR"

        mDrWeb.ConnStr = cstring
        mDrWeb.xID = cSysName
        mDrWeb.xPASSWORD = cSysPASS


        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()
        ErrMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)

        ' The user connection serves only the init check and is closed before the init result is
        ' examined.
        mDrWeb.Conn.Close()
        If Not ErrMsg = "" Then Return ErrMsg


        Dim connSocket As New OleDbConnection(HostConnStr)
        cmd = connSocket.CreateCommand()
        cmd.CommandText = sql
        Try
            connSocket.Open()
            cmd.ExecuteNonQuery()
        Catch E As Exception
            ' Failure returns "ERROR" plus the statement text, without the exception message.
            Return "ERROR" + sql
        Finally
            connSocket.Close()
        End Try

        Return "Done:" + sql

    End Function
    ''' <summary>
    ''' Unlike SqlNonQueryHOST, any user the key check accepts may run sql, and it executes on the
    ''' user's own connection, still open from the init check.
    ''' </summary>
    <WebMethod()>
    Public Function SqlNonQuery(ByVal cUserKey As String, ByVal sql As String) As String
        Dim cmd As OleDbCommand
        Dim cUser As String = ""
        Dim cSysName As String = ""
        Dim cstring As String = ""
        Dim cSysPASS As String = ""
        Dim ErrMsg As String
        Dim ws As New WS_EOrder
        ErrMsg = ""

        cstring = ws.UserKeyConStr(cUserKey, cUser, cSysName, cSysPASS)
        If drLEFT(cstring, 5) = "ERROR" Then Return "ERROR"

        mDrWeb.ConnStr = cstring
        mDrWeb.xID = cSysName
        mDrWeb.xPASSWORD = cSysPASS


        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()
        ErrMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)

        If Not ErrMsg = "" Then mDrWeb.Conn.Close() : Return ErrMsg


        cmd = mDrWeb.Conn.CreateCommand()
        cmd.CommandText = sql
        Try
            cmd.ExecuteNonQuery()
        Catch E As Exception
            Return "ERROR" + sql
        Finally
            ' The Finally closes the user connection after success or failure alike.
            mDrWeb.Conn.Close()
        End Try

        Return "Done:" + sql

    End Function

End Class
