Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module WS_Util1
    '----------------------------------------------------------------------------
    Public Sub F거래처최근거래(ByVal oDr As Dr_Web, ByVal p거래처코드 As Integer _
    , ByRef p고객등급점수 As Integer, ByRef p고객전화상담 As Integer _
    , ByRef c거래처최근거래 As String)
        '----------------------------------------------------------------------------
        Dim iPaymentType, iJunpyoCode, iPanCode As Integer
        Dim cGuraeName As String

        ' Caps the combined result at ten rows through the TOP clause that wraps the whole query
        ' below.
        Dim nMaxRows As Integer = 10

        Dim oDT거래처최근거래 As New DataTable
        Dim oDV거래처최근거래 As New DataView(oDT거래처최근거래)

        ' The table is freshly filled and never edited, so the view's count equals the table's row
        ' count.
        oDV거래처최근거래.RowStateFilter = DataViewRowState.CurrentRows

        Try
            ' Quotation lines are matched on either the customer code of the joined 견적3 row or the
            ' line's own customer code. 결제종류 is fixed at -1 and 장부 at 1 for every quotation row.
            Dim cTSQL As String = "" _
            & " SELECT A.품목코드, A.수량, A.단가, A.부가세, (-1) AS 결제종류,   1  AS 장부,   C.거래처코드, c.거래처명 AS 거래처, M.품목명, M.규격    " & vbLf _
            & " FROM 견적 A 	INNER JOIN 견적3 B ON A.일련번호 = B.견적일련	INNER JOIN 품목 M ON A.품목코드 = M.품목코드 	LEFT OUTER JOIN 거래처  C   ON A.거래처코드 = C.거래처코드 WHERE (B.거래처코드 = " & p거래처코드 & ") OR (A.거래처코드 = " & p거래처코드
            Dim dNow As Date = Now
            cTSQL = UNION_ALL_전표(dNow.Year, oDr.svSTARTYEAR, cTSQL, -1)
            ' The outer ordering groups rows by 전표종류 first and puts the newest date and number
            ' first within each group. So the ten rows kept favour the lowest 전표종류 values, not
            ' simply the newest rows.
            cTSQL = "" _
            & " SELECT TOP " & nMaxRows & " * FROM ( " & cTSQL & " ) " & vbLf _
            & " ORDER BY 전표종류, 거래일자 DESC, 전표번호 DESC   "

            ' The adapter opens and closes the connection itself when it is closed.
            Dim oDA As New OleDb.OleDbDataAdapter(cTSQL, oDr.Conn)
            oDA.Fill(oDT거래처최근거래)
        Catch ex As Exception
            ' On any query failure the method returns with all three ByRef arguments unchanged, so
            ' the caller keeps its previous score, count and text.
            Exit Sub
        End Try

        ' Each returned row lowers the score by 3000. For example, a full result of 10 rows turns
        ' a score of 50000 into 20000, and 0 rows leave it as is.
        p고객등급점수 = p고객등급점수 - (oDT거래처최근거래.Rows.Count * 3000)
        p고객전화상담 = oDV거래처최근거래.Count

        Dim t1 As String = "", iDetailType As Integer
        Dim r As DataRowView
        Dim nCount As Integer

        c거래처최근거래 = ""
        For nCount = 0 To oDV거래처최근거래.Count - 1
            r = oDV거래처최근거래.Item(nCount)
            iDetailType = r("전표종류")
            iPanCode = r("품목코드")
            iJunpyoCode = NullToNum(r("거래처코드"))
            cGuraeName = NullToStr(r("거래처"))

            ' A positive 품목코드 marks an item line whose text is built from name and spec. Other
            ' rows are described by amounts only.
            If iPanCode > 0 Then
                t1 = NullToStr(r("품목명")) & ", "
                t1 += NullToStr(r("규격")) & ", "
                ' Rows with 전표종류 32, and rows whose quantity, price, VAT and amount are all zero,
                ' show only name and spec, without price details.
                If iDetailType <> 32 And (r("수량") <> 0 Or r("단가") <> 0 Or r("부가세") <> 0 Or r("금액") <> 0) Then
                    t1 += ea & oDr.TRA(r("단가"), oDr.xxPICEA).Trim
                    t1 += ws & oDr.TRA(r("수량"), oDr.xxPICPR).Trim
                    ' The bracket shows the value from PANVAT for price and quantity, then the
                    ' stored VAT.
                    t1 += " (" & oDr.TRG(oDr.PANVAT(r("단가"), r("수량")), G_VAT).Trim & " / " & oDr.TRG(r("부가세"), G_VAT).Trim & ")"
                End If
            Else
                If iJunpyoCode > 0 And iPaymentType > 0 Then
                    If iJunpyoCode = p거래처코드 Then
                        t1 = GuraeReadFast(oDr.Conn, "SELECT 거래처명 FROM 거래처 WHERE 거래처코드 = ", iPaymentType, False, False)
                    Else
                        t1 = GuraeReadFast(oDr.Conn, "SELECT 거래처명 FROM 거래처 WHERE 거래처코드 = ", iJunpyoCode, False, False)
                    End If

                    If r("수량") <> 0 Or r("단가") <> 0 Then
                        t1 += " (" & oDr.TRG(oDr.PANVAT(r("단가"), r("수량")), G_VAT).Trim & " / " & oDr.TRG(r("부가세"), G_VAT).Trim & ")"
                    End If
                Else
                    ' t1 is cleared here so text from the previous row does not carry over into
                    ' this one.
                    t1 = ""

                    If r("수량") <> 0 Or r("단가") <> 0 Then
                        t1 += " (" & oDr.TRG(oDr.PANVAT(r("단가"), r("수량")), G_VAT).Trim & " / " & oDr.TRG(r("부가세"), G_VAT).Trim & ")"
                    End If
                End If
            End If

            ' Each entry is date, slip number, formatted slip type, the detail text and the
            ' counterparty name on one line. The remark follows on its own line, and a blank line
            ' separates entries.
            c거래처최근거래 &= (r("거래일자") & ws & r("전표번호") & ws & KSTR2(iDetailType, 0) & ws _
            & t1 & r("거래처") _
            & crlf & NullToStr(r("적요")) & crlf & crlf)
            r = Nothing
        Next
    End Sub
    Public Function DB호스팅(ByVal oDr As Dr_Web, ByVal HostConn As OleDb.OleDbConnection, ByVal c이메일 As String) As Collections.ArrayList
        DB호스팅 = New Collections.ArrayList

        Dim cTSQL As String = ""
        Dim t1(), k As String
        Dim i As Integer
        Dim r As DataRow
        Dim oDT호스팅 As DataTable
        ' The cleaned value may hold several addresses joined by ';'. Each part is looked up
        ' separately.
        c이메일 = STRT(c이메일, "@", "")
        t1 = Split(c이메일, ";")

        For i = 0 To t1.Length - 1
            ' A blank part gets an empty table, so it adds nothing to the result list.
            If t1(i).Trim = "" Then
                oDT호스팅 = New DataTable
            Else
                cTSQL = "" _
                  & " SELECT XP04, DBNO, XX99, XP05, 홈페이지종류, SET01, SET02, TEL FROM OCUSER WHERE XP04 like ? " & vbLf
                Dim oDA As New OleDb.OleDbDataAdapter(cTSQL, HostConn)
                ' OleDb binds ? placeholders by position, not name, so parameters must be added in
                ' the order the placeholders appear. Each part matches as a prefix of XP04.
                oDA.SelectCommand.Parameters.AddWithValue("@XP04", t1(i).Trim & "%")
                oDT호스팅 = New DataTable
                oDA.Fill(oDT호스팅)
            End If
            k = ""
            ' Only the first matching row is reported for each part. Parts with no match add
            ' nothing, so the list can be shorter than the number of parts.
            If oDT호스팅.Rows.Count > 0 Then
                r = oDT호스팅.Rows(0)
                k = "□ 상호: " & NullToStr(r("XP04")) & " ("
                k = k & NullToStr(r("홈페이지종류")) & ")" & vbCrLf & "□ 주소(1): "
                k = k & NullToStr(r("XP05")) & vbCrLf & "□ 사용료: "
                k = k & oDr.TRA(NullToNum(r("SET01")), "#,##0").Trim & "원" & vbCrLf & "□ 보증금: "
                k = k & oDr.TRA(NullToNum(r("SET02")), "###,###,###,##0").Trim & "원" & vbCrLf & "□ 주소(2): "
                k = k & NullToStr(r("XX99")) & vbCrLf & "□ 전화: "
                k = k & NullToStr(r("TEL")) & vbCrLf & "□ 만기일 "
                k = k & NullToStr(r("DBNO")) & " "

                Dim c날짜 As String = NullToStr(r("DBNO"))
                ' DBNO earlier than today reads as expired. A date up to ten days ahead reads as
                ' nearly expired, and anything later reads as in use.
                If c날짜 < DTOC4(Now, False) Then
                    k = k + "(기간이 만료)"
                ElseIf c날짜 <= DTOC4(Now.AddDays(10), False) Then
                    k = k + "(사용기간이 10여일 남음)"
                Else
                    k = k + "(사용중)"
                End If

                r = Nothing
                DB호스팅.Add(k)
            End If
        Next
    End Function
    '----------------------------------------------------------------------------
    Public Function F특수업종읽기(ByVal HostConn As OleDb.OleDbConnection _
    , ByVal p상호 As String, ByVal p사업번호 As String) As String()
        '----------------------------------------------------------------------------
        p상호 = STRT(p상호, SQ, "") : Dim oDT특수업종읽기 As DataTable
        ' Looks up a franchise by name prefix and exact business number. The result is always a
        ' four-element array: a work-type name, a terminal description, contract text and 업태.
        Dim oDA As OleDb.OleDbDataAdapter = Nothing
        Dim arRtn() As String
        Dim cTSQL As String = "" _
        & " SELECT f3, datediff(DD,convert(char(10),getdate(),121),left(mn_day1,10)) AS 계약기간, 업태, 단말기 " & vbLf _
        & " FROM FRANCHIS WHERE F4 LIKE ? AND F5 = ?"

        Try
            oDA = New OleDb.OleDbDataAdapter(cTSQL, HostConn)
            oDA.SelectCommand.Parameters.AddWithValue("@F4", p상호 & "%")
            ' A Nothing business number is sent as an empty string.
            oDA.SelectCommand.Parameters.AddWithValue("@F5", If(p사업번호, ""))
            oDT특수업종읽기 = New DataTable
            oDA.Fill(oDT특수업종읽기)
        Catch ex As Exception
            F에러리포트("H프랜차이스업종코드가져오기에러입니다." & ex.Message, "왼쪽 상단 업체명 클릭후 에러창을 캡춰하셔서 seoyun님께 메일주세요!!", False)
            ' On a query error the same default array as the no-match case is returned, after the
            ' error is reported.
            ReDim arRtn(3)
            arRtn(0) = "0"
            arRtn(1) = ""
            arRtn(2) = ""
            arRtn(3) = 1
            Return arRtn
        End Try

        Dim r As DataRow
        Dim c계약종료 As String
        Dim i업태 As Integer

        If oDT특수업종읽기.Rows.Count > 0 Then
            r = oDT특수업종읽기.Rows(0)
            i업태 = NullToNum(r("업태"))
            c계약종료 = NullToStr(r("계약기간"))
            If c계약종료 > DTOC4(Now.AddDays(15), False) Then
                c계약종료 += " (사용가능)"
            ElseIf c계약종료 >= DTOC4(Now, False) Then
                c계약종료 += " (만료임박)"
            Else
                c계약종료 += " (사용금지)"
            End If

            ReDim arRtn(3)
            ' f3 is treated as 1-based: f3 = 1 reads aFWORK(0). An f3 of zero or null gives "0", as
            ' for no match.
            Dim nF3 As Integer = NullToNum(r("f3"))
            arRtn(0) = If(nF3 > 0, config.aFWORK(nF3 - 1), "0")
            arRtn(1) = "□ 종류: " & NullToStr(r("단말기")) & "단말기"
            arRtn(2) = c계약종료
            arRtn(3) = i업태
        Else
            ReDim arRtn(3)
            arRtn(0) = "0"
            arRtn(1) = ""
            arRtn(2) = ""
            ' The default for a missing franchise is "0" for the work type and 1 for 업태.
            arRtn(3) = 1
        End If

        Return arRtn
    End Function
    Public Function dt용지읽기(ByVal c상호 As String, ByVal c전화번호 As String, ByVal c사업번호 As String) As DataTable
        c전화번호 = STRT(c전화번호, SL, c0)
        c전화번호 = STRT(c전화번호, RG, c0)
        c전화번호 = STRT(c전화번호, LG, c0)

        Dim oDA As OleDb.OleDbDataAdapter = Nothing
        ' The connection is created per call and left to the adapter to open and close.
        Dim HostConn As New OleDbConnection(config.HostConnStr)

        Dim oDT용지읽기 As DataTable = New DataTable : Dim cTSQL As String = ""
        Try
            Dim c상호조건 As String = "", c번호조건 As String = ""
            ' A Nothing business number throws here inside the Try, which makes the method return
            ' an empty table.
            If c사업번호.Length = 0 Then
                c상호조건 = STRT(c상호, SQ, "")
                ' With no business number, the cleaned phone number is matched against F3.
                ' Otherwise the business number is matched against F5.
                c번호조건 = If(c전화번호, "")
                cTSQL = "" _
              & " SELECT TOP 1 A.F1, A.F2, A.F3, A.F4, A.F5 FROM FRANCHIS A WHERE A.F4 like ? AND A.F3 = ? " & vbLf _
              & " ORDER BY F1 DESC "
            Else
                c상호조건 = STRT(c상호, SQ, "")
                c번호조건 = c사업번호
                cTSQL = "" _
              & " SELECT TOP 1 A.F1, A.F2, A.F3, A.F4, A.F5 FROM FRANCHIS A WHERE A.F4 like ? AND A.F5 = ? " & vbLf _
              & " ORDER BY F1 DESC "
            End If

            oDA = New OleDb.OleDbDataAdapter(cTSQL, HostConn)
            oDA.SelectCommand.Parameters.AddWithValue("@F4", c상호조건 & "%")
            ' The second positional parameter fills the ? that compares F3 or F5, whichever the
            ' chosen query uses.
            oDA.SelectCommand.Parameters.AddWithValue("@F5", c번호조건)
            oDA.Fill(oDT용지읽기)
        Catch ex As Exception
        End Try
        ' Any failure is swallowed, so callers get an empty table and must check Rows.Count.
        Return oDT용지읽기
    End Function
End Module
