''' <summary>
''' Holds one voucher line in public fields and adds it into the matching row of the sheet. The
''' caller fills ddate, kind, cust, daeche, itemcode, ea, ea2, price, gum, vat, dno and autokey
''' before each call, then calls MAKE1, MAKE2, MAKE3, F최종입고일 or WONJEGO_MAKE. Every update adds to
''' the cell already there, except the cfgFWORK = 20 paths, which assign. Running the same line
''' twice therefore counts it twice.
''' </summary>
Public Class MAKE_JEGOCOM
    '//잔액을 실제로 만드는 서브루틴모음
    Public f As fp유틸
    ''' <summary>
    ''' When True, MAKE1 and MAKE2 call Q원가 and add or subtract the ITEMMARG result in the 이익금액 or
    ''' 봉이익금액 column. When False, both calls are skipped entirely.
    ''' </summary>
    Public is이익계산 As Boolean = False

    '// 001: 이월 작업
    '// 010: 잔액 작업
    '// 011: 전년이월/당년잔액 모두
    Public JiWork As Integer
    ''' <summary>
    ''' Searched with ASCAN against cust (and against daeche for kinds 20 and 26). A result of -1
    ''' means not found, and that line is left out of the customer-dependent columns in MAKE2 and in
    ''' JiWork 2 and 3.
    ''' </summary>
    Public JIGARR() As Integer
    ''' <summary>
    ''' MDAY1 and MDAY2 are inclusive bounds compared to ddate as strings. They act as date order
    ''' only when all three use the same fixed-width, zero-padded form.
    ''' </summary>
    Public MDAY1 As String
    Public MDAY2 As String
    Public ParamConn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Only passed through to Q원가 for cost lookup; nothing here reads it directly.
    ''' </summary>
    Public oDatePrice As CDatePrice
    ''' <summary>
    ''' Either flag being True makes F최종입고일 write both the 최종입고일 and 창고최종매입단가 columns, not just the
    ''' one named.
    ''' </summary>
    Public is최종입고일 As Boolean = False
    Public is최종매입단가 As Boolean = False
    '// 현재원장에서, is현재고작성: Fjego_CUR
    '//              매입전표로부터, is현재고작성: Fjego
    Public ddate As String
    ''' <summary>
    ''' autokey and dno are not read here except as arguments to Q원가.
    ''' </summary>
    Public autokey As Integer
    Public dno As Integer
    ''' <summary>
    ''' Selects the branch in every method. A value matched by no branch leaves the row unchanged.
    ''' </summary>
    Public kind As Integer
    ''' <summary>
    ''' cust is tested against JIGARR for most MAKE2 kinds; daeche is tested instead for kind 20 and
    ''' additionally for kind 26.
    ''' </summary>
    Public cust As Integer
    Public daeche As Integer
    ''' <summary>
    ''' Looked up by its decimal text in the 오류조회코드 column. F최종입고일 and WONJEGO_MAKE return
    ''' immediately when it is 0.
    ''' </summary>
    Public itemcode As Integer
    ''' <summary>
    ''' Signed quantity: its sign chooses between the incoming and outgoing branches for kinds 1, 3,
    ''' 2, 4, 19, 22 and 23.
    ''' </summary>
    Public ea As Decimal
    ''' <summary>
    ''' Used for the warehouse columns and for 현재고2 and 전산원판2, while ea drives the other columns.
    ''' </summary>
    Public ea2 As Decimal
    Public price As Decimal
    ''' <summary>
    ''' gum and vat are combined through PANVAT for the VAT columns. vat alone is added to the 세액
    ''' columns.
    ''' </summary>
    Public gum As Decimal
    Public vat As Decimal
    '//바로 위 계산값.
    Private n품목행 As Integer
    ''' <summary>
    ''' Holds the latest Q원가 result only until it is passed to ITEMMARG on the following line.
    ''' </summary>
    Private d원가 As Decimal
    ''' <summary>
    ''' Cache of the 오류조회코드 column text, filled once by F품목행찾기. Rows added or reordered afterwards are
    ''' not seen.
    ''' </summary>
    Private al오류조회코드 As New ArrayList




    '######년초재고###################################################################################################
    '지정된 루틴에 맞게, AE에 금액증가, AF에 금액감소.
    Public Sub MAKE1()
        ' Works in two passes per kind. Columns for the selected period change only when ahbdayok
        ' is True, and the all-time columns change whatever the date. With cfgFWORK = 36, an
        ' in-period line exits before the all-time step, so it lands in only one set of columns.
        Dim c As FarPoint.Win.Spread.Cell
        '//입고일 기준, 팝업기간내인지 체크(for AE~AH)
        Dim ahbdayok As Boolean = ddate >= MDAY1 And ddate <= MDAY2

        '//오류조회코드로 해당재고를 찾는다.
        n품목행 = F품목행찾기(itemcode)

        ' Period test, e.g. ddate equal to MDAY1 or MDAY2 counts as inside, because both
        ' comparisons are inclusive.
        If ahbdayok Then

            '//수불외의 증감사항(창고이동, 수불작업)

            If n품목행 <> -1 Then
                ' Only kinds 1 and 3 are split by the sign of ea2. A negative ea2 of -4 adds 4 to
                ' 창고출고, so both columns stay non-negative totals.
                If (kind = 1 Or kind = 3) And ea2 >= 0 Then
                    c = f.fpS.Cells(n품목행, f.pos("창고입고", True, True))
                    c.Value = c.Value + ea2
                ElseIf (kind = 1 Or kind = 3) And ea2 < 0 Then
                    c = f.fpS.Cells(n품목행, f.pos("창고출고", True, True))
                    c.Value = c.Value + ABS(ea2)
                End If
            End If

            '//창고반품
            If n품목행 > -1 Then
                Select Case kind
                    ' Adds the signed ea2, so kinds 1 and 3 are counted here as well as in 창고입고 or
                    ' 창고출고 above. A negative ea2 lowers the column.
                    Case 1, 3, 17, 98, 99
                        c = f.fpS.Cells(n품목행, f.pos("창고반품입고", True, True))
                        c.Value = c.Value + ea2

                    Case 2, 4, 15, 16, 18, 10
                        c = f.fpS.Cells(n품목행, f.pos("창고반품출고", True, True))
                        c.Value = c.Value + ea2

                End Select
            End If
        End If


        If n품목행 <> -1 Then
            ' Kind 99 adds ea to 매입금액 only within the period, but to 매입수량 on every call.
            If kind = 99 Then
                If ahbdayok Then
                    c = f.fpS.Cells(n품목행, f.pos("매입금액", True, True))
                    c.Value = c.Value + ea
                End If
                c = f.fpS.Cells(n품목행, f.pos("매입수량", True, True))
                c.Value = c.Value + ea

            ElseIf (kind = 1 Or kind = 3) And ea >= 0 Then
                '//창고입고(반품아님)
                If ahbdayok Then
                    ' For cfgFWORK = 20 the cell is assigned the nJI_UP result computed from the
                    ' current 입고금액, overwriting the previous 입고수량 instead of adding to it.
                    If cfgFWORK = 20 Then
                        f.fpS.Cells(n품목행, f.pos("입고수량", True, True)).Value = _
                        nJI_UP(f.fpS.Cells(n품목행, f.pos("입고금액", True, True)).Value, ABS(ea), "입고단가")

                    Else
                        c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                        c.Value = c.Value + ea
                    End If

                    c = f.fpS.Cells(n품목행, f.pos("매입부가세", True, True))
                    c.Value = c.Value + PANVAT(gum, vat)

                    c = f.fpS.Cells(n품목행, f.pos("매입세액", True, True))
                    c.Value = c.Value + vat

                    ' Q원가 runs only when profit is requested, so its cost is skipped on ordinary
                    ' balance runs.
                    If is이익계산 Then
                        d원가 = Q원가(oDatePrice, ddate, dno, kind, itemcode, ea, price, autokey, -1, "")
                        c = f.fpS.Cells(n품목행, f.pos("이익금액", True, True))
                        c.Value = c.Value + ITEMMARG(itemcode, price, d원가, ea)
                    End If
                End If

                ' Leaves before the all-time update below, so with cfgFWORK = 36 an in-period
                ' receipt is not also added to 입고금액.
                If cfgFWORK = 36 And ahbdayok Then Exit Sub

                If cfgFWORK = 20 Then
                    f.fpS.Cells(n품목행, f.pos("입고수량", True, True)).Value = _
                    nJI_UP(f.fpS.Cells(n품목행, f.pos("입고금액", True, True)).Value, ea, "입고단가")
                Else
                    c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                    c.Value = c.Value + ea
                End If

            ElseIf (kind = 1 Or kind = 3) And ea < 0 Then '//창고출고(반품아님)
                If ahbdayok Then
                    ' With svBANIB = 1, negative kind 1/3 lines skip the 입고금액 adjustment here and
                    ' in the all-time block at the end of this branch. They still change the VAT,
                    ' 매입금액 and profit columns.
                    If svBANIB <> 1 Then
                        If cfgFWORK = 31 Then
                            c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                            ' cfgFWORK = 31 subtracts the magnitude, while the default path adds
                            ' it, so the same line moves 입고금액 in opposite directions depending on
                            ' configuration.
                            c.Value = c.Value - ABS(ea)

                        ElseIf cfgFWORK = 20 Then
                            f.fpS.Cells(n품목행, f.pos("입고수량", True, True)).Value = _
                             nJI_UP(f.fpS.Cells(n품목행, f.pos("입고금액", True, True)).Value, ABS(ea), "입고단가")

                        Else
                            c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                            c.Value = c.Value + ABS(ea)
                        End If
                    End If

                    c = f.fpS.Cells(n품목행, f.pos("매입부가세", True, True))
                    ' Taking ABS before subtracting lowers 매입부가세 by the same amount whatever the
                    ' sign PANVAT returns.
                    c.Value = c.Value - ABS(PANVAT(gum, vat))

                    c = f.fpS.Cells(n품목행, f.pos("매입세액", True, True))
                    c.Value = c.Value + vat

                    c = f.fpS.Cells(n품목행, f.pos("매입금액", True, True))
                    c.Value = c.Value + ABS(PANVAT(gum, vat))

                    '//이익계산
                    If is이익계산 And svBANIB_SUN = 0 Then
                        ' The profit reversal for outgoing lines also needs svBANIB_SUN = 0.
                        ' Otherwise no margin is taken off.
                        d원가 = Q원가(oDatePrice, ddate, dno, kind, itemcode, ea, price, autokey, -1, "")
                        c = f.fpS.Cells(n품목행, f.pos("이익금액", True, True))
                        ' Subtracts the margin, the mirror of the addition made for positive kind
                        ' 1/3 lines.
                        c.Value = c.Value - ITEMMARG(itemcode, price, d원가, ea)
                    End If
                End If

                ' The cfgFWORK = 36 exit is inside this test, so with svBANIB = 1 the method never
                ' exits early here and simply makes no all-time change.
                If svBANIB <> 1 Then
                    If cfgFWORK = 36 And ahbdayok Then Exit Sub

                    If cfgFWORK = 31 Then
                        c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                        c.Value = c.Value - ABS(ea)
                    ElseIf cfgFWORK = 20 Then
                        f.fpS.Cells(n품목행, f.pos("입고수량", True, True)).Value = _
                        nJI_UP(f.fpS.Cells(n품목행, f.pos("입고금액", True, True)).Value, ABS(ea), "입고단가")
                    Else
                        c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                        c.Value = c.Value + ABS(ea)
                    End If
                End If


                '//창고반품 입고
            ElseIf (kind = 2 Or kind = 4) And ea >= 0 Then
                ' Kinds 2 and 4 with non-negative ea: inside the period, 입고금액 receives ea here and
                ' again in the all-time step unless cfgFWORK = 36 exits first.
                If ahbdayok Then
                    If cfgFWORK = 20 Then
                        f.fpS.Cells(n품목행, f.pos("입고수량", True, True)).Value = _
                        nJI_UP(f.fpS.Cells(n품목행, f.pos("입고금액", True, True)).Value, ea, "입고단가")
                    Else

                        c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                        c.Value = c.Value + ea
                    End If

                    c = f.fpS.Cells(n품목행, f.pos("매입부가세", True, True))
                    c.Value = c.Value + PANVAT(gum, vat)

                    c = f.fpS.Cells(n품목행, f.pos("매입세액", True, True))
                    c.Value = c.Value + ea

                    If cfgFWORK = 20 Then
                        ' Same assignment pattern as 입고수량, but driven by 매입금액 and tagged 매입단가.
                        f.fpS.Cells(n품목행, f.pos("매입수량", True, True)).Value = _
                        nJI_UP(f.fpS.Cells(n품목행, f.pos("매입금액", True, True)).Value, ea, "매입단가")
                    Else
                        c = f.fpS.Cells(n품목행, f.pos("매입금액", True, True))
                        c.Value = c.Value + ea
                    End If
                End If

                If cfgFWORK = 36 And ahbdayok Then Exit Sub

                If cfgFWORK = 20 Then
                    f.fpS.Cells(n품목행, f.pos("입고수량", True, True)).Value = _
                    nJI_UP(f.fpS.Cells(n품목행, f.pos("입고금액", True, True)).Value, ea, "입고단가")
                Else

                    c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                    c.Value = c.Value + ea
                End If


                '//창고반품출고
            ElseIf (kind = 2 Or kind = 4) And ea < 0 Then
                ' Kinds 2 and 4 with negative ea use ABS(ea) for 입고금액 but the signed ea for 매입세액
                ' and 매입금액.
                If ahbdayok Then
                    If cfgFWORK = 20 Then
                        f.fpS.Cells(n품목행, f.pos("입고수량", True, True)).Value = _
                        nJI_UP(f.fpS.Cells(n품목행, f.pos("입고금액", True, True)).Value, ABS(ea), "입고단가")
                    Else
                        c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                        c.Value = c.Value + ABS(ea)
                    End If


                    c = f.fpS.Cells(n품목행, f.pos("매입부가세", True, True))
                    c.Value = c.Value + PANVAT(gum, vat)

                    c = f.fpS.Cells(n품목행, f.pos("매입세액", True, True))
                    c.Value = c.Value + ea

                    If cfgFWORK = 20 Then
                        f.fpS.Cells(n품목행, f.pos("매입수량", True, True)).Value = _
                        nJI_UP(f.fpS.Cells(n품목행, f.pos("매입금액", True, True)).Value, ea, "매입단가")
                    Else
                        c = f.fpS.Cells(n품목행, f.pos("매입금액", True, True))
                        c.Value = c.Value + ea
                    End If

                    c = f.fpS.Cells(n품목행, f.pos("매입부가세", True, True))
                    ' Second addition to 매입부가세 in this branch, this time of the magnitude, so that
                    ' column moves twice for one line.
                    c.Value += ABS(PANVAT(gum, vat))
                End If

                If cfgFWORK = 36 And ahbdayok Then Exit Sub

                If cfgFWORK = 20 Then
                    f.fpS.Cells(n품목행, f.pos("입고수량", True, True)).Value = _
                    nJI_UP(f.fpS.Cells(n품목행, f.pos("입고금액", True, True)).Value, ABS(ea), "입고단가")
                Else
                    c = f.fpS.Cells(n품목행, f.pos("입고금액", True, True))
                    c.Value = c.Value + ABS(ea)
                End If

                '//입고이월(창고, 총괄에 무영향)
            ElseIf kind = 17 Then

                ' Carry-overs (kind 17 in, 18 out) touch only their own columns: quantity inside
                ' the period, amount on every call.
                If ahbdayok Then

                    c = f.fpS.Cells(n품목행, f.pos("입고이월수량", True, True))
                    c.Value = c.Value + ea
                End If

                c = f.fpS.Cells(n품목행, f.pos("입고이월금액", True, True))
                c.Value = c.Value + ea
                '//출고이월

            ElseIf kind = 18 Then

                If ahbdayok Then
                    c = f.fpS.Cells(n품목행, f.pos("출고이월수량", True, True))
                    c.Value = c.Value + ea
                End If

                c = f.fpS.Cells(n품목행, f.pos("출고이월금액", True, True))
                c.Value = c.Value + ea
                '//출고

            ElseIf kind = 10 Then
                ' Kind 10 (issue) subtracts ea from 출고금액 inside the period; the all-time step
                ' below moves it by the opposite sign.
                If ahbdayok Then
                    If cfgFWORK = 20 Then
                        f.fpS.Cells(n품목행, f.pos("출고수량", True, True)).Value = _
                        nJI_UP(f.fpS.Cells(n품목행, f.pos("출고금액", True, True)).Value, ea, "출고단가")
                    Else
                        c = f.fpS.Cells(n품목행, f.pos("출고금액", True, True))
                        c.Value = c.Value - ea
                    End If
                End If

                If cfgFWORK = 36 And ahbdayok Then Exit Sub

                If cfgFWORK = 20 Then
                    f.fpS.Cells(n품목행, f.pos("출고수량", True, True)).Value = _
                    nJI_UP(f.fpS.Cells(n품목행, f.pos("출고금액", True, True)).Value, ea, "출고단가")
                Else
                    c = f.fpS.Cells(n품목행, f.pos("출고금액", True, True))
                    ' Subtracting the negation adds ea. For ea = 5 the cell grows by 5 here after
                    ' the in-period step removed 5, unless cfgFWORK = 36 exited first.
                    c.Value = c.Value - (-ea)
                End If


            ElseIf kind = 15 Then

                ' Purchase returns (kind 15) and sales returns (kind 16) add ea to the quantity in
                ' the period. When svJEJO_IB = 1 they also add PANVAT to the return amount.
                If ahbdayok Then

                    c = f.fpS.Cells(n품목행, f.pos("매입반품수량", True, True))
                    c.Value = c.Value + ea

                    If svJEJO_IB = 1 Then
                        c = f.fpS.Cells(n품목행, f.pos("매입반품금액", True, True))
                        c.Value = c.Value + PANVAT(gum, vat)
                    End If

                End If

                ' Runs regardless of period and of cfgFWORK, since kinds 15 and 16 have no
                ' cfgFWORK = 36 exit.
                c = f.fpS.Cells(n품목행, f.pos("매입반품금액", True, True))
                c.Value = c.Value + ea

            ElseIf kind = 16 Then

                If ahbdayok Then

                    c = f.fpS.Cells(n품목행, f.pos("매출반품수량", True, True))
                    c.Value = c.Value + ea

                    If svJEJO_IB = 1 Then
                        c = f.fpS.Cells(n품목행, f.pos("매출반품금액", True, True))
                        c.Value = c.Value + PANVAT(gum, vat)
                    End If

                End If
                c = f.fpS.Cells(n품목행, f.pos("매출반품금액", True, True))
                c.Value = c.Value + ea
            ElseIf (kind = 24 Or kind = 25) And cfgFWORK = 31 Then
                '//24: 세금계산서, 25: 계산서
                If ahbdayok Then
                    ' Kinds 24 and 25 are handled only when cfgFWORK = 31; under any other setting
                    ' they fall through and change nothing.
                    c = f.fpS.Cells(n품목행, f.pos("매출반품금액", True, True))
                    c.Value = c.Value - ea

                    ' Only kind 24 moves the PANVAT amount out of 부가세 and into 세금, leaving their
                    ' sum unchanged.
                    If kind = 24 Then
                        '//세금계산서 부가세 조정
                        c = f.fpS.Cells(n품목행, f.pos("부가세", True, True))
                        c.Value = c.Value - PANVAT(gum, vat)

                        c = f.fpS.Cells(n품목행, f.pos("세금", True, True))
                        c.Value = c.Value + PANVAT(gum, vat)
                    End If
                End If

                c = f.fpS.Cells(n품목행, f.pos("매출금액", True, True))
                c.Value = c.Value - ea

            ElseIf kind = 13 Then
                ' Kinds 13 and 21 change only in-period quantities and have no all-time column.
                If ahbdayok Then
                    c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                    c.Value = c.Value + ea
                End If
            ElseIf kind = 21 Then
                If ahbdayok Then
                    c = f.fpS.Cells(n품목행, f.pos("매입수량", True, True))
                    c.Value = c.Value + ea
                End If
            End If
        End If

    End Sub

    '######출고업데이트###################################################################################################
    Public Sub MAKE2()
        ' Mirrors MAKE1 for the sales and purchase side. The warehouse block at the top ignores
        ' JIGARR. Most branches below count a line only when ASCAN finds its cust (or daeche) in
        ' JIGARR, then update in-period columns followed by all-time columns. There is no cfgFWORK
        ' = 36 exit here.
        Dim c As FarPoint.Win.Spread.Cell
        '//입고일&금일 기준, 팝업기간내인지 체크(for AE~AH)
        Dim ahbdayok As Boolean = ddate >= MDAY1 And ddate <= MDAY2

        '//오류조회코드로 해당재고를 찾는다.
        n품목행 = F품목행찾기(itemcode)


        '//수불외의 증감사항(창고이동, 수불작업)
        '//매출취소는 일단 넣어야'='
        If ahbdayok Then
            If n품목행 <> -1 Then
                ' For kinds 19 and 22 the sign of ea2 picks the column. ea2 = -3 adds 3 to
                ' 건별매입취소량.
                If (kind = 19 Or kind = 22) And ea2 >= 0 Then
                    c = f.fpS.Cells(n품목행, f.pos("건별매입수량", True, True))
                    c.Value = c.Value + ea2
                ElseIf (kind = 19 Or kind = 22) And ea2 < 0 Then
                    c = f.fpS.Cells(n품목행, f.pos("건별매입취소량", True, True))
                    c.Value = c.Value + ABS(ea2)
                End If
            End If

            If n품목행 > -1 Then
                ' Signed ea2 is added, so kinds 19 and 22 also reach 창고매출수량 besides the columns
                ' above.
                Select Case kind
                    Case 18, 19, 22, 26, 98
                        c = f.fpS.Cells(n품목행, f.pos("창고매출수량", True, True))
                        c.Value = c.Value + ea2

                    Case 16, 17, 20, 23, 27
                        c = f.fpS.Cells(n품목행, f.pos("창고매출취소량", True, True))
                        c.Value = c.Value + ea2

                End Select
            End If
        End If

        If n품목행 <> -1 Then
            ' Kind 98 moves ea from the 매입 columns to the 판매 columns: the 판매 column gains ea and
            ' the 매입 column loses it, in both period and all-time pairs.
            If kind = 98 Then
                '//실행전교육작업인데 이년도에 작업?'='
                If ASCAN(JIGARR, cust) > -1 Then
                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("교육판매량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("교육매입량", True, True))
                        c.Value = c.Value - ea
                    End If
                    c = f.fpS.Cells(n품목행, f.pos("교육원장판매", True, True))
                    c.Value = c.Value + ea
                    c = f.fpS.Cells(n품목행, f.pos("교육원장매입", True, True))
                    c.Value = c.Value - ea
                End If

            ElseIf kind = 23 And ea >= 0 Then
                ' Kind 23 is split by sign. Non-negative ea is recorded as a cancellation and
                ' negative ea as a return, each with its own VAT and amount columns.
                If ASCAN(JIGARR, cust) > -1 Then

                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("매출취소수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("판매부가세", True, True))
                        c.Value = c.Value + gum
                        c = f.fpS.Cells(n품목행, f.pos("매출부가세", True, True))
                        c.Value = c.Value + PANVAT(gum, vat)
                        c = f.fpS.Cells(n품목행, f.pos("매출세액", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("판매금액", True, True))
                        c.Value = c.Value + ea
                    End If
                    c = f.fpS.Cells(n품목행, f.pos("전산원판금액", True, True))
                    c.Value = c.Value + ea
                    c = f.fpS.Cells(n품목행, f.pos("매출금액", True, True))
                    c.Value = c.Value + ea
                End If

            ElseIf kind = 23 And ea < 0 Then        '//출고반품(정상값)
                If ASCAN(JIGARR, cust) > -1 Then

                    ' Inside the period, 매출금액 receives ea here and again just below in the
                    ' all-time step, so an in-period line moves it twice.
                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("출고반품수량", True, True))
                        c.Value = c.Value + ABS(ea)
                        c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("반품부가세", True, True))
                        c.Value = c.Value + gum
                        c = f.fpS.Cells(n품목행, f.pos("매출부가세", True, True))
                        c.Value = c.Value + PANVAT(gum, vat)
                        c = f.fpS.Cells(n품목행, f.pos("매출세액", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("반품금액", True, True))
                        c.Value = c.Value + ABS(PANVAT(gum, vat))
                        c = f.fpS.Cells(n품목행, f.pos("매출금액", True, True))
                        c.Value = c.Value + ea
                    End If
                    c = f.fpS.Cells(n품목행, f.pos("전산원반금액", True, True))
                    c.Value = c.Value + ABS(ea)
                    c = f.fpS.Cells(n품목행, f.pos("매출금액", True, True))
                    c.Value = c.Value + ea
                End If


            ElseIf kind = 20 Then   '//매출반품매입에누리
                ' Kind 20 is filtered by daeche, not cust, so it is counted for the counterparty
                ' group rather than the customer.
                If ASCAN(JIGARR, daeche) > -1 Then
                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("매입에누리수량", True, True))
                        c.Value = c.Value + ea

                        If svJEJO_IB = 1 Then
                            c = f.fpS.Cells(n품목행, f.pos("매입에누리금액", True, True))
                            c.Value = c.Value + PANVAT(gum, vat)
                        End If

                    End If

                    c = f.fpS.Cells(n품목행, f.pos("매입에누리금액", True, True))
                    c.Value = c.Value + ea
                End If


            ElseIf kind = 17 Then

                ' Kind 17 adds ea to 매출수량 both inside the period and in the all-time step, so an
                ' in-period line adds it twice.
                If ASCAN(JIGARR, cust) > -1 Then
                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("판매수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("매출부가세", True, True))
                        c.Value = c.Value + gum


                    End If

                    c = f.fpS.Cells(n품목행, f.pos("전산원판수량", True, True))
                    c.Value = c.Value + ea
                    c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                    c.Value = c.Value + ea
                End If


            ElseIf kind = 18 Then

                ' Kind 18 subtracts ea and gum from the sales columns while adding ea to the
                ' return quantities.
                If ASCAN(JIGARR, cust) > -1 Then
                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("반품수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                        c.Value = c.Value - ea
                        c = f.fpS.Cells(n품목행, f.pos("반품부가세", True, True))
                        c.Value = c.Value - gum
                    End If

                    c = f.fpS.Cells(n품목행, f.pos("전산원반수량", True, True))
                    c.Value = c.Value + ea
                    c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                    c.Value = c.Value - ea
                End If


            ElseIf kind = 26 Then

                ' Kind 26 has two independent tests. When both cust and daeche are in JIGARR, both
                ' blocks run: 매출수량 first loses ea and then gains it back within the period.
                If ASCAN(JIGARR, cust) > -1 Then
                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("리스반품수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                        c.Value = c.Value - ea
                        c = f.fpS.Cells(n품목행, f.pos("리스반품부가세", True, True))
                        c.Value = c.Value - gum
                    End If

                    c = f.fpS.Cells(n품목행, f.pos("전산리스판수량", True, True))
                    c.Value = c.Value + ea
                    c = f.fpS.Cells(n품목행, f.pos("리스반출수량", True, True))
                    c.Value = c.Value - ea
                End If
                If ASCAN(JIGARR, daeche) > -1 Then
                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("매출에누리수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("매출에누리부가세", True, True))
                        c.Value = c.Value + gum
                    End If

                    c = f.fpS.Cells(n품목행, f.pos("전산에누리수량", True, True))
                    c.Value = c.Value + ea
                    c = f.fpS.Cells(n품목행, f.pos("에누리반출수량", True, True))
                    c.Value = c.Value + ea
                End If

            ElseIf (kind = 19 Or kind = 22) And ea >= 0 Then '//매입
                ' Purchase receipt: 매입수량 receives ea2 while the other quantity columns receive ea.
                If ASCAN(JIGARR, cust) > -1 Then

                    If ahbdayok Then

                        c = f.fpS.Cells(n품목행, f.pos("업체매입수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("매입수량", True, True))
                        c.Value = c.Value + ea2
                        c = f.fpS.Cells(n품목행, f.pos("수입수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("수입부가세", True, True))
                        c.Value = c.Value + gum

                        ' Kind 19 books VAT in 매입부가세 and profit net of vat, while kind 22 uses the
                        ' 봉건 columns and keeps the full margin. If ITEMMARG gives 1000 and vat is
                        ' 100, kind 19 adds 900 to 이익금액 and kind 22 adds 1000 to 봉이익금액.
                        If kind = 19 Then
                            c = f.fpS.Cells(n품목행, f.pos("매입부가세", True, True))
                            c.Value = c.Value + PANVAT(gum, vat)
                            c = f.fpS.Cells(n품목행, f.pos("매입세액", True, True))
                            c.Value = c.Value + vat
                            If is이익계산 Then
                                d원가 = Q원가(oDatePrice, ddate, dno, kind, itemcode, ea, price, autokey, -1, "")
                                c = f.fpS.Cells(n품목행, f.pos("이익금액", True, True))
                                c.Value = c.Value + (ITEMMARG(itemcode, price, d원가, ea) - vat)
                            End If
                        Else
                            c = f.fpS.Cells(n품목행, f.pos("매입봉건부가세", True, True))
                            c.Value = c.Value + PANVAT(gum, vat)
                            c = f.fpS.Cells(n품목행, f.pos("매입봉건세액", True, True))
                            c.Value = c.Value + vat
                            If is이익계산 Then
                                d원가 = Q원가(oDatePrice, ddate, dno, kind, itemcode, ea, price, autokey, -1, "")
                                c = f.fpS.Cells(n품목행, f.pos("봉이익금액", True, True))
                                c.Value = c.Value + ITEMMARG(itemcode, price, d원가, ea)
                            End If
                        End If
                    End If
                    c = f.fpS.Cells(n품목행, f.pos("매입금액", True, True))
                    c.Value = c.Value + ea
                    c = f.fpS.Cells(n품목행, f.pos("전산원판금액", True, True))
                    c.Value = c.Value + ea
                End If


            ElseIf (kind = 19 Or kind = 22) And ea < 0 Then
                ' Purchase return: quantities move by ABS(ea), while 매입세액 still receives the
                ' signed vat.
                If ASCAN(JIGARR, cust) > -1 Then


                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("매입반품수량", True, True))
                        c.Value = c.Value + ABS(ea)
                        c = f.fpS.Cells(n품목행, f.pos("매입수량", True, True))
                        c.Value = c.Value - ABS(ea)
                        c = f.fpS.Cells(n품목행, f.pos("수입부가세", True, True))
                        c.Value = c.Value - ABS(gum)
                        c = f.fpS.Cells(n품목행, f.pos("부가세", True, True))
                        c.Value = c.Value - ABS(PANVAT(gum, vat))
                        c = f.fpS.Cells(n품목행, f.pos("매입세액", True, True))
                        c.Value = c.Value + vat
                        c = f.fpS.Cells(n품목행, f.pos("매입금액", True, True))
                        c.Value = c.Value + ABS(PANVAT(gum, vat))

                        ' Kind 19 also lowers 매입부가세 by ABS(vat). Kind 22 changes no 봉건 VAT column
                        ' on returns.
                        If kind = 19 Then
                            c = f.fpS.Cells(n품목행, f.pos("매입부가세", True, True))
                            c.Value = c.Value - ABS(vat)
                            ' As in MAKE1, the margin reversal needs svBANIB_SUN = 0 as well as
                            ' is이익계산.
                            If is이익계산 And svBANIB_SUN = 0 Then
                                d원가 = Q원가(oDatePrice, ddate, dno, kind, itemcode, ea, price, autokey, -1, "")
                                c = f.fpS.Cells(n품목행, f.pos("이익금액", True, True))
                                c.Value = c.Value - (ITEMMARG(itemcode, price, d원가, ea) - vat)
                            End If
                        Else
                            If is이익계산 And svBANIB_SUN = 0 Then
                                d원가 = Q원가(oDatePrice, ddate, dno, kind, itemcode, ea, price, autokey, -1, "")
                                c = f.fpS.Cells(n품목행, f.pos("봉이익금액", True, True))
                                c.Value = c.Value - ITEMMARG(itemcode, price, d원가, ea)
                            End If
                        End If
                    End If

                    c = f.fpS.Cells(n품목행, f.pos("매입금액", True, True))
                    c.Value = c.Value + ABS(ea)

                    c = f.fpS.Cells(n품목행, f.pos("전산원판금액", True, True))
                    c.Value = c.Value - ABS(ea)
                End If

            ElseIf kind = 27 Then
                ' Kind 27 subtracts ea from the cancellation columns but adds it to 매출수량 and 매출금액.
                If ASCAN(JIGARR, cust) > -1 Then
                    If ahbdayok Then
                        c = f.fpS.Cells(n품목행, f.pos("판매취소수량", True, True))
                        c.Value = c.Value - ea
                        c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                        c.Value = c.Value + ea
                        c = f.fpS.Cells(n품목행, f.pos("판매취소부가세", True, True))
                        c.Value = c.Value + gum
                    End If
                    c = f.fpS.Cells(n품목행, f.pos("원장판매취소", True, True))
                    c.Value = c.Value - ea
                    c = f.fpS.Cells(n품목행, f.pos("매출금액", True, True))
                    c.Value = c.Value + ea
                End If
            ElseIf kind = 13 Then
                ' Same in-period-only update of 매출수량 and 매입수량 as MAKE1, with no JIGARR check.
                If ahbdayok Then
                    c = f.fpS.Cells(n품목행, f.pos("매출수량", True, True))
                    c.Value = c.Value + ea
                End If
            ElseIf kind = 21 Then
                If ahbdayok Then
                    c = f.fpS.Cells(n품목행, f.pos("매입수량", True, True))
                    c.Value = c.Value + ea
                End If
            End If
        End If
    End Sub
    '######합본업데이트###################################################################################################
    Public Sub MAKE3()
        ' MAKE1 runs before MAKE2, and each looks up the row again. Kinds handled by both, such as
        ' 13 or 21, are added twice when in period.
        MAKE1()
        MAKE2()
    End Sub
    '######최종입고일, 최종매입단가###################################################################################################
    Public Sub F최종입고일()
        ' Exits unless at least one flag is set, so the lookup and column writes cost nothing on
        ' ordinary runs.
        If is최종입고일 = False And is최종매입단가 = False Then Exit Sub


        '//창고입고+창고반품출고+판품출고(창고출고=총괄출고)
        If itemcode = 0 Then Exit Sub
        ' Only kinds 2, 4 and 23 can move the last receipt date. ASCAN returning -1 means the kind
        ' is not in this list.
        Dim akind() As Integer = {2, 4, 23}
        If ASCAN(akind, kind) = -1 Then Exit Sub


        '//물건검색
        '//2004.9.10.: 매입수정시 최종입고 제대로 조회되게 함.'='
        n품목행 = F품목행찾기(itemcode)
        ' No lower MDAY1 bound is applied. A later date only replaces an earlier one, so lines can
        ' be fed in any order and the latest date up to MDAY2 survives. With equal dates, the
        ' first line processed keeps its price.
        If n품목행 > -1 AndAlso ddate <= MDAY2 AndAlso f.fpS.Cells(n품목행, f.pos("최종입고일", True, True)).Text < ddate Then
            f.fpS.Cells(n품목행, f.pos("최종입고일", True, True)).Text = ddate
            ' The price is written together with the date, so it always belongs to the voucher
            ' that set 최종입고일.
            f.fpS.Cells(n품목행, f.pos("창고최종매입단가", True, True)).Text = _
                  TRA(price, config.xxPICPR, "", -1, -1).Trim
        End If
    End Sub


    ''' <summary>
    ''' Returns the sheet row whose 오류조회코드 text equals n as text, or -1. With duplicates, the first
    ''' row wins.
    ''' </summary>
    Private Function F품목행찾기(ByVal n As Integer) As Integer
        ' The cache is built on the first call. If the sheet has no rows, it stays empty and is
        ' rescanned on every call.
        If al오류조회코드.Count = 0 Then
            Dim i As Integer
            For i = 0 To f.fp.Sheets(0).RowCount - 1
                al오류조회코드.Add(f.fp.Sheets(0).Cells(i, f.pos("오류조회코드", True, True)).Text)
            Next
        End If
        ' Matching is exact text, so a cell holding 0123 would not match n = 123.
        F품목행찾기 = al오류조회코드.IndexOf(n.ToString)
    End Function


    '//전산원판재고
    Public Sub WONJEGO_MAKE(ByVal is현재고작성 As Boolean)
        ' q and q2 collect the signed changes for ea and ea2. They are added once at the end to
        ' either 현재고 or 전산원판, depending on is현재고작성.
        Dim q As Decimal = Decimal.Zero
        Dim q2 As Decimal = Decimal.Zero

        '//상대건인 경우, 아무것도 하지 않는다.
        '//단, 수기일 경우 재고를 가지고 있다.'='
        If itemcode = 0 Then Exit Sub

        '//매입매출전표일 경우
        If is현재고작성 And svFJEGO = 2 Then Exit Sub

        ' JiWork 1 applies the warehouse kinds, 2 applies the JIGARR-filtered sales and purchase
        ' kinds, and 3 applies both in sequence.
        Select Case JiWork
            Case 1
                Select Case kind
                    Case 1, 3, 17, 99
                        ' Negative kind 1/3 lines are skipped when svBANIB = 1, matching MAKE1,
                        ' which also leaves 입고금액 alone for them.
                        If Not ((kind = 1 Or kind = 3) And ea < 0 And svBANIB = 1) Then
                            q = q - ea
                            q2 = q2 - ea2
                        End If
                    Case 2, 4, 10, 15, 16, 18
                        q = q + ea
                        q2 = q2 + ea2
                End Select

            Case 2
                ' Kinds 17, 23 and 27 raise stock, and 18, 19, 22, 26 and 98 lower it, only for
                ' customers found in JIGARR.
                If ASCAN(JIGARR, cust) > -1 Then
                    Select Case kind
                        Case 17, 23, 27
                            q = q + ea
                            q2 = q2 + ea2
                        Case 18, 19, 22, 26, 98
                            q = q - ea
                            q2 = q2 - ea2
                    End Select
                End If

                ' Checked separately from cust, so kind 26 can both subtract (cust match) and add
                ' (daeche match) and net to zero.
                If ASCAN(JIGARR, daeche) > -1 Then
                    Select Case kind
                        Case 20, 26
                            q = q + ea
                            q2 = q2 + ea2
                    End Select
                End If


            ' Both rule sets run, so a kind in both can cancel out. With kind 17, ea = 5 and cust
            ' in JIGARR, the first block gives q = -5 and the second adds 5, leaving q = 0.
            Case 3
                Select Case kind
                    Case 1, 3, 17, 99
                        If Not ((kind = 1 Or kind = 3) And ea < 0 And svBANIB = 1) Then
                            q2 = q2 - ea2
                            q = q - ea
                        End If
                    Case 2, 4, 10, 15, 16, 18
                        q = q + ea
                        q2 = q2 + ea2
                End Select

                If ASCAN(JIGARR, cust) > -1 Then
                    Select Case kind
                        Case 17, 23, 27
                            q = q + ea
                            q2 = q2 + ea2
                        Case 18, 19, 22, 26, 98
                            q2 = q2 - ea2
                            q = q - ea
                    End Select
                End If

                If ASCAN(JIGARR, daeche) > -1 Then
                    Select Case kind
                        Case 20, 26
                            q = q + ea
                            q2 = q2 + ea2
                    End Select
                End If

        End Select

        n품목행 = F품목행찾기(itemcode)
        If n품목행 > -1 Then
            Dim c As FarPoint.Win.Spread.Cell
            ' True writes the current-stock columns and False writes the 전산원판 columns, so a run
            ' fills only one pair.
            If is현재고작성 Then
                c = f.fpS.Cells(n품목행, f.pos("현재고", True, True))
                c.Value = c.Value + q
                c = f.fpS.Cells(n품목행, f.pos("현재고2", True, True))
                c.Value = c.Value + q2
            Else
                c = f.fpS.Cells(n품목행, f.pos("전산원판", True, True))
                c.Value = c.Value + q
                c = f.fpS.Cells(n품목행, f.pos("전산원판2", True, True))
                c.Value = c.Value + q2
            End If
        End If
    End Sub
End Class
