' Runs SQL sent by the client and records approvals, all behind one shared gate: UserKeyConStr
' turns the user key into a connection string and credentials, and a result starting with ERROR
' stops the call. Before any other work, each method stores those credentials on the shared
' mDrWeb, opens its connection for F공통처리초기화읽기 and closes it again. Only after a blank
' initialisation message does a method open its own connection, which is config.HostConnStr
' everywhere except dtSql, which reuses the user's own connection string. Methods returning tables
' give back an empty table when the gate fails, while methods returning strings send back a
' message. dtSqlHostBase64 and dtSqlHost copy their results into an all-string Table64 through
' NullToStr, so clients see text columns whatever the source types are.
Option Strict Off
Option Explicit On 

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Data.OleDb
Imports System.Text
Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.Win32
Imports System.Web

Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService

#Region "NULL"


    ''' <summary>
    ''' Decodes the sql argument from Base64 as UTF-8 and runs it on the host connection; for
    ''' example, "c2VsZWN0IDE=" decodes to "select 1".
    ''' </summary>
    <WebMethod()>
    Public Function dtSqlHostBase64(ByVal cUserKey As String, ByVal sql As String) As DataTable
        Dim adapter As OleDbDataAdapter
        Dim sql_byte As Byte()

        Dim strDateBaseDir As String = ""
        Dim dr_ErrText As String, xID As String, xPASSWORD As String, strMsg As String
        Dim NewColumn As DataColumn
        Dim dt As New DataTable
        ' An early return hands back this empty table under the name Table; the later rename to
        ' Jojika touches only the intermediate table.
        dt.TableName = "Table"

        Dim dt64 As New DataTable
        dt64.TableName = "Table64"

        dr_ErrText = ""
        xID = ""
        xPASSWORD = ""
        strMsg = ""
        '--------------------------------------------------
        strDateBaseDir = Me.UserKeyConStr(cUserKey, dr_ErrText, xID, xPASSWORD)


        ' The second out value is held in dr_ErrText, and unlike in SqlNonQueryHOST64 and the
        ' Permit methods, a non-empty value there does not stop this method.
        If util.drLEFT(strDateBaseDir, 5) = "ERROR" Then
            Return dt
        End If

        mDrWeb.ConnStr = strDateBaseDir
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD

        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()


        strMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If strMsg <> "" Then
            Return dt
        End If

        Dim NewConnection As New OleDb.OleDbConnection(config.HostConnStr)

        ' FromBase64String throws a FormatException on text that is not valid Base64, and nothing
        ' here catches it, so the exception leaves the web method.
        sql_byte = Convert.FromBase64String(sql)
        Dim sql_64 As String = System.Text.Encoding.UTF8.GetString(sql_byte)
        adapter = New OleDb.OleDbDataAdapter(sql_64, NewConnection)

        dt.TableName = "Jojika"


        ' Fill opens the closed NewConnection itself and closes it again, which is why the
        ' connection is never opened by hand here.
        adapter.Fill(dt)

        ' Each source column gets a String column of the same name at the same position, so the
        ' row copy below can match values by index.
        For t As Integer = 0 To dt.Columns.Count - 1
            NewColumn = New DataColumn
            NewColumn.DataType = System.Type.GetType("System.String")
            NewColumn.ColumnName = dt.Columns(t).ColumnName
            dt64.Columns.Add(NewColumn)
        Next

        For i As Integer = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                Dim r As DataRow
                r = dt64.NewRow()
                For t As Integer = 0 To dt.Columns.Count - 1
                    ' NullToStr turns database nulls into strings so that every value fits the
                    ' String columns.
                    r.Item(t) = util.NullToStr(.Item(t))
                Next
                dt64.Rows.Add(r)

            End With
        Next

        Return dt64
 
    End Function

