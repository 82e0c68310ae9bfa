Imports VelnoLia.card.KiccVCAT.VCATGlobals
Imports VelnoLia.card.KiccVCAT

Partial Public Class C카드단말기

    ''' <summary>
    ''' Builds the customer slip as a list of printer lines in aMessage. It then joins them into one
    ''' string k, breaking pages along the way, adds the approval block, and sends k to the terminal
    ''' through KiccDLL. Its inputs are pCardInfo (the request), pCardResult (the terminal reply),
    ''' the Fps가상전표 item sheet and al미니프린터_인쇄정보. One OleDb connection serves the item, customer and
    ''' point reads.
    ''' </summary>
    Private Sub CARD_카드내역인쇄()
        Dim mComp, mMComp, mCardNo, mSeq, mSN, mOK_TM As String
        Dim strTERMI, strGAMANG As String
        Dim i As Integer
        Dim dr As System.Data.DataTable = Nothing
        Dim iTotCnt As Integer = 0

        Dim iTotAMT, iTotVAT, iTOT입금, iTOT대입 As Decimal
        Dim Remark As String
        Dim iTcode, iSign, iComm As Integer
        Dim iQty, iAmt As Decimal
        Dim p포인트사용 As Decimal
        Dim p전체금액, p현금금액, p카드금액, p잔액 As Decimal
        Dim mes As String

        DebugToFile("", False)

        Dim GUBUN As String = ""

        Dim ItemCode As New ITEM_CODE4

        DebugToFile("", False)

        Dim pc금액 As Decimal
        Dim pc부가세 As Decimal
        Dim pc봉사료 As Decimal
        Dim pc합계 As Decimal

        ' On a fresh slip with CD_사용금액 set to 2, the amounts come from the terminal reply. Net is
        ' total minus VAT minus service charge, so 11000 total, 1000 VAT and 0 service gives
        ' 10000.
        If Is카드영수증재발행 = False AndAlso cfg숫자(CD_사용금액, DEFAULT_CD_사용금액, "") = 2 Then
            pc금액 = drVAL(pCardResult.금액, True) - drVAL(pCardResult.VAT, True) - drVAL(pCardResult.봉사료, True)
            pc부가세 = drVAL(pCardResult.VAT, True)
            pc봉사료 = drVAL(pCardResult.봉사료, True)
            pc합계 = drVAL(pCardResult.금액, True)

            ' If the terminal approved a total different from the requested GUM, is요청완료금액체크 shows both
            ' amounts and keeps the reply-based figures. Without is요청완료금액체크 the requested figures replace
            ' them.
            If drVAL(pCardResult.금액, True) <> pCardInfo.GUM Then
                If is요청완료금액체크 Then
                    MsgBox("승인금액이 달라서 처리할 수 없습니다." & _
                            TRG(pCardInfo.GUM, xxPICGUM).Trim & " vs " & TRG(CDec(drVAL(pCardResult.금액, True)), xxPICGUM).Trim & "", MsgBoxStyle.Critical, "오류")
                Else
                    pc금액 = drVAL(CStr(pCardInfo.GUM), True) - drVAL(CStr(pCardInfo.VAT), True) - drVAL(CStr(pCardInfo.BONGSA), True)
                    pc부가세 = drVAL(CStr(pCardInfo.VAT), True)
                    pc봉사료 = drVAL(CStr(pCardInfo.BONGSA), True)
                    pc합계 = drVAL(CStr(pCardInfo.GUM), True)
                End If
            End If
        Else
            ' Reprints, and any other CD_사용금액 setting, take every amount from the request in
            ' pCardInfo.
            pc금액 = pCardInfo.GUM - pCardInfo.VAT - pCardInfo.BONGSA
            pc부가세 = pCardInfo.VAT
            pc봉사료 = pCardInfo.BONGSA
            pc합계 = pCardInfo.GUM
        End If

        ' On a fresh slip, any work other than approval flips the signs so the slip shows
        ' negatives. With is이중빼기방지 the total becomes 0 instead. pc합계 is added into the paid
        ' amounts at 398/400, so zero keeps it out of those sums.
        If Is카드영수증재발행 = False AndAlso pCardInfo.CARD_WORK <> eCARD_WORK.승인 Then
            pc금액 = pc금액 * -1
            pc부가세 = pc부가세 * -1
            pc봉사료 = pc봉사료 * -1
            If is이중빼기방지 Then
                pc합계 = 0
            Else
                pc합계 = pc합계 * -1
            End If
        End If

        DebugToFile("카드영수증 시작 mCARD_PRT-1", False)

        ' GUBUN stays empty for an approval. A cash receipt overrides whatever label the work kind
        ' set.
        Select Case pCardInfo.CARD_WORK
            Case eCARD_WORK.승인취소
                GUBUN = "매출취소"
            Case eCARD_WORK.환불
                GUBUN = "매출환불"
        End Select

        If pCardInfo.CARD_KIND = eCARD_KIND.현금영수증 Then
            GUBUN = "____현금영수증"
        End If

        ' These copies from the terminal reply are used only in the approval block built into go.
        strGAMANG = pCardResult.CARD_GAMANG
        strTERMI = pCardResult.CARD_TERMI
        mComp = pCardResult.CARD_COMP
        mMComp = pCardResult.CARD_MCOMP
        mCardNo = pCardResult.CARD_NO
        mSeq = pCardResult.CARD_OK_NO '거래일련번호
        mSN = pCardResult.CARD_SN
        mOK_TM = pCardResult.CARD_OK_TM

        Dim HALBU_Str As String = ""

        ' Installment text is set only for card payments. A month count above zero takes the combo
        ' box text, and zero prints the lump-sum label.
        If pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
            If pCardInfo.CARD_HALBU > 0 Then
                HALBU_Str = cb할부개월수.Text & "개월"
            Else
                HALBU_Str = "일시불"
            End If
        End If

        ' Indices 0 and 2 to 5 of al미니프린터_인쇄정보 are read below. Padding six blank entries keeps
        ' those reads in range when nothing has filled the list.
        If al미니프린터_인쇄정보.Count = 0 Then
            For i = 0 To 5
                al미니프린터_인쇄정보.Add("")
            Next
        End If

        DebugToFile("카드영수증 시작 mCARD_PRT-2", False)

        Dim aMessage As New ArrayList

        ' The first entry is a placeholder that is overwritten at 622/624 just before printing, so
        ' the following lines can be appended in order.
        aMessage.Add(mAP & AA38 & mAA)

        ' With no sheet, an empty one is created so later RowCount checks pass and the item
        ' section prints nothing. The date/slip-number header and the info line are printed only
        ' when a sheet already existed.
        If Fps가상전표 Is Nothing Then
            Fps가상전표 = New FarPoint.Win.Spread.SheetView
            Fps가상전표.RowCount = 0
        Else
            mes = SP3 & prtASPACE(YEAR4(mDate) & "년 " & YOIL(CTOD(mDate), False) & "", 24, ";") & prtRSPACE(STRZERO(mJunNo, 4) & " " & TIME(, True), 24) & AA30 & mAA
            aMessage.Add(mes)
            ' With is카드영수증_계정인쇄, the right column carries the trimmed part of KSTRfull(InWorkKind,
            ' 0) that SUBS takes from position 4. Otherwise it is padded blank to the same 18
            ' width.
            If is카드영수증_계정인쇄 Then
                mes = SP3 & prtASPACE(al미니프린터_인쇄정보(0), 30, " ") & prtRSPACE(SUBS(KSTRfull(InWorkKind, 0), 4, 10000000).Trim, 18) & AA30 & mAA
            Else
                mes = SP3 & prtASPACE(al미니프린터_인쇄정보(0), 30, " ") & prtRSPACE("", 18) & AA30 & mAA
            End If
            aMessage.Add(mes)
        End If

        mes = SP3 & REPL(AA30, 48) & mAA
        aMessage.Add(mes)

        mes = SP3 & VatUtil.sv공급자대체(캡션공급자, "", "") & mAA
        aMessage.Add(mes)

        mes = SP3 & VatUtil.sv공급자대체(캡션사업자, "", "") & SP1 & VatUtil.sv공급자대체(캡션사업자2, "", "") & mAA
        aMessage.Add(mes)

        ' The strGAMANG value reported by the terminal is appended to the representative line only
        ' when it is non-empty.
        If strGAMANG IsNot Nothing AndAlso strGAMANG.Length > 0 Then
            mes = SP3 & VatUtil.sv공급자대체(캡션대표자, "", "") & SP1 & strGAMANG & mAA
            aMessage.Add(mes)
        Else
            mes = SP3 & VatUtil.sv공급자대체(캡션대표자, "", "") & mAA
            aMessage.Add(mes)
        End If

        mes = SP3 & VatUtil.sv공급자대체(캡션주소, "", "") & mAA
        aMessage.Add(mes)

        '----상대거래처----
        If drAT(FIELD_SANGHO, p판매처Name) > 0 Or _
            drAT(FIELD_JUMIN, p판매처Name) > 0 Then

        Else
            ' The customer line prints only when drAT finds neither FIELD_SANGHO nor FIELD_JUMIN
            ' at a position above zero in the name.
            mes = SP3 & "거래처: " & p판매처Name & mAA
            aMessage.Add(mes)
        End If

        mes = SP3 & REPL(AA30, 48) & mAA
        aMessage.Add(mes)

        mes = SP3 & prtASPACE(AA38, 40, ";") & mAA
        aMessage.Add(mes)

        Dim DrCd As String = ""
        Dim L1 As String = ""
        Dim DRcode As String = ""
        Dim fqty As String = ""
        Dim fprice As String = ""
        Dim famt As String = ""

        ' is가상전표인쇄X is true whenever CARDPRT_FLAG is nonzero. In that case the per-item lines are
        ' skipped and a one- or two-line summary is printed after the loop.
        Dim is가상전표인쇄X As Boolean = BooIF(cfg숫자(CARDPRT_FLAG, DEFAULT_CARDPRT_FLAG, "") = 0, False, True)

        ' This connection stays open for the item lookup, the customer reads and the point
        ' calculation, and is closed at 501.
        Dim OLDB As New System.Data.OleDb.OleDbConnection(ConnStr)
        OLDB.Open()

        DebugToFile("카드영수증 시작 mCARD_PRT-3", False)

        If is가상전표인쇄X = False AndAlso Not Fps가상전표 Is Nothing AndAlso Fps가상전표.RowCount > 0 AndAlso cfg숫자(CARDPRT_FLAG, DEFAULT_CARDPRT_FLAG, "") = 1 Then

            Dim wBuff As String = ""

            ' Collects every positive item code into a SQL IN list, and drLEFT drops the trailing
            ' comma, so codes 12 and 40 give "(12,40)". Sorting the view by iCode lets
            ' DefaultView.Find at 291 search by code.
            For i = 0 To Fps가상전표.RowCount - 1
                iTcode = Fps가상전표.Cells(i, f전표.pos(f전표.fcode)).Value
                If iTcode > 0 Then
                    wBuff = wBuff & CStr(iTcode) & ","
                End If
            Next

            If wBuff <> "" Then
                wBuff = "(" & drLEFT(wBuff, wBuff.Length - 1) & ")"
                Dim da As New System.Data.OleDb.OleDbDataAdapter("select distinct iCode ,fname, mprice from item  where iCode in " & wBuff, OLDB)
                dr = New System.Data.DataTable
                da.Fill(dr)
                dr.DefaultView.Sort = "iCode"
            End If

            ' Column widths 13/9/11/15 match the detail line at 298. The header at 204 uses
            ' 20/13/15 to match the line at 303.
            mes = SP3 & prtRSPACE("코드", 13) & prtRSPACE("판매품명", 9) & prtRSPACE("판매수량", 11) & prtRSPACE("단가", 15) & "액계" & mAA
            aMessage.Add(mes)

        Else
            mes = SP3 & prtRSPACE("판매품명", 20) & prtRSPACE("판매수량", 13) & prtRSPACE("단가", 15) & "액계" & mAA
            aMessage.Add(mes)
        End If

        mes = SP3 & REPL(AA30, 48) & mAA
        aMessage.Add(mes)

        '상품목록====
        DebugToFile("카드영수증 시작 mCARD_PRT-4", False)

        ' Every row is visited, because rows with a blank or zero code are skipped rather than
        ' treated as the end of the sheet.
        If Not Fps가상전표 Is Nothing AndAlso Fps가상전표.RowCount > 0 Then
            DebugToFile("카드영수증 시작 mCARD_PRT-4-1", False)
            For i = 0 To Fps가상전표.RowCount - 1
                DebugToFile("카드영수증 시작 mCARD_PRT-4-2 : " & CStr(i), False)
                iTcode = Fps가상전표.Cells(i, f전표.pos(f전표.fcode)).Value
                iQty = Fps가상전표.Cells(i, f전표.pos(f전표.fqty)).Value
                iAmt = Fps가상전표.Cells(i, f전표.pos(f전표.fprice)).Value
                iSign = Fps가상전표.Cells(i, f전표.pos(f전표.부호)).Value

                DebugToFile("카드영수증 시작 mCARD_PRT-4-3", False)
                If iTcode > 0 Then 'fCode가 빈공간이 있다가 아래에 데이터가 있을수 있음. 주의
                    iTotCnt += 1

                    DebugToFile("카드영수증 시작 mCARD_PRT-4-4", False)
                    ' iTotAMT sums the fprice column except on code 91 rows, while iTotVAT sums
                    ' the VAT column of every counted row. The fqty column goes to iTOT입금 for sign
                    ' 0 and to iTOT대입 for sign 1; other signs reach neither.
                    If iTcode <> 91 Then
                        iTotAMT = iTotAMT + Fps가상전표.Cells(i, f전표.pos(f전표.fprice)).Value
                    End If

                    iTotVAT = iTotVAT + Fps가상전표.Cells(i, f전표.pos(f전표.VAT)).Value

                    If iSign = 0 Then
                        iTOT입금 = iTOT입금 + iQty
                    ElseIf iSign = 1 Then
                        iTOT대입 = iTOT대입 + iQty
                    End If

                    L1 = ""
                    fqty = ""
                    fprice = ""
                    famt = ""

                    DebugToFile("카드영수증 시작 mCARD_PRT-4-5", False)
                    ' The remark column is printed only when ONLYBARCODEPRT is 0.
                    If cfg숫자(ONLYBARCODEPRT, DEFAULT_ONLYBARCODEPRT, "") = 0 Then
                        Remark = Fps가상전표.Cells(i, f전표.pos(f전표.remark)).Text
                    Else
                        Remark = ""
                    End If

                    DebugToFile("카드영수증 시작 mCARD_PRT-4-6", False)
                    ' TrimEnd removes the lone trailing space left by " " & Remark when the remark
                    ' is empty.
                    If Fps가상전표.Cells(i, f전표.pos(f전표.descgubun)).Text.Trim = "" Then
                        L1 = Fps가상전표.Cells(i, f전표.pos(f전표.fname)).Text & (" " & Remark).TrimEnd
                    Else
                        L1 = Fps가상전표.Cells(i, f전표.pos(f전표.fname)).Text & " " & Fps가상전표.Cells(i, f전표.pos(f전표.descgubun)).Text & (" " & Remark).TrimEnd
                    End If

                    If iSign = 1 Then '// 부호 표기 해줌.
                        L1 = "  " & L1
                    End If

                    ' DrCd keeps the first counted row's text for the "외 n 품목" summary at 328.
                    If iTotCnt = 1 Then
                        DrCd = L1
                    End If

                    fqty = Fps가상전표.Cells(i, f전표.pos(f전표.fqty)).Text

                    DebugToFile("카드영수증 시작 mCARD_PRT-4-7", False)

                    ' Price and amount columns are filled only when cfgDANGA_PR is 0; otherwise
                    ' they print blank.
                    If config.cfgDANGA_PR = 0 Then
                        fprice = Fps가상전표.Cells(i, f전표.pos(f전표.fprice)).Text
                        If cfg숫자(CARDPRT_FLAG, DEFAULT_CARDPRT_FLAG, "") = 0 Then
                            famt = TRG(iQty * iAmt, config.xxPICGUM)
                        Else
                            famt = Fps가상전표.Cells(i, f전표.pos(f전표.famt)).Text
                        End If
                    End If

                    DebugToFile("카드영수증 시작 mCARD_PRT-4-8 : " & CStr(i), False)

                    ' Code 91 rows are not printed as items. Their price plus VAT, negated, adds
                    ' to p포인트사용, so -900 and -100 add 1000.
                    If iTcode = 91 Then
                        p포인트사용 += (drVAL(Fps가상전표.Cells(i, f전표.pos(f전표.fprice)).Text, True) + drVAL(Fps가상전표.Cells(i, f전표.pos(f전표.VAT)).Text, True)) * -1
                    ElseIf is가상전표인쇄X = False Then

                        mes = "  " & L1 & SP3
                        aMessage.Add(mes)

                        If cfg숫자(CARDPRT_FLAG, DEFAULT_CARDPRT_FLAG, "") = 1 Then

                            ' A code not found in the lookup table prints a blank code column.
                            iComm = dr.DefaultView.Find(iTcode)
                            If iComm > -1 Then
                                DRcode = dr.DefaultView(iComm).Item("iCode")
                            Else
                                DRcode = ""
                            End If

                            mes = SP3 & prtRSPACE(DRcode, 13) & prtRSPACE(fqty, 9) & prtRSPACE(fprice, 11) & prtRSPACE(famt, 15) & mAA
                            aMessage.Add(mes)

                        Else

                            mes = SP3 & prtRSPACE(fqty, 20) & prtRSPACE(fprice, 13) & prtRSPACE(famt, 15) & mAA
                            aMessage.Add(mes)
                        End If

                    End If

                    DebugToFile("카드영수증 시작 mCARD_PRT-4-9 : " & CStr(i), False)

                End If

            Next
        End If

        Dim mAmount As String = ""

        DebugToFile("카드영수증 시작 mCARD_PRT-7", False)

        ' The separator, totals and sum line appear only if at least one row had a positive code.
        If iTotCnt > 0 Then
            ' In summary mode a single item keeps its own line. More items print the first item's
            ' text plus the count of the rest, so 3 rows give "외 2 품목", followed by the iTotAMT
            ' and quantity totals.
            If is가상전표인쇄X Then
                If iTotCnt = 1 Then
                    mes = SP3 & L1 & AA30 & mAA
                    aMessage.Add(mes)
                    mes = SP3 & prtRSPACE(fqty, 20) & prtRSPACE(fprice, 13) & prtRSPACE(famt, 15) & mAA
                    aMessage.Add(mes)
                Else
                    mes = "" & DrCd & " 외 " & CStr(iTotCnt - 1) & " 품목 "
                    aMessage.Add(mes)
                    mes = "" & prtRSPACE(TRA(iTotAMT, config.xxPICEA, , ), 20) & prtRSPACE("", 13) & prtRSPACE(TRA(iTOT입금 + iTOT대입, xxPICGUM, , ), 15) & ""
                    aMessage.Add(mes)
                End If
            End If

            mes = SP3 & REPL(AA30, 48) & mAA
            aMessage.Add(mes)

            ' iTOT비과세 starts as the VAT column sum, and cfgPOSVAT 1 overwrites it.
            Dim iTOT비과세 As Decimal = iTotVAT
            Dim iTOT부가세 As Decimal

            If config.cfgPOSVAT = 1 Then

                ' Mode 1 treats iTOT입금 as a gross figure and divides it by 1.1. For 11000, the
                ' rounded quotient is 10000, which becomes iTOT입금, and the remainder of 1000
                ' becomes iTOT비과세.
                iTOT부가세 = ROUND(iTOT입금 / 1.1, 0)
                iTOT비과세 = iTOT입금 - iTOT부가세
                iTOT입금 = iTOT부가세

                mes = SP3 & "품목 :   " & TRA(iTOT입금, xxPICGUM, , ) & mAA
                aMessage.Add(mes)
                mes = SP3 & "부가세: +" & TRA(iTOT대입, xxPICGUM, , ) & mAA
                aMessage.Add(mes)
                mes = SP3 & "비과세: +" & TRA(iTOT비과세, xxPICGUM, , ) & mAA
                aMessage.Add(mes)
            ElseIf config.cfgPOSVAT = 2 Or config.cfgPOSVAT = 3 And iTotVAT <> 0 Then
                ' These modes print the VAT column sum on the service-charge line.
                mes = SP3 & "품목 :   " & TRA(iTOT입금, xxPICGUM, , ) & mAA
                aMessage.Add(mes)
                mes = SP3 & "부가세: +" & TRA(iTOT대입, xxPICGUM, , ) & mAA
                aMessage.Add(mes)
                mes = SP3 & "봉사료: +" & TRA(iTotVAT, xxPICGUM, , ) & mAA
                aMessage.Add(mes)
            End If

            If config.cfgDANGA_PR = 0 Then
                ' In mode 1 this re-adds the split, so 10000 + 0 + 1000 gives 11000. mAmount is
                ' also added into the balance at 408.
                mAmount = TRA(iTOT입금 + iTOT대입 + iTOT비과세, xxPICGUM, , )
            End If

            ' The "합계" label is 13 wide when the code column is shown and 11 wide otherwise,
            ' keeping the figures under the header columns.
            If is가상전표인쇄X = False AndAlso cfg숫자(CARDPRT_FLAG, DEFAULT_CARDPRT_FLAG, "") = 1 Then

                mes = SP3 & prtASPACE("합계", 13, ";") & prtRSPACE(TRA(iTotAMT, config.xxPICEA, , ), 9) & prtRSPACE("", 11) & prtRSPACE(mAmount, 15) & mAA

            Else

                mes = SP3 & prtASPACE("합계", 11, ";") & prtRSPACE(TRA(iTotAMT, config.xxPICEA, , ), 9) & prtRSPACE("", 13) & prtRSPACE(mAmount, 15) & mAA

            End If

            aMessage.Add(mes)

        End If

        DebugToFile("", False)

        ' The balance block prints only for work kinds 3 or 22 with cfgFPJAN 1, and not for
        ' composite-approval-only runs. Indices 2 to 5 hold total, cash, card and balance.
        If Not is복합결재승인only AndAlso (InWorkKind = 3 Or InWorkKind = 22) AndAlso config.cfgFPJAN = 1 Then
            mes = "" & REPL("", 48) & ""
            aMessage.Add(mes)

            p전체금액 = drVAL(CStr(al미니프린터_인쇄정보(2)), True)
            p현금금액 = drVAL(CStr(al미니프린터_인쇄정보(3)), True)
            p카드금액 = drVAL(CStr(al미니프린터_인쇄정보(4)), True)
            p잔액 = drVAL(CStr(al미니프린터_인쇄정보(5)), True)

            If Is카드영수증재발행 OrElse isDR_POS Then
                If is현금영수증 Then
                    p현금금액 = p현금금액
                Else
                    p카드금액 = p카드금액
                End If
            ElseIf is현금영수증 Then
                ' On a fresh slip, the pre-edit amount is swapped for this payment. For example,
                ' card 30000 minus 10000 and 1000 pre-edit, plus pc합계 11000, gives 30000.
                p현금금액 = p현금금액 - gum수정전 - vat수정전 + pc합계
            Else
                p카드금액 = p카드금액 - gum수정전 - vat수정전 + pc합계
            End If

            ' A cancellation zeroes both paid figures, so the balance below becomes total plus
            ' mAmount.
            If pCardInfo.CARD_WORK = eCARD_WORK.승인취소 Then
                p현금금액 = 0
                p카드금액 = 0
            End If

            ' Worked example: 50000 total, 0 cash, 30000 card and an 11000 slip sum give 31000.
            p잔액 = (p전체금액 - p현금금액 - p카드금액) + drVAL(mAmount, True)

            ' The total and balance lines depend on GuraeReadFast returning 0 for this customer.
            ' The cash and card lines at 415/417 always print.
            If DBUtil.GuraeReadFast(OLDB, "", p판매처, False, False) = 0 Then
                mes = "" & prtRSPACE(TRG(p전체금액, xxPICGUM), util.LEN(xxPICGUM)) & ""
                aMessage.Add(mes)
            End If

            mes = "" & prtRSPACE(TRG(p현금금액, xxPICGUM), util.LEN(xxPICGUM)) & ""
            aMessage.Add(mes)
            mes = "" & prtRSPACE(TRG(p카드금액, xxPICGUM), util.LEN(xxPICGUM)) & ""
            aMessage.Add(mes)

            If DBUtil.GuraeReadFast(OLDB, "", p판매처, False, False) = 0 Then
                mes = "" & prtRSPACE(TRG(p잔액, xxPICGUM), util.LEN(xxPICGUM)) & ""
                aMessage.Add(mes)
            End If
        End If

        ' When CARDPRT_NOT_POINT_SUNAP is 1, no points are computed and the point section at 505
        ' is skipped.
        Dim bool포인트누적 As Boolean = BooIF(cfg숫자(CARDPRT_NOT_POINT_SUNAP, DEFAULT_CARDPRT_NOT_POINT_SUNAP, "") = 1, True, False)
        Dim p적립 As Decimal
        Dim p사용전 As Decimal
        Dim 포인트대상금액합계 As Decimal
        Dim p입금합계 As Decimal
        Dim p대입합계 As Decimal

        DebugToFile("카드영수증 시작 mCARD_PRT-8", False)

        If bool포인트누적 = False Then
            ' Points are recalculated first, and the current balance is read back from the text
            ' box of 포인트관리.
            Dim oo As New 포인트관리
            oo.p거래처코드 = p판매처
            oo.F포인트재계산(OLDB)
            p사용전 = drVAL(oo.tb현재포인트.Text, True)
            DebugToFile(2 & "포인트 : " & p판매처 & " : " & p사용전)

            If Fps가상전표 IsNot Nothing AndAlso Fps가상전표.RowCount > 0 Then
                DebugToFile(3 & "포인트 : " & Fps가상전표.RowCount)
                Dim 거래처별포인트 As Decimal = DBUtil.GuraeReadFast(OLDB, "포인트", p판매처, False, False)

                ' Per-customer mode earns points only when the customer's rate is above 0. Items
                ' flagged is포인트 count famt if they are in x특수목적_매출할인품목코드, and price times quantity
                ' otherwise. For example, 20000 at a rate of 0.01 earns 200.
                If SetInfo IsNot Nothing AndAlso SetInfo.포인트_거래처별 = True Then

                    If 거래처별포인트 > 0 Then
                        DebugToFile(4)
                        For i = 0 To Fps가상전표.RowCount - 1
                            DebugToFile(5)
                            iTcode = Fps가상전표.Cells(i, f전표.pos(f전표.fcode)).Value
                            If iTcode > 0 AndAlso iTcode <> 91 Then
                                ItemCode = New ITEM_CODE4
                                ItemCode.Decoding(CStr(ItemUT.ItemReadFast(OLDB, "포인트", iTcode, False, False)))
                                If ItemCode.is포인트 Then
                                    If Array.IndexOf(config.x특수목적_매출할인품목코드, iTcode) > -1 Then
                                        포인트대상금액합계 += drVAL(Fps가상전표.Cells(i, f전표.pos(f전표.famt)).Text, True)
                                    Else
                                        포인트대상금액합계 += drVAL(Fps가상전표.Cells(i, f전표.pos(f전표.fprice)).Text, True) * drVAL(Fps가상전표.Cells(i, f전표.pos(f전표.fqty)).Text, True)
                                    End If
                                End If
                            End If
                        Next

                        p적립 = 포인트대상금액합계 * 거래처별포인트
                    End If

                Else
                    ' Otherwise famt is summed by row kind, then the card rate is applied to 대입
                    ' and the cash-or-non-card rate to 입금. If both sums are zero, the card and
                    ' cash figures from the balance block are used, and they stay 0 when that
                    ' block was skipped.
                    DebugToFile(6)
                    For i = 0 To Fps가상전표.RowCount - 1
                        Dim vv As Object = Fps가상전표.Cells(i, f전표.pos(f전표.kind)).Value
                        If vv = config.xKIND.입금 Then
                            p입금합계 = p입금합계 + Fps가상전표.Cells(i, f전표.pos(f전표.famt)).Value
                        ElseIf vv = config.xKIND.대입 Then
                            p대입합계 = p대입합계 + Fps가상전표.Cells(i, f전표.pos(f전표.famt)).Value
                        End If
                    Next

                    If SetInfo IsNot Nothing Then

                        If p입금합계 <> 0 Or p대입합계 <> 0 Then
                            p적립 = p대입합계 * drVAL(SetInfo.포인트_카드, True) + p입금합계 * drVAL(SetInfo.포인트_현금비카드, True)
                        Else
                            p적립 = p카드금액 * drVAL(SetInfo.포인트_카드, True) + p현금금액 * drVAL(SetInfo.포인트_현금비카드, True)
                        End If

                        ' A negative per-customer setting cancels any earning in this mode.
                        If 거래처별포인트 < 0 Then
                            p적립 = 0
                        End If

                        DebugToFile(7)

                    End If

                End If

            End If

        End If
        OLDB.Close()

        DebugToFile(8 & "포인트 : " & bool포인트누적 & "," & p포인트사용 & "," & p적립 & "" & p사용전)

        ' The point section prints when used, earned or prior points are nonzero. Without
        ' is포인트누적표시 the third figure is the new balance, for example 5000 - 1000 + 200 = 4200.
        If bool포인트누적 = False AndAlso (p포인트사용 <> 0 Or _
                                              p적립 <> 0 Or p사용전 <> 0) Then

            mes = SP3 & REPL(AA30, 48) & mAA
            aMessage.Add(mes)

            If is포인트누적표시 Then
                mes = "" & TRG(p포인트사용, xxPICGUM).Trim & "" & TRG(p적립, xxPICGUM).Trim & "" & TRG(p사용전, xxPICGUM).Trim & ""
            Else
                mes = "" & TRG(p포인트사용, xxPICGUM).Trim & "" & TRG(p적립, xxPICGUM).Trim & "" & TRG(p사용전 - p포인트사용 + p적립, xxPICGUM).Trim & ""
            End If
            aMessage.Add(mes)
        End If

        ' The footer appears when cfgKSINIT is at least 1, with each non-empty cfgFCOMPB value in
        ' brackets.
        If cfgKSINIT >= 1 Then
            mes = SP3 & REPL(AA30, 48) & mAA
            aMessage.Add(mes)
            If cfgFCOMPB1 <> "" Then
                mes = SP3 & "[" & cfgFCOMPB1 & "]" & mAA
                aMessage.Add(mes)
            End If
            If cfgFCOMPB2 <> "" Then
                mes = SP3 & "[" & cfgFCOMPB2 & "]" & mAA
                aMessage.Add(mes)
            End If
            If cfgFCOMPB3 <> "" Then
                mes = SP3 & "[" & cfgFCOMPB3 & "]" & mAA
                aMessage.Add(mes)
            End If
        End If

        '카드영수증 후면인쇄
        DebugToFile(17, False)

        Dim is프린터확인 As String = ""

        If 0 And cfg숫자(CARDPRT_BACK_FLAG, DEFAULT_CARDPRT_BACK_FLAG, "") = 1 Then
            is프린터확인 = "없음(프린터미설치)"
        ElseIf cfg숫자(CARD_단말기_자동종료, DEFAULT_CARD_단말기_자동종료, "") >= 1 Then
        Else
            is프린터확인 = "없음(프린터전원OFF)"
        End If

        If isDR_POS Then
            is프린터확인 &= "(1,4)"
        End If

        mes = SP3 & REPL(AA30, 48) & mAA
        aMessage.Add(mes)
        mes = SP3 & prtASPACE(is프린터확인, 24, ";") & prtRSPACE("", 24) & AA30 & mAA
        aMessage.Add(mes)

        ' This fixed line is added only when the sign-1 quantity total is nonzero.
        If iTOT대입 <> 0 Then
            mes = "    20006000"
            aMessage.Add(mes)
        End If

        DebugToFile("카드영수증업 종료1", False)

        Dim go As String = ""
        Dim go1 As String = ""

        ' go1 carries the date and four-digit slip number only when CARD_MM_1 is 0.
        If cfg숫자(CARD_MM_1, DEFAULT_CARD_MM_1, "") = 0 Then
            go1 &= "          "
            go1 = go1 & "" & STRT(mDate, "", "") & STRZERO(mJunNo, 4) & ""
        End If

        ' The approval block is built only when both the card number and the approval sequence
        ' came back. Its amounts carry the signs set at 63.
        If mCardNo <> "" AndAlso mSeq <> "" Then
            go &= ""
            go &= ""
            go = go & "" & GUBUN & ""
            go &= ""
            go &= ""
            go = go & "" & mComp & ""
            go &= ""
            go = go & "" & mCardNo & ""
            go = go & "" & mMComp & ""
            go = go & "" & strGAMANG & "" & strTERMI & ""
            go = go & "" & mSeq & ""
            go = go & "" & mOK_TM & ""
            go = go & "" & HALBU_Str & ""
            go = go & "" & TRG(pc금액, xxPICGUM) & ""
            go = go & "" & TRG(pc부가세, xxPICGUM) & ""
            go = go & "" & TRG(pc봉사료, xxPICGUM) & ""
            go = go & "" & TRG(pc합계, xxPICGUM) & ""
            If Is카드영수증재발행 = False AndAlso pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
                go &= ""
                go &= ""
                If cfg숫자("", "", "") = 2 Then
                    If pCardInfo.GUM > 50000 Then
                        go &= ""
                    End If
                Else
                    go &= ""
                End If
                go &= ""
            Else
                go &= ""
            End If
        End If

        Dim mCard결제내역 As String = ""

        mCard결제내역 &= AA30 & mAA
        mCard결제내역 &= ""
        mCard결제내역 &= ""
        mCard결제내역 &= ""

        Dim nPrt As Integer = -1

        Dim SD_1 As String = ""
        Dim SD_2 As String = ""
        Dim SD_3 As String = ""

        Dim k As String = ""

        If Util.cfgRead(CARD_PRINT_FILE_PATH, "", "").Trim.Length > 0 Then
            ' The placeholder from 116 is replaced here. The CARD_RES_COMP setting is appended
            ' only when CARD_PRINT_FILE_PATH is configured.
            aMessage(0) = mCard결제내역 & "" & Util.cfgRead(CARD_RES_COMP, "", "").Trim & ""
        Else
            aMessage(0) = mCard결제내역 & ""
        End If

        Dim ichk As Integer = 0
        k = ""
        ' Once more than 50 lines have been joined, separators are inserted and the counter
        ' resets. The last entry is always followed by go and go1.
        Dim pageLine As Integer = 50

        DebugToFile("", False)

        For i = 0 To aMessage.Count - 1
            k = k & aMessage(i)

            ichk = ichk + 1
            If ichk > pageLine Or i = aMessage.Count - 1 Then
                If i = aMessage.Count - 1 Then
                    k &= go
                    k &= go1
                    k &= AA30 & mAA
                Else
                    k &= AA30 & mAA & AA30 & mAA
                    k &= AA30 & mAA
                    ichk = 0
                End If
            End If

        Next

        ' A second copy of the approval block is appended for the supplier only when p공급자용인쇄 is 1
        ' and that block exists.
        If p공급자용인쇄 = 1 And go <> "" Then
            k &= AA30 & mAA
            k &= go
            k &= go1
            k &= AA30 & mAA
        End If

        ' SendBuff is the 4096-byte output buffer passed to KReqPrint.
        Dim SendBuff(4095) As Byte

        If Is카드영수증재발행 Then

            ' CARD_MM_1 set to 2 strips HALBUZI and HALBUZI2 from k and uses KReqPrint. Other
            ' settings pass k and its prtLEN length to epReqPrint, and the reprint path differs
            ' only in the extra string arguments.
            If cfg숫자(CARD_MM_1) = 2 Then
                k = STRT(k, HALBUZI, "")
                k = STRT(k, HALBUZI2, "")
                Dim Reserved, STX, ETX As String
                Reserved = "" : STX = "" : ETX = ""
                nPrt = KiccDLL.KReqPrint(k, Reserved, STX, ETX, SendBuff)
            Else
                Dim J1 As Integer = prtLEN(k)
                Dim Reserved2, STX As String
                Reserved2 = "" : STX = ""
                nPrt = KiccDLL.epReqPrint(k, J1, SD_1, Reserved2, STX)

            End If
        Else

            If cfg숫자(CARD_MM_1) = 2 Then
                k = STRT(k, HALBUZI, "")
                k = STRT(k, HALBUZI2, "")
                Dim Reserved, STX, ETX As String
                Reserved = "" : STX = "" : ETX = ""
                nPrt = KiccDLL.KReqPrint(k, Reserved, STX, ETX, SendBuff)
            Else
                nPrt = KiccDLL.epReqPrint(k, prtLEN(k), SD_1, SD_2, SD_3)
            End If

        End If

    End Sub


End Class
