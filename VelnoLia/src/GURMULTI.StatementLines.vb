Partial Public Class GURMULTI
    Inherits Form

    ''' <summary>
    ''' Lays out one trade, taken from grid row RM of FpS, as printable statement lines in FpsDB,
    ''' and optionally as one FpS전표 row per item. Each page's lines sit on a single FpsDB row,
    ''' nDBROW, in columns whose names carry the line number from util.PSTR(nTotRow). F행추가 is called
    ''' with the page, DB-row and line counters whenever the line count passes initLine. The item
    ''' loop fills the running totals d총입금액 to d총회수할인금액, nGUMTOT and n매출할인금액. The payment rows from al결제행
    ''' follow, then every row added since nSAV_TOTROW gets the shared header and footer columns,
    ''' and finally the print is written to the work log.
    ''' </summary>
    Private Sub FP_WRITE(ByVal conn As OleDb.OleDbConnection, ByVal RM As Integer)
        ' n0거래구분 and n0거래방식 first hold the trade's own codes from the grid; the payment loop later
        ' overwrites them with each al결제행 entry's values.
        Dim initLine As Integer, nTotRow As Integer, i As Integer, nSAV_TOTROW As Integer, nPAGE As Integer, nDBROW As Integer, n0거래방식 As Integer, n0거래구분 As Integer, n0거래액 As Decimal, n0거래잔액 As Decimal
        Dim nTOTJAN As Decimal, n매출할인금액 As Decimal, nGUMTOT As Decimal, nBOXQTY As Decimal, nEAQTY As Decimal

        ' Only one case is tested, so nothing at all is laid out or logged unless Sm.GPR("9428")
        ' is true.
        Select Case True
            Case Sm.GPR("9428") ''잔액표시양식

                Dim nPRJANKB As Boolean

                Dim nTDC As Integer = CInt(util.cfg숫자("1766860", "1766884", ""))
                ' The decimal count used for box quantities falls back to 2 whenever the setting
                ' is outside 1 to 5; for example, 0 or 7 becomes 2, while 3 is kept.
                nTDC = util.IntIF(nTDC <= 0 Or nTDC > 5, 2, nTDC)

                Dim cTDJ As String, nTCUST As Integer, nTTMP As Integer, nFDC As Integer

                Dim nITEM As Integer, nRECKB As Integer, nTDJ As Decimal, nTEXP As Decimal, nTEXP1 As Decimal

                Dim cTTR As String, nQTYSUM As Decimal, nTSELTOT As Decimal, nTSELTOT2 As Decimal, nGTOT As Decimal, nGTOT2 As Decimal, n수량 As Decimal
                Dim n합계수량 As Decimal, n합계금액 As Decimal, nCHK As Boolean, c0거속명 As String, cGS입금 As String, i0len As Integer
                Dim nSUBPRI As Decimal, n이잔금누적 As Decimal, dt아래 As Date, n판매단가 As Decimal

                ' Every value for this trade is read from row RM, with columns located by name
                ' through fp검색창유틸.pos.
                cTDJ = FpS.Cells(RM, fp검색창유틸.pos("거래일", True, True)).Text
                nTCUST = CInt(util.drVAL(FpS.Cells(RM, fp검색창유틸.pos("거래처코드", True, True)).Text, True))
                nTTMP = CInt(FpS.Cells(RM, fp검색창유틸.pos("거래방식", True, True)).Value)
                n0거래구분 = CInt(FpS.Cells(RM, fp검색창유틸.pos("거래구분", True, True)).Value)
                n0거래방식 = CInt(FpS.Cells(RM, fp검색창유틸.pos("거래코드", True, True)).Value)

                ' vjv to vjz are filled here only so that F거래표광고문구 can receive them when the
                ' footer columns are written near the end.
                vjw = nTCUST
                vjz = CInt(util.drVAL(FpS.Cells(RM, fp검색창유틸.pos("합계금액", True, True)).Text, True))

                nFDC = CInt(util.drVAL(FpS.Cells(RM, fp검색창유틸.pos("전표번호", True, True)).Text, True))
                vjv = util.SUBS(cTDJ, 3, 10000000)
                vjx = nTTMP
                s담당 = FpS.Cells(RM, fp검색창유틸.pos("담당", True, True)).Text


                ' nTOTJAN stays zero unless this branch runs, and the carried-over balance printed
                ' later depends on it.
                If config.cfgFPJAN > 0 Or util.cfg숫자("1766994", "1767014", "") = 3 Then
                    Select Case cb출력조건.SelectedIndex + 1
                        Case 1 ''총이월
                            ' For a total carry-over, the balance is taken as of the day before
                            ' the trade date.
                            nTOTJAN = MainUt.CUSTJAN_DATE(conn, util.DTOC(util.CTOD(cTDJ).AddDays(-1), False, 0), -1, nTTMP, 0, 0, False)
                        Case 2, 3 ''월이월, 분기이월
                            If nTCUST = 0 Then
                                nTOTJAN = MainUt.CUSTJAN_DATE(conn, util.DTOC(util.CTOD(cTDJ).AddDays(-1), False, 0), -1, nTTMP, 0, 0, False)
                            Else
                                ' With a nonzero nTCUST, the call gets util.SUBS(cTDJ, 3, 8) and
                                ' nTCUST - 1 instead of the previous day.
                                nTOTJAN = MainUt.CUSTJAN_DATE(conn, util.SUBS(cTDJ, 3, 8), nTCUST - 1, nTTMP, 0, 0, False)
                            End If

                    End Select

                End If
                ' initLine is the number of item lines a page may hold before F행추가 is called again.
                initLine = MainUt.GPR_PageLine()

                ' The If(...,1,0) = 0 form makes nPRJANKB true when the paid-VIP condition fails.
                ' The next line then ORs in the special-trade case, and the line after ANDs with
                ' cfgKSINIT = 2. For example, if the paid condition holds and special trade 13
                ' does not apply, the result is false.
                nPRJANKB = If((util.cfg숫자("1767020", "1767040", "") = 2 Or util.cfg숫자("1767046", "1767066", "") = 3) AndAlso MainUt.VIP유료(False), 1, 0) = 0
                nPRJANKB = If(nPRJANKB OrElse (util.cfg숫자("1767072", "1767096", "") = 4 AndAlso MainUt.F특수업종(13)), 1, 0) <> 0
                nPRJANKB = If(nPRJANKB AndAlso config.cfgKSINIT = 2, 1, 0) <> 0
                If nPRJANKB Then

                    Dim Com As ArrayList

                    Com = New ArrayList()
                    Dim strValue As String

                    strValue = util.cfgRead("1767102", "1767124", "")
                    If config.cfgFCOMPB1 <> "" AndAlso config.cfgFCOMPB1 <> "없음" Then
                        ' strValue is read as a flag string: a "1" at position n selects company
                        ' name n, but only if that name is set and is not "없음".
                        If util.SUBS(strValue, 1, 1) = "1" Then
                            Com.Add(config.cfgFCOMPB1)
                        End If
                    End If
                    If config.cfgFCOMPB2 <> "" AndAlso config.cfgFCOMPB2 <> "없음" Then
                        If util.SUBS(strValue, 2, 1) = "1" Then
                            Com.Add(config.cfgFCOMPB2)
                        End If
                    End If
                    If config.cfgFCOMPB3 <> "" AndAlso config.cfgFCOMPB3 <> "없음" Then
                        If util.SUBS(strValue, 3, 1) = "1" Then
                            Com.Add(config.cfgFCOMPB3)
                        End If
                    End If
                    ' Each selected company name takes one line away from the page. For example,
                    ' initLine 20 with names 1 and 3 flagged ("101") leaves 18 lines.
                    initLine -= Com.Count

                End If

                ' nSAV_TOTROW marks where this trade's FpsDB rows begin, so the footer loop and
                ' the log touch only rows added now.
                nSAV_TOTROW = FpsDB.RowCount
                ' FpS전표 is sized to one row per entry of arJUSA, matching the item loop's index
                ' range.
                FpS전표.RowCount = arJUSA.GetUpperBound(0) + 1

                Dim dj입금행 As Decimal = New Decimal(util.drVAL(FpS.Cells(RM, fp검색창유틸.pos("입금행수", True, True)).Text, True))

                ' A trade with no item entries but a nonzero 입금행수 is handed to 품목없이입금내역만있을때
                ' together with the page and line counters, when the setting is 1.
                If arJUSA.Length = 0 AndAlso util.cfg숫자("1767180", "1767202", "") = 1 AndAlso dj입금행 <> 0 Then
                    Call 품목없이입금내역만있을때(conn, RM, nPAGE, nTotRow)
                End If

                ' The eight totals are cleared so that they cover only this trade's items.
                vlr = 0 : vls = 0 : d총입금액 = 0 : d총출고액 = 0 : d총입금액비고A = 0 : d총출고액비고A = 0 : d총회수금액 = 0 : d총회수할인금액 = 0
                '한줄 띄우기
                Dim cActive As String = util.cfgRead("1767208", "", "").Trim
                ' A value of 6 turns on grouping: items sharing the same arETC2 text are summed, and
                ' the sums are written on one line before the next group starts.
                Dim n입금행 As Integer = CInt(util.cfg숫자("1767232", "1767252", ""))
                Dim cWrite As String = "", nCHONG As Decimal = 0, nChong_geum As Decimal = 0, nTSAM As Decimal = 0

                ' arJUSA's bounds drive the loop. ar품목코드, arUTGROUP, ar금액, arECODE, ar수량, arETC2, arXCODE, ar단가, ar사유, ar구분,
                ' arDELDATE and arETC1 are read at the same index nTGIRO, so they must all be at least as
                ' long as arJUSA.
                For nTGIRO As Integer = 0 To arJUSA.GetUpperBound(0)

                    nITEM = ar품목코드(nTGIRO)
                    nRECKB = arUTGROUP(nTGIRO)
                    nTEXP = ar금액(nTGIRO)
                    nTEXP1 = arECODE(nTGIRO)
                    nTDJ = ar수량(nTGIRO)
                    cTTR = arETC2(nTGIRO)

                    ' nTotRow is the line number within the current page and is also the suffix of
                    ' every per-line column written below.
                    nTotRow += 1

                    ' If an item would land on the last line and a follow-up line will come after
                    ' it, that last line is blanked and marked "G". The count then goes past
                    ' initLine, so the item and its follow-up line move to the next page together.
                    If nTotRow = initLine Then
                        If cActive.Length > 0 Or (ar사유(nTGIRO).Trim.Length > 0 AndAlso util.cfg숫자("1767258", "1767280", "") = 1) Then
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("취소선" & util.PSTR(nTotRow), True, True)).Text = "G"
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("취소선적요" & util.PSTR(nTotRow), True, True)).Text = ""
                            nTotRow += 1
                        End If
                    End If

                    ' The first item always goes through F행추가, so a page row exists before any
                    ' column is written.
                    If nTotRow > initLine Or nTGIRO = 0 Then Call F행추가(nPAGE, nDBROW, RM, nTotRow, conn)
                    ' Each line's amount (nTEXP + nTEXP1) is summed by the trade's 구분 code. For
                    ' example, with codes 1, 3, 19 and 22, an amount of 1100 with quantity -2 and
                    ' nRECKB 0 adds 1100 to d총입금액, -1100 to d총입금액비고A and 1100 to d총회수금액.
                    Select Case n0거래구분
                        Case 1, 3, 19, 22
                            d총입금액 += nTEXP + nTEXP1
                            If nTDJ < 0 Then d총입금액비고A += ((nTEXP + nTEXP1) * -1)

                            If nRECKB <> 1 Then
                                d총회수금액 += nTEXP + nTEXP1
                            Else
                                d총회수할인금액 += nTEXP + nTEXP1
                            End If

                        Case 2, 4, 23
                            d총출고액 += nTEXP + nTEXP1
                            If nTDJ < 0 Then d총출고액비고A += ((nTEXP + nTEXP1) * -1)
                    End Select

                    If n입금행 = 6 Then
                        If nTGIRO = 0 Then
                            ' Seeding cWrite with the first group's text keeps an empty subtotal
                            ' line from being written before any item.
                            cWrite = cTTR
                        End If
                        ' When the group text changes, the previous group's sums are written on
                        ' the current line and the counters are cleared. The line then advances,
                        ' with a page break if needed, so the new item lands on the following
                        ' line. For example, with texts A, A, B, the sums of the two A items print
                        ' just before B.
                        If cWrite <> cTTR Then
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("입금행적요" & util.PSTR(nTotRow), True, True)).Text = "  " & cWrite & " 입금에서"
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("입금행수량" & util.PSTR(nTotRow), True, True)).Text = util.TRA(nCHONG, config.xxPICEA, "", -1, -1)
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("입금행공급금액" & util.PSTR(nTotRow), True, True)).Text = util.TRA(nChong_geum, config.xxPICEA, "", -1, -1)
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("입금행잔액" & util.PSTR(nTotRow), True, True)).Text = util.TRA(nTSAM, config.xxPICEA, "", -1, -1)
                            nCHONG = 0 : nChong_geum = 0 : nTSAM = 0
                            nTotRow += 1
                            If nTotRow > initLine Then Call F행추가(nPAGE, nDBROW, RM, nTotRow, conn)
                            cWrite = cTTR
                        End If

                        ' The group sums use ar수량, ar금액 and arECODE, the same values later written as
                        ' quantity, supply amount and the 거래세액 value.
                        nCHONG += ar수량(nTGIRO)
                        nChong_geum += ar금액(nTGIRO)
                        nTSAM += arECODE(nTGIRO)
                    End If

                    ' All per-line columns go to the one page row nDBROW, each named with the line
                    ' suffix.
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("품목란" & util.PSTR(nTotRow), True, True)).Text = F품목란(RM, nTGIRO)
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("품목코드란" & util.PSTR(nTotRow), True, True)).Text = ItemUT.ItemReadFast(conn, "품목코드", nITEM, False, False)

                    ' Items listed in x특수목적_비품목코드 get blank spec and unit columns and no unit
                    ' price. They are also left out of the quantity total below.
                    If util.ASCAN(config.x특수목적_비품목코드, ar품목코드(nTGIRO)) > -1 Then    ''x특수목적_비품목코드
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("규격란" & util.PSTR(nTotRow), True, True)).Text = ""     ''x특수목적_비품목코드
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("단위란" & util.PSTR(nTotRow), True, True)).Text = ""     ''x특수목적_비품목코드
                    Else
                        ' With both unit flags set, the unit text is quantity, "x", the item's
                        ' unit name, then arXCODE in brackets as util.drSTR renders it with nTDC
                        ' decimals. With DANWI alone the bracket is dropped, with BOXEA2 alone arXCODE
                        ' is followed by "박스", and with neither only the quantity is shown.
                        If ar품목코드(nTGIRO) > 0 And config.cfgGRP_DANWI = 1 And config.cfgGRP_BOXEA2 = 1 Then
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("단위란" & util.PSTR(nTotRow), True, True)).Text = util.TRA(ar수량(nTGIRO), config.xxPICEA, "", -1, -1).Trim & "x" & ItemUT.ItemReadFast(conn, "단위명", ar품목코드(nTGIRO), False, False) & "(" & util.drSTR(arXCODE(nTGIRO), nTDC) & ")"
                        ElseIf ar품목코드(nTGIRO) > 0 And config.cfgGRP_DANWI = 1 Then
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("단위란" & util.PSTR(nTotRow), True, True)).Text = util.TRA(ar수량(nTGIRO), config.xxPICEA, "", -1, -1).Trim & "x" & ItemUT.ItemReadFast(conn, "단위명", ar품목코드(nTGIRO), False, False)
                        ElseIf ar품목코드(nTGIRO) > 0 And config.cfgGRP_BOXEA2 = 1 Then
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("단위란" & util.PSTR(nTotRow), True, True)).Text = util.TRA(ar수량(nTGIRO), config.xxPICEA, "", -1, -1).Trim & "x" & util.drSTR(arXCODE(nTGIRO), nTDC) & "박스"
                        Else
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("단위란" & util.PSTR(nTotRow), True, True)).Text = util.TRA(ar수량(nTGIRO), config.xxPICEA, "", -1, -1)
                        End If
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("단가란" & util.PSTR(nTotRow), True, True)).Text = util.TRA(ar단가(nTGIRO), config.xxPICPR, "", -1, -1)
                    End If
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("합계금액란" & util.PSTR(nTotRow), True, True)).Text = util.TRG(ar금액(nTGIRO), config.xxPICGUM, "")

                    ' When the first setting is 0 and the second is at least 1, the third setting
                    ' chooses the note text (1) or the item barcode (2), and any other value
                    ' leaves the remark untouched. In every other case the remark shows arECODE.
                    If util.cfg숫자("1767602", "1767624", "") = 0 AndAlso util.cfg숫자("1767630", "1767652", "") >= 1 Then
                        Select Case util.cfg숫자("1767658", "1767680", "")

                            Case 1 ' 비고란 적요
                                FpsDB.Cells(nDBROW, fpDB유틸.pos("비고란" & util.PSTR(nTotRow), True, True)).Text = ar사유(nTGIRO)
                            Case 2 'BARCODE
                                FpsDB.Cells(nDBROW, fpDB유틸.pos("비고란" & util.PSTR(nTotRow), True, True)).Text = ItemUT.ItemReadFast(conn, "BARCODE", ar품목코드(nTGIRO), False, False)
                        End Select

                    Else
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("비고란" & util.PSTR(nTotRow), True, True)).Text = util.TRG(arECODE(nTGIRO), config.xxPICGUM, "")
                    End If

                    ' nGUMTOT sums ar금액 + arECODE over every item, including sales-discount items, and
                    ' is later written on every row of this trade.
                    nGUMTOT += ar금액(nTGIRO) + arECODE(nTGIRO)

                    ' The unnumbered 수량란, 판매금액란 and 판매비고란 columns are running totals for the page
                    ' row. They are parsed back from their formatted text with util.drVAL, added
                    ' to and re-formatted.
                    nQTYSUM = New Decimal(util.drVAL(FpsDB.Cells(nDBROW, fpDB유틸.pos("수량란", True, True)).Text, True))
                    If Array.IndexOf(config.x특수목적_비품목코드, nITEM) = -1 Then
                        nQTYSUM += ar수량(nTGIRO)
                    End If
                    nTSELTOT = util.drVAL(FpsDB.Cells(nDBROW, fpDB유틸.pos("판매금액란", True, True)).Text, True) + ar금액(nTGIRO)
                    nTSELTOT2 = util.drVAL(FpsDB.Cells(nDBROW, fpDB유틸.pos("판매비고란", True, True)).Text, True) + arECODE(nTGIRO)

                    FpsDB.Cells(nDBROW, fpDB유틸.pos("수량란", True, True)).Text = util.TRA(nQTYSUM, config.xxPICEA, "", -1, -1)
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("판매금액란", True, True)).Text = util.TRG(nTSELTOT, config.xxPICGUM, "")
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("판매비고란", True, True)).Text = util.TRG(nTSELTOT2, config.xxPICGUM, "")

                    ' s총출고액합산항목 selects what 총출고액란 sums. "총출고액" adds arXCODE. Any other non-empty value
                    ' splits ar수량 into box and piece counts with MainUt.Ea2Box, using the item's 수량
                    ' field, and sums these into two columns.
                    If s총출고액합산항목 <> "" Then
                        If s총출고액합산항목 = "총출고액" Then
                            nGTOT = util.drVAL(FpsDB.Cells(nDBROW, fpDB유틸.pos("총출고액란", True, True)).Text, True) + arXCODE(nTGIRO)
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("총출고액란", True, True)).Text = util.TRA(nGTOT, "", "", -1, -1)
                        Else
                            n수량 = CDec(ItemUT.ItemReadFast(conn, "수량", ar품목코드(nTGIRO), False, False))
                            Call MainUt.Ea2Box(n수량, ar수량(nTGIRO), False, nBOXQTY, nEAQTY, False)
                            nGTOT = util.drVAL(FpsDB.Cells(nDBROW, fpDB유틸.pos("총출고액란", True, True)).Text, True) + nBOXQTY
                            nGTOT2 = util.drVAL(FpsDB.Cells(nDBROW, fpDB유틸.pos("총출고액란(비고A)", True, True)).Text, True) + nEAQTY
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("총출고액란", True, True)).Text = util.TRA(nGTOT, "", "", -1, -1)
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("총출고액란(비고A)", True, True)).Text = util.TRA(nGTOT2, "", "", -1, -1)
                        End If
                    End If

                    ' This condition matches the one checked at the page's last line, so the extra
                    ' line reserved there is the one filled here: the note when one is present and
                    ' enabled, otherwise a dashed line.
                    If cActive.Length > 0 Or (ar사유(nTGIRO).Trim.Length > 0 AndAlso util.cfg숫자("1768022", "1768044", "") = 1) Then
                        nTotRow += 1

                        If ar사유(nTGIRO).Trim.Length > 0 AndAlso util.cfg숫자("1768050", "1768072", "") = 1 Then
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("취소선적요" & util.PSTR(nTotRow), True, True)).Text = "  " & ar사유(nTGIRO)
                        Else
                            FpsDB.Cells(nDBROW, fpDB유틸.pos("취소선적요" & util.PSTR(nTotRow), True, True)).Text = "------------------------------"
                        End If

                        FpsDB.Cells(nDBROW, fpDB유틸.pos("취소선" & util.PSTR(nTotRow), True, True)).Text = ""
                    End If

                    ' Items in x특수목적_매출할인품목코드 add their ar금액 to n매출할인금액. They still appear as
                    ' normal lines and in nGUMTOT.
                    If Array.IndexOf(config.x특수목적_매출할인품목코드, nITEM) > -1 Then
                        n매출할인금액 += ar금액(nTGIRO)
                        GoTo skp
                    End If
                    n합계수량 = util.drVAL(FpsDB.Cells(nDBROW, fpDB유틸.pos("공급금액란", True, True)).Text, True) + ar수량(nTGIRO)
                    n합계금액 = util.drVAL(FpsDB.Cells(nDBROW, fpDB유틸.pos("공급비고란", True, True)).Text, True) + ar금액(nTGIRO)
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("공급금액란", True, True)).Text = util.TRA(n합계수량, config.xxPICEA, "", -1, -1)
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("공급비고란", True, True)).Text = util.TRG(n합계금액, config.xxPICGUM, "")
skp:

                    ' Only the first layout choice also fills FpS전표. Row nTGIRO there mirrors item
                    ' nTGIRO, with names read through ItemUT.ItemReadFast.
                    If cb양식.SelectedIndex = 0 Then
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("품목란", True, True)).Text = ItemUT.ItemReadFast(conn, "품목명", ar품목코드(nTGIRO), False, False)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("포맷품명", True, True)).Text = ItemUT.ItemReadFast(conn, "포맷품명", ar품목코드(nTGIRO), False, False)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("수량", True, True)).Text = util.TRA(ar수량(nTGIRO), config.xxPICEA, "", -1, -1)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("단가", True, True)).Text = util.TRA(ar단가(nTGIRO), config.xxPICPR, "", -1, -1)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래금액", True, True)).Text = util.TRG(ar금액(nTGIRO), config.xxPICGUM, "")
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래잔액", True, True)).Text = util.TRG(arECODE(nTGIRO), config.xxPICGUM, "")
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("적요란", True, True)).Text = ar사유(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래처코드", True, True)).Text = nTCUST
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래처명", True, True)).Text = ar구분(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("전표번호", True, True)).Text = nTTMP
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("수불코드", True, True)).Text = arDELDATE(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("품목코드", True, True)).Text = ar품목코드(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래수량", True, True)).Text = ar수량(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래단가", True, True)).Text = ar단가(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래공급가", True, True)).Text = ar금액(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래세액", True, True)).Text = arECODE(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래적요", True, True)).Text = ar사유(nTGIRO)
                        FpS전표.Cells(nTGIRO, fp전표kp유틸.pos("거래담당자", True, True)).Text = arETC1(nTGIRO)
                    End If

                Next

                ' The last group has no following change to trigger its subtotal, so it is written
                ' here on a fresh line, with a page break if needed.
                If n입금행 = 6 Then  '' 입금행
                    nTotRow += 1
                    If nTotRow > initLine Then Call F행추가(nPAGE, nDBROW, RM, nTotRow, conn)

                    FpsDB.Cells(nDBROW, fpDB유틸.pos("입금행적요" & util.PSTR(nTotRow), True, True)).Text = "  " & cWrite & " 입금에서"
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("입금행수량" & util.PSTR(nTotRow), True, True)).Text = util.TRA(nCHONG, config.xxPICEA, "", -1, -1)
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("입금행공급금액" & util.PSTR(nTotRow), True, True)).Text = util.TRA(nChong_geum, config.xxPICEA, "", -1, -1)
                    FpsDB.Cells(nDBROW, fpDB유틸.pos("입금행잔액" & util.PSTR(nTotRow), True, True)).Text = util.TRA(nTSAM, config.xxPICEA, "", -1, -1)
                End If


                '거래구분별 출력
                nCHK = False
                For i = 0 To ar품목란정의.GetUpperBound(0)
                    If util.drAT("1", ar품목란정의(i, 0).ToString, False) > 0 Then
                        nCHK = True
                        Exit For
                    End If
                Next

                ' Each al결제행 entry holds, in order, 구분 code, 방식 code, amount, balance and name.
                ' Entries are printed one per line, and only when the trade has items and the
                ' setting is nonzero.
                For nTGIRO As Integer = 0 To al결제행.Count - 1

                    If arJUSA.Length = 0 Or util.cfg숫자("1768538", "1768558", "") = 0 Then Exit For

                    nTotRow += 1
                    If nTotRow > initLine Then
                        Call F행추가(nPAGE, nDBROW, RM, nTotRow, conn)
                    End If
                    n0거래구분 = al결제행(nTGIRO)(0)

                    n0거래방식 = al결제행(nTGIRO)(1)
                    n0거래액 = al결제행(nTGIRO)(2)

                    n0거래잔액 = al결제행(nTGIRO)(3)
                    c0거속명 = al결제행(nTGIRO)(4)
                    If n0거래방식 > 0 Then
                        ' The label is "--> ", then the KSTR2 text for the 구분 code, then the
                        ' company name when the 방식 code is positive, then the stored name.
                        cGS입금 = "--> " & MainUt.KSTR2(n0거래구분, 0) & "" & DBUtil.GuraeReadFast(conn, "업체명", n0거래방식, False, False) & "" & c0거속명
                    Else
                        cGS입금 = "--> " & MainUt.KSTR2(n0거래구분, 0) & "" & c0거속명
                    End If

                    ' The label's printed length, i0len, decides where the F품목란_입금내역용 text is
                    ' resumed, so the label covers that text's opening part instead of pushing it
                    ' right.
                    i0len = util.prtLEN(cGS입금)

                    FpsDB.Cells(nDBROW, fpDB유틸.pos("품목란" & util.PSTR(nTotRow), True, True)).Text = cGS입금 & util.prtSUBS(F품목란_입금내역용(nTGIRO), i0len + 1, 1000)

                    ' For codes 28 and 31 with a positive 방식 code, that company's name goes to
                    ' 담당란.
                    If (n0거래구분 = 28 Or n0거래구분 = 31) And n0거래방식 > 0 Then
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("담당란", True, True)).Text = DBUtil.GuraeReadFast(conn, "업체명", n0거래방식, False, False)
                    ElseIf nTTMP > 0 Then
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("담당란", True, True)).Text = DBUtil.GuraeReadFast(conn, "업체명", nTTMP, False, False)
                    End If

                    nSUBPRI = util.cfg숫자("1768658", "1768678", "")

                    ' The amount display depends on nSUBPRI. With amount 5000 and balance 500,
                    ' mode 1 shows 5500 with 500 as remark, mode 2 shows 5000 with 500, and any
                    ' other value shows 5500 with an empty remark.
                    If nSUBPRI = 1 Then
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("합계금액란" & util.PSTR(nTotRow), True, True)).Text = util.TRG(n0거래액 + n0거래잔액, config.xxPICGUM, "")
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("비고란" & util.PSTR(nTotRow), True, True)).Text = util.TRG(n0거래잔액, config.xxPICVAT, "") & " "
                    ElseIf nSUBPRI = 2 Then
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("합계금액란" & util.PSTR(nTotRow), True, True)).Text = util.TRG(n0거래액, config.xxPICGUM, "")
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("비고란" & util.PSTR(nTotRow), True, True)).Text = util.TRG(n0거래잔액, config.xxPICVAT, "") & " "
                    Else
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("합계금액란" & util.PSTR(nTotRow), True, True)).Text = util.TRG(n0거래액 + n0거래잔액, config.xxPICGUM, "")
                        FpsDB.Cells(nDBROW, fpDB유틸.pos("비고란" & util.PSTR(nTotRow), True, True)).Text = ""
                    End If
                Next

                '페이지 소계, 집계
                If FpsDB.RowCount > 0 Then
                    ' Only this trade's rows are filled here, and each gets the final page count
                    ' and the same header and footer values.
                    For i = nSAV_TOTROW To FpsDB.RowCount - 1
                        FpsDB.Cells(i, fpDB유틸.pos("취소선", True, True)).Text = util.STRT(FpsDB.Cells(i, fpDB유틸.pos("취소선", True, True)).Text, "", "G" & util.PSTR(nPAGE))
                        FpsDB.Cells(i, fpDB유틸.pos("페이지", True, True)).Text = nPAGE
                        FpsDB.Cells(i, fpDB유틸.pos("번호", True, True)).Value = True
                        ' The issue date is the picked date when ck발행일지정 is checked, otherwise the
                        ' trade date from the grid.
                        If ck발행일지정.Checked Then
                            FpsDB.Cells(i, fpDB유틸.pos("발행일", True, True)).Text = util.DTOC4(dt발행일.Value, False)
                        Else
                            FpsDB.Cells(i, fpDB유틸.pos("발행일", True, True)).Text = FpS.Cells(RM, fp검색창유틸.pos("거래일", True, True)).Text
                        End If
                        FpsDB.Cells(i, fpDB유틸.pos("발행번호", True, True)).Text = util.drVAL(FpS.Cells(RM, fp검색창유틸.pos("전표번호", True, True)).Text, True)
                        FpsDB.Cells(i, fpDB유틸.pos("담당", True, True)).Text = FpS.Cells(RM, fp검색창유틸.pos("담당", True, True)).Text

                        FpsDB.Cells(i, fpDB유틸.pos("합계금액", True, True)).Text = util.TRG(nGUMTOT, config.xxPICGUM, "")
                        FpsDB.Cells(i, fpDB유틸.pos("적요", True, True)).Text = FpS.Cells(RM, fp검색창유틸.pos("적요", True, True)).Text

                        If config.cfgFPJAN > 0 Or config.cfgPRINT_PR = 3 Then
                            ' The balance column is nTOTJAN + nGUMTOT minus the grid's 이잔금. For
                            ' example, 100000 + 33000 - 13000 gives 120000.
                            n이잔금누적 = nTOTJAN + nGUMTOT - util.drVAL(FpS.Cells(RM, fp검색창유틸.pos("이잔금", True, True)).Text, True)
                            FpsDB.Cells(i, fpDB유틸.pos("이월금", True, True)).Text = util.TRG(nTOTJAN, config.xxPICGUM, "")
                            FpsDB.Cells(i, fpDB유틸.pos("이잔금", True, True)).Text = util.TRG(n이잔금누적, config.xxPICGUM, "")
                        End If

                        ' This compares with the value left from an earlier trade before the line
                        ' further down overwrites 전일출력담당. A changed 담당 therefore marks the row
                        ' with "P".
                        If FpsDB.Cells(i, fpDB유틸.pos("전일출력담당", True, True)).Text = FpsDB.Cells(i, fpDB유틸.pos("담당", True, True)).Text Then
                            FpsDB.Cells(i, fpDB유틸.pos("표시담당자", True, True)).Text = ""
                        Else
                            FpsDB.Cells(i, fpDB유틸.pos("표시담당자", True, True)).Text = "P"
                        End If

                        FpsDB.Cells(i, fpDB유틸.pos("총입금액", True, True)).Text = util.TRG(d총입금액, config.xxPICGUM, "")
                        FpsDB.Cells(i, fpDB유틸.pos("총입금액(비고A)", True, True)).Text = util.TRG(d총입금액비고A, config.xxPICGUM, "")
                        FpsDB.Cells(i, fpDB유틸.pos("총회수금액", True, True)).Text = util.TRG(d총회수금액, config.xxPICGUM, "")
                        FpsDB.Cells(i, fpDB유틸.pos("총회수금액(할인)", True, True)).Text = util.TRG(d총회수할인금액, config.xxPICGUM, "")
                        FpsDB.Cells(i, fpDB유틸.pos("총출고액", True, True)).Text = util.TRG(d총출고액, config.xxPICGUM, "")
                        FpsDB.Cells(i, fpDB유틸.pos("총출고액(비고A)", True, True)).Text = util.TRG(d총출고액비고A, config.xxPICGUM, "")
                        ' The receipt and shipment sums add the negative-quantity totals, so
                        ' returned lines reduce them. For example, 1100 and -1100 give 0.
                        FpsDB.Cells(i, fpDB유틸.pos("입금합계금액", True, True)).Text = util.TRG(d총입금액 + d총입금액비고A, config.xxPICGUM, "")
                        FpsDB.Cells(i, fpDB유틸.pos("출고합계금액", True, True)).Text = util.TRG(d총출고액 + d총출고액비고A, config.xxPICGUM, "")
                        FpsDB.Cells(i, fpDB유틸.pos("전일출력담당", True, True)).Text = FpS.Cells(RM, fp검색창유틸.pos("담당", True, True)).Text
                        FpsDB.Cells(i, fpDB유틸.pos("출력지사1", True, True)).Text = DBUtil.GuraeReadFast(conn, "업체명", nTTMP, False, False)
                        FpsDB.Cells(i, fpDB유틸.pos("출력지사2", True, True)).Text = DBUtil.GuraeReadFast(conn, "업체명", nTTMP, False, False)
                        FpsDB.Cells(i, fpDB유틸.pos("출력지사3", True, True)).Text = DBUtil.GuraeReadFast(conn, "업체명", nTTMP, False, False)

                        FpsDB.Cells(i, fpDB유틸.pos("출력통합1", True, True)).Text = DBUtil.GuraeReadFast(conn, "업체명", nTTMP, False, False)
                        FpsDB.Cells(i, fpDB유틸.pos("출력통합2", True, True)).Text = DBUtil.GuraeReadFast(conn, "업체명", nTTMP, False, False)
                        FpsDB.Cells(i, fpDB유틸.pos("출력통합3", True, True)).Text = DBUtil.GuraeReadFast(conn, "업체명", nTTMP, False, False)

                        FpsDB.Cells(i, fpDB유틸.pos("거래표광고문구", True, True)).Text = F거래표광고문구(conn, i, vjv, nFDC, vjw, vjx, vjz)
                        FpsDB.Cells(i, fpDB유틸.pos("거래처코드", True, True)).Text = nTTMP
                        ' dt아래 is parsed back from the issue date just written, so the single-day
                        ' period text follows the picked issue date when one is set.
                        dt아래 = util.CTOD(FpsDB.Cells(i, fpDB유틸.pos("발행일", True, True)).Text)


                        ' A single date with the weekday from util.YOIL is shown when dt1 and dt2
                        ' fall on the same day or the second 출력조건 entry is chosen; otherwise the
                        ' period is shown as a range.
                        If util.DTOC(dt1.Value, False, 0) = util.DTOC(dt2.Value, False, 0) Or cb출력조건.SelectedIndex = 1 Then
                            FpsDB.Cells(i, fpDB유틸.pos("거래기간", True, True)).Text = dt아래.Year & "년" & dt아래.Month & "월" & dt아래.Day & "일 " & util.YOIL(dt아래, False) & ""
                        Else
                            FpsDB.Cells(i, fpDB유틸.pos("거래기간", True, True)).Text = util.DTOC4(dt1.Value, False) & " ~ " & util.DTOC4(dt2.Value, False)
                        End If

                        FpsDB.Cells(i, fpDB유틸.pos("할인합계", True, True)).Text = util.TRA(d수량합계, config.xxPICEA, "", -1, -1)

                        ' This overwrites the page running total built in the item loop: mode 1
                        ' copies the remark, mode 2 clears it, and any other value shows nGUMTOT.
                        n판매단가 = util.cfg숫자("1769422", "1769442", "")

                        If n판매단가 = 1 Then
                            FpsDB.Cells(i, fpDB유틸.pos("판매비고란", True, True)).Text = FpsDB.Cells(i, fpDB유틸.pos("비고란", True, True)).Text
                        ElseIf n판매단가 = 2 Then
                            FpsDB.Cells(i, fpDB유틸.pos("판매비고란", True, True)).Text = ""
                        Else
                            FpsDB.Cells(i, fpDB유틸.pos("판매비고란", True, True)).Text = util.TRG(nGUMTOT, config.xxPICGUM, "")
                        End If

                        FpsDB.Cells(i, fpDB유틸.pos("매출할인금액", True, True)).Text = util.TRG(n매출할인금액, config.xxPICGUM, "")
                        ' The item total excludes the sales-discount lines. For example, nGUMTOT
                        ' 55000 with n매출할인금액 5000 gives 50000.
                        FpsDB.Cells(i, fpDB유틸.pos("품목합계금액", True, True)).Text = util.TRG(nGUMTOT - n매출할인금액, config.xxPICGUM, "")

                    Next
                End If

                ' Page subtotals are added by F페이지소계 starting at this trade's first row, only when
                ' cfgGPAGESOGE is positive.
                If config.cfgGPAGESOGE > 0 Then Call F페이지소계(nSAV_TOTROW)

                ' This pass runs over every FpsDB row from zero, not only this trade's rows, using
                ' the final page count.
                For i = 0 To FpsDB.RowCount - 1
                    FpsDB.Cells(i, fpDB유틸.pos("취소선", True, True)).Text = util.STRT(FpsDB.Cells(i, fpDB유틸.pos("취소선", True, True)).Text, "", "G" & util.PSTR(nPAGE))
                Next
                '인쇄내역
                If FpsDB.RowCount > 0 AndAlso nSAV_TOTROW < FpsDB.RowCount Then
                    ' The log text joins six columns of this trade's first row with ":". The
                    ' action name includes the output method text that ILUTIL.a거래표출력방법 returns for
                    ' the setting's number.
                    Call MainUt.F작업로그기록(conn, FpsDB.Cells(nSAV_TOTROW, fpDB유틸.pos("거래처코드", True, True)).Text & ":" & FpsDB.Cells(nSAV_TOTROW, fpDB유틸.pos("거래처명", True, True)).Text & ":" &
                                                FpsDB.Cells(nSAV_TOTROW, fpDB유틸.pos("1769606", True, True)).Text & ":" & FpsDB.Cells(nSAV_TOTROW, fpDB유틸.pos("1769624", True, True)).Text & ":" &
                                                FpsDB.Cells(nSAV_TOTROW, fpDB유틸.pos("담당", True, True)).Text.Trim & ":" & FpsDB.Cells(nSAV_TOTROW, fpDB유틸.pos("전일출력담당", True, True)).Text.Trim,
                                                    "거래표출력(" & ILUTIL.a거래표출력방법(CInt(util.cfg숫자("1769694", "1769712", ""))) & ")", False, "", 0, "")
                End If

        End Select

    End Sub

End Class
