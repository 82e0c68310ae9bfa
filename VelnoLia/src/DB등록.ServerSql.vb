' Provides the server jobs and lookups used by DB등록. Each job takes its statement by name from
' HiddenRuntime.eaFkVdCf4 and runs it through ExecuteSql on a connection string that 서버연결 builds
' from the server name. Each lookup runs through ExecuteScalarSql and turns the single value into
' a string, a count or a flag. btDB서버업데이트_Click calls the jobs in a fixed chain in which a failure
' stops the later steps. The file also holds the edited row's codes, the 사용자권한 rights and the
' account load into dlv.
Imports System.Data.OleDb
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 코드 of the 호스팅정보 row and 거래처코드 of the host 거래처정보 row being edited; 0 adds a new row.
    ''' </summary>
    Private 호스팅코드 As Integer
    ''' <summary>
    ''' Both Integers start at 0, so a freshly opened form is in add-new mode until code assigns a
    ''' code.
    ''' </summary>
    Private 호스트거래처코드 As Integer

    ''' <summary>
    ''' Value written to 동기화로그 when the customer row is saved: the time of the save.
    ''' </summary>
    Private ReadOnly Property 동기화값() As String
        Get
            ' Each read takes a fresh 14-digit stamp from year through second, so two reads within
            ' the same second return equal text and reads a second apart differ.
            Return Now.ToString("yyyyMMddHHmmss")
        End Get
    End Property

#Region " SQL문 "

    ' The statements of the server jobs below are hidden text: each is taken from the runtime under
    ' its own name and runs on the chosen server through ExecuteSql or ExecuteScalarSql.

    Private Function 서버연결(ByVal 서버 As String) As String
        ' Only the server name varies; the other three arguments are always empty, matching the
        ' direct GetConnectionString calls in btDB서버업데이트_Click.
        Return CStr(GetConnectionString(서버, "", "", ""))
    End Function

    ''' <summary>
    ''' btDB서버업데이트_Click runs this text on the old server's connection, after the restore and user
    ''' steps.
    ''' </summary>
    Private Function 쿼리_SERVER_ROLE_로긴id_조회(ByVal DB이름 As String) As String
        Return HiddenRuntime.eaFkVdCf4("쿼리_SERVER_ROLE_로긴id_조회")
    End Function

    Private Function 쿼리_서버역할로긴id_조회(ByVal ID As String) As String
        Return HiddenRuntime.eaFkVdCf4("쿼리_서버역할로긴id_조회")
    End Function

    Private Function sp_password_추가(ByVal ID As String, ByVal PWD As String) As String
        Return HiddenRuntime.eaFkVdCf4("sp_password_추가")
    End Function

    Private Function sp_db유저_추가(ByVal DB이름 As String, ByVal ID As String) As String
        Return HiddenRuntime.eaFkVdCf4("sp_db유저_추가")
    End Function

    Private Function 로그인_변경(ByVal ID As String, ByVal PWD As String) As String
        Return HiddenRuntime.eaFkVdCf4("로그인_변경")
    End Function

    Private Function db_owner_role_해제(ByVal DB이름 As String, ByVal 이전DB As String, ByVal 새DB As String) As String
        Return HiddenRuntime.eaFkVdCf4("db_owner_role_해제")
    End Function

    Private Function DB백업목록(ByVal DB이름 As String) As String
        Return HiddenRuntime.eaFkVdCf4("DB백업목록")
    End Function

#End Region

