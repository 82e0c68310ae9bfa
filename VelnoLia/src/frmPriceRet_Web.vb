Option Explicit On
Imports System.Data.OleDb

Public Class frmPriceRet_Web
    ''' <summary>
    ''' Supplies the connection, the configuration fields and the cfg helpers that every method here
    ''' reads. It must be set before Compute is called.
    ''' </summary>
    Public oDr As Dr_Web
    ''' <summary>
    ''' CTOD parses this date to get the current year for the year scans. It is also bound as the
    ''' upper YYMM limit of the history queries, and an empty string is sent when it is Nothing.
    ''' </summary>
    Public mDate As String = ""
    Public mSa As Integer    '사원코드
    Public ret_ea As Decimal
    ''' <summary>
    ''' This is the single output of the class. Most pricing branches overwrite it. Methods 5 and 6,
    ''' and methods 8, 22 and 23 before the history scan, work from whatever value it already holds
    ''' when Compute runs.
    ''' </summary>
    Public ret_price As Decimal
    Public ret_bigo As String = ""
    Dim m단가, m수량, m공급가 As Decimal
    ''' <summary>
    ''' Per-unit VAT taken from the accepted history row as DANGA / DANGA2. It is set to 0 when the
    ''' row has no quantity or when FVATREAD is not 2.
    ''' </summary>
    Dim m부가세 As Decimal
    ''' <summary>
    ''' b특별단가 marks a branch-specified price found by method 15. b단가접수 marks that a history scan
    ''' accepted a nonzero price, and the year loops use it to stop.
    ''' </summary>
    Dim b특별단가, b단가접수 As Boolean
    Dim m가산금액 As Decimal = 0
    ''' <summary>
    ''' kind is the current slip type and is matched against each history row's ISITEM. When kind is
    ''' 22, or 19 with FJUNINP10 = 2, and daeche &gt; 0, the partner lookups use daeche instead of
    ''' cust.
    ''' </summary>
    Public kind, itemcode, cust, daeche As Integer
    ''' <summary>
    ''' n올해 and n시작년도 bound the years scanned, newest first. These are fields, so a start year
    ''' computed in one call stays in place when PRICE_YEAR is 0 on a later call, apart from the
    ''' svSTARTYEAR floor. n전표구분 holds the ISITEM of the row being tested.
    ''' </summary>
    Dim n올해, n시작년도, n전표구분 As Integer
    ''' <summary>
    ''' When True, the employee scan never accepts a row. It then reads every row of every year, and
    ''' ret_price ends as the DANGA1 of the last row read.
    ''' </summary>
    Public is메뉴창띄우기 As Boolean = False '2022-07-15

    ''' <summary>
    ''' When the caller fills this table, for example from F복수품목용_일반_사원최종거래단가, Compute filters it in
    ''' memory instead of querying the history year by year.
    ''' </summary>
    Public dt복수품목용_일반_사원최종거래단가 As DataTable    '2014-10-26

    ''' <summary>
    ''' Works in three steps: a guard for method 23, the base price from F기본단가검색, and then, only for
    ''' methods 8 and 23, a last-transaction price that may replace the base. When F기본단가검색 returns
    ''' False, which happens only for method 15 with no customer and no partner, the history step is
    ''' skipped.
    ''' </summary>
    Sub Compute()
        '-----------------------------------------------------------------------------------'
        '특수단가 처리                                                                      '
        '-----------------------------------------------------------------------------------'
        If oDr.cfgFCODE_HALI = 23 And Not oDr.F특수업종(24) Then
            ret_price = 0
            Exit Sub
        End If

        ' Under special trade 5 with the config flag set, the partner's bg_거래처 value replaces the
        ' pricing method. The partner is daeche for kinds 22 and 23 and cust otherwise. The new
        ' method is written into the shared oDr, so it stays in effect for later calls.
        If oDr.F특수업종(5) Then
            If oDr.cfg숫자("특수_제품취득_월출고가", 1, "") = 1 Then
                Dim m As Integer = util.IntIF(kind = 22 Or kind = 23, daeche, cust)
                If m > 0 Then
                    Dim ms As Integer = GuraeReadFast(oDr.Conn, "bg_거래처", m, False, False)
                    If ms > 0 Then oDr.cfgFCODE_HALI = ms
                End If
            End If
        End If    '2022-02-23

        ' Method codes are 1-based and limited by the length of a단가처리법. A code of 0, or one past
        ' the array length, is reset to 8 both in the stored setting and in memory, so the code
        ' below always sees a valid method.
        If oDr.cfgFCODE_HALI < 1 Or oDr.cfgFCODE_HALI > oDr.a단가처리법.Length Then oDr.cfg("단가처리법", 8) : oDr.cfgFCODE_HALI = 8

        '2014-12-05 ----------------------------------------------------------------------'
        '기본단가 검색                                                                      '
        '------------------------------------------------------------------------------------
        If Not F기본단가검색() Then Exit Sub

        '2014-10-26 ----------------------------------------------------------------------'
        ' 복수품목출고인 경우. 품목별 거래단가 구한 데이타테이블
        '------------------------------------------------------------------------------------
        If oDr.cfgFCODE_HALI = 8 Or oDr.cfgFCODE_HALI = 23 Then

            ' Method 23 with an employee code reads that employee's own STSALDANGA history. In
            ' every other case the customer history is used: queried per year when no preloaded
            ' table exists, otherwise filtered from the table the caller supplied.
            If oDr.cfgFCODE_HALI = 23 And mSa > 0 Then
                F사원최종거래단가작성()
            ElseIf dt복수품목용_일반_사원최종거래단가 Is Nothing Then
                F일반최종거래단가작성()
            Else
                F일반최종거래단가작성(dt복수품목용_일반_사원최종거래단가)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Branches on the pricing method and leaves the base price in ret_price. It returns False only
    ''' for method 15 when cust and daeche are both zero. Every other path, including the early
    ''' exits when a special price is found, returns True.
    ''' </summary>
    Function F기본단가검색() As Boolean
        Dim conn = oDr.Conn
        Dim mm As Decimal       '주매입
        Dim bs As Decimal       '매입마진
        Dim ws, ms As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable

        '-----------------------------------------------------------------------------------'
        '기본거래단가                                                                       '
        '------------------------------------------------------------------------------------
        Select Case oDr.cfgFCODE_HALI
            ' Method 21: SPECIALCUSTOMERDANGA is read as a discount percent on 주매입. For example,
            ' 주매입 10000 with 15 gives 10000 × (1 − 0.15) = 8500. When no row exists, the full 주매입
            ' is charged.
            Case 21             '도입원가
                ' And binds tighter than Or here. The test reads as (kind = 22 Or (kind = 19 And
                ' FJUNINP10 = 2)) And daeche > 0. GUBUN 2 rows are keyed by the partner, GUBUN 1
                ' rows by the customer.
                If (kind = 22 Or kind = 19 And oDr.cfgFJUNINP10 = 2) And daeche > 0 Then
                    ' ITEMCODE in BG_ITEMVIPDANGA is compared with the item's 코드 value read
                    ' through ItemReadFast. Methods 14 and 15 compare it with itemcode directly.
                    ws = "SELECT GUBUN,GUBUNCODE,VIPSEQ,SPECIALCUSTOMERDANGA FROM BG_ITEMVIPDANGA" & _
                         " WHERE ITEMCODE=" & ItemReadFast(conn, "코드", itemcode, False, False) & " AND GUBUN=2 AND GUBUNCODE=" & daeche
                Else
                    ws = "SELECT GUBUN,GUBUNCODE,VIPSEQ,SPECIALCUSTOMERDANGA FROM BG_ITEMVIPDANGA" & _
                         " WHERE ITEMCODE=" & ItemReadFast(conn, "코드", itemcode, False, False) & " AND GUBUN=1 AND GUBUNCODE=" & cust
                End If
                da = New OleDbDataAdapter(ws, conn)
                dt = New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    ' Only the first returned row is used. The query has no ORDER BY, so with
                    ' several matching rows the database decides which row comes first.
                    bs = dt.Rows(0)("SPECIALCUSTOMERDANGA")
                    ret_price = ItemReadFast(conn, "주매입", itemcode, False, False) * (1 - bs / 100)
                Else
                    ret_price = ItemReadFast(conn, "주매입", itemcode, False, False)
                End If

            ' Methods 22 and 23 leave ret_price as it is. For method 23, Compute then goes on to
            ' the employee or customer history.
            Case 22             '가공원가산식
                mm = 0

            Case 23             '지사특별단가

            Case 24             '전년출고가 2019-11-03
                ' Method 24 takes the customer-and-item price from MainUt.p24거래처_품목별특별단가 as is.
                ret_price = MainUt.p24거래처_품목별특별단가(conn, cust, itemcode)

            ' Method 25 uses the same lookup as method 21, but the stored value is the price
            ' itself rather than a percent. With no row the price is 0.
            Case 25
                If (kind = 22 Or kind = 19 And oDr.cfgFJUNINP10 = 2) And daeche > 0 Then
                    ws = "SELECT GUBUN,GUBUNCODE,VIPSEQ,SPECIALCUSTOMERDANGA FROM BG_ITEMVIPDANGA" & _
                         " WHERE ITEMCODE=" & ItemReadFast(conn, "코드", itemcode, False, False) & " AND GUBUN=2 AND GUBUNCODE=" & daeche
                Else
                    ws = "SELECT GUBUN,GUBUNCODE,VIPSEQ,SPECIALCUSTOMERDANGA FROM BG_ITEMVIPDANGA" & _
                         " WHERE ITEMCODE=" & ItemReadFast(conn, "코드", itemcode, False, False) & " AND GUBUN=1 AND GUBUNCODE=" & cust
                End If
                da = New OleDbDataAdapter(ws, conn)
                dt = New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    ret_price = dt.Rows(0)("SPECIALCUSTOMERDANGA")
                Else
                    ret_price = 0
                End If

            Case 26
                ' The item's EKKHAMSU formula, evaluated with selector 26, gives a discount
                ' fraction. It is applied to the cost column chosen by FCOD_SUB10: a fraction of
                ' 0.1 on 5000 gives 4500.
                mm = MainUt.F출고JS변환값(ItemReadFast(conn, "EKKHAMSU", itemcode, False, False), 26)
                Select Case oDr.cfgFCOD_SUB10
                    Case 1
                        ret_price = ItemReadFast(conn, "JUNWONGA", itemcode, False, False) * (1 - mm)
                    Case 2
                        ret_price = ItemReadFast(conn, "DWAESANG", itemcode, False, False) * (1 - mm)
                    Case 3
                        ret_price = ItemReadFast(conn, "gunWONGA", itemcode, False, False) * (1 - mm)
                    Case 4
                        ret_price = ItemReadFast(conn, "BFWONGA", itemcode, False, False) * (1 - mm)
                    Case 5
                        ret_price = ItemReadFast(conn, "SUPWONGA", itemcode, False, False) * (1 - mm)
                    Case Else
                        ret_price = ItemReadFast(conn, "mmnak", itemcode, False, False) * (1 - mm)
                End Select

            ' Cost plus markup. The method picks the cost column and cfgFCODE_HALPER is the markup
            ' percent. For example, a cost of 2000 with HALPER 25 gives 2000 × 1.25 = 2500.
            Case 1, 2, 3, 4, 11, 12, 16, 17, 18, 19, 20
                Select Case oDr.cfgFCODE_HALI
                    Case 1 : mm = ItemReadFast(conn, "MMNAK", itemcode, False, False)
                    Case 2 : mm = ItemReadFast(conn, "MMCHOUL", itemcode, False, False)
                    Case 3 : mm = ItemReadFast(conn, "JUNWONGA", itemcode, False, False)
                    Case 4 : mm = ItemReadFast(conn, "BFWONGA", itemcode, False, False)
                    Case 11 : mm = ItemReadFast(conn, "SIJANGWONGA", itemcode, False, False)
                    Case 12 : mm = ItemReadFast(conn, "MAETRIL_W", itemcode, False, False)
                    Case 16 : mm = ItemReadFast(conn, "JINSANG", itemcode, False, False)
                    Case 17 : mm = ItemReadFast(conn, "GUNDAN", itemcode, False, False)
                    Case 18 : mm = ItemReadFast(conn, "BEXPWEGA", itemcode, False, False)
                    Case 19 : mm = ItemReadFast(conn, "TAXWONGA", itemcode, False, False)
                    Case 20 : mm = ItemReadFast(conn, "EXPWEGA", itemcode, False, False)
                End Select
                ret_price = mm * (oDr.cfgFCODE_HALPER / 100 + 1)

            ' Methods 5 and 6 scale or add to the ret_price already present on entry and do not
            ' read a fresh cost. With 1000 and HALPER 10, method 5 gives 1100 and method 6 gives
            ' 1010.
            Case 5              '주매입 * 가산비율
                ret_price = ret_price * (oDr.cfgFCODE_HALPER / 100 + 1)

            Case 6 : ret_price = ret_price + oDr.cfgFCODE_HALPER                      '주매입 + 가산금액
            ' Method 7 uses HALPER itself as the fixed price, whatever the item or customer.
            Case 7 : ret_price = oDr.cfgFCODE_HALPER                    '고정금액
            ' Method 8 sets no base here. Compute fills it from the history and the 본점 fallback.
            Case 8                                                      '거래처별특별단가
            Case 9                                                      '주매입*(1-할인율)
                ' HAL_PR returns a percent. A value of 10 charges 90% of 주매입, and 0 charges it in
                ' full.
                mm = HAL_PR(itemcode)
                ret_price = ItemReadFast(conn, "주매입", itemcode, False, False) * (1 - mm / 100)

            ' Method 10 multiplies the cost column chosen by FCOD_SUB10 by the customer's 가격결정비율.
            ' With no customer the ratio is 1, so the cost is unchanged: 3000 × 1.2 = 3600 when
            ' the ratio is 1.2.
            Case 10
                Dim ds As Decimal
                If cust > 0 Then
                    ds = GuraeReadFast(conn, "가격결정비율", cust, False, False)
                Else
                    ds = 1
                End If
                Select Case oDr.cfgFCOD_SUB10
                    Case 1
                        ret_price = ItemReadFast(conn, "JUNWONGA", itemcode, False, False) * ds
                    Case 2
                        ret_price = ItemReadFast(conn, "DWAESANG", itemcode, False, False) * ds
                    Case 3
                        ret_price = ItemReadFast(conn, "gunWONGA", itemcode, False, False) * ds
                    Case 4
                        ret_price = ItemReadFast(conn, "BFWONGA", itemcode, False, False) * ds
                    Case 5
                        ret_price = ItemReadFast(conn, "SUPWONGA", itemcode, False, False) * ds
                    Case Else
                        ret_price = ItemReadFast(conn, "mmnak", itemcode, False, False) * ds
                End Select
            Case 13
                ' Method 13 takes the item's SALEDN as the price.
                ret_price = ItemReadFast(conn, "SALEDN", itemcode, False, False)
            Case 14
                ' Method 14 reads the newest DAECHEOLDDANGASEQ first because of the DESC sort. The
                ' partner query filters on GUBUNCODE while the customer query filters on CODE.
                If (kind = 22 Or kind = 19 And oDr.cfgFJUNINP10 = 2) And daeche > 0 Then
                    ms = "SELECT ITEMCODE,DAECHEOLDDANGASEQ,DAECHEOLDDANGA FROM BG_ITEMDANGASEQ" & _
                         " WHERE ITEMCODE=" & itemcode & " AND GUBUN=2 AND GUBUNCODE=" & daeche & _
                         " Order By DAECHEOLDDANGASEQ desc"
                Else
                    ms = "SELECT ITEMCODE,GUBUNCODE,DAECHEOLDDANGASEQ,DAECHEOLDDANGA FROM BG_ITEMDANGASEQ" & _
                         " WHERE ITEMCODE=" & itemcode & " AND GUBUN=1 AND CODE=" & cust & _
                         " Order By DAECHEOLDDANGASEQ desc"
                End If
                da = New OleDbDataAdapter(ms, conn)
                dt = New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    ' Sequence 0 counts as no special price, so such a row falls through to the
                    ' fallback columns. A nonzero sequence returns at once so that the fallback
                    ' cannot overwrite it.
                    If dt.Rows(0)("DAECHEOLDDANGASEQ") <> 0 Then
                        ret_price = dt.Rows(0)("DAECHEOLDDANGA")
                        Return True
                    End If
                End If

                ' FCOD_SUB14 chooses the cost column used when no special price exists. 7 and any
                ' unlisted value give a price of 0.
                Select Case oDr.cfgFCOD_SUB14        '특별단가를 찾지 못했을때
                    Case 1 : ret_price = ItemReadFast(conn, "MMNAK", itemcode, False, False)
                    Case 2 : ret_price = ItemReadFast(conn, "MMCHOUL", itemcode, False, False)
                    Case 3 : ret_price = ItemReadFast(conn, "JUNWONGA", itemcode, False, False)
                    Case 4 : ret_price = ItemReadFast(conn, "BFWONGA", itemcode, False, False)
                    Case 5 : ret_price = ItemReadFast(conn, "EXPWEGA", itemcode, False, False)
                    Case 6 : ret_price = ItemReadFast(conn, "SUPWONGA", itemcode, False, False)
                    Case 8 : ret_price = ItemReadFast(conn, "GUNDAN", itemcode, False, False)
                    Case 9 : ret_price = ItemReadFast(conn, "EXPMONEY", itemcode, False, False)
                    Case Else : ret_price = 0
                End Select

            Case 15
                ' 2007.08.16

                If cust = 0 And daeche = 0 Then ret_price = 0 : Return False

                Dim 외ws As String
                Dim kbn As Integer, code As Integer, cm As Decimal
                ' Reset on every call, so a branch price found for a previous item cannot end this
                ' one early.
                b특별단가 = False
                If (kind = 22 Or kind = 19 And oDr.cfgFJUNINP10 = 2) And daeche > 0 Then
                    ' The 본점코드, KBN tier and commission all come from the same record: the
                    ' partner's when the partner rule holds, otherwise the customer's.
                    code = GuraeReadFast(conn, "본점코드", daeche, False, False)
                    kbn = GuraeReadFast(conn, "KBN", daeche, False, False)
                    cm = GuraeReadFast(conn, "COMMISSION", daeche, False, False)
                Else
                    code = GuraeReadFast(conn, "본점코드", cust, False, False)
                    kbn = GuraeReadFast(conn, "KBN", cust, False, False)
                    cm = GuraeReadFast(conn, "COMMISSION", cust, False, False)
                End If

                ' A branch-specified price is looked up only when 본점코드 is 1. Any other value goes
                ' straight to the KBN tier below.
                If code = 1 Then          '2007.12.4'VAN아닐때만
                    If (kind = 22 Or kind = 19 And oDr.cfgFJUNINP10 = 2) And daeche > 0 Then
                        ms = "SELECT ITEMCODE,GUBUNCODE,VIPSEQ,SPECIALCUSTOMERDANGA as DAECHEOLDDANGA FROM BG_ITEMVIPDANGA" & _
                             " WHERE ITEMCODE=" & itemcode & " AND GUBUN=2 AND GUBUNCODE=" & daeche & _
                             " Order By VIPSEQ desc"
                    Else
                        ms = "SELECT ITEMCODE,GUBUNCODE,VIPSEQ,SPECIALCUSTOMERDANGA as DAECHEOLDDANGA FROM BG_ITEMVIPDANGA" & _
                             " WHERE ITEMCODE=" & itemcode & " AND GUBUN=1 AND GUBUNCODE=" & cust & _
                             " Order By VIPSEQ desc"
                    End If
                    da = New OleDbDataAdapter(ms, conn)
                    dt = New DataTable
                    da.Fill(dt)
                    ' AndAlso keeps row 0 from being read when no row came back. A stored price of
                    ' 0 counts as no branch price.
                    If dt.Rows.Count > 0 AndAlso dt.Rows(0)("DAECHEOLDDANGA") <> 0 Then
                        ret_price = dt.Rows(0)("DAECHEOLDDANGA")
                        외ws = "거점지정단가"
                        b특별단가 = True
                    End If
                End If

                ' The early return skips the commission step, so a branch price is charged exactly
                ' as stored.
                If b특별단가 Then Return True

                ' KBN picks the cost column. Values 12 to 25 evaluate the item's EKKHAMSU formula
                ' with kbn as the selector instead, and kbn 12 labels the source as letter J
                ' (Asc("I") + 1). Unlisted values use mmnak.
                Select Case kbn
                    Case 1 : ret_price = ItemReadFast(conn, "JUNWONGA", itemcode, False, False) : 외ws = "JW원가"
                    Case 2 : ret_price = ItemReadFast(conn, "BFWONGA", itemcode, False, False) : 외ws = "BFW원가"
                    Case 3 : ret_price = ItemReadFast(conn, "JISANG", itemcode, False, False) : 외ws = "JSANG원가"
                    Case 4 : ret_price = ItemReadFast(conn, "GUNDAN", itemcode, False, False) : 외ws = "GUND원가"
                    Case 5 : ret_price = ItemReadFast(conn, "BEXPWEGA", itemcode, False, False) : 외ws = "BEXPW원가"
                    Case 6 : ret_price = ItemReadFast(conn, "TAXWONGA", itemcode, False, False) : 외ws = "TAXW원가"
                    Case 7 : ret_price = ItemReadFast(conn, "EXPWEGA", itemcode, False, False) : 외ws = "EXPW원가"
                    Case 8 : ret_price = ItemReadFast(conn, "MMCHOUL", itemcode, False, False) : 외ws = "MMCH원가"
                    Case 9 : ret_price = ItemReadFast(conn, "SIJANGWONGA", itemcode, False, False) : 외ws = "SIJANGW원가"
                    Case 10 : ret_price = ItemReadFast(conn, "MAETRIL_W", itemcode, False, False) : 외ws = "매출원가"
                    Case 11 : ret_price = ItemReadFast(conn, "supwonga", itemcode, False, False) : 외ws = "SUPWW원가"
                    Case 12 To 25
                        Dim 수식 As String = ItemReadFast(conn, "EKKHAMSU", itemcode, False, False)
                        ret_price = MainUt.F출고JS변환값(수식, kbn)
                        외ws = "EKK.FUI수식[" & Chr(Asc("I") + kbn - 12 + 1)
                    Case Else : ret_price = ItemReadFast(conn, "mmnak", itemcode, False, False) : 외ws = "MMNAK원가"
                End Select

                ' The commission is a fraction taken off the tier price. For example, 0.05 on 4000
                ' gives 3800, and 0 leaves the price unchanged.
                If cm <> 0 Then
                    ret_price = ret_price * (1 - cm)
                End If
        End Select

        ' Methods without a case here fall through with ret_price unchanged.
        Return True
    End Function


    ''' <summary>
    ''' Scans this employee's STSALDANGA rows for the item, year by year from the newest, and keeps
    ''' the first nonzero DANGA1. Zero-price rows are read but not accepted. The function always
    ''' returns True.
    ''' </summary>
    Function F사원최종거래단가작성() As Boolean
        Dim conn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        conn = oDr.Conn
        b단가접수 = False     '단가접수 실패

        ' The year range runs from this year back PRICE_YEAR − 1 years. PRICE_YEAR 3 covers this
        ' year and the two before it. The start is never earlier than svSTARTYEAR.
        n올해 = CTOD(mDate).Year                '올해
        If oDr.cfgPRICE_YEAR > 0 Then n시작년도 = n올해 - oDr.cfgPRICE_YEAR + 1 '2009.3
        If n시작년도 < oDr.svSTARTYEAR Then n시작년도 = oDr.svSTARTYEAR
        Dim ms As String

        '::사원최종거래단가
        For Y = n올해 To n시작년도 Step -1
            ' Each pass takes every row from cYY(Y) onward, newest YYMM first. isnull turns
            ' missing amounts into 0 so the comparisons below work.
            ms = "SELECT isnull(DANGA,0) as DANGA,isnull(DANGA1,0) as DANGA1,isnull(DANGA2,0) as DANGA2 FROM STSALDANGA" & _
                 " WHERE YYMM>='" & cYY(Y) & "' AND ITEMCODE=" & itemcode & " AND ORGSALENO=" & mSa & " Order By YYMM desc"
            da = New OleDbDataAdapter(ms, conn)
            dt = New DataTable
            da.Fill(dt)
            For i = 0 To dt.Rows.Count - 1
                Dim dr As DataRow = dt.Rows(i)
                ret_price = dr("DANGA1")

                ' VAT per unit is kept only when FVATREAD is 2 and the quantity is nonzero. DANGA
                ' 1000 with DANGA2 10 gives 100.
                If oDr.cfgFVATREAD = 2 AndAlso dr("DANGA2") <> 0 Then
                    m부가세 = dr("DANGA") / dr("DANGA2")
                Else : m부가세 = 0
                End If

                ' A zero price never ends the scan, so an older row can still supply one.
                If Not is메뉴창띄우기 And ret_price <> 0 Then
                    b단가접수 = True
                    Exit For
                End If
            Next
            ' Leaves the year loop once a price is accepted, so an older year cannot replace the
            ' newest price.
            If b단가접수 Then Exit For
        Next

        Return True
    End Function

    ''' <summary>
    ''' Builds one query for several items at once, so Compute can later filter per item in memory.
    ''' Like the per-year scan, it sets the shared n올해 and n시작년도. It returns Nothing if the query
    ''' fails.
    ''' </summary>
    Function F복수품목용_일반_사원최종거래단가(conn As OleDbConnection, selITEM As Integer(), InWorkKind As Integer, mdate As String, cust As Integer, daeche As Integer) As DataTable
        Dim da As OleDbDataAdapter
        Dim dt As DataTable

        Dim ms As String = ""
        Dim sqlFilter As String
        Dim itemcode_in As String = "" : Dim Stmp As Integer

        ' Turns the item codes into an SQL list. For example, {5,7,9} becomes "5,7,9,", and drLEFT
        ' drops the trailing comma to give "ITEMCODE IN (5,7,9)".
        For Stmp = 0 To selITEM.Length - 1
            itemcode_in &= selITEM(Stmp) & ","
        Next
        itemcode_in = "ITEMCODE IN (" & util.drLEFT(itemcode_in, itemcode_in.Length() - 1) & ")"

        n올해 = CTOD(mdate).Year                '올해
        If oDr.cfgPRICE_YEAR > 0 Then n시작년도 = n올해 - oDr.cfgPRICE_YEAR + 1
        If n시작년도 < oDr.svSTARTYEAR Then n시작년도 = oDr.svSTARTYEAR

        sqlFilter = ""
        ' The filter choices match those in F일반최종거래단가작성: the item list alone, customer plus
        ' partner, partner only, or the customer as both customer and order code.
        If oDr.cfgFJUNINP16 > 1 And (oDr.cfgFJUNINP16A = 1 Or oDr.cfgFJUNINP16A = 3 Or oDr.cfgFWORK = 38) Then  '2014-07-03
            sqlFilter = itemcode_in
        ElseIf InWorkKind = 26 And oDr.cfgPRIC_MT_JI = 7 Then '2009.7.8 주문코드별로 단가산정
            sqlFilter = itemcode_in & " AND CUSTOMER=" & cust & " AND DAECHEOLD=" & daeche
        ElseIf InWorkKind = 22 Or InWorkKind = 23 Or InWorkKind = 26 Or (InWorkKind = 19 And oDr.cfgFJUNINP10 = 2) Then
            sqlFilter = itemcode_in & " AND DAECHEOLD=" & daeche & " AND CUSTOMER=" & daeche
        Else
            sqlFilter = itemcode_in & " AND CUSTOMER=" & cust & " AND ORDERCODE=" & cust
        End If

        ms = "select CUSTOMER,ITEMCOD as itemcode,ISITEM,DAYGUBUN as yymm from stlae WHERE "

        ' util.UNION_ALL_전표 receives the year range and the base select of stlae. Its result
        ' becomes the start of the derived table ml.
        ms = util.UNION_ALL_전표(n올해, n시작년도, ms, -1)
        ms = "select CUSTOMER,ITEMCODE,ISITEM,ORGSALENO,YYMM" & _
                  ",DANGA,DANGA1,DANGA2 from (" & ms
        ' reffi rows are added with ISITEM fixed at 6. The outer filter keeps only rows with YYMM
        ' at or before the bound date.
        ms = ms & "union all" & _
                   " select ISSUINGCUSTOMER as CUSTOMER,ITEMCODE,6 as ISITEM,ORGSALENO,YYMM" & _
                         ",DANGA,DANGA1,DANGA2 from reffi where " & sqlFilter & ")as ml" & _
                   " WHERE YYMM <= ?"

        Try
            da = New OleDbDataAdapter(ms, conn)
            ' OleDb binds ? placeholders by position, so the parameter name is only a label. A
            ' Nothing date is sent as an empty string.
            da.SelectCommand.Parameters.AddWithValue("@YYMM", If(mdate, ""))
            dt = New DataTable

            da.Fill(dt)

        Catch ex As Exception
            ' Returning Nothing makes Compute fall back to the per-year database scan when the
            ' caller stores this result.
            Return Nothing
        End Try

        ' The sort is set on DefaultView. The in-memory overload later adds a RowFilter to the
        ' same view and walks rows in descending ISITEM order, so the highest slip type is tried
        ' first.
        dt.DefaultView.Sort = "ISITEM desc"
        Return dt
    End Function


    ''' <summary>
    ''' In-memory version of the last-price search. It applies the same acceptance rules and
    ''' fallback as the per-year version, but does not reset b단가접수 and does not loop over years.
    ''' </summary>
    Function F일반최종거래단가작성(dt복수품목용_일반_사원최종거래단가 As DataTable) As Boolean
        Dim conn As OleDbConnection
        conn = oDr.Conn
        Dim n구분 As Integer
        Dim b적용 As Boolean

        Dim dt As DataTable = dt복수품목용_일반_사원최종거래단가
        ' The filter is set on the shared table's view. It replaces any earlier item's filter and
        ' stays in place after the method returns.
        dt.DefaultView.RowFilter = "itemcode=" & itemcode

        For i = 0 To dt.DefaultView.Count - 1
            Dim dr As DataRowView = dt.DefaultView(i)
            ' n구분 is DANGA cut to an Integer. Below it is compared with 0 and 2 to choose how the
            ' unit price is derived.
            n전표구분 = dr("ISITEM")
            If n전표구분 = 22 Or n전표구분 = 23 Then        '반품건에 대하여
                n구분 = CInt(NullToNum(dr("DANGA")))
            Else
                n구분 = CInt(NullToNum(dr("DANGA")))
            End If

            ' The rules only ever set b적용 to True. Any one matching pair of the current kind and
            ' the row's ISITEM accepts the row.
            b적용 = False
            If kind = 19 And n전표구분 = 19 And oDr.cfgFJUNINP10 = 2 Then b적용 = True           '2017-09-12

            '2. 식당출고(17:고객식당출고 | 18:사내식당출고)
            If util.ASCAN(New Integer() {17, 18}, kind) > -1 And util.ASCAN(New Integer() {17, 18}, n전표구분) > -1 And oDr.cfgPRIC_MT_JI = 7 Then b적용 = True
            If util.ASCAN(New Integer() {26}, kind) > -1 And util.ASCAN(New Integer() {26}, n전표구분) > -1 And oDr.cfgPRIC_MT_JI = 7 Then b적용 = True
            If util.ASCAN(New Integer() {17, 18, 19}, kind) > -1 And util.ASCAN(New Integer() {17, 18, 19}, n전표구분) > -1 And oDr.cfgFJUNINP10 <= 1 Then b적용 = True
            '2009.7.8

            '3. 매출계산서/회의증,매입반품,업체출고,지사출고,출고취소,업체이고
            If oDr.cfgFWORK = 38 AndAlso util.ASCAN(New Integer() {2, 4, 13}, kind) > -1 Then
                b적용 = True
            ElseIf util.ASCAN(New Integer() {2, 4, 13, 15, 16, 23, 13}, kind) > -1 And _
                   util.ASCAN(New Integer() {2, 4, 13, 15, 16, 23, 13}, n전표구분) > -1 Then    '4. 알루미늄/통합출고, 13 추가 2005.04
                b적용 = True
            ElseIf oDr.cfg숫자("단가처리법", 8, "") = 1 Then
                If util.ASCAN(New Integer() {10, 27}, kind) > -1 And
                    util.ASCAN(New Integer() {2, 4, 13, 15, 16, 23, 13}, n전표구분) > -1 Then b적용 = True
            End If
            '6. 출고(단품출고(1),영업소출하(3),대리점출고(22),식당출고(14),통합출고(21)
            If util.ASCAN(New Integer() {1, 3, 22, 14, 21}, kind) > -1 And _
               util.ASCAN(New Integer() {1, 3, 22, 14, 21}, n전표구분) > -1 Then b적용 = True

            If b적용 Then        '('출고취소인 경우 전표에 (-)로 처리되어 있으므로 (단가+부가세)/수량)
                ' When n구분 is 2, or FJUN_GUM is 4 and n구분 is 0, the amount columns are added and
                ' divided by the quantity. For example, DANGA 1000 + DANGA1 100 over DANGA2 10
                ' gives 110 per unit with no VAT. Otherwise DANGA1 is the unit price.
                If ((oDr.cfgFJUN_GUM = 4 And n구분 = 0) Or n구분 = 2) AndAlso dr("DANGA2") <> 0 Then   '외부 & Vat없음->단가자리에 금액 온다, '0-출고,1:금액,2:부가세별도
                    ret_price = (dr("DANGA") + dr("DANGA1")) / dr("DANGA2")
                    m부가세 = 0
                Else
                    ret_price = dr("DANGA1")

                    If oDr.cfgFVATREAD = 2 AndAlso dr("DANGA2") <> 0 Then
                        m부가세 = dr("DANGA") / dr("DANGA2")
                    Else : m부가세 = 0
                    End If
                End If
                ' Only a nonzero price ends the loop. A zero-price row is still written to
                ' ret_price, and a later accepted row can replace it.
                If ret_price <> 0 Then b단가접수 = True : Exit For
            End If
        Next

        '----------------------------------------------------------
        '최종거래단가 없으면 거래처별특별단가 적용
        '----------------------------------------------------------
        If ret_price = 0 And (cust > 0 Or daeche > 0) Then
            ' The fallback runs only when no price was found, a customer or partner exists, and
            ' FCODE_SUB is 2. The partner rule decides whose 본점 settings are read.
            Select Case oDr.cfgFCODE_SUB
                Case 2
                    Dim m As Integer, bs As Integer, SALE As Decimal

                    If (kind = 22 Or kind = 19 And oDr.cfgFJUNINP10 = 2) And daeche > 0 Then
                        m = GuraeReadFast(conn, "본점코드", daeche, False, False)
                        bs = GuraeReadFast(conn, "본점단가", daeche, False, False)
                        SALE = GuraeReadFast(conn, "본점매입마진율", daeche, False, False)
                    Else
                        m = GuraeReadFast(conn, "본점코드", cust, False, False)
                        bs = GuraeReadFast(conn, "본점단가", cust, False, False)
                        SALE = GuraeReadFast(conn, "본점매입마진율", cust, False, False)
                    End If

                    ' The partner's 본점단가 picks the item column. Unlisted values read
                    ' SPECIALCUSTOMERDANGA.
                    Select Case bs
                        Case 1 : ret_price = ItemReadFast(conn, "MMNAK", itemcode, False, False)
                        Case 2 : ret_price = ItemReadFast(conn, "MMCHOUL", itemcode, False, False)
                        Case 3 : ret_price = ItemReadFast(conn, "JUNWONGA", itemcode, False, False)
                        Case 4 : ret_price = ItemReadFast(conn, "BFWONGA", itemcode, False, False)
                        Case 5 : ret_price = ItemReadFast(conn, "EXPWEGA", itemcode, False, False)
                        Case 6 : ret_price = ItemReadFast(conn, "SUPWONGA", itemcode, False, False)
                        Case 7 : ret_price = ItemReadFast(conn, "MAETRIL_W", itemcode, False, False)
                        Case 8 : ret_price = ItemReadFast(conn, "MAETANGA", itemcode, False, False)
                        Case 9 : ret_price = ItemReadFast(conn, "SALEDN", itemcode, False, False)
                        Case 10 : ret_price = ItemReadFast(conn, "RETAILDN", itemcode, False, False)
                        Case 11 : ret_price = ItemReadFast(conn, "EXPMONEY", itemcode, False, False)
                        Case Else : ret_price = ItemReadFast(conn, "SPECIALCUSTOMERDANGA", itemcode, False, False)
                    End Select
            End Select
        End If
        Return True
    End Function

    ''' <summary>
    ''' Queries the history one year at a time, newest first, and stops at the first accepted
    ''' nonzero price. b단가접수 is cleared first so that a previous item's success cannot stop the
    ''' scan.
    ''' </summary>
    Function F일반최종거래단가작성() As Boolean
        Dim conn As OleDbConnection = oDr.Conn
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        b단가접수 = False     '단가접수 실패

        n올해 = CTOD(mDate).Year                '올해
        If oDr.cfgPRICE_YEAR > 0 Then n시작년도 = n올해 - oDr.cfgPRICE_YEAR + 1 '2009.3
        If n시작년도 < oDr.svSTARTYEAR Then n시작년도 = oDr.svSTARTYEAR
        Dim ms As String
        Dim sqlFilter As String
        Dim mgt As String = Nothing
        Dim n구분 As Integer
        Dim b적용 As Boolean

        '::최종거래단가(출고의 경우 대리점거래처코드에 관계없이 본사거래처로)
        If oDr.cfgFJUNINP16 > 1 And (oDr.cfgFJUNINP16A = 1 Or oDr.cfgFJUNINP16A = 3 Or oDr.cfgFWORK = 38) Then  '2014-07-03, 2017-05-12
            sqlFilter = "ITEMCOD=" & itemcode       '2013-01-24
        Else
            If kind = 26 And oDr.cfgPRIC_MT_JI = 7 Then   '2009.7.8 주문코드별로 단가산정
                sqlFilter = "ITEMCOD=" & itemcode & " AND CUSTOMER=" & cust & " AND DAECHEOLD=" & daeche
            ElseIf kind = 22 Or kind = 23 Or kind = 26 Or (kind = 19 And oDr.cfgFJUNINP10 = 2) Then
                sqlFilter = "ITEMCOD=" & itemcode & " AND DAECHEOLD=" & daeche & " AND CUSTOMER=" & daeche
            Else
                sqlFilter = "ITEMCOD=" & itemcode & " AND CUSTOMER=" & cust & " AND ORDERCODE=" & cust
            End If

            ' Mode 2 rewrites the filter through util.STRT and adds a KAMSUINP placeholder. mgt is
            ' non-Nothing only here, so the KAMSUINP parameter is added only in this case. It is
            ' added before the YYMM parameter, matching the order of the placeholders.
            If oDr.cfgFJUNINP16A = 2 Then
                mgt = ItemReadFast(conn, "KAMSUINP", itemcode, False, False)
                If mgt Is Nothing Then mgt = ""
                sqlFilter = util.STRT(sqlFilter, "due_equal(itemcode," & itemcode & ",'", "")
                sqlFilter &= "') and KAMSUINP=?"
            End If
        End If

        ' Rows from newer years win, because the loop leaves as soon as a price is accepted.
        For Y = n올해 To n시작년도 Step -1
            '-----------------------------------------------------------------------------------'
            '1) 출고 전표에서 단가 검색
            '   - union all 시 각 쿼리의 순서에 신경 써야 한다(2건 이상이면 수량을 취하므로)
            '-----------------------------------------------------------------------------------'
            ms = "select ISITEM,DAYGUBUN as yymm,DANGA,DANGA1,DANGA2 from stlae WHERE " & _
                 "YYMM ='" & cYY(Y) & "' AND " & sqlFilter & " UNION ALL" & _
                 " select 6 as ISITEM,YYMM,DANGA,DANGA1,DANGA2 from reffi where " & _
                  sqlFilter & _
                 " AND YYMM <= ?"

            da = New OleDbDataAdapter(ms, conn)
            If mgt IsNot Nothing Then da.SelectCommand.Parameters.AddWithValue("@KAMSUINP", mgt)
            If mgt IsNot Nothing Then da.SelectCommand.Parameters.AddWithValue("@KAMSUINP2", mgt)
            da.SelectCommand.Parameters.AddWithValue("@YYMM", If(mDate, ""))
            dt = New DataTable
            ' A failed query shows the message and leaves an empty table, so that year yields no
            ' price and the scan moves on to the next year.
            Try
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            '------------------------------------------------------------------------------------
            For i = 0 To dt.Rows.Count - 1
                Dim dr As DataRow = dt.Rows(i)
                ' These acceptance rules are the same as in the in-memory overload. Any change
                ' must be made in both places to keep them in step.
                n전표구분 = dr("ISITEM")
                If n전표구분 = 22 Or n전표구분 = 23 Then        '반품건에 대하여
                    n구분 = CInt(NullToNum(dr("DANGA")))
                Else
                    n구분 = CInt(NullToNum(dr("DANGA")))
                End If

                b적용 = False
                If kind = 19 And n전표구분 = 19 And oDr.cfgFJUNINP10 = 2 Then b적용 = True           '2017-09-12

                '2. 식당출고(17:고객식당출고 | 18:사내식당출고)
                If util.ASCAN(New Integer() {17, 18}, kind) > -1 And util.ASCAN(New Integer() {17, 18}, n전표구분) > -1 And oDr.cfgPRIC_MT_JI = 7 Then b적용 = True
                If util.ASCAN(New Integer() {26}, kind) > -1 And util.ASCAN(New Integer() {26}, n전표구분) > -1 And oDr.cfgPRIC_MT_JI = 7 Then b적용 = True
                If util.ASCAN(New Integer() {17, 18, 19}, kind) > -1 And util.ASCAN(New Integer() {17, 18, 19}, n전표구분) > -1 And oDr.cfgFJUNINP10 <= 1 Then b적용 = True
                '2009.7.8

                '3. 매출계산서/회의증,매입반품,업체출고,지사출고,출고취소,업체이고
                If oDr.cfgFWORK = 38 AndAlso util.ASCAN(New Integer() {2, 4, 13}, kind) > -1 Then
                    b적용 = True
                ElseIf util.ASCAN(New Integer() {2, 4, 13, 15, 16, 23, 13}, kind) > -1 And _
                       util.ASCAN(New Integer() {2, 4, 13, 15, 16, 23, 13}, n전표구분) > -1 Then    '4. 알루미늄/통합출고, 13 추가 2005.04
                    b적용 = True
                ElseIf oDr.cfg숫자("단가처리법", 8, "") = 1 Then
                    If util.ASCAN(New Integer() {10, 27}, kind) > -1 And
                        util.ASCAN(New Integer() {2, 4, 13, 15, 16, 23, 13}, n전표구분) > -1 Then b적용 = True
                End If
                '6. 출고(단품출고,영업소출하,대리점출고,식당출고,통합출고)
                If util.ASCAN(New Integer() {1, 3, 22, 14, 21}, kind) > -1 And _
                   util.ASCAN(New Integer() {1, 3, 22, 14, 21}, n전표구분) > -1 Then b적용 = True

                If b적용 Then        '('출고취소인 경우 전표에 (-)로 처리되어 있으므로 (단가+부가세)/수량)
                    ' Same unit-price derivation as in the in-memory overload. For example, DANGA
                    ' 1000 + DANGA1 100 with quantity 10 gives 110, and VAT is cleared.
                    If ((oDr.cfgFJUN_GUM = 4 And n구분 = 0) Or n구분 = 2) AndAlso dr("DANGA2") <> 0 Then   '외부 & Vat없음->단가자리에 금액 온다, '0-출고,1:금액,2:부가세별도
                        ret_price = (dr("DANGA") + dr("DANGA1")) / dr("DANGA2")
                        m부가세 = 0
                    Else
                        ret_price = dr("DANGA1")

                        If oDr.cfgFVATREAD = 2 AndAlso dr("DANGA2") <> 0 Then
                            m부가세 = dr("DANGA") / dr("DANGA2")
                        Else : m부가세 = 0
                        End If
                    End If
                    If ret_price <> 0 Then b단가접수 = True : Exit For
                End If
            Next
            ' Stops the year scan once a price is accepted. Otherwise the next older year is
            ' queried.
            If b단가접수 Then Exit For
        Next

        '----------------------------------------------------------
        '최종거래단가 없으면 거래처별특별단가 적용
        '----------------------------------------------------------
        If ret_price = 0 And (cust > 0 Or daeche > 0) Then
            ' The same 본점 fallback as in the in-memory overload. It applies only when FCODE_SUB is
            ' 2 and the history left a zero price.
            Select Case oDr.cfgFCODE_SUB
                Case 2
                    Dim m As Integer, bs As Integer, SALE As Decimal

                    If (kind = 22 Or kind = 19 And oDr.cfgFJUNINP10 = 2) And daeche > 0 Then
                        m = GuraeReadFast(conn, "본점코드", daeche, False, False)
                        bs = GuraeReadFast(conn, "본점단가", daeche, False, False)
                        SALE = GuraeReadFast(conn, "본점매입마진율", daeche, False, False)
                    Else
                        m = GuraeReadFast(conn, "본점코드", cust, False, False)
                        bs = GuraeReadFast(conn, "본점단가", cust, False, False)
                        SALE = GuraeReadFast(conn, "본점매입마진율", cust, False, False)
                    End If

                    Select Case bs
                        Case 1 : ret_price = ItemReadFast(conn, "MMNAK", itemcode, False, False)
                        Case 2 : ret_price = ItemReadFast(conn, "MMCHOUL", itemcode, False, False)
                        Case 3 : ret_price = ItemReadFast(conn, "JUNWONGA", itemcode, False, False)
                        Case 4 : ret_price = ItemReadFast(conn, "BFWONGA", itemcode, False, False)
                        Case 5 : ret_price = ItemReadFast(conn, "EXPWEGA", itemcode, False, False)
                        Case 6 : ret_price = ItemReadFast(conn, "SUPWONGA", itemcode, False, False)
                        Case 7 : ret_price = ItemReadFast(conn, "MAETRIL_W", itemcode, False, False)
                        Case 8 : ret_price = ItemReadFast(conn, "MAETANGA", itemcode, False, False)
                        Case 9 : ret_price = ItemReadFast(conn, "SALEDN", itemcode, False, False)
                        Case 10 : ret_price = ItemReadFast(conn, "RETAILDN", itemcode, False, False)
                        Case 11 : ret_price = ItemReadFast(conn, "EXPMONEY", itemcode, False, False)
                        Case Else : ret_price = ItemReadFast(conn, "SPECIALCUSTOMERDANGA", itemcode, False, False)
                    End Select
            End Select
        End If
        Return True
    End Function

    ''' <summary>
    ''' Used only by method 9. It finds the item's BG_ITEM row through its 코드. A missing row or a
    ''' nonzero 마감상태 gives 0, so method 9 then charges the full 주매입.
    ''' </summary>
    Function HAL_PR(ByVal itemcode As Integer) As Decimal
        Dim conn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        conn = oDr.Conn

        Dim mss As String
        mss = "SELECT 마감상태,마감할인율 FROM BG_ITEM WHERE 코드=" & ItemReadFast(conn, "코드", itemcode, False, False)
        da = New OleDbDataAdapter(mss, conn)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            ' NullToNum turns a Null status into 0, which takes the discount branch.
            If NullToNum(dt.Rows(0)("마감상태")) = 0 Then
                Return NullToNum(dt.Rows(0)("마감할인율"))
            End If
        End If
        Return 0
    End Function

End Class
