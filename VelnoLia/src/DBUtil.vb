Option Strict Off
Option Explicit On
Imports System.Data.Oledb


Module DBUtil
    Public Function YYCHECK(ByVal ParaConn As OleDbConnection, ByVal is클라이언트 As Boolean) As Boolean
        ' The flag is only set at the very end, so the whole check runs once per session. If any
        ' step throws first, the flag stays False and the next call repeats the work.
        If x연도이월검사 Then Return True
        Dim strCreate, str연도 As String
        Dim intCount As Integer
        Dim strYear As String

        Dim cmd As OleDbCommand
        Dim i As Integer
        Dim dDay As Date
        ' Every yearly table name is the base name plus cYY of the clock year. The four names
        ' below are checked alongside the 연도 table to decide whether carry-over is needed.
        strYear = cYY(x가상시계.Year)
        str연도 = "연도" & strYear
        Dim strLDTable As String = "창고별품목재고" & strYear
        Dim strHDTable As String = "호별품목재고" & strYear
        Dim strGJTable As String = "결제구분" & strYear

        Dim strGD As String = "거래처별품목" & strYear

        ' BeTableS returns one Boolean per name, in argument order. BooASCAN looking for False
        ' gives the index of the first missing table, or -1 when all five exist. For example, if
        ' only the 결제구분 table is missing, the result is 3 and carry-over runs. This only happens
        ' for years after svSTARTYEAR.
        If x가상시계.Year > svSTARTYEAR And BooASCAN(BeTableS(ParaConn, str연도, strLDTable, strHDTable, strGJTable, _
                       strGD), False) > -1 Then
            ' Client workstations never run carry-over. They show the message and End terminates
            ' the whole process immediately.
            If is클라이언트 Then
                MsgBox(x가상시계.Year.ToString & "년도 자료가 없어서 이월작업을 실행하여야 합니다(먼저 이월작업 실행)", MsgBoxStyle.Information, "프로그램 종료")
                End
            End If
            ' The form's WORK, MYEAR and OLDYEAR properties are set before F강제이월실행. MYEAR gets the
            ' clock year and OLDYEAR the year before it.
            Dim frm As New GANGIWOLold
            frm.WORK = "시스템관리"
            frm.MYEAR = cYY(x가상시계.Year)
            frm.OLDYEAR = cYY(x가상시계.Year - 1)
            frm.F강제이월실행(False)
            frm.Dispose()
        End If
        ' The start year is read from configuration. Any value below 2000, including the 0 from a
        ' missing entry, falls back to the clock year, so the loops below always cover at least
        ' the current year.
        svSTARTYEAR = CInt(cfg숫자("자료관리", "자료시작년도", ""))
        If svSTARTYEAR < 2000 Then
            svSTARTYEAR = (x가상시계.Year)
        End If
        ' MakeYearTable decides what to create by searching x전체테이블, so the cache is refreshed here
        ' first.
        F전체테이블(ParaConn)

        ' is무조건삭제 is False, so existing yearly tables are kept and only missing ones are created.
        ' A start year of 2021 with a clock year of 2023 makes three calls.
        For intCount = svSTARTYEAR To x가상시계.Year
            MakeYearTable(ParaConn, cYY(intCount), False, False)
        Next

        cmd = ParaConn.CreateCommand

        For intCount = svSTARTYEAR To x가상시계.Year
            strCreate = "연도" & cYY(intCount)
            ' A zero count means the year's 연도 table has no rows yet. Only then is it seeded.
            cmd.CommandText = "SELECT COUNT(연도) FROM " + strCreate
            Try
                If cmd.ExecuteScalar = 0 Then
                    ' One row is inserted per account index, from 1 to x계정최대인덱스. A failure shows
                    ' its message and the loop moves on to the next year.
                    For i = 1 To x계정최대인덱스
                        cmd.CommandText = "INSERT INTO " & strCreate & _
                                            "(연도,결산년도,계정인덱스) VALUES " & _
                                            "(" & PSTR(i) & REPL(",0", 26) & ")"

                        cmd.ExecuteNonQuery()
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next

        ' This value carries across iterations. When a year already has its index-1 row, that
        ' row's 개월수 is remembered and written into the seed rows of a later year that lacks one.
        ' For example, 2022 holding 12 makes a missing 2023 get 12. Before any row is read it is
        ' 0.
        Dim dblMonthCount As Decimal = 0
        Dim reader As OleDbDataReader
        ' This loop runs one year past the clock year. Here the table suffix comes from
        ' drSTR(intCount, 4) rather than cYY.
        For intCount = svSTARTYEAR To x가상시계.Year + 1
            cmd.CommandText = "SELECT * " & _
                   "FROM 연도" & drSTR(intCount, 4) & " WHERE 계정인덱스 = 1 " & _
                   "ORDER BY 연도,계정인덱스"
            reader = cmd.ExecuteReader
            ' Both branches close the reader before the command runs another statement, since the
            ' connection cannot execute while a data reader is open on it.
            If reader.Read Then
                dblMonthCount = NullToNum(reader.Item("개월수"))
                reader.Close()
            Else
                reader.Close()
                cmd.CommandText = "INSERT INTO 연도" & drSTR(intCount, 4) & _
                        "(계정인덱스) VALUES (1)"
                cmd.ExecuteNonQuery()

                ' One row is inserted per day from January 1 to March 31: 90 rows, or 91 in a leap
                ' year. Each row carries the date from DTOC4 and the remembered month count.
                dDay = CTOD(drSTR(intCount, 4) & "01/01")
                Do While dDay <= CTOD(drSTR(intCount, 4) & "03/31")
                    cmd.CommandText = "INSERT INTO " & _
                        "연도" & drSTR(intCount, 4) & _
                        "(계정인덱스,연도,월계,누계,일자) VALUES (1," & _
                        DTOC4(dDay, False) & "," & dblMonthCount & "," & _
                        REPL(",0", 24) & ")"
                    cmd.ExecuteNonQuery()
                    dDay = dDay.AddDays(1)
                Loop
            End If
        Next
        ' The previous-year slip check runs only after every yearly table exists and is seeded.
        MainUt.F작년전표수정체크(ParaConn, False, "")
        x연도이월검사 = True
        Return True
    End Function
    ''' <summary>
    ''' Opens its own connection from ConnStr and queues one command row for a single target ID. A
    ''' Nothing argument is stored as an empty string.
    ''' </summary>
    Public Sub Make개별명령하달(ByVal cID As String, ByVal cCom As String, ByVal cMsg As String)

        Dim cmd As OleDbCommand
        Dim ParaConn As OleDbConnection = New OleDbConnection(ConnStr)
        ParaConn.Open()
        cmd = ParaConn.CreateCommand
        ' OleDb binds "?" markers by position, not by name, so the AddWithValue calls must stay in
        ' the same order as the column list.
        cmd.CommandText = "INSERT INTO 명령하달(대상ID,명령,내용) VALUES " & _
            "(?,?,?)"
        cmd.Parameters.AddWithValue("@대상ID", If(cID, ""))
        cmd.Parameters.AddWithValue("@명령", If(cCom, ""))
        cmd.Parameters.AddWithValue("@내용", If(cMsg, ""))
        cmd.ExecuteNonQuery()
        ParaConn.Close()
    End Sub
    ''' <summary>
    ''' First, every pending row in 명령하달 is marked executed and overwritten with the new command.
    ''' Then one new row is inserted for each existing row whose target differs from xID. A target
    ''' ID that appears in n rows therefore receives n new rows.
    ''' </summary>
    Public Sub Make전체명령하달(ByVal cCom As String, ByVal cMsg As String)
        Dim ParaConn As OleDbConnection = New OleDbConnection(ConnStr)
        Dim cmd As OleDbCommand
        ParaConn.Open()
        cmd = ParaConn.CreateCommand
        cmd.CommandText = "UPDATE 명령하달 SET 명령시행=True,명령=? " & _
            "WHERE 명령시행=False"
        cmd.Parameters.AddWithValue("@명령", If(cCom, ""))
        cmd.ExecuteNonQuery()
        Dim da As OleDbDataAdapter
        Dim str대상 As String
        Dim SqlStr As String = "SELECT 대상ID FROM 명령하달 WHERE 대상ID <> ?"
        da = New OleDbDataAdapter(SqlStr, ParaConn)
        ' Appending "" turns a Nothing xID into an empty string before binding.
        da.SelectCommand.Parameters.AddWithValue("@대상ID", xID & "")
        Dim tbPC As DataTable
        tbPC = New DataTable
        da.Fill(tbPC)
        Dim i As Integer
        For i = 0 To tbPC.Rows.Count - 1
            str대상 = tbPC.Rows(i).Item("대상ID")
            ' The same command object still carries the UPDATE's single parameter. Without
            ' clearing it, the INSERT would receive four values for three markers.
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO 명령하달(대상ID,명령,내용) VALUES " & _
             "(?,?,?)"
            cmd.Parameters.AddWithValue("@대상ID", str대상)
            cmd.Parameters.AddWithValue("@명령", If(cCom, ""))
            cmd.Parameters.AddWithValue("@내용", If(cMsg, ""))
            cmd.ExecuteNonQuery()
        Next
        ' After broadcasting, this workstation applies the two recognised commands itself. The
        ' 거래처읽기 case clears xGEJONG, reloads through GEJONG_READ and returns at once.
        Select Case cCom
            Case "공통처리초기화읽기"
                ini.F공통처리초기화읽기("", True)
            Case "거래처읽기"
                xGEJONG = False
                Initial.GEJONG_READ(ParaConn)
                ParaConn.Close()
                Exit Sub
        End Select
        ParaConn.Close()

    End Sub
    ''' <summary>
    ''' True only when ItemRead returns 99 for the FreeItem query on this item code.
    ''' </summary>
    Public Function isFREEITEM(ByVal cITEMCODE As Integer) As Boolean
        isFREEITEM = False
        If ItemUT.ItemRead("FreeItem", cITEMCODE, False, False) = 99 Then isFREEITEM = True
    End Function
    ''' <summary>
    ''' Opens its own connection. Any error, including converting the NULL that MAX returns on an
    ''' empty table, yields 0.
    ''' </summary>
    Public Function MaxCode(ByVal cTable As String) As Integer
        Dim cmd As OleDbCommand
        Dim ParaConn As OleDbConnection = New OleDbConnection(ConnStr)
        ParaConn.Open()
        cmd = ParaConn.CreateCommand

        cmd.CommandText = "SELECT MAX(CODE) FROM " & cTable
        Try
            MaxCode = cmd.ExecuteScalar
        Catch ex As Exception
            MaxCode = 0
        End Try
        ParaConn.Close()

    End Function
    ''' <summary>
    ''' Counts every row of the named table on a fresh connection. Any failure, such as a missing
    ''' table, yields 0.
    ''' </summary>
    Public Function RecCount(ByVal cTable As String) As Integer
        Dim cmd As OleDbCommand
        Dim ParaConn As OleDbConnection = New OleDbConnection(ConnStr)
        ParaConn.Open()
        cmd = ParaConn.CreateCommand

        cmd.CommandText = "SELECT COUNT(*) FROM " & cTable
        Try
            RecCount = cmd.ExecuteScalar
        Catch ex As Exception
            RecCount = 0
        End Try
        ParaConn.Close()

    End Function

    ''' <summary>
    ''' Reads one field of a Gurae record through the caller's connection. The whole row is cached
    ''' in aGuraeFieldInfo/aGuraeNowInfo and keyed by xGurae최근읽은코드. GuraeRead shares the same arrays
    ''' and key, so a row fetched by either function serves the other until the code changes or
    ''' is다시읽기 is True.
    ''' </summary>
    Public Function GuraeReadFast(ByVal ParamConn As OleDbConnection, ByVal cField As String, _
                ByVal nGuraeCode As Integer, Optional ByVal is다시읽기 As Boolean = False, _
                Optional ByVal is에러표시 As Boolean = False)
        '속도, 안전성 
        GuraeReadFast = ""

        Dim cmd As OleDbCommand
        Dim reader As OleDbDataReader
        Dim found As Boolean = False
        Dim i As Integer
        ' A zero code or empty field name either ends the process after a message, or returns the
        ' message text in place of a value, depending on is에러표시.
        If nGuraeCode = 0 Or cField = "" Then
            If is에러표시 Then
                MsgBox("자료읽기에 필요한 정보 부족:" & cField & ":" & nGuraeCode)
                End
            Else
                Return "자료읽기에 필요한 정보 부족:" & cField & ":" & nGuraeCode
            End If
        End If
        ' The query runs only for a positive code that differs from the cached one, or when a
        ' reread is forced. A negative code skips the query and answers from whatever row is
        ' already cached.
        If nGuraeCode > 0 And (is다시읽기 Or (nGuraeCode <> xGurae최근읽은코드)) Then
            cmd = ParamConn.CreateCommand
            cmd.CommandText = "SELECT * FROM Gurae WHERE Code= " & nGuraeCode
            reader = cmd.ExecuteReader

            If reader.Read Then
                ' Names and values are kept as parallel arrays indexed by column ordinal. The
                ' lookup below matches names case-insensitively.
                ReDim aGuraeFieldInfo(reader.FieldCount - 1)
                ReDim aGuraeNowInfo(reader.FieldCount - 1)
                For i = 0 To reader.FieldCount - 1
                    aGuraeFieldInfo(i) = reader.GetName(i)
                    ' Conversion is chosen by exact column name. Listed text columns become
                    ' strings via NullToStr and listed price or measure columns become numbers via
                    ' NullToNum. All others are stored raw and may be DBNull.
                    Select Case reader.GetName(i)
                        Case "Code", "거래처", "거래처그룹내코드", "거래처그룹코드", _
                            "품번", "품명", "규격", "단위", "Barcode", "가격테이블", "제조일자코드", _
                             "발주매우발주점", "생산매우발주점", "계정인덱스", "대분류", "중분류", "소분류", "세분류", _
                             "구매세율", "판매세율", "품목그룹1코드", "품목그룹2코드", "품목그룹3코드", "단위계산", "관리법", "세금계산서", "LOTNO", "SIZE", "관리단위", "바코드단위", _
                             "품목여부"
                            aGuraeNowInfo(i) = NullToStr(reader.Item(i))
                        Case "매출단가", "매입단가", "표준단가", "도매단가", "소매단가", _
                            "세미도매단가", "세미소매단가", "동결매입단가", "동결매출단가", "시중가1", _
                            "시중가2", "가격1", "가격2", "가격3", "가격4", "높이", "중량", "유통기한", "DC7매출"
                            aGuraeNowInfo(i) = NullToNum(reader.Item(i))
                        Case Else
                            aGuraeNowInfo(i) = reader.Item(i)
                    End Select
                Next
            Else
                ' A zero-length value array marks "no such record". The lookup loop is bounded by
                ' this array, so the stale names left in aGuraeFieldInfo are never reached.
                ReDim aGuraeNowInfo(-1)
            End If
            reader.Close()
            ' The code is recorded even when no row was found, so repeated calls for a missing
            ' code do not query again.
            xGurae최근읽은코드 = nGuraeCode
        End If
        ' For a missing record, the listed numeric field names return 0 and every other name
        ' returns a message string. For example, code 500 with 매출단가 gives 0, while 거래처 gives
        ' "거래처코드 :500에 해당하는 거래처 없음. ".
        If aGuraeNowInfo.Length = 0 Then
            Select Case cField.ToUpper
                Case "CODE", "DC7매출", "DC3매출", "DC3매입", _
                        "DC4매출", "세미도매률", "세미소매률", "동결매입률", "동결매출률", "가격률", "높이", "중량", "유통기한", _
                        "매출단가", "매입단가", "표준단가", "도매단가", "소매단가", "세미도매단가", "세미소매단가", "동결매입단가"
                    Return 0
                Case Else
                    Return "거래처코드 :" & nGuraeCode & "에 해당하는 거래처 없음. "
            End Select
        End If
        ' Linear search over the cached names; the first case-insensitive match wins.
        For i = 0 To aGuraeNowInfo.Length - 1
            If aGuraeFieldInfo(i).ToUpper = cField.ToUpper Then
                GuraeReadFast = aGuraeNowInfo(i)
                found = True
                Exit For
            End If
        Next
        ' A field name that is not a column of Gurae ends the process after the message.
        If found = False Then
            MsgBox("거래처내용중 해당 필드명 없음:" & cField)
            End
        End If
    End Function
    ''' <summary>
    ''' Same cache and rules as GuraeReadFast, but it opens and closes its own ConnStr connection
    ''' for each fetch. Its text-column list lacks 바코드단위 and 품목여부, so here those two arrive raw and
    ''' may be DBNull.
    ''' </summary>
    Public Function GuraeRead(ByVal cField As String, _
                ByVal nGuraeCode As Integer, Optional ByVal is다시읽기 As Boolean = False, _
                Optional ByVal is에러표시 As Boolean = False)
        '속도.. 
        GuraeRead = ""

        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim reader As OleDbDataReader
        Dim found As Boolean = False
        Dim i As Integer
        If nGuraeCode = 0 Or cField = "" Then
            If is에러표시 Then
                MsgBox("자료읽기에 필요한 정보 부족:" & cField & ":" & nGuraeCode)
                End
            Else
                Return "자료읽기에 필요한 정보 부족:" & cField & ":" & nGuraeCode
            End If
        End If
        If nGuraeCode > 0 And (is다시읽기 Or (nGuraeCode <> xGurae최근읽은코드)) Then
            cn = New OleDbConnection(ConnStr)
            cn.Open()
            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT * FROM Gurae WHERE Code= " & nGuraeCode
            reader = cmd.ExecuteReader

            If reader.Read Then
                ReDim aGuraeFieldInfo(reader.FieldCount - 1)
                ReDim aGuraeNowInfo(reader.FieldCount - 1)
                For i = 0 To reader.FieldCount - 1
                    aGuraeFieldInfo(i) = reader.GetName(i)
                    Select Case reader.GetName(i)
                        Case "Code", "거래처", "거래처그룹내코드", "거래처그룹코드", _
                            "품번", "품명", "규격", "단위", "Barcode", "가격테이블", "제조일자코드", _
                             "발주매우발주점", "생산매우발주점", "계정인덱스", "대분류", "중분류", "소분류", "세분류", _
                             "구매세율", "판매세율", "품목그룹1코드", "품목그룹2코드", "품목그룹3코드", "단위계산", "관리법", "세금계산서", "LOTNO", "SIZE", "관리단위"
                            aGuraeNowInfo(i) = NullToStr(reader.Item(i))
                        Case "매출단가", "매입단가", "표준단가", "도매단가", "소매단가", _
                            "세미도매단가", "세미소매단가", "동결매입단가", "동결매출단가", "시중가1", _
                            "시중가2", "가격1", "가격2", "가격3", "가격4", "높이", "중량", "유통기한", "DC7매출"
                            aGuraeNowInfo(i) = NullToNum(reader.Item(i))
                        Case Else
                            aGuraeNowInfo(i) = reader.Item(i)
                    End Select
                Next
            Else
                ReDim aGuraeNowInfo(-1)
            End If
            reader.Close()
            cn.Close()
            xGurae최근읽은코드 = nGuraeCode
        End If
        If aGuraeNowInfo.Length = 0 Then
            Select Case cField.ToUpper
                Case "CODE", "DC7매출", "DC3매출", "DC3매입", _
                        "DC4매출", "세미도매률", "세미소매률", "동결매입률", "동결매출률", "가격률", "높이", "중량", "유통기한", _
                        "매출단가", "매입단가", "표준단가", "도매단가", "소매단가", "세미도매단가", "세미소매단가", "동결매입단가"
                    Return 0
                Case Else
                    Return "거래처코드 :" & nGuraeCode & "에 해당하는 거래처 없음. "
            End Select
        End If
        For i = 0 To aGuraeNowInfo.Length - 1
            If aGuraeFieldInfo(i).ToUpper = cField.ToUpper Then
                GuraeRead = aGuraeNowInfo(i)
                found = True
                Exit For
            End If
        Next
        If found = False Then
            MsgBox("거래처내용중 해당 필드명 없음:" & cField)
            End
        End If
    End Function

    ''' <summary>
    ''' Same caching pattern for the Daeche table, with its own arrays and key and no per-column
    ''' conversion. A zero code or empty field name always ends the process, since there is no
    ''' is에러표시 option.
    ''' </summary>
    Public Function DaecheRead(ByVal cField As String, _
            ByVal nDaecheCode As Integer, Optional ByVal is다시읽기 As Boolean = False)
        DaecheRead = ""
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim reader As OleDbDataReader
        Dim found As Boolean = False
        Dim i As Integer
        If nDaecheCode = 0 Or cField = "" Then
            MsgBox("자료읽기에 필요한 정보없음 DaecheRead(" & cField & "," & nDaecheCode)
            End
        End If
        If nDaecheCode > 0 And (is다시읽기 Or (nDaecheCode <> xDaeche최근읽은코드)) Then
            cn = New OleDbConnection(ConnStr)
            cn.Open()
            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT * FROM Daeche WHERE Code= " & nDaecheCode
            reader = cmd.ExecuteReader

            If reader.Read Then
                ReDim aDaecheFieldInfo(reader.FieldCount - 1)
                ReDim aDaecheNowInfo(reader.FieldCount - 1)
                For i = 0 To reader.FieldCount - 1
                    aDaecheFieldInfo(i) = reader.GetName(i)
                    aDaecheNowInfo(i) = reader.Item(i)
                Next
            Else
                ReDim aDaecheNowInfo(-1)
            End If
            reader.Close()
            cn.Close()
            xDaeche최근읽은코드 = nDaecheCode
        End If
        ' A missing Daeche record gives 0 for the listed numeric names and a message string for
        ' anything else.
        If aDaecheNowInfo.Length = 0 Then
            Select Case cField.ToUpper
                Case "CODE", "DC7매출", "DC3매출", "DC3매입", _
                        "DC4매출", "세미도매률", "세미소매률", "동결매입률", "동결매출률", "가격률", "높이", "중량", "유통기한", _
                        "매출단가", "매입단가", "표준단가", "도매단가", "소매단가", "세미도매단가", "세미소매단가", "동결매입단가"
                    Return 0
                Case Else
                    Return "대체코드 :" & nDaecheCode & "에 해당하는 대체 없음. "
            End Select
        End If
        For i = 0 To aDaecheNowInfo.Length - 1
            If aDaecheFieldInfo(i).ToUpper = cField.ToUpper Then
                DaecheRead = aDaecheNowInfo(i)
                found = True
                Exit For
            End If
        Next
        If found = False Then
            MsgBox("대체 내용중 해당 필드명 없음:" & cField)
            End
        End If
    End Function

    ''' <summary>
    ''' No cache: only the requested column is selected, straight through the caller's connection.
    ''' cField is placed into the SQL text as a column name. With no matching row, ExecuteScalar
    ''' returns Nothing.
    ''' </summary>
    Public Function SaReadFast(ByVal ParamConn As OleDbConnection, ByVal cField As String, _
        ByVal nSaCode As Integer, Optional ByVal is에러표시 As Boolean = True)
        Dim cmd As OleDbCommand
        If nSaCode = 0 Or cField = "" Then
            If is에러표시 Then
                MsgBox("자료읽기에 필요한 정보 부족:" & cField & ":" & nSaCode)
                End
            Else
                Return "자료읽기에 필요한 정보 부족"
            End If
        End If
        cmd = ParamConn.CreateCommand
        cmd.CommandText = "SELECT " & cField & " FROM Sa WHERE Code= " & nSaCode
        Select Case cField.ToUpper
            Case "별도사업장"
                ' Only 별도사업장 is normalised through NullToNum. Every other column comes back
                ' exactly as ExecuteScalar gives it.
                Return NullToNum(cmd.ExecuteScalar)
            Case Else
                Return cmd.ExecuteScalar
        End Select
    End Function
    ''' <summary>
    ''' Cached reader for the Sa table, using aSaFieldInfo/aSaNowInfo keyed by xSa최근읽은코드. Only 별도사업장
    ''' is normalised to a number when the row is loaded.
    ''' </summary>
    Public Function SaRead(ByVal cField As String, _
        ByVal nSaCode As Integer, _
        Optional ByVal is다시읽기 As Boolean = False)
        SaRead = ""
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim reader As OleDbDataReader
        Dim found As Boolean = False
        Dim i As Integer
        If nSaCode = 0 Or cField = "" Then
            MsgBox("자료읽기에 필요한 정보없음 SaRead(" & cField & "," & nSaCode)
            End
        End If
        If nSaCode > 0 And (is다시읽기 Or (nSaCode <> xSa최근읽은코드)) Then
            cn = New OleDbConnection(ConnStr)
            cn.Open()
            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT * FROM Sa WHERE Code= " & nSaCode
            reader = cmd.ExecuteReader

            If reader.Read Then
                ReDim aSaFieldInfo(reader.FieldCount - 1)
                ReDim aSaNowInfo(reader.FieldCount - 1)
                For i = 0 To reader.FieldCount - 1
                    aSaFieldInfo(i) = reader.GetName(i)
                    Select Case reader.GetName(i).ToUpper
                        Case "별도사업장"
                            aSaNowInfo(i) = NullToNum(reader.Item(i))
                        Case Else
                            aSaNowInfo(i) = reader.Item(i)
                    End Select
                Next
            Else
                ReDim aSaNowInfo(-1)
            End If
            reader.Close()
            cn.Close()
            xSa최근읽은코드 = nSaCode
        End If
        ' For a missing record, every listed name returns 0, including text-like ones such as 대표자
        ' and 업태. Any other name gets a message string.
        If aSaNowInfo.Length = 0 Then
            Select Case cField.ToUpper
                Case "CODE", "SANAUJN", "사업자등록번호", "개인전화", "개인핸드폰", "공장전화", _
                            "대표자", "별도사업장", "기본약칭", "개인팩스", "공장팩스", "우편번호", _
                            "업태", "종목", "사업장번호"
                    Return 0
                Case Else
                    Return "우리사업장코드 :" & nSaCode & "에 해당하는 사원 없음. "
            End Select
        End If
        For i = 0 To aSaNowInfo.Length - 1
            If aSaFieldInfo(i).ToUpper = cField.ToUpper Then
                SaRead = aSaNowInfo(i)
                found = True
                Exit For
            End If
        Next
        If found = False Then
            MsgBox("사원내용중 해당 필드명 없음:" & cField)
            End
        End If
    End Function
    ''' <summary>
    ''' Single-column read from Member through the caller's connection, with no cache. The Select
    ''' has only a Case Else, so every field returns the raw scalar.
    ''' </summary>
    Public Function MemberReadFast(ByVal ParamConn As OleDbConnection, ByVal cField As String, _
            ByVal nMemberCode As Integer, Optional ByVal is에러표시 As Boolean = True)
        If nMemberCode = 0 Or cField = "" Then
            If is에러표시 Then
                MsgBox("자료읽기에 필요한 정보 부족:" & cField & ":" & nMemberCode)
                End
            Else
                Return "자료읽기에 필요한 정보 부족:"
            End If
        End If
        Dim cmd As OleDbCommand
        cmd = ParamConn.CreateCommand
        cmd.CommandText = "SELECT " & cField & " FROM Member WHERE Code= " & nMemberCode
        Select Case cField.ToUpper

            Case Else
                Return cmd.ExecuteScalar
        End Select
    End Function

    ''' <summary>
    ''' Drops each named table in turn on its own connection. Each failure is swallowed, so a
    ''' missing table does not stop the remaining drops.
    ''' </summary>
    Public Function DropTable(ByVal ParamArray cTable() As String) As Boolean
        Dim ParaConn As OleDbConnection = New OleDbConnection(ConnStr)
        ParaConn.Open()
        Dim cmd As OleDbCommand
        cmd = ParaConn.CreateCommand
        Dim i As Integer
        Dim er As Exception
        For i = 0 To cTable.GetUpperBound(0)
            cmd.CommandText = "DROP TABLE " + cTable(i)
            Try
                cmd.ExecuteNonQuery()

            Catch er
            End Try
        Next
        ParaConn.Close()
    End Function
    ''' <summary>
    ''' Checks only the cached x전체테이블 list, which holds upper-cased names. The answer reflects the
    ''' database as of the last F전체테이블 call.
    ''' </summary>
    Public Function BeTable전체배열(ByVal cTable As String) As Boolean

        Return StrASCAN(x전체테이블, cTable.ToUpper) > -1
    End Function
    ''' <summary>
    ''' Queries the schema live on every call. Column 2 of the OLE DB Tables rowset is TABLE_NAME,
    ''' and the "TABLE" restriction excludes views and system tables.
    ''' </summary>
    Public Function BeTable(ByVal ParamConn As OleDbConnection, ByVal cTable As String) As Boolean
        Dim tbltables As DataTable
        tbltables = ParamConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        Dim cntIndex As Integer
        For cntIndex = 0 To tbltables.Rows.Count - 1
            If tbltables.Rows(cntIndex).ItemArray(2).ToUpper = cTable.ToUpper Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Fetches the schema once and checks several names against it. Result index i answers
    ''' cTable(i), and names not found stay False.
    ''' </summary>
    Public Function BeTableS(ByVal ParamConn As OleDbConnection, ByVal ParamArray cTable() As String) As Boolean()

        Dim bRes(cTable.GetUpperBound(0)) As Boolean
        Dim tbltables As DataTable
        tbltables = ParamConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        Dim i As Integer
        For i = 0 To cTable.GetUpperBound(0)
            Dim j As Integer
            For j = 0 To tbltables.Rows.Count - 1
                If tbltables.Rows(j).ItemArray(2).ToUpper = cTable(i).ToUpper Then
                    bRes(i) = True
                    Exit For
                End If
            Next
        Next
        Return bRes
    End Function
    ''' <summary>
    ''' Matches upper-cased table names against a VB Like pattern, which is also upper-cased. With
    ''' no match, aRes is never dimensioned and Nothing is returned. The sort runs only when there
    ''' are two or more matches.
    ''' </summary>
    Public Function aFindTable(ByVal ParamConn As OleDbConnection, ByVal cLike As String) As Array

        Dim aRes() As String
        Dim cntIndex As Integer
        Dim tbltables As DataTable
        Dim intRes As Integer = -1
        tbltables = ParamConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, _
                  New Object() {Nothing, Nothing, Nothing, "TABLE"})
        For cntIndex = 0 To tbltables.Rows.Count - 1
            If tbltables.Rows(cntIndex).ItemArray(2).ToUpper Like cLike.ToUpper Then
                intRes += 1
                ReDim Preserve aRes(intRes)
            Else
                Continue For
            End If

            aRes(intRes) = tbltables.Rows(cntIndex).ItemArray(2).ToUpper
        Next
        If intRes > 0 Then Array.Sort(aRes)
        Return aRes
    End Function
    ''' <summary>
    ''' Creates next year's 연도 table if the cache lacks it. F양식테이블명 picks the template name, DBCreate1
    ''' builds its CREATE statement, and the template name is replaced with the real one. For
    ''' Access, AUTOINCREMENT NOT NULL becomes COUNTER.
    ''' </summary>
    Public Function Make새해IL(ByVal ParamConn As OleDbConnection) As Boolean
        Dim cmd As OleDbCommand
        Dim str이월용 As String = "연도" & cYY(x가상시계.Year + 1)
        Dim str새로 As String
        cmd = ParamConn.CreateCommand
        Dim strcreate As String
        If BeTable전체배열(str이월용) = False Then
            str새로 = F양식테이블명(str이월용)
            strcreate = DBCreate.DBCreate1(str새로, BooIF(XDB = "Access", False, True))
            strcreate = STRT(strcreate, "CREATE TABLE " & str새로, _
                                "CREATE TABLE " & str이월용)
            If XDB = "Access" Then
                strcreate = STRT(strcreate, "AUTOINCREMENT NOT NULL", "COUNTER")
            End If
            cmd.CommandText = strcreate
            Try
                cmd.ExecuteNonQuery()
                ' The cache is refreshed after a successful create, so later BeTable전체배열 and
                ' MakeYearTable checks see the new table.
                F전체테이블(ParamConn)
            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf & cmd.CommandText)
                Return False
            End Try
        End If
        Return True
    End Function
    ''' <summary>
    ''' Ensures the 연도 table for cYear exists, creating and logging it if the cache lacks it. Then
    ''' the five related yearly tables are handled. With is무조건삭제, each existing one is dropped and
    ''' rebuilt empty; otherwise only missing ones are created.
    ''' </summary>
    Public Function MakeYearTable(ByVal ParamConn As OleDbConnection, _
                                  ByVal cYear As String, Optional ByVal is무조건삭제 As Boolean = True, _
                                  Optional ByVal is강제이월 As Boolean = False) As Boolean
        Dim cmd As OleDbCommand
        cmd = ParamConn.CreateCommand
        Dim str이월용 As String = "연도" & cYear
        Dim str새로 As String
        Dim strcreate As String
        If StrASCAN(x전체테이블, str이월용) = -1 Then

            str새로 = F양식테이블명(str이월용)
            strcreate = DBCreate.DBCreate1(str새로, BooIF(XDB = "Access", False, True))
            strcreate = STRT(strcreate, "CREATE TABLE " & str새로, _
                                "CREATE TABLE " & str이월용)
            If XDB = "Access" Then
                strcreate = STRT(strcreate, "AUTOINCREMENT NOT NULL", "COUNTER")
            End If
            cmd.CommandText = strcreate
            Try
                cmd.ExecuteNonQuery()
                F전체테이블(ParamConn)

                F작업로그기록(ParamConn, str이월용, "테이블생성", False, "", 0, "-")
            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf & cmd.CommandText)
            End Try
        End If
        Dim strTable() As String = {"결제구분", "수금내역", "예금2", "창고별품목재고", "거래처별품목"}
        Dim i As Integer
        Dim bRes As Boolean = False
        For i = 0 To strTable.GetUpperBound(0)
            str이월용 = strTable(i) & cYear
            ' The 예금2 table is skipped only when forced carry-over, an Access database and svBANIB
            ' = 0 all hold together. Every other table is always processed.
            If strTable(i) <> "예금2" OrElse Not is강제이월 OrElse XDB <> "Access" OrElse svBANIB <> 0 Then
                bRes = StrASCAN(x전체테이블, str이월용) > -1

                ' The drop, the cache refresh and the log entry go together. Resetting bRes makes
                ' the create step below rebuild the table.
                If is무조건삭제 And bRes Then
                    cmd.CommandText = "DROP TABLE " & str이월용
                    cmd.ExecuteNonQuery()
                    F전체테이블(ParamConn)
                    F작업로그기록(ParamConn, str이월용, "테이블삭제", False, "", 0, "-")
                    bRes = False
                End If
                If bRes = False Then
                    ' Unlike the 연도 table above, these statements are not wrapped in Try and get
                    ' no COUNTER substitution. A failure propagates to the caller.
                    str새로 = F양식테이블명(str이월용)
                    strcreate = DBCreate.DBCreate1(str새로, BooIF(XDB = "Access", False, True))
                    cmd.CommandText = STRT(strcreate, "CREATE TABLE " & str새로, _
                                    "CREATE TABLE " & str이월용)
                    cmd.ExecuteNonQuery()
                    F전체테이블(ParamConn)
                    F작업로그기록(ParamConn, str이월용, "테이블생성", False, "", 0, "-")
                End If
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds x전체테이블 from the live schema with upper-cased names and returns the schema table. It
    ''' must be called after any create or drop for the cached checks to stay accurate.
    ''' </summary>
    Public Function F전체테이블(ByVal ParamConn As OleDbConnection) As DataTable

        Dim tbltables As DataTable

        tbltables = ParamConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables _
                       , New Object() {Nothing, Nothing, Nothing, "TABLE"})
        ReDim x전체테이블(tbltables.Rows.Count - 1)
        Dim i As Integer
        For i = 0 To tbltables.Rows.Count - 1
            x전체테이블(i) = tbltables.Rows(i).ItemArray(2).ToUpper
        Next
        F전체테이블 = tbltables
    End Function
    ''' <summary>
    ''' Maps a real table name to the template name passed to DBCreate1, using drLEFT prefix tests
    ''' and LEN. For example, 벌게 plus two characters (length 4) maps to BulGae and length 5 maps to
    ''' BULGAE1; other lengths with that prefix give "". Any name matching no rule falls through to
    ''' YEAR.
    ''' </summary>
    Private Function F양식테이블명(ByVal a As String) As String

        If drLEFT(a, 2) = "gj" Then Return "Gaji"
        If drLEFT(a, 4) = "임직원" Then Return "Member"
        If drLEFT(a, 2) = "거래" And LEN(a) = 4 Then Return "Gurae"
        If drLEFT(a, 3) = "연도후" Then Return "YEARAFTR"
        If drLEFT(a, 2) = "벌게" Then
            If LEN(a) = 4 Then Return "BulGae"
            If LEN(a) = 5 Then Return "BULGAE1"
            Return ""
        End If
        Return "YEAR"
    End Function
End Module
