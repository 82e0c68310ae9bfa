' Builds and runs a lookup search over one of three tables, chosen by WORK (거래처, 매입 or 매출), and
' returns at most a configured number of rows as a DataTable. The search text is escaped first. A
' per-WORK configuration number then picks which columns the text is matched against, forming the
' clause K1. K1 is ANDed with fixed name exclusions, branch and employee restrictions, code-prefix
' exclusions and an optional configured free-range filter. The Dr_Web object supplies the
' connection and every setting. The final SQL is handed back through retSQL only when the query
' succeeds.
Partial Module ItemUT

    ''' <summary>
    ''' WORK is used both to select configuration values and as the table name in FROM. MSEEK is the
    ''' user's search text, and ctm제외상호보기 controls the name-based exclusions. retSQL receives the
    ''' executed SQL so the caller can reuse or log it.
    ''' </summary>
    Public Function F검색문자열 _
    (oDr As Dr_Web, ByVal WORK As String, ByVal MSEEK As String _
     , Optional ByRef retSQL As String = "", _
     Optional ByVal ctm제외상호보기 As Integer = 0) As DataTable     '거래처 대표권한-코드는 M20자리-거래처명검색

        Dim cn As OleDb.OleDbConnection = oDr.Conn
        Dim cfg지점자리수 As Integer
        Dim rs대표권한 As New DataTable
        Dim cbx제외상호보기 As New CheckBox

        Dim dt As New DataTable

        Dim rcdsel As Integer
        Dim K1 As String = ""

        ' Doubling single quotes keeps the search text inside the quoted SQL literals built below;
        ' for example O'Neil becomes O''Neil. A Nothing MSEEK stays Nothing, and VB's & operator
        ' then concatenates it as an empty string.
        If MSEEK IsNot Nothing Then MSEEK = MSEEK.Replace("'", "''")

        ' The digit-count setting is read per WORK. An unrecognised WORK leaves cfg지점자리수 at 0,
        ' which matches no case below, so K1 stays empty.
        Select Case WORK
            Case "거래처"
                cfg지점자리수 = oDr.cfgFGURCODE
            Case "매입"
                cfg지점자리수 = oDr.cfgFSACODE
            Case "매출"
                cfg지점자리수 = oDr.cfgFMEMCODE
        End Select
        ' Only values 1 to 8 produce a matching clause; any other value leaves K1 empty, so rows
        ' are filtered only by the exclusions added later.
        Select Case cfg지점자리수 '1'XXXXX--(1~6) 'XX0000-(1~2) 'XXXX00-(1~4) 'XXXXX0-(1~5)
            Case 1
                ' Exact code match against whatever util.drVAL returns for the search text, rather
                ' than against the raw text.
                K1 = "pic_cdval = " & util.drVAL(MSEEK, True)
            Case 2
                ' Prefix match on the code, so a search for 12 finds codes 12, 120 and 1234.
                K1 = "pic_cdval LIKE '" & MSEEK & "%' AND "
            Case 3
                ' Code prefix match, or a match on phone, mobile, names, address, business name
                ' and similar columns. Each non-code alternative also excludes rows whose
                ' pic_bupnm is '특판' or contains '미사용', while a code match needs neither check.
                K1 = "(pic_cdval LIKE '" & MSEEK & "%'"
                K1 = K1 & " OR (pic_sano = '" & MSEEK & "' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                K1 = K1 & " OR (pic_mobil='" & MSEEK & "' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                K1 = K1 & " OR (pic_juso LIKE '%" & MSEEK & "%' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                K1 = K1 & " OR (pic_nam1 = '" & MSEEK & "' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                K1 = K1 & " OR (pic_nam2 = '" & MSEEK & "' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                K1 = K1 & " OR (pic_tel = '" & MSEEK & "' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                K1 = K1 & " OR (pic_Dcode = '" & MSEEK & "' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                K1 = K1 & " OR (pic_bupnm LIKE '%" & MSEEK & "%' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                K1 = K1 & " OR (pic_Atel1 = '" & MSEEK & "' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )"
                ' The + joins the two phone-part columns before comparison, so a number split
                ' across pic_Atel2 and pic_Atel3 can be matched as one string.
                K1 = K1 & " OR (pic_Atel2+pic_Atel3 = '" & MSEEK & "' AND pic_bupnm<>'특판' AND pic_bupnm NOT LIKE '%미사용%' )) AND "
            Case 4
                ' For value 4 the match set depends on WORK. 거래처 is the widest: exact, prefix and
                ' anywhere matches on most columns, each also excluding names that start with '-'.
                Select Case WORK
                    Case "거래처"
                        ' The alternatives are ORed together, so their order does not change which
                        ' rows match; row order comes only from the ORDER BY built later.
                        K1 = " AND (pic_cdval LIKE '" & MSEEK & "%'"
                        K1 = K1 & " OR (pic_bupnm LIKE '%" & MSEEK & "%' AND pic_bupnm <> '특판' AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Dcode = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_sano = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_mobil = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_nam2 = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_juso LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_tel = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_nam1 = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Atel1 = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Atel2 = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Atel3 = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Atel1+pic_Atel2+pic_Atel3 = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Atel2+pic_Atel3 = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_bupnm = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Dcode LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_sano LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_mobil LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_nam1 LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_nam2 LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_tel LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Atel1 LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Atel2 LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Atel3 LIKE '" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Dcode LIKE '%" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_sano LIKE '%" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_mobil LIKE '%" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_nam1 LIKE '%" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_nam2 LIKE '%" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_juso LIKE '%" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_tel LIKE '%" & MSEEK & "%' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_juso = '" & MSEEK & "' AND pic_bupnm <> '특판'  AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')) "
                    ' 매입 uses a smaller column set and drops the '특판' check but keeps the '미사용'
                    ' and leading '-' exclusions.
                    Case "매입"
                        K1 = " AND (pic_cdval LIKE '" & MSEEK & "%'"
                        K1 = K1 & " OR (pic_bupnm LIKE '%" & MSEEK & "%' AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_Dcode = '" & MSEEK & "' AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_sano = '" & MSEEK & "' AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_mobil = '" & MSEEK & "' AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_juso LIKE '" & MSEEK & "%' AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_tel = '" & MSEEK & "' AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')"
                        K1 = K1 & " OR (pic_nam2 = '" & MSEEK & "' AND pic_bupnm NOT LIKE '%미사용%' AND pic_bupnm NOT LIKE '-%')) "
                    ' 매출 alternatives carry no name exclusions of their own; the general exclusion
                    ' added after the case block may still apply.
                    Case "매출"
                        K1 = " AND (pic_cdval LIKE '" & MSEEK & "%'"
                        K1 = K1 & " OR (pic_bupnm LIKE '%" & MSEEK & "%')"
                        K1 = K1 & " OR (pic_Dcode = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_sano = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_mobil = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_nam1 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_nam2 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_juso LIKE '" & MSEEK & "%')"
                        K1 = K1 & " OR (pic_tel = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel1 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel2 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel3 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel1+pic_Atel2+pic_Atel3 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel2+pic_Atel3 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Dcode LIKE '" & MSEEK & "%')"
                        K1 = K1 & " OR (pic_sano LIKE '" & MSEEK & "%')"
                        K1 = K1 & " OR (pic_tel LIKE '" & MSEEK & "%')) "
                End Select
            Case 5
                ' Value 5 prefixes the clause with AND followed by the result of util.STRT on the
                ' search text, then matches code prefix, business number or phone, plus extra
                ' columns per WORK.
                K1 = "AND " & util.STRT(MSEEK, "", "") & " "
                K1 = K1 & "(pic_cdval LIKE '" & MSEEK & "%'"
                K1 = K1 & " OR pic_sano = '" & MSEEK & "'"
                K1 = K1 & " OR pic_tel = '" & MSEEK & "'"
                Select Case WORK
                    Case "거래처"
                        ' For 거래처, phone and mobile are also compared against the util.STRT form
                        ' of the text as well as the raw text.
                        K1 = K1 & " OR (pic_tel = '" & util.STRT(MSEEK, "", "") & "')"
                        K1 = K1 & " OR (pic_mobil = '" & util.STRT(MSEEK, "", "") & "')"
                        K1 = K1 & " OR (pic_nam1 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_nam2 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_mobil = '" & MSEEK & "')) "
                    Case "매입"
                        K1 = K1 & " OR (pic_nam1 = '" & MSEEK & "')) "
                    Case "매출"
                        K1 = K1 & " OR (pic_nam2 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_mobil = '" & MSEEK & "')) "
                End Select
            Case 6
                ' Value 6 uses one shared set of alternatives for all three WORK values, including
                ' the three-part phone joined together.
                K1 = "(pic_Dcode = '" & MSEEK & "'"
                K1 = K1 & " OR pic_cdval LIKE '" & MSEEK & "%'"
                K1 = K1 & " OR pic_sano = '" & MSEEK & "'"
                K1 = K1 & " OR pic_tel = '" & MSEEK & "'"
                K1 = K1 & " OR pic_mobil = '" & MSEEK & "'"
                K1 = K1 & " OR pic_nam1 = '" & MSEEK & "'"
                K1 = K1 & " OR pic_nam2 = '" & MSEEK & "'"
                K1 = K1 & " OR pic_juso LIKE '" & MSEEK & "%'"
                K1 = K1 & " OR pic_bupnm LIKE '%" & MSEEK & "%'"
                K1 = K1 & " OR pic_Atel1+pic_Atel2+pic_Atel3 = '" & MSEEK & "') AND "
            Case 7
                ' Value 7 matches a single phone column: pic_tel for 거래처 and 매입, pic_mobil for 매출.
                K1 = "AND " & util.STRT(MSEEK, "", "") & " "
                Select Case WORK
                    Case "거래처"
                        K1 = K1 & "(pic_tel = '" & MSEEK & "')"
                    Case "매입"
                        K1 = K1 & "(pic_tel = '" & MSEEK & "')"
                    Case "매출"
                        K1 = K1 & "(pic_mobil = '" & MSEEK & "')"
                End Select
            Case 8
                K1 = "AND " & util.STRT(MSEEK, "", "") & " "
                ' Value 8 focuses on phone columns: the full joined number, the landline and
                ' mobile, plus extra per-WORK alternatives.
                K1 = K1 & "(pic_Atel1+pic_Atel2+pic_Atel3 = '" & MSEEK & "'"
                K1 = K1 & " OR pic_tel = '" & MSEEK & "'"
                K1 = K1 & " OR pic_mobil = '" & MSEEK & "'"
                Select Case WORK
                    Case "거래처"
                        K1 = K1 & " OR (pic_Atel1+pic_Atel2+pic_Atel3 = '" & util.STRT(MSEEK, "", "") & "')"
                        K1 = K1 & " OR (pic_tel = '" & util.STRT(MSEEK, "", "") & "')"
                        K1 = K1 & " OR (pic_Atel1 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel2 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel3 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel2+pic_Atel3 = '" & MSEEK & "')) "
                    Case "매입"
                        K1 = K1 & " OR (pic_Atel1 = '" & MSEEK & "')) "
                    Case "매출"
                        K1 = K1 & " OR (pic_Atel1 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel2+pic_Atel3 = '" & MSEEK & "')"
                        K1 = K1 & " OR (pic_Atel2 = '" & MSEEK & "')) "
                End Select
        End Select

        ' The configured count caps the result; for example, a value of 50 produces SELECT TOP 50
        ' *.
        rcdsel = oDr.cfgEA_SEARCHM

        Dim MSEEK1 As String
        ' All three WORK values build the same select list.
        Select Case WORK
            Case "거래처"
                MSEEK1 = "TOP " & CStr(rcdsel) & " *"
            Case "매입"
                MSEEK1 = "TOP " & CStr(rcdsel) & " *"
            Case "매출"
                MSEEK1 = "TOP " & CStr(rcdsel) & " *"
        End Select

        Dim SS1 As String
        Dim SS2 As String = ""

        ' WHERSTR is grown clause by clause. Most steps check whether it is still empty so that
        ' the first clause is not preceded by AND.
        Dim WHERSTR As String = ""
        ' This excludes codes beginning with 9999 whenever the CheckBox is unchecked.
        If cbx제외상호보기.Checked = False Then WHERSTR &= "(pic_cdval NOT LIKE '9999%')"
        ' At the default of 0, names containing '미사용' or starting with '-' are hidden; any other
        ' value skips this exclusion.
        If ctm제외상호보기 = 0 Then
            If WHERSTR = "" Then
                WHERSTR = " (pic_bupnm NOT LIKE '%미사용%' and pic_bupnm NOT Like '-%') "
            Else
                WHERSTR &= " AND (pic_bupnm NOT LIKE '%미사용%' and pic_bupnm NOT Like '-%') "
            End If
        End If

        If K1 <> "" Then
            ' K1 is wrapped in parentheses so that its OR alternatives cannot bind with the
            ' surrounding AND clauses.
            If WHERSTR = "" Then WHERSTR = K1 Else WHERSTR = WHERSTR & " AND (" & K1 & ") "
        End If
        ' A non-zero fixed branch limits 거래처 and 매입 rows to that pic_Savu value; 매출 is never
        ' restricted here.
        If (WORK = "거래처" Or WORK = "매입") And oDr.x지점고정 <> 0 Then
            If WORK = "거래처" Then
                If WHERSTR = "" Then
                    WHERSTR = "pic_Savu = " & oDr.x지점고정 & ""
                Else
                    WHERSTR = WHERSTR & " AND (pic_Savu = " & oDr.x지점고정 & ")"
                End If
            Else
                WHERSTR = WHERSTR & " AND (pic_Savu = " & oDr.x지점고정 & ")"
            End If
        End If

        If WORK = "거래처" Then
            ' The fixed employee limits 거래처 rows to pic_Semu1 only when the setting 매출_관리사원미표시
            ' reads 0.
            If oDr.x사원고정 > 0 And oDr.cfg숫자("매출_관리사원미표시", "", "") = 0 Then
                If WHERSTR = "" Then
                    WHERSTR = " (pic_Semu1 = " & oDr.x사원고정 & " )"
                Else
                    WHERSTR = WHERSTR & " AND (pic_Semu1 = " & oDr.x사원고정 & ")"
                End If
            End If

            ' Unless the 재고이동처_패스 check passes, codes beginning with 41 are removed from the
            ' results.
            If oDr.ChkPass("재고이동처_패스", 41, "") = False Then
                WHERSTR &= " AND pic_cdval NOT LIKE '41%'"
            End If

            ' In the same way, codes beginning with 42 are removed unless the 재고매입매출제외_패스 check
            ' passes.
            If oDr.ChkPass("재고매입매출제외_패스", 42, "") = False Then
                WHERSTR &= " AND (pic_cdval NOT LIKE '42%')"
            End If

            ' The optional CTM자유범위QUERY setting is split by util.F거래처자유범위 into a list of condition
            ' strings. These are ORed together and added as one AND group, unless the related pass
            ' check succeeds.
            Dim strCTM자유범위 As String = oDr.cfgRead("CTM자유범위QUERY", "", "").Trim
            If strCTM자유범위.Length > 0 Then
                If oDr.ChkPass("CTM자유범위QUERY_패스", 43, "") = False Then
                    Dim strWHERE As String = ""
                    Dim arr거래처자유범위 As New ArrayList
                    arr거래처자유범위 = util.F거래처자유범위(strCTM자유범위, "")
                    Dim i2 As Integer
                    If arr거래처자유범위.Count > 0 Then
                        ' Each entry is followed by " OR "; for example, entries A and B give "A
                        ' OR B OR " before util.SUBS shortens the text.
                        For i2 = 0 To arr거래처자유범위.Count - 1
                            strWHERE &= arr거래처자유범위(i2) & " OR "
                        Next
                        strWHERE = util.SUBS(strWHERE, 1, strWHERE.Length - 1)
                        WHERSTR &= " AND (" & strWHERE & ") "
                    End If
                End If
            End If
        End If

        ' 매입 gets the same fixed-employee limit, controlled by its own setting 매입_관리사원미표시 instead
        ' of the 매출 one.
        If WORK = "매입" And oDr.x사원고정 > 0 And oDr.cfg숫자("매입_관리사원미표시", "", "") = 0 Then
            If WHERSTR = "" Then
                WHERSTR = " pic_Semu1 = " & oDr.x사원고정
            Else
                WHERSTR = WHERSTR & " AND pic_Semu1 = " & oDr.x사원고정
            End If
        End If

        ' WORK becomes the table or view name. Results are sorted by 소속 and then by code, highest
        ' first.
        SS1 = " SELECT " & MSEEK1 & " FROM " & WORK
        SS2 = "order by 소속, pic_cdval desc"

        Dim strSQL As String
        ' With no conditions at all, the query is just SELECT … ORDER BY with no WHERE.
        If WHERSTR = "" Then
            strSQL = SS1 & " " & SS2
        Else
            strSQL = SS1 & " WHERE " & WHERSTR & " " & SS2
        End If

        ' OleDbDataAdapter.Fill opens the connection itself if it is closed and restores its prior
        ' state afterwards, so the caller need not open it.
        Dim cmd3 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSQL, cn)
        Try
            cmd3.Fill(dt)
        Catch ex As Exception
            DB에러리포트(oDr, "거래처 헬프창의 전체 거래처를 보여주는 SQL문 실행 도중 에러 발생;;WORK=" & WORK & vbCrLf & ex.Message)
            Return dt
        End Try

        ' retSQL is set only after a successful fill.
        retSQL = strSQL
        Return dt
    End Function

End Module
