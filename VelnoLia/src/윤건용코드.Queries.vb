Public Class 윤건용코드
    ''' <summary>
    ''' Copies head-office item rows into ITEM plus the carry-over year, setting QTYIN and QTYOUT to
    ''' zero and filling the next column from the previous year's ITEMN balance for the same PSCODE.
    ''' The INSERT has no column list, so the SELECT order must match the target table's column
    ''' order. The scalar subquery yields NULL when no ITEMN row matches.
    ''' </summary>
    Public Function 본사품목이월삽입쿼리(ByVal 이월년도 As String) As String


        ' Convert.ToInt16 throws on a non-numeric year and on values above 32767. The decremented
        ' year then goes through util.STRZERO with 2, a different formatting path from the
        ' ToString used in the numbered variants.
        Dim 전년도 As String = util.STRZERO(Convert.ToInt16(이월년도) - 1, 2)
        본사품목이월삽입쿼리 = "INSERT ITEM" & 이월년도 & " " & _
                            "SELECT BUILDING, GWCODE,  PSCODE, 0 AS QTYIN, 0 AS QTYOUT, " & _
                            "(SELECT CASE WHEN QTYIN  -  QTYOUT IS NULL THEN SUM(0) ELSE SUM(QTYIN - QTYOUT) END " & _
                            "FROM ITEMN" & 전년도 & " A WHERE A.PSCODE = ITEM.PSCODE " & _
                            "GROUP BY A.PSCODE) AS QY,  I, WIDAE, PBIL, CLIENTCODE  FROM ITEM"
    End Function
    ''' <summary>
    ''' Builds a batch of two INSERT statements. The first reads the previous year's ITEM, ITEMPRN
    ''' and ITEMN tables and writes into ITEM for the carry-over year.
    ''' The second fills the named QJEGO table from QJEGO totals grouped by PSCODE and
    ''' building.
    ''' </summary>
    Public Function 지점품목이월재고쿼리2(ByVal 이월년도 As String, ByVal QJEGO테이블명2 As String) As String

        ' 이월년도 keeps the carry-over year for the insert target, while 전년도명 holds the previous
        ' year, so with "24" the target is ITEM24 and the source table suffixes become "23".
        Dim 전년도 As Integer

        전년도 = Convert.ToInt16(이월년도) - 1
        Dim 전년도명 As String = 전년도.ToString("")

        지점품목이월재고쿼리2 = _
                            "INSERT ITEM" & 이월년도 & " " & _
                            "SELECT BUILDING, GWCODE,  PSCODE, 0 AS QTYIN, 0 AS QTYOUT, " & _
                            "(SELECT ISNULL(SUM(CASE WHEN QTYIN  IS NULL THEN 0  ELSE QTYIN END),0) + ISNULL(SUM(CASE WHEN QTYOUT  IS NULL THEN 0 ELSE QTYOUT END),0) " & _
                            "FROM ITEMPRN" & 전년도명 & " A WHERE A.PSCODE = ITEM" & 전년도명 & ".PSCODE), " & _
                            "(SELECT CASE WHEN QTYIN - QTYOUT IS NULL THEN SUM(0) ELSE SUM(QTYIN - QTYOUT) END  " & _
                            "FROM ITEMN" & 전년도명 & " A WHERE A.PSCODE = ITEM" & 전년도명 & ".PSCODE " & _
                            "GROUP BY A.GWCODE) AS QY, ITEM" & 전년도명 & ".I, WIDAE, PBIL, CLIENTCODE  " & _
                            "FROM ITEM" & 전년도명 & " " & _
                            "INSERT " & QJEGO테이블명2 & " " & _
                            "SELECT BUILDING, GWCODE,  PSCODE, 0 AS QTYIN, 0 AS QTYOUT, " & _
                            "(SELECT CASE WHEN QTYIN + QTYOUT IS NULL THEN SUM(0) ELSE SUM(QTYIN + QTYOUT ) END  " & _
                            "FROM QJEGO A WHERE A.PSCODE = ITEM.PSCODE " & _
                            "GROUP BY A.PSCODE, A.BUILDING) AS QY,  I, WIDAE, PBIL, CLIENTCODE  " & _
                            "FROM ITEM"
    End Function
    ''' <summary>
    ''' Lists each PSCODE of ITEM plus the year that also appears in the previous year's QJEGO
    ''' table. Each row is paired with that table's GWCODE, tagged with the carry-over year as a
    ''' literal YEAR column, and sorted by PSCODE.
    ''' </summary>
    Public Function QJEGO확인쿼리(ByVal 이월년도 As String) As String

        Dim Temp As String
        Dim 전년도 As Integer

        전년도 = Convert.ToInt16(이월년도) - 1
        ' Plain ToString keeps no leading zero, so "10" becomes 9 and the joined table is QJEGO9.
        Temp = 전년도.ToString("")

        QJEGO확인쿼리 = "SELECT A.PSCODE, S.GWCODE, '" & 이월년도 & _
                            "' AS YEAR FROM ITEM" & 이월년도 & " A INNER JOIN QJEGO" & Temp & _
                            " S ON (S.PSCODE = A.PSCODE) ORDER BY A.PSCODE"
    End Function
    ''' <summary>
    ''' Same two-statement batch as 지점품목이월재고쿼리2, whose first INSERT also targets ITEM plus the
    ''' carry-over year, but it matches ITEMPRN and ITEMN rows on both PSCODE and GWCODE. The second
    ''' INSERT reads from ITEM plus the carry-over year instead of ITEM.
    ''' </summary>
    Public Function 지점품목이월삽입쿼리2(ByVal 이월년도 As String, ByVal QJEGO테이블명2 As String) As String

        Dim 전년도 As String
        Dim Temp As Integer

        ' Only the local 전년도 holds the previous year here, while 이월년도 keeps the carry-over year
        ' for both insert targets.
        Temp = Convert.ToInt16(이월년도) - 1
        전년도 = Temp.ToString("")

        지점품목이월삽입쿼리2 = "INSERT ITEM" & 이월년도 & " " & _
                                "SELECT BUILDING, GWCODE,  PSCODE, 0 AS QTYIN, 0 AS QTYOUT, " & _
                                    "(SELECT CASE WHEN SUM(CASE WHEN QTYIN  IS NULL THEN 0 ELSE QTYIN END) - SUM(CASE WHEN QTYOUT  IS NULL THEN 0 ELSE QTYOUT END)  IS NULL THEN SUM(0) ELSE SUM(CASE WHEN QTYIN  IS NULL THEN 0 ELSE QTYIN END) - SUM(CASE WHEN QTYOUT  IS NULL THEN 0 ELSE QTYOUT END) - ISNULL(SUM(CASE WHEN QTYIN  IS NULL THEN 0 ELSE QTYIN END),0) + ISNULL(SUM(CASE WHEN QTYOUT  IS NULL THEN 0 ELSE QTYOUT END),0) END  " & _
                                    "FROM ITEMPRN" & 전년도 & " A WHERE A.PSCODE = ITEM" & 전년도 & ".PSCODE AND GWCODE = ITEM" & 전년도 & ".GWCODE), " & _
                                    "(SELECT CASE WHEN QTYIN - QTYOUT IS NULL THEN SUM(0) ELSE SUM(QTYIN - QTYOUT) END  " & _
                                     "FROM ITEMN" & 전년도 & " A WHERE A.PSCODE = ITEM" & 전년도 & ".PSCODE AND GWCODE = ITEM" & 전년도 & ".GWCODE  " & _
                                "GROUP BY A.GWCODE) AS QY, I, WIDAE, PBIL, CLIENTCODE  " & _
                                "FROM ITEM" & 전년도 & " " & _
                                "INSERT " & QJEGO테이블명2 & " " & _
                                "SELECT BUILDING, GWCODE,  PSCODE, 0 AS QTYIN, 0 AS QTYOUT, " & _
                                    "(SELECT CASE WHEN QTYIN + QTYOUT IS NULL THEN SUM(0) ELSE SUM(QTYIN + QTYOUT ) END  " & _
                                       "FROM QJEGO A WHERE A.PSCODE = ITEM" & 이월년도 & ".PSCODE " & _
                                 "GROUP BY A.PSCODE, A.BUILDING) AS QY,  I, WIDAE, PBIL, CLIENTCODE  " & _
                                 "FROM ITEM" & 이월년도
    End Function
    ''' <summary>
    ''' Single-statement form of 지점품목이월삽입쿼리2 without the QJEGO insert, with the previous year
    ''' formatted through util.STRZERO as in the head-office query.
    ''' </summary>
    Public Function 지점품목이월삽입쿼리(ByVal 이월년도 As String) As String

        Dim 전년도 As String = util.STRZERO(Convert.ToInt16(이월년도) - 1, 2)

        지점품목이월삽입쿼리 = "INSERT ITEM" & 이월년도 & " " & _
                            "SELECT BUILDING, GWCODE,  PSCODE, 0 AS QTYIN, 0 AS QTYOUT, " & _
                            "(SELECT CASE WHEN SUM(CASE WHEN QTYIN  IS NULL THEN 0 ELSE QTYIN END) - SUM(CASE WHEN QTYOUT  IS NULL THEN 0 ELSE QTYOUT END)  IS NULL THEN SUM(0) ELSE SUM(CASE WHEN QTYIN  IS NULL THEN 0 ELSE QTYIN END) - SUM(CASE WHEN QTYOUT  IS NULL THEN 0 ELSE QTYOUT END) - ISNULL(SUM(CASE WHEN QTYIN  IS NULL THEN 0 ELSE QTYIN END),0) + ISNULL(SUM(CASE WHEN QTYOUT  IS NULL THEN 0 ELSE QTYOUT END),0) END  " & _
                            "FROM ITEMPRN" & 전년도 & " A WHERE A.PSCODE = ITEM" & 전년도 & ".PSCODE AND GWCODE = ITEM" & 전년도 & ".GWCODE), " & _
                            "(SELECT CASE WHEN QTYIN - QTYOUT IS NULL THEN SUM(0) ELSE SUM(QTYIN - QTYOUT) END  " & _
                             "FROM ITEMN" & 전년도 & " A WHERE A.PSCODE = ITEM" & 전년도 & ".PSCODE AND GWCODE = ITEM" & 전년도 & ".GWCODE  " & _
                        "GROUP BY A.GWCODE) AS QY, I, WIDAE, PBIL, CLIENTCODE  " & _
                        "FROM ITEM" & 전년도 & " "

    End Function
    ''' <summary>
    ''' In SQL Server, DROP TABLE raises an error when the table does not exist, so running this for
    ''' a year that has no table fails the command.
    ''' </summary>
    Public Function IT테이블삭제쿼리(ByVal 이월년도 As String) As String
        IT테이블삭제쿼리 = "DROP TABLE ITEM" & 이월년도
    End Function
    Public Function ITN테이블삭제쿼리(ByVal 이월년도 As String) As String
        ITN테이블삭제쿼리 = "DROP TABLE ITEMN" & 이월년도
    End Function
    ''' <summary>
    ''' Takes the generic IT script from DBCreate.DBCreate1 and hands it to util.STRT with the "##"
    ''' placeholder and ITEM plus the year, the same name that IT테이블삭제쿼리 drops.
    ''' </summary>
    Public Function IT테이블새로생성쿼리(ByVal 이월년도 As String) As String

        IT테이블새로생성쿼리 = DBCreate.DBCreate1("IT", True)
        IT테이블새로생성쿼리 = util.STRT(IT테이블새로생성쿼리, "##", "ITEM" & 이월년도)
    End Function
    ''' <summary>
    ''' Mirrors IT테이블새로생성쿼리 for the ITN script, pairing with the name ITN테이블삭제쿼리 drops.
    ''' </summary>
    Public Function ITN테이블새로생성쿼리(ByVal 이월년도 As String) As String

        ITN테이블새로생성쿼리 = DBCreate.DBCreate1("ITN", True)
        ITN테이블새로생성쿼리 = util.STRT(ITN테이블새로생성쿼리, "##", "ITEMN" & 이월년도)
    End Function
End Class
