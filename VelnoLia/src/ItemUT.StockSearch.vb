' Builds and runs an item search over PRODUCT joined to PARTCODES, and offers two stock helpers.
' F품목검색문자열 takes its search mode from oDr.cfgFITEMCODE and builds a condition for cases 1 to 21 or
' a default. It can narrow name matches with characters from the FITEM_F_ADD_V setting. It then
' ANDs fixed exclusions with that search and ORs in extra categories from PARTCODE and the
' customer lookup, and fills a DataTable through oDr.Conn. JIG_JEGO returns what C매장재고 computes,
' and P재고결산 returns True.
Partial Module ItemUT

    Public Function F품목검색문자열(ByVal oDr As Dr_Web, ByVal p임시검색법 As Integer, ByVal PARTCODE As Integer, _
                               ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String, _
                               Optional ByVal is최초로딩 As String = "No", _
                               Optional ByVal ORD_PTCODE As Integer = 0, _
                               Optional ByVal is온라인주문 As Boolean = False, _
                               Optional ByVal ctm제외품목보기 As Integer = 0) As DataTable

        Dim sCodes As String = ""
        Dim sNames As String = ""
        ' sCodes and sNames stay empty unless a customer code above zero is given and the lookup
        ' fills them; they are used only when the final category ORs are added.
        If ORD_PTCODE > 0 Then

            '거래처가 존재할경우!
            UtilWebService.F거래처별_온라인주문대대분류(oDr.Conn, ORD_PTCODE, sCodes, sNames)

        End If

        Dim ParamConn As OleDb.OleDbConnection = oDr.Conn

        Dim rtn_table As New DataTable()
        Dim chkAISLE_NO As New CheckBox      '통로번호 제외
        Dim chkLaboratory As New CheckBox     '실험실 내부용 

        ' ISNULL treats a missing SHOP_ONLY as 0, so only rows with 0 or NULL pass. Each case
        ' below adds this condition only to some of its terms.
        Dim gs_제외조건 As String = " ISNULL(A.SHOP_ONLY,0) = 0 "

        '---------------- [ 검색문자열 만들기] ----------------------------
        If SEEK_SUB.Length = 0 Then  '- 이중검색
            ' An empty sub term takes the main term, so the two-term cases fall back to matching
            ' the main term twice. For example, SEEK_MAIN "abc" and SEEK_SUB "" match names
            ' containing abc.
            SEEK_SUB = SEEK_MAIN
        End If

        ' Single quotes are doubled so each term can sit inside a SQL string literal, so O'Neil
        ' becomes O''Neil.
        SEEK_MAIN = Replace(SEEK_MAIN, "'", "''")
        SEEK_SUB = Replace(SEEK_SUB, "'", "''")

        ' The mode that picks the case below is always read from oDr.cfgFITEMCODE, whatever value
        ' was passed in.
        p임시검색법 = oDr.cfgFITEMCODE   '물품코드 명칭 알아보기 검색법 
        Dim SEARCH_STR As String = "" '검색문자열 
        Select Case p임시검색법
            Case 1  '대분류코드로 검색
                ' The drVAL result is written without quotes and compared as a number. The other
                ' PARTCODE cases compare against quoted text.
                SEARCH_STR = " A.PARTCODE=" & drVAL(SEEK_MAIN, True)
            Case 2  '대분류코드로 검색
                SEARCH_STR = " A.PARTCODE='" & SEEK_MAIN & "' And " & gs_제외조건
            Case 3  '대분류코드(숫자)로 검색
                SEARCH_STR = " A.PARTCODE='" & SEEK_MAIN & "' And " & gs_제외조건
            Case 4    '두개

                If EMPTY(SEEK_SUB) Then
                    ' Casting PARTCODE to INT and back to text drops leading zeros, so a stored
                    ' '0012' matches the input 12.
                    SEARCH_STR = " (CAST(CAST(A.PARTCODE AS INT) AS VARCHAR(20))='" & SEEK_MAIN & "' And " & gs_제외조건 & _
                                 ") OR (A.PRODINAME like '%" & SEEK_MAIN & "%')"
                Else
                    SEARCH_STR = " (CAST(CAST(A.PARTCODE AS INT) AS VARCHAR(20))='" & SEEK_MAIN & "' AND " & gs_제외조건 & _
                                 ") OR (A.PRODINAME like '%" & SEEK_MAIN & "%' AND " & _
                                  " PRODINAME like '%" & SEEK_SUB & "%') AND " & gs_제외조건

                End If
            Case 5  '일련코드 
                SEARCH_STR = " A.PRODCODE=" & drVAL(SEEK_MAIN, True) & " And " & gs_제외조건
            Case 6
                ' SQL AND binds tighter than OR, so the exclusion limits only the PRODINAME term.
                ' Rows found through PRODUCT_NAME pass without it.
                SEARCH_STR = " (A.PRODINAME like '%" & SEEK_MAIN & "%' And " & gs_제외조건 & _
                             ") OR (A.PRODUCT_NAME like '%" & SEEK_MAIN & "%')"
            Case 7  '앞12
                SEARCH_STR = " (A.PRODINAME like '%" & SEEK_MAIN & "%' And " & gs_제외조건 & _
                             ") OR (A.PRODINAME like '" & Replace(drLEFT(Replace(SEEK_MAIN, "''", "'"), 12), "'", "''") & "%')"
            Case 8
                SEARCH_STR = " (A.PRODINAME like '%" & SEEK_MAIN & "%' And " & gs_제외조건 & ") OR " & _
                             " (A.PRODINAME like '" & SEEK_MAIN & "%' OR A.PRODUCT_NAME like '%" & SEEK_MAIN & "%') "

            Case 9

                SEARCH_STR = " A.PARTCODE='" & SEEK_MAIN & "' And " & gs_제외조건
            Case 10
                SEARCH_STR = " A.PARTCODE='" & SEEK_MAIN & "' And " & gs_제외조건 & _
                             " OR A.PRODINAME like '%" & SEEK_MAIN & "%'"
            Case 11

                '1.GS 전문.단종..
                If EMPTY(SEEK_SUB) Then

                    SEARCH_STR = " A.PARTCODE='" & SEEK_MAIN & "' AND " & _
                                " PRODINAME like '%단종%' and " & _
                                gs_제외조건 & " OR (A.PRODINAME like '%" & SEEK_MAIN & "%')"

                Else

                    SEARCH_STR = " A.PARTCODE='" & SEEK_MAIN & "' AND " & _
                                    " PRODINAME like '%단종%' AND " & _
                                    gs_제외조건 & " OR (A.PRODINAME like '%" & SEEK_MAIN & "%' AND " & _
                                    "PRODINAME like '%" & SEEK_SUB & "%') AND " & _
                                     gs_제외조건

                End If
            Case 12  'PARTCODE 숫자, 일련코드 숫자
                SEARCH_STR = " ( CAST(CAST(A.PARTCODE AS INT) AS VARCHAR(20)) like '%" & SEEK_MAIN & "%' AND " & _
                             gs_제외조건 & ") OR A.PRODCODE=" & drVAL(SEEK_MAIN, True)

            Case 13  '브랜드명 또는 PRODINAME 
                ' Mat must match exactly and Queen need only contain the term; a numeric match on
                ' PRODCODE is also accepted.
                SEARCH_STR = " (A.Mat='" & SEEK_MAIN & "' AND " & gs_제외조건 & _
                             ") OR (A.Queen like '%" & SEEK_MAIN & "%') OR A.PRODCODE=" & drVAL(SEEK_MAIN, True)
            Case 14  '브랜드명 또는 PRODINAME 
                SEARCH_STR = " (A.Mat='" & SEEK_MAIN & "' AND " & gs_제외조건 & _
                        ") OR A.Queen='" & SEEK_MAIN & "' AND " & gs_제외조건
            Case 15  '15 온라인 전송 소분류  
                SEARCH_STR = " (A.Queen='" & SEEK_MAIN & "' AND " & gs_제외조건 & _
                             ") OR (A.PARTCODE='" & SEEK_MAIN & "' )"
            Case 16
                ' Under work type 38 the search leaves out PRODUCT_COMMENT; otherwise all five
                ' fields are searched.
                If (oDr.cfgFWORK = 38) Then       '주분류+부분류PARTCODE , PRODUCT_NAME로 검색 + 단종 제외 ('20110706)
                    SEARCH_STR = " ((A.PARTCODE_TOP='" & SEEK_MAIN & "' AND " & gs_제외조건 & ") OR " & _
                                "A.PRODUCT_NAME like '%" & SEEK_MAIN & "%' OR " & _
                                "A.PRODUCT_FIND like '%" & SEEK_MAIN & "%' OR " & _
                                " A.PRODINAME like '%" & SEEK_MAIN & "%')"
                Else
                    SEARCH_STR = " ((A.PARTCODE_TOP='" & SEEK_MAIN & "' AND " & gs_제외조건 & ") OR " & _
                                "A.PRODUCT_NAME like '%" & SEEK_MAIN & "%' OR " & _
                                "A.PRODUCT_FIND like '%" & SEEK_MAIN & "%' OR " & _
                                " A.PRODINAME like '%" & SEEK_MAIN & "%' OR " & _
                                "A.PRODUCT_COMMENT like '%" & SEEK_MAIN & "%')"
                End If
            Case 17  '주분류+PRODUCT_NAME로 검색 + 단종 제외 ('20110706)
                If EMPTY(SEEK_SUB) Then
                    SEARCH_STR = " CAST(CAST(A.PARTCODE AS INT) AS VARCHAR(20))='" & SEEK_MAIN & "' AND " & gs_제외조건
                Else
                    SEARCH_STR = " (CAST(CAST(A.PARTCODE AS INT) AS VARCHAR(20))='" & SEEK_MAIN & "' AND " & _
                                  gs_제외조건 & " AND PRODINAME like '%" & SEEK_SUB & "%')"
                End If
            Case 18
                ' Under work type 38 only PARTCODE_TOP is tested, with no exclusion condition.
                If (oDr.cfgFWORK = 38) Then       '주분류+부분류PARTCODE , PRODUCT_NAME로 검색 ('20110706)
                    SEARCH_STR = " (A.PARTCODE_TOP='" & SEEK_MAIN & "') "

                Else
                    SEARCH_STR = " ((A.PARTCODE_TOP='" & SEEK_MAIN & "' AND " & gs_제외조건 & ") OR " & _
                                    "A.PRODUCT_NAME like '%" & SEEK_MAIN & "%' OR " & _
                                    " A.PRODINAME like '%" & SEEK_MAIN & "%'  OR " & _
                                    "A.PRODUCT_COMMENT like '%" & SEEK_MAIN & "%')"

                End If
            Case 19  '주분류+PRODUCT_NAME로 검색('20110706)
                If EMPTY(SEEK_SUB) Then
                    SEARCH_STR = " CAST(CAST(A.PARTCODE AS INT) AS VARCHAR(20))='" & SEEK_MAIN & "' AND " & gs_제외조건
                Else
                    SEARCH_STR = " ( CAST(CAST(A.PARTCODE AS INT) AS VARCHAR(20))='" & SEEK_MAIN & "' AND " & _
                                  gs_제외조건 & " And A.PRODUCT_NAME like '%" & SEEK_SUB & "%' )"
                End If
            Case 20
                SEARCH_STR = " ((A.PARTCODE_TOP='" & SEEK_MAIN & "' AND " & gs_제외조건 & ") OR " & _
                                    "A.PARTCODE='" & drVAL(SEEK_MAIN, True) & "' or " & _
                                    "A.PRODINAME like '%" & SEEK_MAIN & "%' OR " & _
                                    "A.PRODUCT_NAME like '%" & SEEK_MAIN & "%')"


            Case 21    '분류 + PPA + 품목명 ('20120725)

                If EMPTY(SEEK_SUB) Then

                    ' The pattern has a space after the first %, so SMALL_PPA must have a space
                    ' right before the term. 'x abc' matches abc, 'xabc' does not.
                    SEARCH_STR = " A.PARTCODE IN (SELECT PARTCODE FROM PRODUCT_GR " & _
                                 " WHERE SMALL_PPA like '% " & SEEK_MAIN & "%') AND " & gs_제외조건 & _
                                 " OR (A.PRODINAME like '%" & SEEK_MAIN & "%' OR " & _
                                 "A.PRODUCT_NAME like '%" & SEEK_MAIN & "%')"

                Else

                    SEARCH_STR = " A.PARTCODE IN (SELECT PARTCODE FROM PRODUCT_GR " & _
                        " WHERE SMALL_PPA like '% " & SEEK_MAIN & "%') AND " & gs_제외조건 & _
                        " OR (A.PRODINAME like '%" & SEEK_MAIN & "%' OR " & _
                        "A.PRODUCT_NAME like '%" & SEEK_MAIN & "%') " & _
                                                  " AND A.PRODINAME like '%" & SEEK_SUB & "%' AND " & gs_제외조건 & _
                                                  " AND A.PRODUCT_NAME like '%" & SEEK_SUB & "%'"

                End If

            ' The default for any unlisted mode is a plain name-contains search with the
            ' exclusion.
            Case Else   '아무문자열 또는 물품명 포함
                SEARCH_STR = " A.PRODINAME like '%" & SEEK_MAIN & "%' And " & gs_제외조건

        End Select

        '--- 추가 전문(눈) 교환용
        Dim s_추가검색조건 As String = oDr.cfgRead("FITEM_F_ADD_V", "", "").Trim
        If s_추가검색조건.Length > 0 Then
            Dim s As String
            ' The first character position of the setting starts an OR chain of PRODINAME contains
            ' tests.
            s = "PRODINAME like '%" & _
                 SUBS(s_추가검색조건, 1, 1) & "%'"
            For i As Integer = 2 To s_추가검색조건.Length
                ' Each pass wraps the chain built so far in parentheses and ORs on the test for
                ' position i. A three-character value gives three ORed tests.
                s = "(" & s & " OR PRODINAME like '%" & SUBS(s_추가검색조건, i, 1) & "%')"
            Next
            ' STRT receives the search text, its A.PRODINAME like '% prefix, and that prefix with
            ' the character chain ANDed in front.
            SEARCH_STR = STRT(SEARCH_STR, "A.PRODINAME like '%", s & " AND A.PRODINAME like '%")
        End If

        Dim SHOP_ITEM_OPT As Integer = oDr.cfgEA_SEARCHM      '매장 품목 검색 옵션

        If is최초로딩 = "Yes" Then

            ' On first load the row cap is fixed at 10, whatever the configured count is.
            SHOP_ITEM_OPT = 10

        End If

        Dim TOP_STR As String = "SELECT TOP " & SHOP_ITEM_OPT & " A.PRODINAME AS ITEMNAME, " & _
                                  "A.PRODINAME, "

        Dim SEARCH_WHERE As String      '검색

        ' WHERE 1=1 lets the final condition always be appended with and.
        SEARCH_WHERE = "/*EE_FIND_ITEM*/ " & TOP_STR & _
                                 " A.ITEMCODE,A.PRODCODE,A.PARTCODE," & _
                                 " C.PARTNAME,A.U_SELL_PRICE," & _
                                 " A.PRODINAME,A.PRODMODEL,A.PRODCOMP COMPANY," & _
                                 " A.PRODUCT_COMMENT CMT," & _
                                 " '' ACT,A.GOTOCOMMENT,A.PRODTPAE,A.PRODUCT_NAME,A.PRODUCT_FIND," & _
                                  " A.SA_PRICE,A.SA_VAT_PRICE,A.SB_PRICE,A.SB_VAT_PRICE,A.SC_PRICE,A.SC_VAT_PRICE," & _
                                  " A.PACKING_UNIT,A.ORD_UNIT,A.SALE_UNIT,A.STOCK_UNIT," & _
                                  " A.SHOP_ONLY,A.ABB_NAME" & _
                                  " FROM PRODUCT AS A INNER JOIN PARTCODES AS C " & _
                                  " ON A.PARTCODE=C.PARTCODE " & _
                                  "  WHERE 1=1 "

        Dim STR_EXCEPT As String = ""

        ' A newly created CheckBox is unchecked, so this removal of categories marked DEL is
        ' added. STR_EXCEPT is therefore never empty after this step.
        If chkAISLE_NO.Checked = False Then

            STR_EXCEPT &= " isnull(C.PARTGUBUN,'') <> 'DEL' "

        End If

        ' A value of 0 hides items whose name contains 체험단. Any other value shows them.
        If ctm제외품목보기 = 0 Then

            If STR_EXCEPT = "" Then

                STR_EXCEPT = " A.PRODINAME NOT LIKE '%체험단%' "

            Else

                STR_EXCEPT &= " and A.PRODINAME NOT LIKE '%체험단%' "

            End If

        End If

        If (is온라인주문) Then

            If STR_EXCEPT = "" Then

                ' For online orders, categories are limited to the first four characters of the
                ' PARTCODE of products with PRODTPAE 1 or 41. A NULL PRODTPAE counts as 0.
                STR_EXCEPT = " (A.PARTCODE IN (SELECT DISTINCT LEFT(PARTCODE,4) FROM dbo.PRODUCT WHERE ISNULL(PRODTPAE,0) in (1,41)) ) "

            Else

                STR_EXCEPT &= " and (A.PARTCODE IN (SELECT DISTINCT LEFT(PARTCODE,4) FROM dbo.PRODUCT WHERE ISNULL(PRODTPAE,0) in (1,41)) ) "

            End If

        End If

        ' Same unchecked default as above, so names containing 연구실 are removed.
        If chkLaboratory.Checked = False Then

            If STR_EXCEPT = "" Then

                STR_EXCEPT = " A.PRODINAME NOT LIKE '%연구실%' "

            Else

                STR_EXCEPT &= " and A.PRODINAME NOT LIKE '%연구실%' "

            End If

        End If

        If SEARCH_STR <> "" Then

            If STR_EXCEPT = "" Then

                STR_EXCEPT = SEARCH_STR

            Else

                ' The search is wrapped in parentheses so its own ORs stay inside it and cannot
                ' bypass the exclusions.
                STR_EXCEPT = STR_EXCEPT & " and (" & SEARCH_STR & ")"

            End If

        End If

        If PARTCODE > 0 Then

            If STR_EXCEPT = "" Then

                STR_EXCEPT = "A.PARTCODE=" & PARTCODE

            Else

                ' Because AND binds tighter than OR, every item in this category is returned even
                ' if it fails the exclusions and the search.
                STR_EXCEPT = STR_EXCEPT & " OR A.PARTCODE=" & PARTCODE

            End If

        End If

        ' A PARTCODE of -1 adds only the categories from sNames. Otherwise both lists are ORed in,
        ' or whichever one is non-empty.
        If PARTCODE = -1 And sNames.Length > 0 Then
            STR_EXCEPT = STR_EXCEPT & " OR A.PARTCODE IN (" & sNames & ")"
        ElseIf sCodes.Length > 0 And sNames.Length > 0 Then
            STR_EXCEPT = STR_EXCEPT & " OR A.PARTCODE IN (" & sCodes & ") OR " & _
                  "A.PARTCODE IN (" & sNames & ") "

        ElseIf sCodes.Length > 0 Then

            STR_EXCEPT = STR_EXCEPT & " OR A.PARTCODE IN (" & sCodes & ")"
        ElseIf sNames.Length > 0 Then

            STR_EXCEPT = STR_EXCEPT & " OR A.PARTCODE IN (" & sNames & ")"

        End If

        Dim SQL_STR As String   '마지막 SQL

        If STR_EXCEPT = "" Then
            SQL_STR = SEARCH_WHERE & " /*1*/"
        Else


            SQL_STR = SEARCH_WHERE & "  and (" & STR_EXCEPT & ")/*2*/"

        End If


        ' DataAdapter.Fill opens the connection if it is closed and restores its state afterwards.
        Dim adpt As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(SQL_STR, ParamConn)

        rtn_table = New DataTable
        Try
            adpt.Fill(rtn_table)


        Catch ex As Exception
            ' A query error is reported through DB에러리포트 and the empty table is returned, so
            ' callers get zero rows rather than an exception.
            DB에러리포트(oDr, "먼저 문제 발생: " & ex.Message)
            Return rtn_table

        End Try

        Return rtn_table

    End Function

    Public Function JIG_JEGO(ByVal ParamConn As OleDb.OleDbConnection, _
                                ByVal itemcode As Integer, _
                            ByVal JIGARR() As Integer, _
                            Optional ByVal cYear2 As String = "") As Decimal()

        Dim sResult(3) As Decimal
        sResult(0) = 0
        sResult(1) = 0
        sResult(2) = 0
        sResult(3) = 0

        ' C매장재고 is built with the connection, item code, JIGARR and True, and its cReturn array is
        ' returned unchanged.
        Dim oJago As New C매장재고(ParamConn, itemcode, JIGARR, True)

        Return oJago.cReturn

    End Function

    ''' <summary>
    ''' Returns True for any input, and neither argument is read.
    ''' </summary>
    Public Function P재고결산(ByVal noDATE As String, ByVal c코드 As Integer) As Boolean

        '일단 사용하지 않음

        Return True
    End Function


End Module
