' Exposes two web service calls that each turn a user key into a connection string through
' UserKeyConStr and stop early when the result starts with ERROR. GuraeSearch fills the mDrWeb
' object with the connection details and opens its connection. It then runs initialisation and a
' permission check for the requested work, and copies the rows returned by ItemUT.F검색문자열 into a
' fifteen-column string table. Which columns get filled depends on the work name. CardWork opens
' its own connection, runs the SQL text it receives, and reports the new identity value when that
' text is an insert.
Imports System.Web.Services
Imports System.Data.OleDb

Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService

#Region " 그라에 정보 "
    ''' <summary>
    ''' Failures are reported through the returned table instead of being thrown. A failed key
    ''' lookup returns the table with no rows. A failed initialisation returns one row with ERROR in
    ''' 컬럼2. A failed permission check returns one row whose 컬럼2 names the code that was checked.
    ''' </summary>
    <WebMethod()> _
    Public Function GuraeSearch(ByVal cUserKey As String, ByVal WORK As String, ByVal SEEK_MAIN As String) As DataTable

        Dim dt As DataTable
        Dim NewRow As DataRow


        Dim A As DataTable
        Dim cLog As String
        Dim Key As String
        Dim cWebID As String : Dim cUserID As String : Dim cPassWord As String
        Dim m As DataColumn
#Region "칼럼생성"


        dt = New DataTable : dt.TableName = "SearchList"
        dt = New DataTable : dt.TableName = "컬럼1"
        ' Every column is a String column, so the values copied in below are text. A column that a
        ' row never assigns stays DBNull.
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼1"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼2"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼3"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼4"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼5"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼6"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼7"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼8"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼9"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼10"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼11"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼12"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼13"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼14"
        dt.Columns.Add(m)
        m = New DataColumn
        m.DataType = Type.GetType("System.String")
        m.ColumnName = "컬럼15"
        dt.Columns.Add(m)

#End Region

        Key = ""
        cWebID = ""
        cUserID = ""
        cPassWord = ""
        cLog = ""
        ' The result is either text starting with ERROR, which returns the empty table, or the
        ' connection string that is opened below.
        Key = UserKeyConStr(cUserKey, cWebID, cUserID, cPassWord)
        If util.drLEFT(Key, 5) = "ERROR" Then
            Return dt
        Else
            mDrWeb.ConnStr = Key : mDrWeb.xID = cUserID : mDrWeb.xPASSWORD = cPassWord
            ' An empty string from F공통처리초기화읽기 means success. Any other text is treated as an
            ' initialisation failure, and the connection is closed before returning.
            mDrWeb.ini = New Dr_ini_Web : mDrWeb.Conn = New OleDbConnection(mDrWeb.ConnStr) : mDrWeb.Conn.Open() : cLog = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
            If cLog <> "" Then
                NewRow = dt.NewRow : NewRow("컬럼1") = "" : NewRow("컬럼2") = "ERROR" : NewRow("컬럼3") = "" : NewRow("컬럼4") = ""
                NewRow("컬럼5") = "" : NewRow("컬럼6") = "" : NewRow("컬럼7") = "" : NewRow("컬럼8") = "" : NewRow("컬럼9") = "" : NewRow("컬럼10") = ""
                NewRow("컬럼11") = "" : NewRow("컬럼12") = "" : NewRow("컬럼13") = "" : NewRow("컬럼14") = "" : NewRow("컬럼15") = "" : dt.Rows.Add(NewRow)
                mDrWeb.Conn.Close()
                Return dt
            End If
        End If
        mDrWeb.LoadCfg(False)

        Dim iCnt As Integer : Dim aWork() As String : Dim nNum As Integer
        ' WORK carries the work name and a count separated by •. For example, 수주상담•50 gives WORK
        ' 수주상담 and iCnt 50, and iCnt is passed on to F검색문자열.
        aWork = util.drSPLIT(WORK, "•", 20, 1000) : WORK = aWork(0) : iCnt = CInt(util.drVAL(aWork(1), True))
        ' A work name other than the three below leaves nNum at 0 for the permission check. If
        ' that check passes, the copied rows get only columns 1 to 4.
        Select Case WORK
            Case "수주상담" : nNum = enu그라애_New.수주상담
            Case "수주처리" : nNum = enu그라애_New.수주처리
            Case "출하처리" : nNum = enu그라애_New.출하처리
        End Select

        If mDrWeb.ChkPass("그라애Read", nNum, "") Then

        Else
            NewRow = dt.NewRow : NewRow("컬럼1") = "" : NewRow("컬럼2") = "담당자코드 : " & CStr(nNum)
            NewRow("컬럼3") = "" : NewRow("컬럼4") = "" : NewRow("컬럼5") = "" : NewRow("컬럼6") = "" : NewRow("컬럼7") = "" : NewRow("컬럼8") = "" : NewRow("컬럼9") = ""
            NewRow("컬럼10") = "" : NewRow("컬럼11") = "" : NewRow("컬럼12") = "" : NewRow("컬럼13") = "" : NewRow("컬럼14") = "" : NewRow("컬럼15") = "" : dt.Rows.Add(NewRow)
            mDrWeb.Conn.Close()
            Return dt
        End If

        Dim BR As Dr_Web = mDrWeb
        A = ItemUT.F검색문자열(BR, WORK, SEEK_MAIN, "", iCnt)
        A.TableName = "SearchList" : mDrWeb.Conn.Close()

        ' Columns 1 to 4 are copied for every row. 수주상담 copies all fifteen columns. 수주처리 and 출하처리
        ' copy columns 5, 6, 10, 12 and 15 and set the others to empty text.
        For m행번호 = 0 To A.Rows.Count - 1
            Dim r1 As DataRow = A.Rows.Item(m행번호)
            NewRow = dt.NewRow
            NewRow("컬럼1") = util.NullToStr(r1("컬럼1"))
            NewRow("컬럼2") = util.NullToStr(r1("컬럼2"))
            NewRow("컬럼3") = util.NullToStr(r1("컬럼3"))
            NewRow("컬럼4") = util.NullToStr(r1("컬럼4"))
            Select Case WORK
                Case "수주상담"
                    NewRow("컬럼5") = util.NullToStr(r1("컬럼5"))
                    NewRow("컬럼6") = util.NullToStr(r1("컬럼6"))
                    NewRow("컬럼7") = util.NullToStr(r1("컬럼7"))
                    NewRow("컬럼8") = util.NullToStr(r1("컬럼8"))
                    NewRow("컬럼9") = util.NullToStr(r1("컬럼9"))
                    NewRow("컬럼10") = util.NullToStr(r1("컬럼10"))
                    NewRow("컬럼11") = util.NullToStr(r1("컬럼11"))
                    NewRow("컬럼12") = util.NullToStr(r1("컬럼12"))
                    NewRow("컬럼13") = util.NullToStr(r1("컬럼13"))
                    NewRow("컬럼14") = util.NullToStr(r1("컬럼14"))
                    NewRow("컬럼15") = util.NullToStr(r1("컬럼15"))
                Case "수주처리"
                    NewRow("컬럼5") = util.NullToStr(r1("컬럼5"))
                    NewRow("컬럼6") = util.NullToStr(r1("컬럼6"))
                    NewRow("컬럼7") = "" : NewRow("컬럼8") = "" : NewRow("컬럼9") = "" : NewRow("컬럼10") = util.NullToStr(r1("컬럼10")) : NewRow("컬럼11") = ""
                    NewRow("컬럼12") = util.NullToStr(r1("컬럼12")) : NewRow("컬럼13") = "" : NewRow("컬럼14") = "" : NewRow("컬럼15") = util.NullToStr(r1("컬럼15"))
                Case "출하처리"
                    NewRow("컬럼5") = util.NullToStr(r1("컬럼5"))
                    NewRow("컬럼6") = util.NullToStr(r1("컬럼6"))
                    NewRow("컬럼7") = "" : NewRow("컬럼8") = "" : NewRow("컬럼9") = "" : NewRow("컬럼10") = util.NullToStr(r1("컬럼10")) : NewRow("컬럼11") = ""
                    NewRow("컬럼12") = util.NullToStr(r1("컬럼12")) : NewRow("컬럼13") = "" : NewRow("컬럼14") = "" : NewRow("컬럼15") = util.NullToStr(r1("컬럼15"))
            End Select
            dt.Rows.Add(NewRow)
        Next

        Return dt

    End Function
#End Region

    ''' <summary>
    ''' key holds the user key and the SQL text separated by •. The SQL runs exactly as given on a
    ''' new connection that is built from the resolved key.
    ''' </summary>
    <WebMethod()> _
    Public Function CardWork(ByVal key As String) As String
        Dim cLog As String : Dim aKey() As String : Dim cUserKey As String : Dim Q As String : Dim iRtn As Integer
        Dim cWebID As String : Dim cUserID As String : Dim cPassWord As String : Dim cMsg As String : Dim BR As WS_EOrder
        aKey = util.drSPLIT(key, "•", 20, 1000) : cUserKey = aKey(0) : Q = aKey(1) : cLog = "" : cWebID = "" : cUserID = "" : cPassWord = "" : cMsg = ""
        BR = New WS_EOrder
        cLog = BR.UserKeyConStr(cUserKey, cWebID, cUserID, cPassWord)
        If util.drLEFT(cLog, 5) = "ERROR" Then Return "ERROR&로그인에러"
        Dim oB As New Dr_Web : oB.ConnStr = cLog : oB.xWEBID = cWebID : oB.xID = cUserID : oB.xPASSWORD = cPassWord : oB.ini = New Dr_ini_Web : oB.Conn = New OleDbConnection(oB.ConnStr) : oB.Conn.Open()
        Try
            Dim CMD As OleDbCommand = oB.Conn.CreateCommand : CMD.CommandText = Q : CMD.ExecuteNonQuery()
            ' SELECT @@IDENTITY runs on the same connection only when the first six characters
            ' read INSERT, in any letter case. Otherwise iRtn stays 0 and the result ends in
            ' _IDX0.
            If util.drLEFT(Q, 6).ToUpper = "INSERT" Then
                CMD.CommandText = "SELECT @@IDENTITY"
                iRtn = CMD.ExecuteScalar
            End If
        Catch ex As Exception
            ' On failure the result is the SQL text followed by 에러 and the exception message. The
            ' Finally block still closes the connection before this value reaches the caller.
            Return Q + "에러" + ex.Message
        Finally
            oB.Conn.Close()
        End Try
        Return "저장처리완료_IDX" + CStr(iRtn)
    End Function
End Class
