Imports System.Management
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Data.SqlClient


''' <summary>
''' Holds settings shared across the setup tool: connection strings, fixed cloud database server
''' names and a release stamp. It also holds sv, which reads or writes one row of the sqCFGSV table
''' over OLE DB. ConnStr must be set before sv is called, because sv opens its own connection from
''' it on each call and closes it before returning. Reads convert the stored text according to the
''' row's type column. Writes insert a new row typed 'C' or change only the data of an existing row.
''' </summary>
Module Config
    Public ConnStr As String
    Public ini As Dr_ini
    Public ConnStrSQL As String

    ''' <summary>
    ''' These four addresses carry a port after the comma, while the later DB and AZURE entries name
    ''' a host only.
    ''' </summary>
    Public Const 클라우드DB1 As String = "DB1.CLOUDHOST.EXAMPLE,1632"
    Public Const 클라우드DB2 As String = "DB2.CLOUDHOST.EXAMPLE,1632"
    Public Const 클라우드DB3 As String = "DB3.CLOUDHOST.EXAMPLE,1632"
    Public Const 클라우드DB4 As String = "DB4.CLOUDHOST.EXAMPLE,1632"
    Public Const 클라우드AZURE5 As String = "SQLHOST01.DATABASE.EXAMPLE"
    Public Const 클라우드AZURE6 As String = "SQLHOST02.DATABASE.EXAMPLE"
    Public Const 클라우드AZURE7 As String = "SQLHOST03.DATABASE.EXAMPLE"
    Public Const 클라우드AZURE8 As String = "SQLHOST04.DATABASE.EXAMPLE"
    Public Const 클라우드AZURE9 As String = "SQLHOST05.DATABASE.EXAMPLE"
    Public Const 클라우드AZURE10 As String = "SQLHOST06.DATABASE.EXAMPLE"
    Public Const 클라우드DB5 As String = "DB5.CLOUDHOST.EXAMPLE"
    Public Const 클라우드DB6 As String = "DB6.CLOUDHOST.EXAMPLE"
    Public Const 클라우드DB7 As String = "DB7.CLOUDHOST.EXAMPLE"
    Public Const 클라우드DB8 As String = "DB8.CLOUDHOST.EXAMPLE"
    Public Const 클라우드DB9 As String = "DB9.CLOUDHOST.EXAMPLE"
    Public Const 클라우드DB10 As String = "DB10.CLOUDHOST.EXAMPLE"

    ''' <summary>
    ''' Uses a five-second connect timeout and is kept apart from ConnStr, which is the string sv
    ''' connects with.
    ''' </summary>
    Public HostConnStr As String = "Provider=SQLOLEDB;Connect Timeout=5;Min Pool Size=1;Max Pool Size=100;Data Source=www.cloudhost.example,1632;database=erpdb;uid=YOUR_DB_USER;pwd=YOUR_DB_PASSWORD"
    Public up_date_txt As String = "2017.11.02 00:00:00"
    Public cfgTRA_ZERO = 0
    Public svGUMSOSU = 0
    Public is설치도움말창 As Boolean

    ''' <summary>
    ''' Passing only cField reads a value, and a non-empty newData writes it and returns Nothing.
    ''' Field names are upper-cased on both paths, so the caller's case does not matter. An empty
    ''' newData cannot be stored, because it selects the read path.
    ''' </summary>
    Function sv(ByVal cField As String, Optional ByVal newData As String = "")

        '===============================================================
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        '-----------------------------------------------------------------------------------
        conn = New OleDbConnection(ConnStr) '변경된 문자열로 연결 시도
        conn.Open()                         '연겨열기
        cmd = conn.CreateCommand()
        '-----------------------------------------------------------------------------------
        Dim ds As OleDbDataReader = Nothing
        Dim rtVal As Object
        Dim dataTY As String
        Try

        If newData = "" Then '일게
            ' OLE DB binds positional ? markers, so the parameter names are ignored and only the
            ' order of AddWithValue calls counts.
            cmd.CommandText = "select * from sqCFGSV where field=?"
            cmd.Parameters.AddWithValue("@field", cField.ToUpper)
            ds = cmd.ExecuteReader()
            ' Only the first matching row is read.
            Dim hasRow As Boolean = ds.Read()

            dataTY = If(hasRow, NullToStr(ds("type")), "")

            ' For example, type N with data "12" returns 12. Type L returns True only for the
            ' exact text TRUE, so "true" gives False. Any other type returns the text unchanged.
            If Not hasRow Then
                rtVal = ""
            ElseIf dataTY = "N" Then
                rtVal = NullToNum(ds("data"))
            ElseIf dataTY = "L" Then
                If NullToStr(ds("data")) = "TRUE" Then
                    rtVal = True
                Else
                    rtVal = False
                End If

            Else
                rtVal = NullToStr(ds("data"))
            End If

            ds.Close()
            conn.Close()
            Return rtVal

        Else '쓸 데이타가 있을 결우
            cmd.CommandText = "select count(*) from sqCFGSV where field=?"
            cmd.Parameters.AddWithValue("@field", cField.ToUpper)
            ' A count of zero means the setting is new, and it is stored with type C, so a later
            ' read returns it as text.
            If cmd.ExecuteScalar = 0 Then
                cmd.Parameters.Clear()
                cmd.CommandText = "insert into sqCFGSV (field,type,data) values (?,'C',?)"
                cmd.Parameters.AddWithValue("@field", cField.ToUpper)
                cmd.Parameters.AddWithValue("@data", newData)
            Else
                cmd.Parameters.Clear()
                cmd.CommandText = "update sqCFGSV set data=? where field=?"
                ' Data is added before field to match the order of the ? markers in the update
                ' statement.
                cmd.Parameters.AddWithValue("@data", newData)
                cmd.Parameters.AddWithValue("@field", cField.ToUpper)
            End If

            cmd.ExecuteNonQuery()
            conn.Close()
            Exit Function
        End If
        Finally
            If ds IsNot Nothing Then ds.Close()
            conn.Close()
        End Try
    End Function
End Module