#Region " 서버작업 "

    ''' <summary>
    ''' In the server-move chain this job runs on the new server, after 파일리스토어 on the old one.
    ''' </summary>
    Private Sub 본서버리스토어(ByVal 서버 As String, ByVal 폴더 As String, ByVal DB이름 As String, ByVal 파일명 As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("본서버리스토어"), 서버연결(서버))
    End Sub

    Private Sub 파일리스토어(ByVal 서버 As String, ByVal 폴더 As String, ByVal 파일명 As String, ByVal DB이름 As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("파일리스토어"), 서버연결(서버))
    End Sub

    ''' <summary>
    ''' The server-move chain runs this job twice on the old server, first with the stamped
    ''' Pub_SysName as 폴더, then with "lormelia" and a _backup.bak file name.
    ''' </summary>
    Private Sub 그레이드드로프(ByVal 서버 As String, ByVal DB이름 As String, ByVal 폴더 As String, ByVal 파일명 As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("그레이드드로프"), 서버연결(서버))
    End Sub

    Private Sub DB사용자설정(ByVal 서버 As String, ByVal DB이름 As String, ByVal ID As String, ByVal PWD As String, ByVal 파일명 As String, ByVal 이전DB As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("DB사용자설정"), 서버연결(서버))
    End Sub

    Private Sub DB생성(ByVal 서버 As String, ByVal DB이름 As String, ByVal ID As String, ByVal PWD As String, ByVal 파일명 As String, ByVal 폴더 As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("DB생성"), 서버연결(서버))
    End Sub

    Private Sub DB복원(ByVal 서버 As String, ByVal 폴더 As String, ByVal DB이름 As String, ByVal 파일경로 As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("DB복원"), 서버연결(서버))
    End Sub

    Private Sub MASTER_RESTORE(ByVal 서버 As String, ByVal DB이름 As String, ByVal ID As String, ByVal PWD As String, ByVal 파일명 As String, ByVal 폴더 As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("MASTER_RESTORE"), 서버연결(서버))
    End Sub

    Private Sub 이관복원시행(ByVal 서버 As String, ByVal DB이름 As String, ByVal 명령문 As String, ByVal 대상DB As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("이관복원시행"), 서버연결(서버))
    End Sub

    Private Sub 이관온라인대기복원제한제거(ByVal 서버 As String, ByVal DB이름 As String, ByVal 상태 As String)
        ExecuteSql(HiddenRuntime.eaFkVdCf4("이관온라인대기복원제한제거"), 서버연결(서버))
    End Sub

    Private Function 이관온라인확인(ByVal 서버 As String, ByVal DB이름 As String) As String
        Return util.NullToStr(ExecuteScalarSql(HiddenRuntime.eaFkVdCf4("이관온라인확인"), 서버연결(서버)))
    End Function

    Private Function DB있음(ByVal 서버 As String, ByVal DB이름 As String) As Boolean
        ' True only when the number exceeds zero; for example, a count of 1 or 3 gives True and 0
        ' gives False.
        Return util.NullToNum(ExecuteScalarSql(HiddenRuntime.eaFkVdCf4("DB있음"), 서버연결(서버))) > 0
    End Function

    Private Function SQL서버아이디있음(ByVal 서버 As String, ByVal ID As String) As Boolean
        Return util.NullToNum(ExecuteScalarSql(HiddenRuntime.eaFkVdCf4("SQL서버아이디있음"), 서버연결(서버))) > 0
    End Function

    Private Function DB중복확인(ByVal 서버 As String, ByVal DB이름 As String) As Integer
        ' CInt throws OverflowException if the number lies outside the Integer range.
        Return CInt(util.NullToNum(ExecuteScalarSql(HiddenRuntime.eaFkVdCf4("DB중복확인"), 서버연결(서버))))
    End Function

    Private Function DB복원확인(ByVal 서버 As String, ByVal 폴더 As String, ByVal DB이름 As String) As Boolean
        Return util.NullToNum(ExecuteScalarSql(HiddenRuntime.eaFkVdCf4("DB복원확인"), 서버연결(서버))) > 0
    End Function

    Private Function getSQLDB(ByVal 서버 As String, ByVal DB이름 As String) As Integer
        Return CInt(util.NullToNum(ExecuteScalarSql(HiddenRuntime.eaFkVdCf4("getSQLDB"), 서버연결(서버))))
    End Function

    Private Function getSQLloginname(ByVal 서버 As String, ByVal ID As String) As Integer
        Return CInt(util.NullToNum(ExecuteScalarSql(HiddenRuntime.eaFkVdCf4("getSQLloginname"), 서버연결(서버))))
    End Function

#End Region

#Region " 화면 "

    ''' <summary>
    ''' Rights of this screen's guarded buttons. No rights table is mapped for this screen, so every
    ''' right reads False and the guarded action stays refused.
    ''' </summary>
    Private NotInheritable Class 사용자권한
        Public Shared ReadOnly Property DB등록_VXP웹접속Admin() As Boolean
            Get
                Return False
            End Get
        End Property
        Public Shared ReadOnly Property DB복원버튼() As Boolean
            Get
                Return False
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Reads the customer, web-ID and hosting lists again, as at Load.
    ''' </summary>
    Private Sub 목록다시읽기()
        거래처자료읽기()
    End Sub

    ''' <summary>
    ''' Loads into dlv the web accounts of 계정번호, the rows l거래처정보세팅 shows; the query is hidden text.
    ''' </summary>
    Private Sub B_계정정보(ByVal cn As OleDbConnection)
        ' OleDb binds parameters by position, not by name, so 계정번호 fills the first placeholder in
        ' the statement.
        Dim da As New OleDbDataAdapter(HiddenRuntime.eaFkVdCf4("B_계정정보"), cn)
        da.SelectCommand.Parameters.AddWithValue("@계정번호", 계정번호)
        ' A new table on each call keeps rows from an earlier load from piling up, because Fill
        ' appends to an existing table.
        dlv = New DataTable
        ' Fill opens the connection if it is closed and then leaves it in the state it was found.
        da.Fill(dlv)
    End Sub

    Private Sub 웹정보표시갱신(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reuses the TextChanged handler with the caller's sender and e, so the display refreshes
        ' as if the text had been edited.
        tb특수업종웹아이디_TextChanged(sender, e)
    End Sub

    Private Sub 호스팅정보표시갱신(ByVal sender As Object, ByVal e As System.EventArgs)
        tb호스팅ID_TextChanged(sender, e)
        ' The ID handler runs before the password handler.
        tb호스팅PWD_TextChanged(sender, e)
    End Sub

    Private Sub 적용버튼표시갱신(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub 관리테이블초기화(ByVal cn As OleDbConnection)
    End Sub

    Private Sub MDB등록()
    End Sub

    Private Sub com실행()
    End Sub

    Private Sub dom()
    End Sub

    Private Sub don()
    End Sub

#End Region

End Class
