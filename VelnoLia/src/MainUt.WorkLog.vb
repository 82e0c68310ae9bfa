Option Strict Off
Option Explicit On
Partial Module MainUt

    '//------------------------------------------------------------------------------------
    '// 작업 로그 기록
    '//------------------------------------------------------------------------------------
    Public Sub F작업로그기록WEB(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal cUserId As String, ByVal cHISTORY As String, Optional ByVal p작업메뉴 As String = "", Optional ByVal is서버타임적용 As Boolean = False)
        ' When config.svILHIS is 2 the method returns before touching the connection, so nothing
        ' is written and ParamConn is left as it was.
        If config.svILHIS = 2 Then Exit Sub
        Dim Comm As System.Data.OleDb.OleDbCommand
        Dim sDate As String
        Dim sSql As String

        Dim UserId As String = cUserId
        Dim ErrID As String
        ErrID = "HMS"

        ' The timestamp comes from the local clock (Now), not x서버시계 as in F작업로그기록, and always ends
        ' with the fixed tag in ErrID.
        sDate = DTOC(Now) & "/" & YOIL(Now) & "/" & Format(Now, "HHmmss") & "/" & ErrID

        ' The connection is opened only if needed and is never closed here, so the caller keeps
        ' ownership of ParamConn and must close it.
        If ParamConn.State <> ConnectionState.Open Then ParamConn.Open()

        Comm = ParamConn.CreateCommand
        Comm.CommandTimeout = 1000

        ' OleDb binds the ? placeholders by position, not by name, so these Add calls must stay in
        ' the same order as the column list in the INSERT below; reordering either one silently
        ' shifts values into the wrong columns.
        Comm.Parameters.Add("정보", OleDb.OleDbType.VarWChar, 4000)
        Comm.Parameters.Add("항번", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("테이블", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("날자", OleDb.OleDbType.VarWChar, 8)
        Comm.Parameters.Add("포인터", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("DB", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("길이", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("User", OleDb.OleDbType.VarWChar, 255)
        Comm.Parameters.Add("당초금액", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("변경금액", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("당초수량", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("변경수량", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("다른룸번호", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("다른항목코드", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("다른금액", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("권한", OleDb.OleDbType.VarWChar, 255)
        Comm.Parameters.Add("IP", OleDb.OleDbType.Integer)
        '//---------------------------------
        sSql = "INSERT INTO 작업로그 (정보,항번,테이블,날자,포인터,DB,길이,User,당초금액,변경금액,당초수량,변경수량" _
               & ",다른룸번호,다른항목코드,다른금액,권한,IP) " _
               & " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        '//---------------------------------
        If p작업메뉴 = "" Then
            ' With cHISTORY "저장" and user "u1", 정보 becomes sDate & "/저장.u1/u1", with the user id
            ' repeated after the slash.
            Comm.Parameters.Item("정보").Value = sDate & "/" & cHISTORY & "." & UserId & "/" & UserId
        Else
            ' A menu name is placed before the history text, so p작업메뉴 "M1" gives sDate &
            ' "/M1.저장.u1/u1".
            Comm.Parameters.Item("정보").Value = sDate & "/" & p작업메뉴 & "." & cHISTORY & "." & UserId & "/" & UserId
        End If
        ' Apart from 정보 and 날자, every column gets a fixed constant, so rows written by this method
        ' differ only in text and date.
        Comm.Parameters.Item("항번").Value = 0
        Comm.Parameters.Item("테이블").Value = 0
        Comm.Parameters.Item("날자").Value = DTOC(Now)
        Comm.Parameters.Item("포인터").Value = 0
        Comm.Parameters.Item("DB").Value = 0
        Comm.Parameters.Item("길이").Value = 97
        Comm.Parameters.Item("User").Value = "HERE"
        Comm.Parameters.Item("당초금액").Value = 0
        Comm.Parameters.Item("변경금액").Value = 0
        Comm.Parameters.Item("당초수량").Value = 0
        Comm.Parameters.Item("변경수량").Value = 0
        Comm.Parameters.Item("다른룸번호").Value = 0
        Comm.Parameters.Item("다른항목코드").Value = 0
        Comm.Parameters.Item("다른금액").Value = 0
        Comm.Parameters.Item("권한").Value = ""
        Comm.Parameters.Item("IP").Value = 0

        Comm.CommandText = sSql
        Try
            ' A failed insert is shown to the user with the SQL text and then swallowed, so
            ' callers never see an exception and carry on as if the log was written.
            Comm.ExecuteNonQuery()
        Catch exError As Exception
            MsgBox(exError.Message & Environment.NewLine & sSql, MsgBoxStyle.Critical, "SQL Error!!")
        End Try

    End Sub

    '//------------------------------------------------------------------------------------
    '// 작업 로그 기록
    '//------------------------------------------------------------------------------------
    Public Sub F작업로그기록(ByVal cHISTORY As String, Optional ByVal p작업메뉴 As String = "", Optional ByVal is서버타임적용 As Boolean = False, Optional ByVal mDate As String = "", Optional ByVal dNO As Integer = 0, Optional ByVal BIGO2메모 As String = " ")
        ' The svILHIS check exists only in this overload; calling the connection overload directly
        ' writes the log whatever svILHIS holds.
        If config.svILHIS = 2 Then Exit Sub

        ' A new connection is built from ConnStr on every call, so each log entry costs one open
        ' and close.
        Dim MainConn使 As New OleDb.OleDbConnection(ConnStr)

        MainConn使.Open()

        ' Passing the connection as the first argument selects the overload below, which does the
        ' insert. Because that overload catches its own SQL errors, the Close that follows still
        ' runs when the insert fails.
        F작업로그기록(MainConn使, cHISTORY, p작업메뉴, is서버타임적용, mDate, dNO, BIGO2메모)

        MainConn使.Close()
    End Sub
    Public Sub F작업로그기록(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal cHISTORY As String, Optional ByVal p작업메뉴 As String = "", Optional ByVal is서버타임적용 As Boolean = False, Optional ByVal mDate As String = "", Optional ByVal dNO As Integer = 0, Optional ByVal BIGO2메모 As String = " ")
        Dim Comm As System.Data.OleDb.OleDbCommand
        Dim sDate As String
        Dim sSql As String
        Dim mSTDTM As String


        ' An empty mDate is replaced with the date of x서버시계, so 날자 can hold a caller-chosen date
        ' that differs from the date written inside 정보.
        If mDate = "" Then mDate = DTOC(x서버시계)

        ' Both "      " and "STDTM " are six characters long, so the field keeps the same width
        ' whether or not F시계동기화 returns True.
        mSTDTM = "      "
        If F시계동기화(False, is서버타임적용) = True Then mSTDTM = "STDTM "


        ' Unlike the WEB variant, the date, weekday and time all come from x서버시계, and the last
        ' field is the six-character marker instead of a fixed tag.
        sDate = DTOC(x서버시계) & "/" & YOIL(x서버시계) & "/" & Format(x서버시계, "HHmmss") & "/" & mSTDTM
        '//    :10:26:58/MON/C/HIS   ,0,0,"    ",2455,2420,97,HERE,0,0,0,0,0,0,0,0,"삭제 : 합계 디클로페낙,1,30,0,150,NULL,0,NULL,NULL,0 ",0,0     ,NULL,0,0,NULL,NULL,NULL,NULL,0,0,NULL,NULL,"       ",NULL,NULL,0,0

        If ParamConn.State <> ConnectionState.Open Then ParamConn.Open()

        Comm = ParamConn.CreateCommand
        Comm.CommandTimeout = 1000

        ' 정보 is limited to 255 characters here, while the WEB variant allows 4000; longer memo
        ' text belongs in 비고2.
        Comm.Parameters.Add("정보", OleDb.OleDbType.VarWChar, 255)
        Comm.Parameters.Add("항번", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("테이블", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("날자", OleDb.OleDbType.VarWChar, 8)
        Comm.Parameters.Add("포인터", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("DB", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("길이", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("User", OleDb.OleDbType.VarWChar, 255)
        Comm.Parameters.Add("당초금액", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("변경금액", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("당초수량", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("변경수량", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("다른룸번호", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("다른항목코드", OleDb.OleDbType.Integer)
        Comm.Parameters.Add("다른금액", OleDb.OleDbType.Decimal)
        Comm.Parameters.Add("권한", OleDb.OleDbType.VarWChar, 255)
        Comm.Parameters.Add("IP", OleDb.OleDbType.Integer)
        ' 비고2 takes BIGO2메모, which defaults to a single space, not an empty string, when the
        ' caller passes nothing.
        Comm.Parameters.Add("비고2", OleDb.OleDbType.VarWChar, 4000)
        Comm.Parameters.Add("구분", OleDb.OleDbType.Integer)
        '//--------------------

        sSql = "INSERT INTO 작업로그 (정보,항번,테이블,날자,포인터,DB,길이,User,당초금액,변경금액,당초수량,변경수량" _
               & ",다른룸번호,다른항목코드,다른금액,권한,IP,비고2,구분) " _
               & " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        '//---------------------------------
        If p작업메뉴 = "" Then
            ' The entry ends with config.xID and then the machine's host name, where the WEB
            ' variant repeats the user id.
            Comm.Parameters.Item("정보").Value = sDate & "/" & cHISTORY & "." & config.xID & "/" & System.Net.Dns.GetHostName
        Else
            Comm.Parameters.Item("정보").Value = sDate & "/" & p작업메뉴 & "." & cHISTORY & "." & config.xID & "/" & System.Net.Dns.GetHostName
        End If
        ' dNO lets the caller store a record number in 항번; it is 0 unless given.
        Comm.Parameters.Item("항번").Value = dNO
        Comm.Parameters.Item("테이블").Value = 0
        Comm.Parameters.Item("날자").Value = mDate
        Comm.Parameters.Item("포인터").Value = 0
        Comm.Parameters.Item("DB").Value = 0
        Comm.Parameters.Item("길이").Value = 97
        Comm.Parameters.Item("User").Value = "HERE"
        Comm.Parameters.Item("당초금액").Value = 0
        Comm.Parameters.Item("변경금액").Value = 0
        Comm.Parameters.Item("당초수량").Value = 0
        Comm.Parameters.Item("변경수량").Value = 0
        Comm.Parameters.Item("다른룸번호").Value = 0
        Comm.Parameters.Item("다른항목코드").Value = 0
        Comm.Parameters.Item("다른금액").Value = 0
        Comm.Parameters.Item("권한").Value = ""
        Comm.Parameters.Item("IP").Value = 0
        Comm.Parameters.Item("비고2").Value = BIGO2메모
        Comm.Parameters.Item("구분").Value = 0

        Comm.CommandText = sSql
        Try
            Comm.ExecuteNonQuery()
        Catch exError As Exception
            MsgBox(exError.Message & Environment.NewLine & sSql, MsgBoxStyle.Critical, "SQL Error!!")
        End Try

    End Sub

    '//-----------------------------------------------------------------------------------------------
    '// 규격뒤에 비고가 *로 시작하면 자유규격위한 것이다 : 2008년 4월 1일 화요일 세제 주문 입고
    '//       hair line 1*cccc*dddddddd
    '//         ㅂㅓㄴ수명,비고,규격
    '//-----------------------------------------------------------------------------------------------
    Public Function F자유규격(ByVal c규격 As String, ByVal c비고 As String) As String()
        Dim X규격 As String

        ' Both positions are tested only for being greater than zero, so any result of 0 or less
        ' counts as "no star".
        Dim d1 As Integer = drAT("*", c규격)  '//기본(규격//1,기본)
        Dim d2 As Integer = drAT("*", c비고)  '//자유규격에만 있는 것 임
        Dim c자유: Dim c자동자유
        X규격 = c규격
        c자유 = c비고.Trim
        c자동자유 = c비고.Trim
        ' With no star in the specification, it is returned unchanged and the trimmed remark
        ' becomes the free-spec text.
        If d1 > 0 Then '//*가 있다
            ' If the remark has no star, the whole trimmed remark is put into the specification
            ' and the free-spec result is empty.
            If d2 > 0 Then
                '//2차
                c자유 = SUBS(c비고, d2 + 2, 10000000)
                c자동자유 = SUBS(c비고, 1, d2 - 1)
            Else
                c자유 = ""
            End If
            '//1차
            X규격 = SUBS(c규격, 1, d1 - 1) & c자동자유 & SUBS(c규격, d1 + 2, 10000000)
        End If
        ' Element 0 is always the rebuilt specification and element 1 the free-spec text, which
        ' may be empty.
        F자유규격 = New String() {X규격, c자유}
    End Function

    '// 거래처 입력 화면 cMULTI 변수가 0 이면 싱글 프로세서
    '//                               1 이면 멀티 프로세서

    '//-------------------------------------------------------------------------------------------------
    '// 시간적인 변수는 KTP에서 (2009년 12월 10일 목요일 22시 16분)
    '//-------------------------------------------------------------------------------------------------
    Public Function F거래처화면(ByVal c작업 As String, ByVal c거래처코드 As Integer, Optional ByVal Now멀티커넥션 As Integer = 0, Optional ByVal whichTab As Integer = 0) As System.Windows.Forms.Form
        '//  > 거래처 입력 되었다! 그렇다면... 거래처 화면을 "거래처선택화면_Click"에서 처럼 보내야함... 그래야지만, 그안에서 이루어진 처리된게 온전하게 저장된다
        If (cfg숫자("거래처입력화면", "ND프로그램 선택", "") = 0) Then
            ' Only a setting value of exactly 0 selects GuraeGet; any other number selects
            ' GuraeGetPic. Both forms get the same four arguments.
            Return (New GuraeGet(c작업, c거래처코드, Now멀티커넥션, whichTab))
        Else
            Return (New GuraeGetPic(c작업, c거래처코드, Now멀티커넥션, whichTab))
        End If
    End Function


    Public Function F사원화면(ByVal c작업 As String, ByVal c사원코드 As Integer, Optional ByVal Now멀티커넥션 As Integer = 0) As System.Windows.Forms.Form
        ' Each call builds a new SAGTnew from the task text and employee code, and the caller
        ' decides how to show it.
        Return (New SAGTnew(c작업, c사원코드))
    End Function

    Public Function F품목화면(ByVal c작업 As String, ByVal c품목코드 As Integer, Optional ByVal is포스 As Boolean = False) As System.Windows.Forms.Form
        ' A fresh ItemGet is created on every call, with 0 always as its third argument and is포스
        ' passed through unchanged.
        Return (New ItemGet(c작업, c품목코드, 0, is포스))
    End Function

End Module
