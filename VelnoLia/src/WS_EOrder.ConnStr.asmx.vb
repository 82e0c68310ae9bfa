' Lets a client sign in to a partner's database and later turn the returned key back into that
' partner's Jet connection string. LoginStr checks the partner's end date in the host database and
' reads the partner row from sm_Suppliers. It builds a connection string from that row, records
' the login, checks the user in the partner's own sm_Users table and returns an encrypted
' "webid,ID,PASSWORD" key. The UserKey methods decrypt that key, split it on commas and call
' SupConStr, which repeats the sm_Suppliers lookup and can log a work name in the host database.
' The string-returning methods report failure through the same string they use for success, so
' callers must tell the two apart by content.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web
Imports System.Data.OleDb


Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService

#Region " 부가기능 - Connection String 전달 "
    '아이디 미존재 : "Sorry, Not Matching Account."
    '비밀번호 오류 : 빈문자열이 아님
    '제휴체크 결과가 빈문자열이 아니면 로그인 실패
    <WebMethod()> Public Function LoginStr(ByVal cWEBID As String, ByVal c아이디 As String, ByVal c패스워드 As String) As String
        Dim cErr As String = ""         '에러메세지
        Dim nCounter As Integer         '카운터
        Dim nSupno As Integer           '제휴업체코드
        Dim conStr_SMart As String = "" '접속문자열
        Dim dt_제휴 As DataTable
        'HOSTDB.IDBS의 로그인 체크
        '=============================================================
        Dim conHost As New OleDbConnection(config.HostConnStr)
        ' The end-date check runs first, against the host database, so an unknown or expired
        ' partner is refused before sm_Suppliers is read; Fill opens and closes conHost itself.
        Dim cQuery As String = "SELECT 사용종료일 FROM PKLGUBS WHERE 회사코드=?"
        Dim adp As New OleDbDataAdapter(cQuery, conHost)
        ' A Nothing web ID is passed as an empty string rather than as a null parameter value.
        adp.SelectCommand.Parameters.AddWithValue("@회사코드", If(cWEBID, ""))
        dt_제휴 = New DataTable : adp.Fill(dt_제휴)
        If dt_제휴.Rows.Count = 0 Then
            cErr = "Not Found Provider."
            Return cErr
        End If
        Dim str사용종료일 As String = util.NullToStr(dt_제휴.Rows(0).Item("사용종료일"))
        ' The end date and util.DTOC4's result are compared as strings, character by character, so
        ' an end date equal to today's value still passes.
        If str사용종료일 < util.DTOC4(Now, False) Then
            '=============================================================
            '사용종료일 오류
            '=============================================================
            cErr = "Expired: " & str사용종료일
            Return cErr
        End If
        Dim conSMart As New OleDbConnection(config.SMARTconnStr)
        Dim cmd As OleDbCommand
        Dim drs As OleDbDataReader
        Try
            conSMart.Open()
            cmd = conSMart.CreateCommand
            ' OleDb binds parameters by position, not by name, so this single parameter fills the
            ' one @cWEBID marker in the query below.
            cmd.Parameters.Add("@cWEBID", OleDbType.VarWChar, 20)
            cmd.Parameters("@cWEBID").Value = cWEBID
            cQuery = "SELECT * FROM sm_Suppliers WHERE cWEBID=@cWEBID;"
            cmd.CommandText = cQuery
            drs = cmd.ExecuteReader
            ' Only a partner row whose nStatus reads as "0" may go on. Exit Function still runs
            ' the Finally block, so conSMart is closed on every early return.
            If (drs.Read = True) Then
                If (Util.NullToStr(drs.Item("nStatus")) <> "0") Then
                    cErr = "Sorry, It's blocked account.[Err:Block]"
                    LoginStr = cErr
                    Exit Function
                End If
            Else
                drs.Close()
                cErr = "Sorry, Not Matching Account."
                LoginStr = cErr
                Exit Function
            End If
            Dim cHost_Addr As String = drs.Item("cHOST_ADDRS").ToString.ToUpper
            Dim cHostDB_Path As String = drs.Item("cHostDB_Path").ToString.ToUpper
            Dim cHostDB_Name As String = drs.Item("cHostDB_Name").ToString.ToUpper
            Dim cHostDB_PassD As String = CType(drs.Item("cHostDB_Password"), String)
            ' Worked example: cHOST_ADDRS "d", cHostDB_Path "data" and cHostDB_Name "sup.mdb" give
            ' Data Source=D:\DATA\SUP.MDB, because the three parts are upper-cased and joined with
            ' ":\" and "\". The stored password is decoded by FEncry.F디코드 and is not upper-cased.
            conStr_SMart = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & cHost_Addr & ":\" & cHostDB_Path & "\" & cHostDB_Name & ";Jet OLEDB:Database Password=" & FEncry.F디코드(cHostDB_PassD)
            nSupno = CType(drs.Item("nSupno"), Integer)
            nCounter = Convert.ToInt32(util.NullToNum(drs.Item("LCount")))
            drs.Close()

            '최종로그인일시 저장
            cmd.Parameters.Clear()
            ' Clear drops the @cWEBID parameter, so the one bound value lines up with the single ?
            ' placeholder. The upper-cased user ID is what gets stored in cout_IP.
            cmd.Parameters.AddWithValue("@cout_IP", c아이디.ToUpper)
            ' LCount is read before the update and written back plus one, so 41 becomes 42. The
            ' time and count are placed in the SQL text, and only cout_IP goes through a
            ' parameter.
            cmd.CommandText = "UPDATE sm_Suppliers SET dtLASTDate='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', cout_IP=?, LCount='" & (nCounter + 1) & "' WHERE nSupno=" & nSupno
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Any failure in the partner lookup, the string building or the login record ends here
            ' with one generic message.
            cErr = "Sorry, Data is not acquired."
            LoginStr = cErr
            Exit Function
        Finally
            conSMart.Close()
        End Try

        '아이디와 비번체크
        Dim conSupp As New OleDbConnection(conStr_SMart)           '제휴업체DB - 아이디체크
        ' The second stage connects to the partner's own database with the string built above. The
        ' user ID and password are both upper-cased before they are sent.
        Try
            conSupp.Open()
            cmd = conSupp.CreateCommand
            cmd.Parameters.Add("@c아이디", OleDbType.VarWChar, 20)
            cmd.Parameters.Add("@c패스워드", OleDbType.VarWChar, 255)
            cmd.Parameters("@c아이디").Value = c아이디.ToUpper
            cmd.Parameters("@c패스워드").Value = c패스워드.ToUpper
            cQuery = "SELECT * FROM sm_Users WHERE c아이디=@c아이디 AND c패스워드=@c패스워드;"
            cmd.CommandText = cQuery
            drs = cmd.ExecuteReader
            Dim is아이디 As String
            Dim is이름 As String
            Dim is사번 As String
            If (drs.Read = True) Then
                is아이디 = drs.Item("c아이디").ToUpper
                is이름 = drs.Item("c이름")
                is사번 = Util.NullToStr(drs.Item("cEMPID"))
                drs.Close()


            Else
                drs.Close()

                cErr = "Sorry, Not Matching Password Value."
                LoginStr = cErr
                Exit Function
            End If
        Catch ex As Exception
            ' A failure to open the partner database or to run the query gives the same message as
            ' a wrong password.
            cErr = "Sorry, Not Matching Password Value."
            LoginStr = cErr
            Exit Function
        Finally
            conSupp.Close()
        End Try
        Dim cKey As String = ""
        ' The key joins the web ID, the upper-cased ID and the upper-cased password with commas.
        ' The UserKey methods split the decrypted text on those commas, so a comma inside any of
        ' the values would shift the parts.
        cKey = FEncry.F암호걸기(cWEBID + "," + c아이디.ToUpper + "," + c패스워드.ToUpper, False)
        Return cKey
    End Function

    '회원사와 계정정보를 전달하여 connstring을 돌려줌
    '=============================================================================================
    '사용자 로그인 체크 후 connectionstring 리턴
    Public Function SupConStr(ByVal cWEBID As String, ByVal c아이디 As String, _
            Optional ByVal is최근접속기록 As Boolean = False, Optional ByVal WORK As String = "") As String
        ' Shares LoginStr's sm_Suppliers lookup and connection-string building but checks no
        ' password and no end date. The login record is written only when is최근접속기록 is True.
        Dim conStr As String = "" '제휴업체DB connstring
        Dim cErr As String = ""   '에러메세지
        Dim nCounter As Integer   '카운터
        Dim nSupno As Integer     '제휴업체코드
        'HOST DB의 LGUBASE.MDB에서 DB위치를 찾아옴'
        Dim conSMart As New OleDbConnection(config.SMARTconnStr)             'HOST DB 접속
        Dim cmd As OleDbCommand
        Dim drs As OleDbDataReader
        Try
            conSMart.Open()
            cmd = conSMart.CreateCommand
            cmd.Parameters.Add("@cWEBID", OleDbType.VarWChar, 20)
            cmd.Parameters("@cWEBID").Value = cWEBID
            Dim cQuery As String = "SELECT * FROM sm_Suppliers WHERE cWEBID=@cWEBID;"
            cmd.CommandText = cQuery
            drs = cmd.ExecuteReader
            If (drs.Read = True) Then
                If (Util.NullToStr(drs.Item("nStatus")) <> "0") Then
                    cErr = "Sorry, It's blocked account.[Err:Block]"
                    SupConStr = cErr
                    Exit Function
                End If
            Else
                drs.Close()
                cErr = "Sorry, Not Matching Account."
                SupConStr = cErr
                Exit Function
            End If
            Dim cHost_Addr As String = drs.Item("cHOST_ADDRS").ToString.ToUpper
            Dim cHostDB_Path As String = drs.Item("cHostDB_Path").ToString.ToUpper
            Dim cHostDB_Name As String = drs.Item("cHostDB_Name").ToString.ToUpper
            Dim cHostDB_PassD As String = CType(drs.Item("cHostDB_Password"), String)
            conStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & cHost_Addr & ":\" & cHostDB_Path & _
                    "\" & cHostDB_Name & ";Jet OLEDB:Database Password=" & FEncry.F디코드(cHostDB_PassD)
            nSupno = CType(drs.Item("nSupno"), Integer)
            nCounter = Convert.ToInt32(util.NullToNum(drs.Item("LCount")))
            drs.Close()

            '최종로그인일시 저장
            If is최근접속기록 = True Then
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@cout_IP", c아이디.ToUpper)
                cmd.CommandText = "UPDATE sm_Suppliers SET dtLASTDate='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', cout_IP=?, LCount='" & (nCounter + 1) & "' WHERE nSupno=" & nSupno
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            cErr = "Sorry, Not Found Provider."
            ' On an exception this returns conStr as it stands. It is empty if the failure came
            ' before the string was built, and complete if the failure came during the login
            ' record.
            SupConStr = conStr
            Exit Function
        Finally
            conSMart.Close()
        End Try

        ' Failures while saving the work name are ignored, so they never change the connection
        ' string returned below.
        Try
            '최근 연결일자 저장
            If WORK <> "" Then
                ' The PKLGUBS row is matched on the upper-cased web ID and user ID, and only the
                ' first returned row is changed.
                Dim conHost As New OleDbConnection(config.HostConnStr)
                Dim cQUERY As String = "SELECT dtCon, X_제휴서비스작업 FROM PKLGUBS WHERE 회사코드=? AND 사번=?;"
                Dim adp As New OleDbDataAdapter(cQUERY, conHost)
                adp.SelectCommand.Parameters.AddWithValue("@회사코드", cWEBID.ToUpper)
                adp.SelectCommand.Parameters.AddWithValue("@사번", c아이디.ToUpper)
                ' The command builder generates an UPDATE from the SELECT, and adp.Update uses it
                ' to write back the changed dtCon and X_제휴서비스작업 values.
                Dim cm As New OleDbCommandBuilder(adp)
                Dim dt As New DataTable
                adp.Fill(dt)
                If dt.Rows.Count > 0 Then
                    dt.Rows(0).Item("dtCon") = Now
                    dt.Rows(0).Item("X_제휴서비스작업") = WORK
                    adp.Update(dt)
                End If
            End If
        Catch ex As Exception

        End Try

        Return conStr
    End Function

    ''사용자 로그인 체크 후 connectionstring 리턴
    <WebMethod()> _
    Public Function UserKeyConStr_With_Log(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String, ByVal WORK As String) As String
        Dim cErr As String = ""   '에러메세지
        Dim cKey As String = ""
        Try
            ' Any exception from decryption is turned into a request to log in again.
            cKey = FEncry.F암호풀기(cUserKey)
        Catch ex As Exception
            cErr = "Sorry, try after login again is required.[Err:userkey]"
            UserKeyConStr_With_Log = cErr
            Exit Function
        End Try
        ' The key is rejected when util.drAT returns 0 for "+" in the decrypted text.
        If util.drAT("+", cKey, False) = 0 Then
            cErr = "Sorry, Invalid Key Comes."
            UserKeyConStr_With_Log = cErr
            Exit Function
        End If
        Try
            ' Worked example: a decrypted key "ABC,KIM,PW1" hands "ABC", "KIM" and "PW1" back to
            ' the caller through ByRef. Fewer than three parts make the indexing throw, which is
            ' reported as a decryption failure.
            cWEBID = Split(cKey, ",")(0)
            c아이디 = Split(cKey, ",")(1)
            c패스워드 = Split(cKey, ",")(2)
        Catch ex As Exception
            cErr = "Sorry, Decryption failure.[Err:Depart]"
            UserKeyConStr_With_Log = cErr
            Exit Function
        End Try
        ' The password taken from the key is not checked again. SupConStr gets False, so no login
        ' count is written, but WORK is recorded.
        UserKeyConStr_With_Log = SupConStr(cWEBID, c아이디, False, WORK)
    End Function

    '암호화 된 문자열에서 웹아이디 아이디 패스워드만 뽑아냄
    <WebMethod()> _
    Public Function UserKeyConStr(ByVal cUserKey As String, ByRef cWEBID As String, ByRef c아이디 As String, ByRef c패스워드 As String) As String
        ' A blank or all-space key returns a Korean message at once. The later failures in this
        ' method return an empty string instead.
        If cUserKey.Trim.Length = 0 Then
            Return "로그인 실패"
        End If
        Dim cErr As String = ""   '에러메세지
        Dim cConnStr As String = ""      '리턴용 커넥션캆
        Dim cKey As String = ""
        Try
            cKey = FEncry.F암호풀기(cUserKey)
        Catch ex As Exception
            cErr = "Sorry, Login failure.[Err:userkey]"
            UserKeyConStr = cConnStr
            Exit Function
        End Try
        If util.drAT("+", cKey, False) = 0 Then
            cErr = "Sorry, Invalid Key Comes."
            UserKeyConStr = cConnStr
            Exit Function
        End If
        Try
            cWEBID = Split(cKey, ",")(0)
            c아이디 = Split(cKey, ",")(1)
            c패스워드 = Split(cKey, ",")(2)
        Catch ex As Exception
            cErr = "Sorry, Decryption failure.[Err:Depart]"
            UserKeyConStr = cConnStr
            Exit Function
        End Try
        ' SupConStr is called with its defaults, so nothing is logged, and its result is passed
        ' straight back.
        UserKeyConStr = SupConStr(cWEBID, c아이디)
    End Function

    '암호화 된 문자열에서 웹아이디 아이디 패스워드만 뽑아냄
    <WebMethod()> _
    Public Function arrUserKeyConStr(ByVal cUserKey As String) As String
        If cUserKey.Trim.Length = 0 Then
            Return "로그인 실패"
        End If

        Dim cErr As String = ""   '에러메세지
        Dim cConnStr As String = ""      '리턴용 커넥션캆
        Dim cWebID As String = ""
        Dim c아이디 As String = ""
        Dim c패스워드 As String = ""
        Dim cKey As String = ""
        Try
            cKey = FEncry.F암호풀기(cUserKey)
        Catch ex As Exception
            cErr = "Sorry, Login failure.[Err:userkey]"
            arrUserKeyConStr = cErr
            Exit Function
        End Try
        If util.drAT("+", cKey, False) = 0 Then
            cErr = "Sorry, Invalid Key Comes."
            arrUserKeyConStr = cErr
            Exit Function
        End If
        Try
            cWebID = Split(cKey, ",")(0)
            c아이디 = Split(cKey, ",")(1)
            c패스워드 = Split(cKey, ",")(2)
        Catch ex As Exception
            cErr = "Sorry, Decryption failure.[Err:Depart]"
            arrUserKeyConStr = cErr
            Exit Function
        End Try
        ' Worked example: for key "ABC,KIM,PW1" and connection string S, the reply is S followed
        ' by ",appname=TEST,cWEBID=ABC,c아이디=KIM,c패스워드=PW1". The suffix is appended even when
        ' SupConStr returned a message.
        arrUserKeyConStr = SupConStr(cWebID, c아이디) + ",appname=TEST,cWEBID=" + cWebID + ",c아이디=" + c아이디 + ",c패스워드=" + c패스워드
    End Function