#End Region


    ''' <summary>
    ''' Works like dtSqlHostBase64, but sql arrives as plain text and a failing query is caught.
    ''' </summary>
    <WebMethod()>
    Public Function dtSqlHost(ByVal cUserKey As String, ByVal sql As String) As DataTable
        Dim adapter As OleDbDataAdapter

        Dim strDateBaseDir As String, dr_ErrText As String, xID As String, xPASSWORD As String, strMsg As String
        Dim NewColumn As DataColumn
        Dim dt As New DataTable
        dt.TableName = "Table"

        Dim dt64 As New DataTable
        dt64.TableName = "Table64"

        strDateBaseDir = ""

        dr_ErrText = ""
        xID = ""
        xPASSWORD = ""
        strMsg = ""
        '--------------------------------------------------
        strDateBaseDir = Me.UserKeyConStr(cUserKey, dr_ErrText, xID, xPASSWORD)


        If util.drLEFT(strDateBaseDir, 5) = "ERROR" Then
            Return dt
        End If

        mDrWeb.ConnStr = strDateBaseDir
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD

        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()


        strMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If strMsg <> "" Then
            Return dt
        End If



        Dim NewConnection As New OleDb.OleDbConnection(config.HostConnStr)

        adapter = New OleDb.OleDbDataAdapter(sql, NewConnection)

        dt.TableName = "Table"


        ' When the query fails, the caller gets dt still named Table, not the Table64 shape.
        Try
            adapter.Fill(dt)
        Catch ex As Exception
            Return dt
        End Try

        For t As Integer = 0 To dt.Columns.Count - 1
            NewColumn = New DataColumn
            NewColumn.DataType = System.Type.GetType("System.String")
            NewColumn.ColumnName = dt.Columns(t).ColumnName
            dt64.Columns.Add(NewColumn)
        Next

        For i As Integer = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                Dim r As DataRow
                r = dt64.NewRow()
                For t As Integer = 0 To dt.Columns.Count - 1
                    r.Item(t) = util.NullToStr(.Item(t))
                Next
                dt64.Rows.Add(r)

            End With
        Next

        Return dt64
          
    End Function
    ''' <summary>
    ''' Runs sql on the user's own database rather than the host, and returns the typed table as
    ''' Fill produced it, with no string conversion and nothing catching a failing query.
    ''' </summary>
    <WebMethod()>
    Public Function dtSql(ByVal cUserKey As String, ByVal sql As String) As DataTable
        Dim adapter As OleDbDataAdapter

        Dim strDateBaseDir As String = ""
        Dim dr_ErrText As String, xID As String, xPASSWORD As String, strMsg As String

        Dim dt As New DataTable
        dt.TableName = "Table"


        dr_ErrText = ""
        xID = ""
        xPASSWORD = ""
        strMsg = ""
        '--------------------------------------------------
        strDateBaseDir = Me.UserKeyConStr(cUserKey, dr_ErrText, xID, xPASSWORD)


        If util.drLEFT(strDateBaseDir, 5) = "ERROR" Then
            Return dt
        End If

        mDrWeb.ConnStr = strDateBaseDir
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD

        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()


        strMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If strMsg <> "" Then
            Return dt
        End If

        ' strDateBaseDir is the connection string UserKeyConStr returned, so this query reaches
        ' the same database that was initialised above.
        Dim NewConnection As New OleDb.OleDbConnection(strDateBaseDir)


        adapter = New OleDb.OleDbDataAdapter(sql, NewConnection)

        dt.TableName = "Table"


        adapter.Fill(dt)


        Return dt


    End Function


    ''' <summary>
    ''' Decodes sql64 like dtSqlHostBase64, executes it on the host as a non-query, and reports the
    ''' outcome as text followed by the decoded statement.
    ''' </summary>
    <WebMethod()>
    Public Function SqlNonQueryHOST64(ByVal cUserKey As String, ByVal sql64 As String) As String
        Dim command As OleDb.OleDbCommand
        Dim strDateBaseDir As String = ""
        Dim str_ID As String = ""
        Dim xID As String = ""
        Dim xPASSWORD As String = ""

        Dim sql_result As String
        Dim strMsg As String
        Dim sql_byte As Byte()
        strMsg = ""
        strDateBaseDir = Me.UserKeyConStr(cUserKey, str_ID, xID, xPASSWORD)


        ' A non-empty second out value refuses the call with the fixed refusal text, the same gate
        ' QnaSearch uses with its farm code.
        If util.drLEFT(strDateBaseDir, 5) = "ERROR" Or str_ID <> "" Then
            Return "권한이 없습니다.실패"
        End If

        mDrWeb.ConnStr = strDateBaseDir
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD

        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()


        strMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If strMsg <> "" Then
            ' Unlike the table methods, a failed initialisation message goes back to the caller as
            ' the result.
            Return strMsg
        End If


        Dim NewConnection As New OleDb.OleDbConnection(config.HostConnStr)
        command = NewConnection.CreateCommand()

        sql_byte = Convert.FromBase64String(sql64)
        sql_result = System.Text.Encoding.UTF8.GetString(sql_byte)
        command.CommandText = sql_result

        Try
            NewConnection.Open()
            ' The affected-row count is discarded, so SUCCESS means only that no exception was
            ' thrown, even when no rows changed.
            command.ExecuteNonQuery()

        Catch ex As Exception
            Return "FAIL 실행 :" & sql_result

        Finally
            ' Finally closes the connection on both the success path and the FAIL return.
            NewConnection.Close()
        End Try
        Return "SUCCESS 실행:" & sql_result
    End Function

    ''' <summary>
    ''' Writes an encoded value, the caller's xID and PHONE to the EOrder row numbered P1, then
    ''' marks the EOrder row numbered AUTOKEY as approved; these two keys may point at different
    ''' rows.
    ''' </summary>
    <WebMethod()>
    Public Function PermitLAN(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String) As String
        Dim command As OleDb.OleDbCommand
        Dim strDateBaseDir As String = ""
        Dim str_ID As String
        Dim xID As String
        Dim xPASSWORD As String


        Dim strMsg As String


        Dim dt도우미 As New DataTable
        dt도우미.TableName = "도우미"


        Dim dt결과 As New DataTable
        dt결과.TableName = "결과"


        str_ID = ""
        xID = ""
        strMsg = ""
        xPASSWORD = ""
        ' UserKeyConStr is called on a fresh WS_EOrder, but its results are stored on this
        ' instance's mDrWeb.
        Dim ws As New WS_EOrder

        strDateBaseDir = ws.UserKeyConStr(cUserKey, str_ID, xID, xPASSWORD)


        If util.drLEFT(strDateBaseDir, 5) = "ERROR" Or str_ID <> "" Then
            Return "권한이 없습니다.실패"
        End If

        mDrWeb.ConnStr = strDateBaseDir
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD

        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()


        strMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If strMsg <> "" Then
            Return strMsg
        End If

        Dim 반출번호 As String = P1
        Dim 반출사유 As String = P2
        Dim 반출시간 As Integer = util.drVAL(P3, True)

        ' An empty P2 returns "" before the host connection is opened, so nothing is written.
        If 반출사유 = "" Then
            Return "" '반출사유가 없으면 승인되면 안된다.
        End If

        Dim enc写 As String
        Dim enc As String

        Dim NewConnection As OleDb.OleDbConnection

        ' The text joins the date twelve months ahead as produced by DTOC and STRT, then 반출시간
        ' passed through STRZERO with width 2, then the reason; F인코드 encodes this whole string.
        enc写 = util.STRT(util.DTOC(Now.AddMonths(12), False, 0), "4년", "") & util.STRZERO(반출시간, 2) & 반출사유

        enc = FEncry.F인코드(enc写)


        NewConnection = New OleDb.OleDbConnection(config.HostConnStr)
        NewConnection.Open()

        command = NewConnection.CreateCommand()

        ' OleDb binds ? placeholders by position, so these four values must stay in SET-then-WHERE
        ' order whatever their names; If(x, "") sends "" when a value is Nothing.
        With command
            .CommandText = "UPDATE EOrder SET 암호닫기 = ?,반출자 = ?,PHONE식별 = ? WHERE 번호 = ?"
            .Parameters.AddWithValue("@암호닫기", If(enc, ""))
            .Parameters.AddWithValue("@반출자", If(xID, ""))
            .Parameters.AddWithValue("@PHONE식별", If(PHONE, ""))
            .Parameters.AddWithValue("@번호", 반출번호)
        End With

        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            Dim RRR As String = "실패 생성:" & ex.Message
            Return RRR
        Finally
            NewConnection.Close()
        End Try

        ' NewConnection was closed in the Finally above; Fill and Update reopen and close it on
        ' their own.
        Try

            Dim dap As OleDb.OleDbDataAdapter
            Dim dbd As System.Data.OleDb.OleDbCommandBuilder
            Dim Dt As DataTable


            Dim dr_signresult As String

            dap = New OleDbDataAdapter("SELECT * FROM EOrder WHERE 번호 = ?", NewConnection)
            dap.SelectCommand.Parameters.AddWithValue("@번호", AUTOKEY)
            ' The command builder derives the UPDATE from this SELECT, which needs EOrder to
            ' expose a primary key or unique column.
            dbd = New OleDb.OleDbCommandBuilder(dap)
            Dt = New DataTable
            dap.Fill(Dt)

            If Dt.Rows.Count > 0 Then

                dr_signresult = util.NullToStr(Dt.Rows(0).Item("결재결과"))

                Dim T_반출자 As String
                Dim T_전자결제 As String
                Dim T_결과시간 As String

                T_반출자 = xID
                T_전자결제 = "승인(허가만)"
                ' Appends "(" and the first five characters of the time as formatted; for example,
                ' under a culture whose AM designator is AM, 9:05:30 in the morning gives "AM
                ' 9:05:30", cut to "AM 9:".
                T_결과시간 = util.DTOC4(Now, False) & "(" & util.drLEFT(Format(Now, "tt h:mm:ss"), 5)


                With Dt.Rows(0)
                    .Item("결재결과") = "승인"
                    .Item("전자결제") = T_전자결제
                    .Item("반출자") = T_반출자
                    .Item("결과시간") = T_결과시간
                    .Item("전자결제번호") = 276
                End With
                ' Only the first matched row is changed, and when AUTOKEY matches no row nothing
                ' is written but the success text is still returned.
                dap.Update(Dt)

            End If

        Catch ex As Exception
            Return "실패 생성:" & ex.Message
        End Try

        ' The parts are joined with no separators; for example, P1 "A", P2 "B", P3 "3" and PHONE
        ' "010" give "권한번호:AB3010".
        Return "권한번호:" & P1 & P2 & P3 & PHONE

    End Function


    ''' <summary>
    ''' Adds one audit row to 프린트감사 and then marks the EOrder row numbered AUTOKEY as approved, the
    ''' same way PermitLAN does but without setting 전자결제번호.
    ''' </summary>
    <WebMethod()>
    Public Function PermitPaper(ByVal cUserKey As String, ByVal P1 As String, ByVal P2 As String, ByVal P3 As String, ByVal P4 As String, ByVal CPU As String, ByVal PHONE As String, ByVal AUTOKEY As String) As String
        Dim strDateBaseDir As String = ""
        Dim str_ID As String
        Dim xID As String
        Dim xPASSWORD As String


        Dim strMsg As String


        Dim dt도우미 As New DataTable
        dt도우미.TableName = "도우미"


        Dim dt결과 As New DataTable
        dt결과.TableName = "결과"


        str_ID = ""
        xID = ""
        strMsg = ""
        xPASSWORD = ""
        Dim ws As New WS_EOrder

        strDateBaseDir = ws.UserKeyConStr(cUserKey, str_ID, xID, xPASSWORD)


        If util.drLEFT(strDateBaseDir, 5) = "ERROR" Or str_ID <> "" Then
            Return "권한이 없습니다.실패"
        End If

        mDrWeb.ConnStr = strDateBaseDir
        mDrWeb.xID = xID
        mDrWeb.xPASSWORD = xPASSWORD

        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)
        mDrWeb.Conn.Open()


        strMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        mDrWeb.Conn.Close()
        If strMsg <> "" Then
            Return strMsg
        End If

        Dim 보안이벤트 As String = P1
        Dim 작성자 As String = P2
        Dim 출력일시 As String = P3

        Dim enc写 As String

        Dim NewConnection As OleDb.OleDbConnection

        ' P1, the first four characters of the DTOC date after STRT, and P4 are encrypted together
        ' by X_ENCRY with 8, and P4 is then appended again unencrypted after the result.
        enc写 = 보안이벤트 & util.drLEFT(util.STRT(util.DTOC(Now(), False, 0), "년", ""), 4) & P4
        enc写 = FEncry.X_ENCRY(enc写, 8)

        enc写 = enc写 & P4

        NewConnection = New OleDb.OleDbConnection(config.HostConnStr)


        Dim dap As OleDb.OleDbDataAdapter
        Dim dbd As System.Data.OleDb.OleDbCommandBuilder
        Dim Dt As DataTable
        Dim RRR As String

        ' Every row of 프린트감사 is loaded so that NewRow has the table's schema and the command
        ' builder can derive the INSERT; no Try covers this Fill.
        dap = New OleDbDataAdapter("SELECT * FROM 프린트감사", NewConnection)
        dbd = New OleDb.OleDbCommandBuilder(dap)
        Dt = New DataTable
        dap.Fill(Dt)
        Dim NewRow As DataRow

        NewRow = Dt.NewRow()
        NewRow.Item("컴퓨터") = CPU
        NewRow.Item("사용자") = 보안이벤트
        NewRow.Item("문서제목") = "종이반출"
        NewRow.Item("파일명") = 작성자
        NewRow.Item("선택프린터") = "종이반출"
        NewRow.Item("사유") = "반출번호 : "
        NewRow.Item("공통제목") = "FrmEOrderOUT 출력"
        NewRow.Item("유형") = "사용자공통"
        NewRow.Item("정보") = "OUT_" & PHONE
        NewRow.Item("외부저장") = 0
        NewRow.Item("제목") = 출력일시
        NewRow.Item("출력") = util.DTOC(Now(), False, 0)
        NewRow.Item("재출력") = util.DTOC(Now(), False, 0)
        NewRow.Item("출력물암호") = enc写
        NewRow.Item("실행") = xID
        Dt.Rows.Add(NewRow)

        Try
            ' Update inserts only the added row, because the loaded rows are unchanged.
            dap.Update(Dt)


            dap = New OleDbDataAdapter("SELECT * FROM EOrder WHERE 번호 = ?", NewConnection)
            dap.SelectCommand.Parameters.AddWithValue("@번호", AUTOKEY)
            dbd = New OleDb.OleDbCommandBuilder(dap)
            Dt = New DataTable
            dap.Fill(Dt)

            If Dt.Rows.Count > 0 Then

                Dim T_반출자 As String
                Dim T_전자결제 As String
                Dim T_결과시간 As String

                T_반출자 = xID
                T_전자결제 = "승인(허가만)"
                T_결과시간 = util.DTOC4(Now, False) & "(" & util.drLEFT(Format(Now, "tt h:mm:ss"), 5)


                With Dt.Rows(0)
                    .Item("결재결과") = "승인"
                    .Item("전자결제") = T_전자결제
                    .Item("반출자") = T_반출자
                    .Item("결과시간") = T_결과시간
                End With
                ' The audit row is already written by now, so a failure here returns the failure
                ' text while that row stays in 프린트감사.
                dap.Update(Dt)

            End If
        Catch ex As Exception
            RRR = "실패 생성:" & ex.Message
            Return RRR
        End Try

        ' Like PermitLAN, the reply joins the inputs with no separators after its fixed prefix.
        Return "보안이벤트:" & 보안이벤트 & 작성자 & 출력일시 & P4

    End Function


End Class
