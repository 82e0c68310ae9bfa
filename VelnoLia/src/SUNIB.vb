Option Strict Off
Option Explicit On
Module SUNIB
    ''' <summary>
    ''' Values pJEGO units of item pITEMCODE at pDATE and returns the amount with the sign of pJEGO.
    ''' It returns 0 when stock is zero, when the item is not in dv기초품목, or when stock is negative
    ''' and svMINUSGUM is 0. A pWORK of "2" reads the 기초 tables and any other value reads the 기말
    ''' tables. svFJEGOGUM picks the pricing: 4 uses a fixed item price, 0 or 2 one purchase price,
    ''' 3 an average of prices, and any other value layers voucher rows first-in-first-out.
    ''' </summary>
    Public Function SUNIBF(ByVal oSUNIB As CSUNIB, ByVal pITEMCODE As Integer, ByVal pDATE As String, ByVal pJEGO As Decimal, ByVal pWORK As String) As Decimal
        Dim ITEMCODE As Integer
        Dim 기초단가 As Decimal
        Dim idx_ITEMCODE As Integer
        Dim KijoDV, 전표 As DataView
        Dim D As String
        Dim r, k As Integer
        Dim MADAN, MADANTEM As String
        Dim GUBUN, MAEIB_CUST As Integer
        Dim 파라미터 As Integer
        Dim 찾음 As Boolean

        Dim xGUM, TGUM, SJEGO, GJEGO, TJEGO, MAEIBDAN, MAEIBDANTEM, GI, VATT, MYEONSU, SMAEIB, 품목단가 As Decimal
        Dim OUTPRICE, OUTVAT As Decimal

        파라미터 = 0

        SUNIBF = 0
        If pJEGO = 0 Then Exit Function
        D = pDATE

        ' Find only works if dv기초품목 is sorted on the item key. The 단가 read here is the last
        ' fallback price when neither a voucher nor 입고단가 supplies one.
        idx_ITEMCODE = oSUNIB.dv기초품목.Find(pITEMCODE)
        If idx_ITEMCODE > -1 Then
            ITEMCODE = oSUNIB.dv기초품목(idx_ITEMCODE)("단가")
            기초단가 = oSUNIB.dv기초품목(idx_ITEMCODE)("단가")      '(기초단가를 먼저 기준으로 한다...
            If svFJEGOGUM = 4 Then
                OUTPRICE = oSUNIB.dv기초품목(idx_ITEMCODE)("OUTPRICE")
                OUTVAT = oSUNIB.dv기초품목(idx_ITEMCODE)("OUTVAT")
            End If
        Else
            Exit Function
        End If


        ' When the value read into ITEMCODE is 99, the item is priced at 기초단가 times quantity only
        ' under svFGANEE 3. Otherwise it is worth 0.
        If ITEMCODE = 99 Then
            If svFGANEE = 3 Then          '매출단가 기준을 선택했으면
                SUNIBF = 기초단가 * pJEGO
            Else
                SUNIBF = 0
            End If
            Exit Function
        End If


        Dim MJ As Integer
        ' Negative stock is valued as a positive quantity and MJ restores the sign at the end, so
        ' -5 units at 200 return -1000.
        If pJEGO < 0 Then
            If svMINUSGUM = 0 Then
                SUNIBF = 0 : Exit Function
            Else
                MJ = -1 : pJEGO = pJEGO * -1
            End If
        ElseIf pJEGO > 0 Then
            MJ = 1
        End If

        ' Mode 4 skips the voucher scan. cfgFIG_OUTAB 1 or 2 uses the OUTPRICE or OUTVAT read
        ' above, and any other value uses 기초단가.
        If svFJEGOGUM = 4 Then
            Select Case cfgFIG_OUTAB
                Case 1      '출고단가
                    GJEGO = OUTPRICE * pJEGO
                Case 2      '출고단가V
                    GJEGO = OUTVAT * pJEGO
                Case Else   '입고단가
                    GJEGO = 기초단가 * pJEGO
            End Select
            SUNIBF = GJEGO * MJ
            Exit Function
        End If

        ' SMAEIB counts down the quantity still unmatched against voucher rows. MYEONSU and
        ' MAEIBDANTEM count and sum the prices met, for mode 3.
        SMAEIB = pJEGO

        If pWORK = 2 Then
            idx_ITEMCODE = oSUNIB.dv기초품목.Find(pITEMCODE)
            If idx_ITEMCODE > -1 Then
                품목단가 = NullToNum(oSUNIB.dv기초품목(idx_ITEMCODE)("입고단가"))
            End If

            전표 = oSUNIB.dt기초전표.DefaultView
            전표.RowFilter = "품목코드 = " & pITEMCODE & " and 일자=" & pDATE & ""
            KijoDV = oSUNIB.dt기초전표.DefaultView

        Else
            idx_ITEMCODE = oSUNIB.dv기말품목.Find(pITEMCODE)
            If idx_ITEMCODE > -1 Then
                품목단가 = NullToNum(oSUNIB.dv기말품목(idx_ITEMCODE)("입고단가"))
            End If

            전표 = oSUNIB.dt기말전표.DefaultView
            전표.RowFilter = "품목코드 = " & pITEMCODE & " and 일자=" & pDATE & ""
            KijoDV = oSUNIB.dt기말전표.DefaultView
        End If

        ' With no sort set, rows come in table order, and that order decides which purchase price
        ' is met first.
        For r = 0 To KijoDV.Count - 1
            MADANTEM = KijoDV(r)("담당")
            GUBUN = KijoDV(r)("구분")
            MAEIB_CUST = KijoDV(r)("거래처")
            GI = KijoDV(r)("수량")
            VATT = KijoDV(r)("부가세")
            ' Only incoming movements qualify: codes 1, 3, 19 or 22 with a negative quantity, or
            ' 2, 4, 10, 15, 16, 20, 23 or 27 with a positive one. All other rows are skipped.
            If (util.ASCAN(New Integer() {1, 3, 19, 22}, GUBUN) > -1 And GI < 0) Or (util.ASCAN(New Integer() {2, 4, 15, 16, 20, 23, 27}, GUBUN) > -1 And GI > 0) Or (util.ASCAN(New Integer() {10, 27}, GUBUN) > -1 And GI > 0) Then
                ' Negative quantities of the first group are made positive, so TGUM is always the
                ' quantity taken in.
                If util.ASCAN(New Integer() {1, 3, 19, 22}, GUBUN) > -1 And GI < 0 Then
                    TGUM = util.ABS(GI)
                Else
                    TGUM = GI
                End If
                MADAN = MADANTEM
                ' pubMAEIB_CUST is shared module state. It keeps the customer of the last
                ' qualifying row with code 2 or 4.
                If GUBUN = 2 Or GUBUN = 4 Then pubMAEIB_CUST = MAEIB_CUST
                ' In modes 0 and 2, the first purchase-code row with a positive 부가세 fixes the unit
                ' price and ends the scan.
                If util.ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, GUBUN) > -1 And (svFJEGOGUM = 0 Or svFJEGOGUM = 2) And VATT > 0 Then    '부가세가 있으면 별도의 계산 방식이 된다
                    MAEIBDAN = VATT
                    Exit For
                ElseIf util.ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, GUBUN) > -1 And svFJEGOGUM = 3 And VATT > 0 Then    '부가세가 있으면 별도의 계산 방식이 된다
                    MAEIBDANTEM += VATT
                    SMAEIB -= TGUM
                    MYEONSU += 1
                    If SMAEIB <= 0 Then Exit For
                Else
                    MYEONSU += 1
                    SMAEIB -= TGUM       '매입수량에서 매입수량  먼저 빠져 나가야 한다
                    ' 파라미터 is 0 here, so the forward search runs only when svBANIB_SUN is 0. A
                    ' non-purchase row then borrows the 부가세 of the next purchase row with a
                    ' positive quantity at or after r, or 품목단가 if none follows.
                    If util.ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, GUBUN) = -1 And (svBANIB_SUN = 0 Or 파라미터 = 1) Then
                        찾음 = False
                        For k = r To KijoDV.Count - 1
                            GUBUN = KijoDV(k)("구분")
                            GI = KijoDV(k)("수량")
                            VATT = KijoDV(k)("부가세")
                            If util.ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, GUBUN) > -1 And GI > 0 Then
                                찾음 = True
                                MAEIBDAN = VATT
                                Exit For
                            End If
                            If Not 찾음 Then MAEIBDAN = 품목단가
                        Next
                    Else
                        MAEIBDAN = VATT
                    End If
                    MAEIBDANTEM += MAEIBDAN
                    ' Example of the layering: pJEGO is 10, with rows of 4 at 100 and then 8 at
                    ' 120. The first row leaves SMAEIB at 6 and GJEGO at 400. The second drops
                    ' SMAEIB to -2, so only the remaining 6 units take 120, giving 400 + 720 =
                    ' 1120.
                    If SMAEIB <= 0 Then                 '이제 매입수량이 0보다 작으면 맞는 구역 찾은 것이다
                        TJEGO = pJEGO - SJEGO
                        SJEGO = pJEGO
                        GJEGO += TJEGO * MAEIBDAN
                        Exit For
                    End If
                    SJEGO += TGUM
                    GJEGO += MAEIBDAN * TGUM
                End If
            End If
        Next

        '수량계산을 끝냈다  MAEIBDAN 정리한다
        Select Case svFJEGOGUM
            Case 0, 2
                ' If no voucher gave a price, 품목단가 is used, and 기초단가 if 품목단가 is also 0.
                If MAEIBDAN = 0 Then
                    xGUM = 품목단가
                    If xGUM = 0 Then xGUM = 기초단가
                    GJEGO = xGUM * pJEGO
                Else
                    GJEGO = MAEIBDAN * pJEGO
                End If
            Case 3
                ' Example of averaging: prices 100 and 120 on rows of 4 units each, against pJEGO
                ' 10, leave SMAEIB at 2. 품목단가 110 is then added as a third price, so
                ' (100+120+110)/3 = 110, giving 1100.
                If MYEONSU = 0 Or MAEIBDANTEM = 0 Then
                    MAEIBDANTEM = 품목단가
                    GJEGO = MAEIBDANTEM * pJEGO
                Else
                    If SMAEIB > 0 Then
                        MAEIBDANTEM += 품목단가
                        MYEONSU += 1
                    End If
                    GJEGO = (MAEIBDANTEM / MYEONSU) * pJEGO
                End If
            Case Else
                ' Any quantity not covered by voucher rows takes 품목단가. If rows cover only 4 of 10
                ' units, the other 6 are priced this way.
                If SJEGO < pJEGO Then
                    TJEGO = pJEGO - SJEGO
                    MAEIBDAN = 품목단가
                    GJEGO += MAEIBDAN * TJEGO
                End If
        End Select
        Return GJEGO * MJ

    End Function

    ''' <summary>
    ''' Values each row's opening and closing stock for MDAY1 to MDAY2 and adds them into GIARR,
    ''' with opening in column 1 and closing in column 2, bucketed by 기준. nBarCo goes up by one five
    ''' times as the stages finish. GIARR needs at least six rows and three columns.
    ''' </summary>
    Public Sub HABGE_SUNIB(ByVal ParamConn As OleDb.OleDbConnection, ByVal MDAY1 As String, ByVal MDAY2 As String, ByRef GIARR(,) As Decimal, ByRef nBarCo As Decimal, Optional ByVal is적용안함용 As Boolean = False)
        'is적용안함용 은 나중에 넣은 것이다. 즉 정기적으로 계산된 것을 전체에서 합계나면 거기다가 합해줘야 하는데 그 때 필요할 것이다.
        Dim k, j, F As Integer
        Dim SELECT_TEXT, Y1, N1, GANGJO As String
        Dim 이월분1 As System.Data.OleDb.OleDbDataAdapter
        Dim T1, T3 As System.Data.DataTable
        Dim GRID As FarPoint.Win.Spread.FpSpread
        Dim GRIDV As FarPoint.Win.Spread.SheetView
        Dim fp As fp유틸
        Dim oSunib As CSUNIB
        Dim 전, 전36, 이, d, GI, GGI As Decimal
        Dim uniQ1, JiGArr() As Integer
        Dim JISUYANG, rowcnt, MM As Integer
        Dim JEGOCOM As MAKE_JEGOCOM
        Dim TOTAL, 적용전, GANJEON, 적용, 재39, 재40 As Decimal
        Dim 기준, MADAN As Integer

        '기초수불정리 및 추가
        oSunib = New CSUNIB(ParamConn, MDAY1, MDAY2)
        ' JiGArr collects the positive customer codes in OUTARR(1 to xxJIEA). When it stays empty,
        ' the closed-customer step below is skipped.
        JiGArr = New Integer(-1) {}
        JISUYANG = 3
        For k = 1 To xxJIEA
            If OUTARR(k) > 0 Then util.AADD(JiGArr, OUTARR(k))
        Next
        MM = CTOD(YEAR4(MDAY1)).Month

        ' This sheet is built off screen as a working table. fp.pos finds columns by name from the
        ' layout in ItemUT.jegocom배열.
        GRID = New FarPoint.Win.Spread.FpSpread
        GRIDV = New FarPoint.Win.Spread.SheetView
        GRID.Sheets.Add(GRIDV)
        fp = New fp유틸(GRID)
        fp.spFIELD = New String(-1, -1) {}
        fp.spEXTEND = ItemUT.jegocom배열
        fp.fp정의(False, True)

        ' The table name ends with the first two characters of MDAY1, so a different table is read
        ' for each of those values.
        SELECT_TEXT = "Select * from 수불기초합" & util.drLEFT(MDAY1, 2) & ""
        이월분1 = New OleDb.OleDbDataAdapter(SELECT_TEXT, ParamConn)
        T3 = New DataTable
        이월분1.Fill(T3)

        '집계처리한다.
        With GRIDV
            nBarCo += 1
            ' The sheet gets one row per table row, and only 입고단가, 이월_수량 and 입고_금액 are copied
            ' here.
            .RowCount = T3.Rows.Count
            For rowcnt = 0 To T3.Rows.Count - 1
                Dim r As DataRow : r = T3.Rows(rowcnt)

                이 = NullToNum(r("입고_금액"))
                GRIDV.Cells(rowcnt, fp.pos("입고단가", True, True)).Value = r("입고단가")
                GRIDV.Cells(rowcnt, fp.pos("이월_수량", True, True)).Value = r("이월_수량")
                GRIDV.Cells(rowcnt, fp.pos("입고_금액", True, True)).Value = 이
                적용 += 이
                r = Nothing
            Next
        End With



        Y1 = util.drLEFT(MDAY1, 2)
        '마감된 거래처건은 또 다른 테이블에서 하나씩 가져와야 한다.
        If JiGArr.Length > 0 Then

            GANGJO = ""
            For uniQ1 = 0 To JiGArr.Length - 1
                GANGJO = GANGJO & JiGArr(uniQ1) & ","
            Next
            ' Dropping the last character removes the trailing comma, so codes 3 and 7 give "3,7"
            ' for the IN list.
            GANGJO = util.drLEFT(GANGJO, GANGJO.Length - 1)

            SELECT_TEXT = "select * from JIGO where 전표번호 =0 and MONTH(일자) = " & Y1 & " " & _
                    "and 거래처 IN (" & GANGJO & ")"
            이월분1 = New OleDb.OleDbDataAdapter(SELECT_TEXT, ParamConn)
            T1 = New DataTable
            이월분1.Fill(T1)
            ' Sorting on 거래처 lets Find return the first matching row. The inner loop then reads
            ' that customer's block until the code changes.
            T1.DefaultView.Sort = "거래처"


            ' Each row's 이월_금액 gets the 금액 of all matching JIGO rows added to it. Rows with no
            ' match keep their value.
            For uniQ1 = 0 To GRIDV.RowCount - 1
                F = GRIDV.Cells(uniQ1, fp.pos("거래처", True, True)).Value
                이 = GRIDV.Cells(uniQ1, fp.pos("이월_금액", True, True)).Value

                With T1.DefaultView
                    j = .Find(F)
                    If j > -1 Then
                        For k = j To .Count - 1
                            If Not .Item(k)("거래처") = F Then Exit For
                            이 = 이 + NullToNum(.Item(k)("금액"))
                        Next
                    End If
                End With

                GRIDV.Cells(uniQ1, fp.pos("이월_금액", True, True)).Value = 이
                GANJEON += 이
            Next

        End If

        nBarCo += 1
        JEGOCOM = New MAKE_JEGOCOM
        JEGOCOM.f = fp
        JEGOCOM.JiWork = JISUYANG
        JEGOCOM.JIGARR = JiGArr
        JEGOCOM.MDAY1 = MDAY1
        JEGOCOM.MDAY2 = MDAY2
        JEGOCOM.ParamConn = ParamConn
        N1 = util.drLEFT(MDAY1, 2) & "월"

        '각각의 테이블에서 데이타에 대해서 집계를 합니다.
        Dim YY, yy2, nYY As Integer '시작년도 구하기
        Dim JEGOCOM_T As DataTable


        YY = CTOD(YEAR4(MDAY1)).Year
        yy2 = CTOD(YEAR4(MDAY2)).Year
        JEGOCOM_T = New DataTable

        ' Fill appends, so JEGOCOM_T collects rows for every year from YY to yy2. Each query runs
        ' from 1 January of that year to MDAY2.
        For nYY = YY To yy2
            SELECT_TEXT = "SELECT A.자동, A.월, A.일, A.전표, A.담당, A.계정, b.적요, A.거래처, A.수량, A.입고단가, " & _
                    "A.금액, A.부가세, A.합계, A.출고단가, A.출고금액, A.적요" & _
                    " FROM JEGOCOM  A, 적요 b" & _
                    " WHERE A.일자 BETWEEN  #'1/1/" & cYY(nYY) & "'# AND #'" & MDAY2 & "'#" & " " & _
                    "AND A.담당 = b.코드 ORDER BY  A.일자, A.전표"

            이월분1 = New OleDb.OleDbDataAdapter(SELECT_TEXT, ParamConn)

            이월분1.Fill(JEGOCOM_T)

        Next

        nBarCo += 1

        For rowcnt = 0 To JEGOCOM_T.Rows.Count - 1
            Dim rr As DataRow = JEGOCOM_T.Rows(rowcnt)
            JEGOCOM.autokey = rr("자동")
            JEGOCOM.ddate = rr("일자")
            JEGOCOM.dno = rr("전표")
            JEGOCOM.kind = rr("계정")
            JEGOCOM.cust = rr("거래처")
            JEGOCOM.daeche = rr("담당")
            JEGOCOM.itemcode = rr("품목")
            JEGOCOM.ea = rr("수량")
            JEGOCOM.price = rr("입고단가")
            JEGOCOM.gum = rr("금액")
            JEGOCOM.vat = rr("부가세")
            ' Rows from years before MDAY1 go to WONJEGO_MAKE(False), and rows in the years from
            ' MDAY1 to MDAY2 go to MAKE3. They arrive in the query's date and voucher order.
            If YEAR4(JEGOCOM.ddate) < YEAR4(MDAY1) Then JEGOCOM.WONJEGO_MAKE(False)
            If YEAR4(JEGOCOM.ddate) >= YEAR4(MDAY1) And YEAR4(JEGOCOM.ddate) <= YEAR4(MDAY2) Then JEGOCOM.MAKE3()

            rr = Nothing

        Next
        nBarCo += 1

        For uniQ1 = 0 To GRIDV.RowCount - 1

            전36 = GRIDV.Cells(uniQ1, fp.pos("이월_금액", True, True)).Value
            ' d is the net movement: 입고_금액, less the outgoing amounts, taxes and first 인수증 pair,
            ' plus the second 인수증 pair and 기타출고_금액.
            d = GRIDV.Cells(uniQ1, fp.pos("입고_금액", True, True)).Value - GRIDV.Cells(uniQ1, fp.pos("출고_금액", True, True)).Value - GRIDV.Cells(uniQ1, fp.pos("출고세액", True, True)).Value - GRIDV.Cells(uniQ1, fp.pos("인수증_금액", True, True)).Value - GRIDV.Cells(uniQ1, fp.pos("인수증_세액", True, True)).Value + GRIDV.Cells(uniQ1, fp.pos("인수증_금액2", True, True)).Value + GRIDV.Cells(uniQ1, fp.pos("인수증_세액2", True, True)).Value + GRIDV.Cells(uniQ1, fp.pos("기타출고_금액", True, True)).Value
            전 = 전36 + d
            MADAN = GRIDV.Cells(uniQ1, fp.pos("담당", True, True)).Value

            ' The 담당 cell is passed as the item key. The opening value prices 전36 at MDAY1 from
            ' the 기초 tables (pWORK 2), and the closing value prices 전36 + d at MDAY2 from the 기말
            ' tables.
            GI = SUNIBF(oSunib, MADAN, MDAY1, 전36, 2)
            GGI = SUNIBF(oSunib, MADAN, MDAY2, 전36 + d, 1)
            기준 = GRIDV.Cells(uniQ1, fp.pos("기준", True, True)).Value

            적용전 += 전36
            TOTAL += 전36 + d
            재39 += GI     '기존것..
            재40 += GGI  '기말것...

            ' With is적용안함용 set, 기준 values 0 to 5 index GIARR directly. Otherwise 0 to 3 move down
            ' one row and every other value goes to row 5, so 기준 2 lands in row 3 and 기준 7 in row
            ' 5.
            If is적용안함용 = True Then
                If 기준 >= 0 And 기준 <= 5 Then
                    GIARR(기준, 1) += GI '0~5 이렇거나 아니면 0~3까지 가능하지요
                    GIARR(기준, 2) += GGI
                End If
            Else              ' is적용안함용이 아닌경우에만 하는 것이라는 뜻입니다.
                If 기준 >= 0 And 기준 <= 3 Then
                    GIARR(기준 + 1, 1) += GI
                    GIARR(기준 + 1, 2) += GGI
                Else
                    GIARR(5, 1) += GI
                    GIARR(5, 2) += GGI
                End If

            End If


        Next
        nBarCo += 1

    End Sub

End Module