#End Region

#Region " 부가기능 - 데이터전송 테스트 "
    ''' <summary>
    ''' The table is given a name because a DataTable cannot be XML-serialized as a web method
    ''' result without one.
    ''' </summary>
    <WebMethod()> _
    Public Function dtNull() As DataTable
        Dim dt As New DataTable : dt.TableName = "Nothing"
        Return dt
    End Function

    '웹접속용
    <WebMethod()> _
    Public Function dtGuraeTest() As DataTable
        ' A fixed user key is run through UserKeyConStr, so this returns rows only for the account
        ' that key decrypts to.
        Dim cUserKey As String = "USER_KEY_PLACEHOLDER"
        Dim cCONstr As String = ""
        Dim cWebID As String = "" : Dim c아이디 As String = "" : Dim c패스워드 As String = ""
        Dim dt As New DataTable
        cCONstr = UserKeyConStr(cUserKey, cWebID, c아이디, c패스워드)
        Dim conHost As New OleDbConnection(cCONstr)
        ' The two tables are listed with no join condition, so each 회사 row is paired with each 창고
        ' row, and 2 and 3 rows give 6.
        Dim cQuery As String = _
            "SELECT tbl회사.*, tbl창고.* " & _
                "FROM tbl회사, tbl창고;"
        Dim adap As New OleDbDataAdapter(cQuery, conHost)
        dt.TableName = "GuraeInfo"
        ' Fill opens the connection itself. Any error, including one caused by an empty connection
        ' string, is ignored and the table is returned with whatever rows were read.
        Try
            adap.Fill(dt)
        Catch ex As Exception

        End Try
        Return dt
    End Function
#End Region

End Class
