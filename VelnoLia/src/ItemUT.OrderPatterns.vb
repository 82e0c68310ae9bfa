' Builds the SQL text for the lot-stock report and supports order-barcode handling for the web
' service. For barcodes, a pattern whose length equals the scanned text is chosen from a supplier
' or general setting. Fields are then cut out of the scan at the positions where placeholders sit
' in that pattern, and items can be looked up by barcode. The pattern pickers come in pairs: one
' takes a Dr_Web context, the other reads through shared util and DBUtil helpers. Because fields
' are located by character position, a barcode can only be parsed with the pattern picked for a
' scan of the same length.
Imports System.Data.OleDb

Partial Module ItemUT
    ''' <summary>
    ''' 로트재고 SQL문 함수 (trNumber사용)
    ''' </summary>
    ''' <param name="n품목범위선택"></param>
    ''' <param name="c품목범위시작"></param>
    ''' <param name="c품목범위까지"></param>
    ''' <param name="c시작년도두자리"></param>
    ''' <param name="c종료년도두자리"></param>
    ''' <param name="n지점선택"></param>
    ''' <param name="c지점코드"></param>
    ''' <param name="b최근매입일기준정렬">예약어 정렬을 위한 변수</param>
    ''' <param name="c재고기준일자">백업DB의 경우 일자선택 조회시..</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function sql로트재고(ByVal n품목범위선택 As Integer, ByVal c품목범위시작 As String, ByVal c품목범위까지 As String, _
                                  ByVal c시작년도두자리 As String, ByVal c종료년도두자리 As String, _
                                  ByVal n지점선택 As Integer, Optional ByVal c지점코드 As String = "", _
                                  Optional ByVal b최근매입일기준정렬 As Boolean = False, Optional ByVal c재고기준일자 As String = "") As String

        Dim Q, Q1 As String
        Q = ""

        Dim n년도차이 As Integer = Convert.ToInt16(c종료년도두자리.ToString) - Convert.ToInt16(c시작년도두자리.ToString)
        ' Elements 1 and 2 of the returned array are used as the lowest and highest item codes for
        ' the range filter near the end.
        Dim grid품목범위정보() As String = MainUt.NTXITEM(n품목범위선택, c품목범위시작, c품목범위까지)
        Dim c최소품목코드 = grid품목범위정보(1).ToString
        Dim c최대품목코드 = grid품목범위정보(2).ToString
        Dim n년도 As Integer

        Dim c년도테이블항목문자열 As String = ""
        ' Each year appends STR_Void and the two-digit year, then STR_Void2 after the end year and
        ' STR_Void3 after the others; 22 to 24 gives three entries with STR_Void2 only after 24.
        For n년도 = c시작년도두자리 To c종료년도두자리
            c년도테이블항목문자열 = c년도테이블항목문자열 + Env.STR_Void + n년도.ToString("00")
            If n년도.ToString("00") = c종료년도두자리 Then
                c년도테이블항목문자열 = c년도테이블항목문자열 + Env.STR_Void2 '끝점 지정
            Else
                c년도테이블항목문자열 = c년도테이블항목문자열 + Env.STR_Void3
            End If
        Next


        Dim b단일품목범위조회 As Boolean = False
        ' Mode 3 with equal, non-empty bounds is treated as a single-item lookup, which narrows
        ' the joined set early and switches the ordering at the end.
        If n품목범위선택 = 3 And c품목범위시작 = c품목범위까지 And Not c품목범위시작 = "" Then
            b단일품목범위조회 = True
        End If

        Q = Q & vbLf & "SELECT Z.PRCODE as 품목코드, max(PRNAME) as 품목명" & vbLf
        Q = Q & vbLf & ",			 isnull(dbo.F로트재고(Z.PRCODE,0,0),0) as 재고합계" & vbLf
        Q = Q & vbLf & ",			max(AMNAME) as 매입처명 " & vbLf & vbLf & "FROM 품목" & vbLf

        ' Each comma-separated branch code adds a bracketed 로트재고<code> table to the FROM list.
        If n지점선택 = 1 Then
            Dim c선택지점코드() As String = Split(c지점코드, ",")
            Dim c지점코드1 As String
            For Each c지점코드1 In c선택지점코드
                Q = Q & vbLf & "," & F식별자괄호("로트재고" & c지점코드1) & " " '줄간격:절대주의
            Next c지점코드1
        End If
        If b단일품목범위조회 Then
            Q = Q & vbLf & "		Right JOIN (SELECT * FROM 품목  WHERE PRCODE = '" & c품목범위시작.Replace("'", "''") & "') Z " '줄간격:절대주의(속도2배향상)
        Else
            Q = Q & vbLf & "		Right JOIN (SELECT * FROM 품목 ) Z " '줄간격:절대주의(속도2배향상)
        End If
        Q = Q & vbLf & "		ON 품목.PRCODE =Z.PRCODE  " '줄간격:절대주의(속도2배향상)

        Q1 = ""
        ' Each extra column calls dbo.F로트재고 with a code that 본사양식 builds from a different selector
        ' from "1" to "7".
        Q1 = Q1 & "			,(SELECT dbo.F로트재고(Z.PRCODE,0," & 본사양식("0", "1", "", 년도테이블) & ")) as ZERO" & vbLf
        Q1 = Q1 & "			,(SELECT dbo.F로트재고(Z.PRCODE,0," & 본사양식("0", "1", "", 년도테이블) & ")) as 매입금액" & vbLf
        Q1 = Q1 & ",           (SELECT dbo.F로트재고(Z.PRCODE,0," & 본사양식("0", "2", "", "") & ")) as 로트재고입고수량" & vbLf & ",			(SELECT dbo.F로트재고(Z.PRCODE,0," & 본사양식("0", "3", "", "") & ")) as 지점판매금액" & vbLf
        Q1 = Q1 & ",			(SELECT dbo.F로트재고(Z.PRCODE,0," & 본사양식("0", "4", "", "") & ")) as 로트재고지점판매수량" & vbLf & ",		(SELECT dbo.F로트재고(Z.PRCODE,0," & 본사양식("0", "5", "", "") & ")) as 지점판매수량" & vbLf
        Q1 = Q1 & ",			(SELECT dbo.F로트재고(Z.PRCODE,0," & 본사양식("0", "6", "", "") & ")) as 택배판매수량" & vbLf & ",			(SELECT dbo.F로트재고(Z.PRCODE,0," & 본사양식("0", "7", "", "") & ")) as 택배판매금액" & vbLf


        Dim c지점개별금액쿼리 As String = ""

        ' For each selected branch, four ZC columns are listed, named by purpose and branch code.
        If n지점선택 = 1 Then
            Dim c선택지점코드() As String = Split(c지점코드, ",")
            Dim c지점코드1 As String
            For Each c지점코드1 In c선택지점코드
                c지점개별금액쿼리 = c지점개별금액쿼리 & ",ZC." & F식별자괄호("로트재고쿼리매입금액" & c지점코드1) & ",ZC." & F식별자괄호("로트재고쿼리매입수량" & c지점코드1) & ",ZC." & F식별자괄호("로트지점판매수량쿼리현재금액" & c지점코드1) & ",ZC." & F식별자괄호("로트지점판매수량쿼리현재수량" & c지점코드1) & " " '줄간격:절대주의
            Next c지점코드1
        End If


        Q = Q & Q1
        If n지점선택 = 1 Then
            Q = Q & c지점개별금액쿼리
        End If

        ' The latest purchase date only counts CINOUT rows with AMCODE of at least '100', compared
        ' as text; the year list is appended right after it.
        Q = Q & ",(SELECT DISTINCT MAX(ADATE) as adate FROM CINOUT WHERE PRCODE=Z.PRCODE and AMCODE >= '100' GROUP BY PRCODE ) as 최근매입일자 " & c년도테이블항목문자열 & vbLf

        If Not c재고기준일자 = "" Then
            ' Substring(2, 8) takes characters 3 to 10, so "AB12345678" yields 12345678; a value
            ' shorter than 10 characters makes Substring throw.
            Q = Q & ",'" & c재고기준일자.ToString.Substring(2, 8).Replace("'", "''") & "' as 재고기준일자 " & vbLf
        End If
        Q = Q & "FROM 품목 " & vbLf

        If b단일품목범위조회 Then
            Q = Q & "WHERE Z.PRCODE = '" & c품목범위시작.Replace("'", "''") & "' " & vbLf
        Else
            Q = Q & "WHERE 1=1 " & vbLf
        End If
        Q = Q & "GROUP BY Z.PRCODE " & vbLf
        ' The second part lists items whose lot stock across the year list is non-zero, restricted
        ' to the dated lot table when a reference date is given.
        Q = Q & "UNION ALL " & vbLf
        Q = Q & "SELECT Z.PRCODE as 품목코드, max(PRNAME) as 품목명" & vbLf
        Q = Q & ",			max(AMNAME) as 매입처명 " & vbLf
        Q = Q & "FROM 품목" & vbLf
        Q = Q & "		Right JOIN (SELECT * FROM 품목 ) Z " & vbLf
        Q = Q & "		ON 품목.PRCODE =Z.PRCODE WHERE 1=1 " & vbLf
        Q = Q & "AND isnull(dbo.F로트재고(Z.PRCODE,0,0" & c년도테이블항목문자열 & "),0) <> 0 " & vbLf
        If Not c재고기준일자 = "" Then
            Q = Q & "AND Z.PRCODE IN (SELECT PRCODE FROM " & F식별자괄호("로트재고" & c재고기준일자.ToString.Substring(2, 8)) & ") " & vbLf
        End If

        Q = Q & "GROUP BY Z.PRCODE " & vbLf
        ' HAVING 1=1 lets each following condition start uniformly with AND.
        Q = Q & "HAVING 1=1 " & vbLf
        If b단일품목범위조회 Then
            Q = Q & "AND Z.PRCODE = '" & c품목범위시작.Replace("'", "''") & "' " & vbLf
        Else
            Q = Q & "AND Z.PRCODE <> '' " & vbLf
        End If
        Q = Q & "			AND " & vbLf
        Q = Q & "			Z.PRCODE >= '" & c최소품목코드.Replace("'", "''") & "' " & vbLf
        If b단일품목범위조회 Then
            Q = Q & "ORDER BY Z.PRCODE" & vbLf
        Else
            ' The upper bound and the optional ordering by latest purchase date apply only to
            ' range lookups; single-item lookups are ordered by code.
            Q = Q & "			AND Z.PRCODE <= '" & c최대품목코드.Replace("'", "''") & "' " & vbLf
            If b최근매입일기준정렬 Then
                Q = Q & "	ORDER BY 최근매입일자 DESC" & vbLf
            End If
        End If

        sql로트재고 = Q

    End Function

    Private Function F식별자괄호(ByVal c이름 As String) As String
        ' Closing brackets are doubled so that a name stays one bracketed identifier: a]b becomes
        ' [a]]b].
        Return "[" & c이름.Replace("]", "]]") & "]"
    End Function


    ''' <summary>
    ''' 주문용패턴얻기
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function F주문매입처패턴(ByVal oDr As Dr_Web, ByVal n매입처 As Int32, ByVal scan바코드품명 As String) As String
        Dim c매입처패턴 As String
        c매입처패턴 = ""
        ' The supplier's S90_PFG value may hold several patterns separated by "|".
        c매입처패턴 = DBUtil.GuraeReadFast(oDr.Conn, "S90_PFG", n매입처, False, False).ToString.Trim
        If c매입처패턴.Length > 0 Then
            Dim 패턴집합() As String = util.drSPLIT(c매입처패턴, "|", 10, 1000) '10개의 패턴이 있으면 10개의 것을 비교한다.
            For i As Integer = 0 To 패턴집합.Length - 1
                If 패턴집합(i).Length > 0 Then
                    ' Later same-length patterns overwrite earlier ones, so the last match wins;
                    ' if none matches, the whole unsplit setting string is returned.
                    If 패턴집합(i).Length = scan바코드품명.Length Then
                        c매입처패턴 = 패턴집합(i)
                        '길이가 인식되는 패턴이면 모든것이 통한다.
                    End If
                End If
            Next
        End If
        F주문매입처패턴 = c매입처패턴
    End Function


    ''' <summary>
    ''' 복수로 정의된 약품코드 체계 중에서 보편적인 약품코드 체계를 단일화 한다.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function F주문패턴환경복수처리(ByVal oDr As Dr_Web, ByVal scan바코드품명 As String) As String
        Dim c매입처패턴 As String
        c매입처패턴 = ""
        ' Same selection as the supplier version, but over the general S90_PFG_GEN setting.
        c매입처패턴 = oDr.cfgRead("S90_PFG_GEN", "", "").Trim
        If c매입처패턴.Length > 0 Then
            Dim 패턴집합() As String = util.drSPLIT(c매입처패턴, "|", 10, 1000) '10개의 패턴이 있으면 10개의 것을 비교한다.
            For i As Integer = 0 To 패턴집합.Length - 1
                If 패턴집합(i).Length > 0 Then
                    If 패턴집합(i).Length = scan바코드품명.Length Then
                        c매입처패턴 = 패턴집합(i)
                        '길이가 인식되는 패턴이면 모든것이 통한다.
                    End If
                End If
            Next
        End If
        F주문패턴환경복수처리 = c매입처패턴
    End Function

    ''' <summary>
    ''' 주문바코드에서 패턴을 인식해서 해당 필드 값을 추출하여 반환한다.
    ''' 만일 주문에 관련된 도메인 데이터가 적합하지않다면 빈문자열을 리턴한다.
    ''' WebService 주문처리부분에서만 한시적으로 사용된다.
    ''' </summary>
    ''' <param name="c주문바코드"></param>
    ''' <param name="c패턴">에서는 대소문자 다음과같은 값을 필히 포함한다 YYYYMMDD,MMDD,DD,END,EA,GUM,MNO,미정이면  ""로 대체처리</param>
    ''' <remarks></remarks>
    Public Function F주문바코드(ByVal oDr As Dr_Web, ByVal c주문바코드 As String, ByVal c패턴 As String) As Object()
        Dim cEA, cPIC, c금액 As Decimal
        Dim c주문번호, c금액정수부, m원, EA, PIC, GUM, c패턴문자 As String

        Dim nStart, nEnd, ns1, ne1 As Integer
        c주문번호 = "" : c금액 = 0 : c패턴문자 = "" : PIC = "" : cPIC = 0 : EA = "" : cEA = 0 : GUM = ""



        ' Each field is cut from the barcode between the placeholder's start and end positions in
        ' the pattern, inclusive, so the barcode must share the pattern's layout.
        nStart = drAT("YYYYMMDD", c패턴, False) 'YYYYMMDD가 있는 경우 취득
        nEnd = drAT("YYYYMMDD", c패턴, True)
        If nStart > 0 Then
            c주문번호 = SUBS(c주문바코드, nStart, nEnd - nStart + 1)
        Else
            c주문번호 = ""
        End If


        ' The "MMDD" and "DD" searches also find those letters inside a "YYYYMMDD" placeholder if
        ' it is present in the same pattern.
        nStart = drAT("MMDD", c패턴, False)
        nEnd = drAT("MMDD", c패턴, True)
        If nStart > 0 Then

            ns1 = drAT("DD", c패턴, False)
            ne1 = drAT("DD", c패턴, True)

            c금액정수부 = SUBS(c주문바코드, nStart, nEnd - nStart + 1)


            m원 = ""
            If ns1 > 0 Then
                m원 = SUBS(c주문바코드, ns1, ne1 - ns1 + 1)
            End If


            ' The integer part and the 원 part are joined with a dot before reading: "1234" and
            ' "56" give 1234.56.
            c금액 = drVAL(c금액정수부 & "." & m원, True)
        End If

        nStart = drAT("END", c패턴.ToUpper, False)
        nEnd = drAT("END", c패턴, True)
        If nStart > 0 Then
            c패턴문자 = SUBS(c주문바코드, nStart, nEnd - nStart + 1)
            If drAT("END", c패턴, False) > 0 Then
                ' When END is found, the extracted text is replaced by "000" followed by its
                ' trimmed text from position 2 onward.
                c패턴문자 = ("000") & SUBS(c패턴문자.Trim, 2, 10000000)
            End If

        End If

        nStart = drAT("PIC", c패턴, False)
        nEnd = drAT("PIC", c패턴, True)
        If nStart > 0 Then
            PIC = SUBS(c주문바코드, nStart, nEnd - nStart + 1)
            ' When oDr.xxPICPR contains "PICPR", the number of characters after that position sets
            ' the decimal places: with two, 1250 becomes 12.5.
            Dim nDotPosition = drAT("PICPR", oDr.xxPICPR, True)
            cPIC = drVAL(PIC, True)

            If nDotPosition > 0 Then
                PIC = SUBS(oDr.xxPICPR, nDotPosition + 1, 10000000)
                cPIC = cPIC / (10 ^ PIC.Length)
            End If

        End If
        nStart = drAT("EA", c패턴, False)
        nEnd = drAT("EA", c패턴, True)
        If nStart > 0 Then
            EA = SUBS(c주문바코드, nStart, nEnd - nStart + 1)
            ' EA is scaled the same way, using oDr.xxPICEA.
            Dim nDotPosition = drAT("PICEA", oDr.xxPICEA, True)
            cEA = drVAL(EA, True)

            If nDotPosition > 0 Then
                EA = SUBS(oDr.xxPICEA, nDotPosition + 1, 10000000)
                cEA = cEA / (10 ^ EA.Length)
            End If

        End If

        nStart = drAT("GUM", c패턴.ToUpper, False)
        nEnd = drAT("GUM", c패턴, True)
        If nStart > 0 Then
            GUM = SUBS(c주문바코드, nStart, nEnd - nStart + 1)
        End If

        ' Callers read the results by index: order number, amount, END text, PIC value, EA value
        ' and raw GUM text.
        F주문바코드 = New Object() {c주문번호.Trim, c금액, c패턴문자.Trim, cPIC, cEA, GUM}
    End Function

    ''' <summary>
    ''' 바코드로 대분류 상품검색
    ''' </summary>
    ''' <param name="SEEK_MAIN"></param>
    ''' <param name="ORD_PTCODE">외부거래처코드</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function F바코드검색(ByVal oDr As Dr_Web, ByVal SEEK_MAIN As String, Optional ByVal is주문바코드 As Boolean = False, Optional ORD_PTCODE As Integer = 0) As DataTable
        Dim aT바코드에의한품목주분류대대분류 As String = "" : Dim aT바코드에의한품목주분류대대분류검색 As String = ""
        ' The two category filter clauses are filled only for a positive external customer code;
        ' otherwise both stay empty and no category restriction is added.
        If ORD_PTCODE > 0 Then
            UtilWebService.F거래처별_온라인주문대대분류(oDr.Conn, ORD_PTCODE, aT바코드에의한품목주분류대대분류, aT바코드에의한품목주분류대대분류검색)
        End If
        Dim Q As String = ""
        Dim cQuery As String
        Dim Cnt As OleDbConnection = oDr.Conn
        Dim rs As OleDbDataAdapter
        Dim tb As New DataTable
        Dim BCD_속성 As String = Env.BCD_속성

        ' The item is joined to its category by PRJCODE, which is split into three two-character
        ' parts; the text ends with an open "(PH.<attribute>=" that the branch below completes.
        Q = "SELECT PH.PRCODE AS 품목코드" & _
                           ", PH.PRNAME AS 품목명" & _
                           ", PH.PRSTAT AS 상태" & _
                           ", PH.PRINGO AS 품목분류" & _
                           ", PH.PRBARCODE AS 바코드" & _
                           ", PH.PRBARCODE AS 바코드검색" & _
                           ", PH.PMCODE AS 입고처" & _
                           ", PH.PRHANG AS 제조사코드" & _
                           ", PH.PRIDATE AS 입력일자" & _
                           ", PH.prMILOT AS 밀리량" & _
                           ", PH.prSUPERTF2 AS KIFDA" & _
                           ", PH.prGDTF AS 일반" & _
                           ", PH.PR_CHBOGENGSAN  as 정부보상여부" & _
                           ", 0 AS 폐기" & _
                           ", 0 AS 점포조회" & _
                           ", Mid(PRJCODE, 1, 2)as 대" & _
                           ", Mid(PRJCODE, 3, 2) as 중" & _
                           ", MID(PRJCODE,5,2) as 소" & _
                           ", PRJCODE as 소분류" & _
                           ", WispCode " & _
                           ", prBigo " & _
                           ", prBESEOT as 미분류여부 " & _
                           ", prWEBUSE as 온라인주문상품여부 " & _
                           " FROM 품목 PH " & _
                           ",품목분류 PJ " & _
                           " WHERE PH.PRJCODE=PJ.S_CODE " & _
                           "AND (PH." & BCD_속성 & "="

        ' An order barcode is wrapped in double quotes with inner ones doubled and matched only on
        ' the barcode attribute; a normal search uses single quotes and also accepts an exact
        ' PRCODE match.
        If is주문바코드 Then
            cQuery = Q & Chr(34) & Replace(SEEK_MAIN, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ")"
        Else
            cQuery = Q & "'" & Replace(SEEK_MAIN, "'", "''") & "' OR PH.PRCODE='" & Replace(SEEK_MAIN, "'", "''") & "')"
        End If

        ' When both clauses exist they are OR-combined, so an item passing either category filter
        ' is returned.
        If aT바코드에의한품목주분류대대분류.Length > 0 And aT바코드에의한품목주분류대대분류검색.Length > 0 Then
            cQuery = cQuery & " AND (" & aT바코드에의한품목주분류대대분류 & " OR " & aT바코드에의한품목주분류대대분류검색 & ") "
        ElseIf aT바코드에의한품목주분류대대분류.Length > 0 Then
            cQuery = cQuery & " AND " & aT바코드에의한품목주분류대대분류 & " "
        ElseIf aT바코드에의한품목주분류대대분류검색.Length > 0 Then
            cQuery = cQuery & " AND " & aT바코드에의한품목주분류대대분류검색 & " "
        End If

        rs = New OleDbDataAdapter(cQuery, Cnt)
        tb = New DataTable
        Try
            rs.Fill(tb)
        Catch h As Exception
            ' On a query failure the error is reported and the table is returned as it stands, so
            ' callers see no exception.
            WS_Util1.DB에러리포트(oDr, "F바코드검색:" & h.Message)
            Return tb
        End Try
        Return tb
    End Function

    Public Function F주문매입처패턴(ByVal n매입처 As Int32, ByVal scan바코드품명 As String) As String
        Dim c매입처패턴 As String
        c매입처패턴 = ""
        ' Same selection as the Dr_Web version, reading the supplier setting through
        ' DBUtil.GuraeRead.
        c매입처패턴 = DBUtil.GuraeRead("S90_PFG", n매입처, False, False).ToString.Trim
        If c매입처패턴.Length > 0 Then
            Dim 패턴집합() As String = util.drSPLIT(c매입처패턴, "|", 10, 1000) '10개의 패턴이 있으면 10개의 것을 비교한다.
            For i As Integer = 0 To 패턴집합.Length - 1
                If 패턴집합(i).Length > 0 Then
                    If 패턴집합(i).Length = scan바코드품명.Length Then
                        c매입처패턴 = 패턴집합(i)
                        '길이가 인식되는 패턴이면 모든것이 통한다.
                    End If
                End If
            Next
        End If
        F주문매입처패턴 = c매입처패턴
    End Function

    ''' <summary>
    ''' 복수로 정의된 약품코드 체계 중에서 보편적인 약품코드 체계를 단일화 한다.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function F주문패턴환경복수처리(ByVal scan바코드품명 As String) As String
        Dim c매입처패턴 As String
        c매입처패턴 = ""
        ' Same selection as the Dr_Web version, reading the general setting through util.cfgRead.
        c매입처패턴 = util.cfgRead("S90_PFG_GEN", "", "").Trim
        If c매입처패턴.Length > 0 Then
            Dim 패턴집합() As String = util.drSPLIT(c매입처패턴, "|", 10, 1000) '10개의 패턴이 있으면 10개의 것을 비교한다.
            For i As Integer = 0 To 패턴집합.Length - 1
                If 패턴집합(i).Length > 0 Then
                    If 패턴집합(i).Length = scan바코드품명.Length Then
                        c매입처패턴 = 패턴집합(i)
                        '길이가 인식되는 패턴이면 모든것이 통한다.
                    End If
                End If
            Next
        End If
        F주문패턴환경복수처리 = c매입처패턴
    End Function


End Module
