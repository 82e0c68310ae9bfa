Imports VB = Microsoft.VisualBasic
Imports LormeLia
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Partial Module ItemUT

    ''' <summary>
    ''' Both the 품명/규격 query and the optional 품목관리코드 filter are built here with ? placeholders; when
    ''' the setting read through Util.cfg숫자 is 0, no query runs and the function returns True so
    ''' saving proceeds.
    ''' </summary>
    Public Function F중복품목검사(ByVal p제외코드 As Integer, ByVal p품명 As String, Optional ByVal p규격 As String = "", Optional ByVal p품목관리코드 As String = "") As Boolean
        '==============================================================================
        ''' <summary>품명,규격,품목관리코드가 중복되었는지 검사하고 MsgBox()로 보여줘서 yes/No 선택. Yes(중복요망)이면 True 리턴되고 No(중복거부)이면 False 리턴
        ''' </summary>
        ''' <param name="p제외코드">검색대상에서 제외할 item코드</param>
        ''' <param name="p품명">검색할 품명</param>
        ''' <param name="p규격">검색할 규격</param>
        ''' <param name="p품목관리코드">검색할. 품목관리코드. 공백가능</param>
        '==============================================================================
        Dim ParamConn As OleDbConnection
        Dim cmd As System.Data.OleDb.OleDbDataAdapter
        Dim sMsg As String
        Dim dt As DataTable
        Dim strSql As String

        ParamConn = New OleDb.OleDbConnection(config.ConnStr)

        sMsg = "다음품목과 중복됩니다." + vbCrLf + vbCrLf

        p품명 = Util.STRT(p품명, "품명을 입력하세요.", "").Trim
        p규격 = Util.STRT(p규격, "규격을 입력하세요.", "").Trim
        p품목관리코드 = Util.STRT(p품목관리코드, "품목관리코드를 입력하세요.", "").Trim
        If Util.cfg숫자("중복검사", "품목", "품명규격중복검사") = 0 Then
            Return True
        End If

        If p품목관리코드.Length = 0 Then
            ' 제외코드 is appended as a number so the record being edited is left out of its own
            ' search; editing item 57 adds "AND 제외코드 <> 57", while a new item passing 0 is
            ' compared against every row with a nonzero key.
            strSql = "SELECT * FROM item " & "WHERE 품명 = ? " & "AND 규격 = ? " & "AND 제외코드 <> " & p제외코드
        Else
            strSql = "SELECT * FROM item " & "WHERE 품명 = ? " & "AND 규격 = ? " & "AND 품목관리코드 = ? " & "AND 제외코드 <> " & p제외코드
        End If

        sMsg = "다음품목과 중복됩니다." + vbCrLf + vbCrLf
        cmd = New OleDbDataAdapter(strSql, ParamConn)
        ' OLE DB binds parameters by position, not by name, so values must be added in the order
        ' the ? marks appear: 품명, 규격, then 품목관리코드 only when the longer query was chosen.
        cmd.SelectCommand.Parameters.AddWithValue("@품명", p품명)
        cmd.SelectCommand.Parameters.AddWithValue("@규격", p규격)
        If p품목관리코드.Length > 0 Then
            cmd.SelectCommand.Parameters.AddWithValue("@품목관리코드", p품목관리코드)
        End If
        dt = New DataTable
        ' Fill opens the closed connection for the query and closes it again afterwards, so no
        ' explicit Open or Close is needed here.
        cmd.Fill(dt)

        ' Any matching row triggers the prompt; with no match, or when the user answers Yes, the
        ' function falls through to True.
        If dt.Rows.Count > 0 Then
            If MsgBox(sMsg + "", MsgBoxStyle.YesNo, p품명 + "/" + p규격 + "/" + p품목관리코드) <> MsgBoxResult.Yes Then
                Return False
            End If
        End If

        Return True
    End Function


    ''' <summary>
    ''' The business name and business number are checked one after the other, and the first No
    ''' answer returns False without running the later check.
    ''' </summary>
    Public Function F중복거래처검사(ByVal p제외코드 As Integer, ByVal p상호 As String, Optional ByVal p사업번호 As String = "") As Boolean
        '==============================================================================
        ''' <summary>상호과 사업번호가 중복되었는지 검사하고 MsgBox()로 보여줘서 yes/No 선택. Yes(중복요망)이면 True 리턴되고 No(중복거부)이면 False 리턴
        ''' </summary>
        ''' <param name="p제외코드">검색대상에서 제외할 거래처코드</param>
        ''' <param name="p상호">검색할 상호</param>
        ''' <param name="p사업번호">검색할 사업번호</param>
        '==============================================================================
        Dim ParamConn As OleDbConnection
        Dim strSql As String
        Dim cmd As System.Data.OleDb.OleDbDataAdapter
        Dim sMsg As String
        Dim dt As DataTable

        ParamConn = New OleDb.OleDbConnection(config.ConnStr)

        sMsg = "다음거래처와 중복됩니다." + vbCrLf + vbCrLf

        p상호 = Util.STRT(p상호, "상호을 입력하세요.", "").Trim
        p사업번호 = Util.STRT(p사업번호, "사업번호을 입력하세요.", "").Trim

        ' count(*) always yields exactly one row, so dt.Rows(0)(0) below is safe to read even when
        ' nothing matches.
        strSql = "SELECT count(*) FROM cust " & "WHERE 상호 = ? " & "AND 제외코드 <> " & p제외코드
        sMsg = "중복된 상호명 : " + vbCrLf + vbCrLf

        cmd = New OleDbDataAdapter(strSql, ParamConn)
        cmd.SelectCommand.Parameters.AddWithValue("@상호", p상호)
        dt = New DataTable
        cmd.Fill(dt)

        ' The count comes back as an Object and is compared late-bound against 0.
        If dt.Rows(0)(0) > 0 Then
            If MsgBox(sMsg + "", MsgBoxStyle.YesNo, p상호 + " / 사업번호: " + p사업번호) <> MsgBoxResult.Yes Then
                Return False
            End If
        End If

        ' An empty business number skips the second query, so only the name check decides the
        ' result.
        If p사업번호.Length > 0 Then
            strSql = "SELECT count(*) FROM cust " & "WHERE 사업번호 = ? " & "AND 제외코드 <> " & p제외코드

            cmd = New OleDbDataAdapter(strSql, ParamConn)
            cmd.SelectCommand.Parameters.AddWithValue("@사업번호", p사업번호)
            dt = New DataTable
            cmd.Fill(dt)

            If dt.Rows(0)(0) > 0 Then
                If MsgBox("같은 사업번호가 존재합니다." & vbCrLf & "이 사업번호로 저장할까요?", MsgBoxStyle.YesNo, dt.Rows(0)(0) & "" & p사업번호) <> MsgBoxResult.Yes Then
                    Return False
                End If
            End If
        End If

        Return True
    End Function


    ''' <summary>
    ''' The table name comes from pTable and is concatenated into the SQL as is, which lets the same
    ''' check run against any table that has 사원명 and 제외코드 columns.
    ''' </summary>
    Public Function F중복사원명함검사(ByVal pTable As String, ByVal p제외코드 As Integer, ByVal p사원명 As String, Optional ByVal CHAIN_CUST항목추가 As Integer = -1) As Boolean
        '==============================================================================
        ''' <summary>사원명이 중복되었는지 검사하고 MsgBox()로 보여줘서 yes/No 선택. Yes(중복요망)이면 True 리턴되고 No(중복거부)이면 False 리턴
        ''' </summary>
        ''' <param name="p제외코드">검색대상에서 제외할 코드</param>
        ''' <param name="p사원명">검색할 사원명</param>
        '==============================================================================
        Dim ParamConn As OleDbConnection
        Dim sMsg As String
        Dim ocmd As System.Data.OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim strSql As String

        ParamConn = New OleDb.OleDbConnection(config.ConnStr)

        sMsg = "다음 사원과 중복됩니다." + vbCrLf + vbCrLf

        p사원명 = Util.STRT(p사원명, "사원명을 입력하세요.", "").Trim
        strSql = "SELECT count(*) FROM " & pTable & " " & "WHERE 사원명 = ? " & "AND 제외코드 <> " & p제외코드
        ' The default of -1 means no CHAIN_CUST filter; any value of 0 or more narrows the count,
        ' so 5 adds "AND CHAIN_CUST=5".
        If CHAIN_CUST항목추가 > -1 Then
            strSql = "SELECT count(*) FROM " & pTable & " " & "WHERE 사원명 = ? " & "AND 제외코드 <> " & p제외코드 & " AND CHAIN_CUST=" & CHAIN_CUST항목추가
        End If

        sMsg = "다음 사원과 중복됩니다." + vbCrLf + vbCrLf
        ocmd = New OleDbDataAdapter(strSql, ParamConn)
        ocmd.SelectCommand.Parameters.AddWithValue("@사원명", p사원명)
        dt = New DataTable
        ocmd.Fill(dt)

        If dt.Rows(0)(0) > 0 Then
            If MsgBox(sMsg + "", MsgBoxStyle.YesNo, p사원명) <> MsgBoxResult.Yes Then
                Return False
            End If
        End If

        Return True
    End Function


    ''' <summary>
    ''' JIWORK picks the label prefix, and each code in JIGARR is turned into a name through
    ''' DBUtil.GuraeRead on the JIGUM table; at most three names are spelled out.
    ''' </summary>
    Public Function JIG_NAME_PR(ByVal JIWORK As Integer, ByVal JIGARR() As Integer) As String

        Dim sJig As String

        Dim 지점구분 As String = ""
        Select Case JIWORK
            ' Mode 1 returns an empty label at once, before the array is looked at.
            Case 1
                sJig = ""
                Return sJig
            Case 2
                sJig = "지점"
            Case 3
                sJig = "창고"
        End Select

        Select Case JIGARR.Length
            Case 0
                JIG_NAME_PR = ""
            ' A single selection shows just the prefix and name, without a count.
            Case 1
                JIG_NAME_PR = sJig & " " & DBUtil.GuraeRead("JIGUM", JIGARR(0), False, False)
            Case 2
                JIG_NAME_PR = sJig & " " & JIGARR.Length & "건 " & DBUtil.GuraeRead("JIGUM", JIGARR(0), False, False) & ", " & DBUtil.GuraeRead("JIGUM", JIGARR(1), False, False)
            Case 3
                JIG_NAME_PR = sJig & " " & JIGARR.Length & "건 " & DBUtil.GuraeRead("JIGUM", JIGARR(0), False, False) & ", " & DBUtil.GuraeRead("JIGUM", JIGARR(1), False, False) & ", " & DBUtil.GuraeRead("JIGUM", JIGARR(2), False, False)
            ' Four or more codes show the total count, the first three names and a trailing
            ' "외..."; five branches give "지점 5건 A, B, C 외...".
            Case Else
                JIG_NAME_PR = sJig & " " & JIGARR.Length & "건 " & DBUtil.GuraeRead("JIGUM", JIGARR(0), False, False) & ", " & DBUtil.GuraeRead("JIGUM", JIGARR(1), False, False) & ", " & DBUtil.GuraeRead("JIGUM", JIGARR(2), False, False) & " 외..."
        End Select
    End Function


    Public Sub Extend초기화(ByVal fpS As FarPoint.Win.Spread.SheetView, ByVal nStartCol As Integer)
    End Sub

    ''' <summary>
    ''' Walks the ListView rows in display order and passes each checked row's second column,
    ''' converted with CInt, to Util.AADD together with the array; the array is then returned, so a
    ''' list with nothing checked returns an empty array.
    ''' </summary>
    Public Function JIGARR만들기(ByVal lst지점 As ListView) As Integer()

        Dim JIGARR() As Integer = New Integer() {}

        Dim i As Integer
        For i = 0 To lst지점.Items.Count - 1
            If lst지점.Items(i).Checked Then
                ' CInt throws if the second column text is not numeric.
                Call Util.AADD(JIGARR, CInt(lst지점.Items(i).SubItems(1).Text))
            End If
        Next i

        Return JIGARR
    End Function

    ''' <summary>
    ''' Returns one column of one ITEM row as an Object, caching the whole row in
    ''' config.aItemFieldInfo and config.aItemNowInfo keyed by config.xItem최근읽은코드, so repeated reads
    ''' of the same item cost one query; the connection passed in must already be open for
    ''' ExecuteReader.
    ''' </summary>
    Public Function ItemReadFast(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal cField As String, ByVal nItemCode As Integer, Optional ByVal is다시읽기 As Boolean = False, Optional ByVal is에러표시 As Boolean = False)
        Dim dr As System.Data.OleDb.OleDbDataReader
        Dim Comm As System.Data.OleDb.OleDbCommand
        Dim i As Integer
        Dim find As Boolean
        Dim vRetVal As Object

        vRetVal = ""
        find = False

        ' A zero key or empty field name either shows a message and ends the application, or
        ' returns an error text instead of a value.
        If nItemCode = 0 Or cField = "" Then 'null값을 읽지 않도록
            If is에러표시 Then
                MsgBox("ItemRead() 에러 : " & cField & nItemCode)
                End
            Else
                Return "ItemRead() 에러 : " & cField & " ,품목 Key는" & nItemCode
            End If
        End If

        ' A negative key skips the query and answers from whatever row is cached; is다시읽기 forces a
        ' fresh read of the same item.
        If nItemCode > 0 And (is다시읽기 Or nItemCode <> config.xItem최근읽은코드) Then
            Comm = ParamConn.CreateCommand
            Comm.CommandText = "SELECT * FROM ITEM WHERE 제외코드 = " & nItemCode
            dr = Comm.ExecuteReader
            If dr.Read() Then
                ' Two parallel arrays are sized to the column count so index i holds both a
                ' column's name and its value.
                ReDim config.aItemFieldInfo(dr.FieldCount - 1)
                ReDim config.aItemNowInfo(dr.FieldCount - 1)

                For i = 0 To dr.FieldCount - 1
                    config.aItemFieldInfo(i) = dr.GetName(i)
                    Select Case dr.GetName(i)
                        ' These text columns are stored through NullToStr and the key through
                        ' NullToNum, so callers never see DBNull for them; every other column is
                        ' stored raw.
                        Case "단위", "코드", "차량", "중분류", "바코드", "대분류", "규격", "품목관리코드"
                            config.aItemNowInfo(i) = Util.NullToStr(dr(i))
                        Case "제외코드"
                            config.aItemNowInfo(i) = Util.NullToNum(dr(i))
                        Case Else
                            config.aItemNowInfo(i) = dr(i)
                    End Select
                Next

            Else
                ' An empty value array marks "no such item"; because the cached code is still
                ' updated below, asking again for the same missing key does not re-query.
                ReDim config.aItemNowInfo(-1)
            End If


            dr.Close()

            config.xItem최근읽은코드 = nItemCode
        End If

        ' For a missing record, name-like fields get a not-found message while every other field
        ' gets 0.
        If config.aItemNowInfo.Length = 0 Then
            Select Case cField
                Case "상호", "품명", "제외코드", "약칭"
                    Return "품목코드 : " & nItemCode & "인 Record가 없습니다."
            End Select
            Return 0
        End If

        ' The column name match ignores case, and the first match wins.
        For i = 0 To CInt(config.aItemNowInfo.Length - 1)
            If config.aItemFieldInfo(i).ToUpper = cField.ToUpper Then
                vRetVal = config.aItemNowInfo(i)
                find = True
                Exit For
            End If
        Next

        ' An unknown column name either ends the application after a message or returns an empty
        ' string.
        If Not find Then
            If is에러표시 Then
                MsgBox("ItemRead() 에러 :" & cField)
                End
            Else
                Return ""
            End If
        End If
        Return vRetVal
    End Function


End Module
