Partial Public Class CHOGE
    Inherits System.Windows.Forms.Form
#Region "대차대조표"
    ''' <summary>
    ''' Builds the ledger for the account picked in ListView1 in two passes over one in-memory list
    ''' of entries. The first pass folds every entry dated before MDAY1 into the opening balance
    ''' r재고자산 without printing it. The second pass prints each remaining entry into prt.fpS and
    ''' keeps a running balance in 계정원장잔액. Both passes use the same rules for how each kind of entry
    ''' moves the balance, so a change to one kind has to be made in both Select Case blocks.
    ''' </summary>
    Private Sub F계정원장(ByVal prt As frmPRINT)
        Dim fpIDX As Integer
        ' Starts at zero. It takes the stored opening amount with the monthly totals applied, then
        ' the effect of every entry before the period.
        Dim r재고자산 As Decimal
        ' Nothing below runs, and no preview opens, unless SELECCODE returns True.
        If (SELECCODE()) Then
            ' The loop body is empty, so after it fpIDX holds the last index in SelectedIndices.
            ' When several rows are selected, only the last one is used.
            For Each fpIDX In ListView1.SelectedIndices
            Next

            ' The account code is taken from bvb at the selected position. Val turns text that is
            ' not numeric into 0.
            Dim mcode As Integer = Val(bvb(fpIDX))

            ' Code 10 is not built here. The cash option is checked, SIGN produces the report
            ' instead, and the method returns.
            If mcode = 10 Then
                Me.rd현금.Checked = True
                SIGN(BANK_STR, 2, SAUP_STR, True, False, True)
                Return
            End If
            ' When MISUCHECK returns False the ledger is abandoned before any connection is
            ' opened.
            If MISUCHECK(&HF & YEAR4(MDAY1) & "." & YEAR4(MDAY2), MONTHCH2(MDAY1, "12"), Nothing) = False Then
                Return
            End If

            Dim docnum As String
            Dim i As Integer
            Dim n As Integer
            Dim code As Integer
            Dim buseo As Integer
            Dim jangbu As Integer
            Dim bdate As String
            Dim amt, dcamt, sdamt As Decimal
            Dim gubn As Integer
            Dim iamt As Decimal
            Dim bal As Decimal
            Dim cd, nm As String
            Dim jcode As Integer
            Dim acc As Integer
            Dim yy As Integer
            Dim VATNET, VATPOS, VATSUP, VATVAT As Decimal
            ' The list position is offset by 10 to index GURARR인덱스정렬. The result picks the account
            ' title shown in the subtitle next to the year range.
            Dim svGURNUM As Integer = GURARR인덱스정렬(fpIDX + 10)
            prt.SubTitle = New String() {YEAR4(MDAY1) & "." & YEAR4(MDAY2), GURSTR_Int_Str(svGURNUM, 6, 16).Trim}
            ' n is the month of the period start. Only the monthly columns for months 1 to n-1 are
            ' applied to the stored opening amount, so a period starting in month 1 skips the loop
            ' below entirely.
            n = MONTH(CTOD(YEAR4(MDAY1)))
            ' One connection serves the totals read and every yearly voucher read. Each early exit
            ' below closes it before returning.
            mgr30.Open()
            cmd = mgr30.CreateCommand
            ' Monthly totals sit in a per-year table named through cYY of the first year, and this
            ' selects the row for the chosen account code.
            cmd.CommandText = "Select * From GUR" & cYY(MYEAR1) & " Where  MCODE=" & mcode
            Try
                ' If the query fails, the connection is closed, the cursor restored and the error
                ' message shown before leaving.
                rd = cmd.ExecuteReader
            Catch exq As System.Exception
                mgr30.Close()
                Me.Cursor = Cursors.Arrow
                MsgBox(exq.Message)
                Exit Sub
            End Try

            ' Only the first matching row is read.
            If rd.Read Then
                bal = rd!BUDAMT
                ' For debit-side accounts (isCHA True) each month's BREAMT adds and BRNAMT
                ' subtracts; for other accounts the signs flip. Example: BUDAMT 1000, BREAMT01
                ' 200, BRNAMT01 50 and n = 2 give 1150 on the debit side and 850 otherwise.
                For i = 1 To n - 1
                    cd = "BREAMT" & STRZERO(i, 2)
                    nm = "BRNAMT" & STRZERO(i, 2)
                    If (isCHA(mcode)) Then
                        bal += rd(cd)
                        bal -= rd(nm)
                    Else
                        bal -= rd(cd)
                        bal += rd(nm)
                    End If

                Next
                ' The reader has to be closed before cmd runs another query on the same
                ' connection.
                rd.Close()
            Else
                rd.Close()
                mgr30.Close()
                ' Without a totals row there is no opening balance, so the ledger stops with a
                ' message and no preview.
                MsgBox("해당년도에 해당 회계의 전표가 존재하지 않습니다" & PSTR(MYEAR1))
                Exit Sub
            End If
            r재고자산 += bal
            ' 읽은전표 holds one Object array per entry, in the order rows are read across all years.
            ' Positions are fixed: 0 date, 1 kind, 2 the bvk value, 3 buseo, 4 jangbu, 5 bvo, 6
            ' bvp, 7 amt, 8 dcamt, 9 sdamt, 10 iamt, 11 docnum, 12 code. Both passes below read
            ' the entries back by these indexes.
            읽은전표 = New System.Collections.ArrayList
            ' Each year in the range has its own voucher table, chosen through cYY(yy). The tables
            ' are read one after another with the same command object.
            For yy = MYEAR1 To MYEAR2

                계정원장쿼리 = "Select * From GUR" & cYY(yy) & " Where "
                cmd.CommandText = "Select A.CODE,A.GUBN,B.BUSEO,B.JANGBU,B.DOCNUM,B.BDATE,B.JEDATE,B.MISUGUBN,B.AMT,B.DCAMT,B.SDAMT,B.IAMT,B.DCJIYK,B.MGYEJCODE,B.IMSIGUM From GURNUM" & _
                            계정원장쿼리 & " B Where " & drLEFT(MDAY1, 5) & " Between '01" & "' and '" & MDAY2 & "'"
                Try
                    rd = cmd.ExecuteReader
                Catch ex As System.Exception
                    mgr30.Close()
                    Me.Cursor = Cursors.Arrow
                    MsgBox(ex.Message)
                    Exit Sub
                End Try


                Do While rd.Read
                    bdate = rd!BDATE
                    buseo = rd!BUSEO
                    jangbu = rd!JANGBU
                    ' Only these four columns go through NullToNum or NullToStr. The columns
                    ' assigned directly around them must not be null, or the assignment fails.
                    bvk = Convert.ToInt32(NullToNum(rd!DCJIYK))
                    bvo = NullToStr(rd!MISUGUBN)
                    bvl = Convert.ToInt32(NullToNum(rd!MGYEJCODE))
                    bvp = NullToStr(rd!IMSIGUM)
                    gubn = rd!GUBN
                    amt = rd!AMT
                    dcamt = rd!DCAMT
                    sdamt = rd!SDAMT
                    iamt = rd!IAMT
                    docnum = rd!DOCNUM
                    code = Convert.ToInt32(NullToNum(rd!CODE))
                    ' Every row gives one entry whose kind is F옛날계정(gubn) rather than the raw
                    ' gubn. Rows with gubn 11 or 12 add more entries below.
                    읽은전표.Add(New Object() {bdate, F옛날계정(gubn), bvk, buseo, jangbu, bvo, bvp, amt, dcamt, sdamt, iamt, docnum, code})
                    Select Case gubn
                        Case 11
                            ' A gubn 11 row also gets a mirrored kind 20 entry. In it, bvl fills
                            ' the bvk slot, and buseo and jangbu, bvo and bvp, and amt and dcamt
                            ' trade places.
                            읽은전표.Add(New Object() {bdate, 20, bvl, jangbu, buseo, bvp, bvo, dcamt, amt, sdamt, iamt, docnum, code})
                            ' A nonzero iamt adds a third, kind 8 entry with amt 23, sdamt equal
                            ' to iamt and iamt 0. Its two account slots take dcamt, or 16 when
                            ' dcamt is below 10. Example: dcamt 5 and iamt 300 give bvk 16, amt
                            ' 23, dcamt 16, sdamt 300.
                            If iamt <> 0 Then
                                If dcamt < 10 Then
                                    읽은전표.Add(New Object() {bdate, 8, 16, buseo, jangbu, bvo, bvp, 23, 16, iamt, 0, docnum, code})
                                Else
                                    읽은전표.Add(New Object() {bdate, 8, dcamt, buseo, jangbu, bvo, bvp, 23, dcamt, iamt, 0, docnum, code})
                                End If
                            End If

                        Case 12
                            ' A gubn 12 row mirrors into a kind 21 entry, built the same way as
                            ' the kind 20 mirror above.
                            읽은전표.Add(New Object() {bdate, 21, bvl, jangbu, buseo, bvp, bvo, dcamt, amt, sdamt, iamt, docnum, code})
                            If iamt <> 0 Then
                                ' The third entry follows the gubn 11 rule but falls back to 126.
                                ' Here buseo and jangbu, and bvo and bvp, are stored in swapped
                                ' order.
                                If dcamt < 10 Then
                                    읽은전표.Add(New Object() {bdate, 8, 126, jangbu, buseo, bvp, bvo, 23, 126, iamt, 0, docnum, code})
                                Else
                                    읽은전표.Add(New Object() {bdate, 8, dcamt, jangbu, buseo, bvp, bvo, 23, dcamt, iamt, 0, docnum, code})
                                End If
                            End If
                    End Select
                Loop
                ' Closed before the next year's query reuses cmd.
                rd.Close()
            Next

            ' From here on all data comes from 읽은전표, so the connection is released.
            mgr30.Close()

            ' Stays -1 when no entry is dated on or after MDAY1. In that case only the
            ' brought-forward row and the closing rows are printed.
            Dim fposition As Integer = -1
            ' Opening-balance pass: entries are taken in list order, and each one dated before
            ' MDAY1 changes r재고자산 by the printing pass's rules without printing anything.
            For i = 0 To 읽은전표.Count - 1
                bdate = 읽은전표(i)(0)
                gubn = 읽은전표(i)(1)
                bvk = 읽은전표(i)(2)
                buseo = 읽은전표(i)(3)
                jangbu = 읽은전표(i)(4)
                bvo = 읽은전표(i)(5)
                bvp = 읽은전표(i)(6)
                amt = 읽은전표(i)(7)
                dcamt = 읽은전표(i)(8)
                sdamt = 읽은전표(i)(9)
                iamt = 읽은전표(i)(10)
                docnum = 읽은전표(i)(11)
                code = 읽은전표(i)(12)
                ' The first entry dated MDAY1 or later ends this pass and marks where printing
                ' starts. Entries after it are never folded into the opening balance, even if
                ' their dates are earlier.
                If bdate >= MDAY1 Then
                    fposition = i
                    Exit For
                End If
                ' And binds tighter than Or, so there are three alternatives. Kinds 6, 12, 21 and
                ' 34 qualify with amt in 10..x계정최대인덱스; kinds 5, 7, 8, 11, 20 and 35 with dcamt in
                ' that range; kinds 7 and 8 with any positive dcamt.
                If amt >= 10 And amt <= x계정최대인덱스 And ASCAN(New Integer() {6, 12, 21, 34}, gubn) > -1 Or dcamt >= 10 And dcamt <= x계정최대인덱스 And ASCAN(New Integer() {5, 7, 8, 11, 20, 35}, gubn) > -1 Or ((gubn = 7 Or gubn = 8) And dcamt > 0) Then
                    If (ASCAN(New Integer() {5, 7, 8, 11, 20, 35}, gubn) > -1) Then
                        acc = dcamt
                    Else
                        acc = amt
                    End If
                    ' Values outside 10..x계정최대인덱스 fall back to 1. Example: kind 7 with dcamt 5
                    ' passes the third alternative, takes acc 5 and ends as 1. Kind 6 with amt 50
                    ' keeps 50 when x계정최대인덱스 is at least 50.
                    acc = IIf(acc < 10 Or acc > x계정최대인덱스, 1, acc)
                Else
                    ' Otherwise acc comes from the bvk slot. Values outside 1 to GURARR's upper
                    ' bound fall back to 1.
                    acc = bvk
                    acc = IIf(acc >= 1 And acc <= GURARR.GetUpperBound(0), acc, 1)
                End If
                Select Case gubn
                    Case 1
                        ' jcode is 175 only when svFJEJO is 1 and code is 1; every other
                        ' combination gives 172.
                        If svFJEJO = 1 Then
                            If code = 1 Then
                                jcode = 175
                            Else
                                jcode = 172
                            End If
                        Else
                            jcode = 172
                        End If
                        If mcode = jcode Then
                            r재고자산 += sdamt
                        ElseIf mcode = 138 Then  '판매현금액
                            r재고자산 += iamt
                        End If

                    Case 2
                        ' When svFACC_JEGO is not 3 and svFJEJO is 1, codes 2 to 5 map to code +
                        ' 40 (code 3 gives 43). Anything else, or other settings, gives 193.
                        If svFACC_JEGO <> 3 And svFJEJO = 1 Then
                            If code >= 2 And code <= 5 Then
                                jcode = code + 40
                            Else
                                jcode = 193
                            End If
                        Else
                            jcode = 193
                        End If
                        If mcode = jcode Then
                            r재고자산 += sdamt  '대변이므로
                        ElseIf mcode = 56 Then  '비지정입금누계
                            r재고자산 += iamt
                        End If
                    Case 3, 24
                        If svFJEJO = 1 Then
                            If code = 1 Then
                                jcode = 175
                            Else
                                jcode = 172
                            End If
                        Else
                            jcode = 172
                        End If
                        If mcode = jcode Then
                            r재고자산 += sdamt
                        ElseIf mcode = 16 Then
                            r재고자산 += sdamt + iamt
                        ElseIf mcode = 138 Then  '판매현금액
                            r재고자산 += iamt
                        End If
                    Case 4, 16, 22, 26

                        If svFACC_JEGO <> 3 And svFJEJO = 1 Then
                            If code >= 2 And code <= 5 Then
                                jcode = code + 40
                            Else
                                jcode = 193
                            End If
                        Else
                            jcode = 193
                        End If
                        If mcode = jcode Then
                            r재고자산 += sdamt
                        ElseIf mcode = 126 Then
                            r재고자산 += sdamt + iamt
                        ElseIf mcode = 56 Then  '비지정입금누계
                            r재고자산 += iamt

                        End If


                    Case 5, 21, 35
                        ' When acc is the chosen account, a debit-side account falls by sdamt and
                        ' any other account rises by it.
                        If mcode = acc Then
                            If isCHA(acc) Then
                                r재고자산 -= sdamt
                            Else
                                r재고자산 += sdamt
                            End If
                        ElseIf mcode = 16 And acc >= 1 And acc <= 9 Then  '외상매출금
                            r재고자산 -= sdamt

                        End If
                    Case 11
                        If mcode = acc Then
                            If isCHA(acc) Then
                                ' The whole of sdamt plus iamt moves the matching account.
                                r재고자산 -= sdamt + iamt
                            Else
                                r재고자산 += sdamt + iamt
                            End If
                        ElseIf mcode = 16 And acc >= 1 And acc <= 9 Then  '외상매출금
                            r재고자산 -= sdamt + iamt

                        End If

                    Case 6, 12, 20, 34, 36
                        ' The direction is the reverse of kinds 5, 21 and 35: a debit-side account
                        ' rises by sdamt and others fall.
                        If mcode = acc Then
                            If isCHA(acc) Then
                                r재고자산 += sdamt
                            Else
                                r재고자산 -= sdamt
                            End If
                        ElseIf mcode = 126 And acc >= 1 And acc <= 9 Then
                            r재고자산 -= sdamt

                        End If
                    Case 7
                        ' The BI계정변환 match is tested first. When it hits, the 56 and acc branches
                        ' are skipped for that entry.
                        If mcode = BI계정변환(Convert.ToInt32(amt), False) Then
                            r재고자산 += sdamt
                        ElseIf mcode = 56 And iamt <> 0 Then  '비지정입금액
                            r재고자산 += iamt
                        ElseIf mcode = acc Then
                            If isCHA(acc) Then
                                r재고자산 -= sdamt + iamt
                            Else
                                r재고자산 += sdamt + iamt
                            End If
                        End If

                    Case 8

                        If mcode = BI계정변환(Convert.ToInt32(amt), False) Then
                            r재고자산 += sdamt
                        ElseIf mcode = 56 And iamt <> 0 Then  '비지정입금액
                            r재고자산 += iamt
                        ElseIf mcode = 132 And acc <= 9 And buseo > 0 Then  '은행
                            r재고자산 += sdamt + iamt
                        ElseIf mcode = acc Then
                            If isCHA(acc) Then
                                r재고자산 -= sdamt + iamt
                            Else
                                r재고자산 += sdamt + iamt
                            End If

                        End If

                    Case 9   '내국신용장
                        ' Kind 9 splits on the sign of sdamt. Positive amounts raise 186 and lower
                        ' 126. Negative amounts raise 330 and lower 16 by their magnitude; for
                        ' example sdamt -500 raises 330 by 500.
                        If mcode = 186 Then
                            If sdamt > 0 Then
                                r재고자산 += sdamt
                            End If
                        ElseIf mcode = 126 Then
                            If sdamt > 0 Then
                                r재고자산 -= sdamt
                            End If
                        ElseIf mcode = 330 Then
                            If sdamt < 0 Then
                                r재고자산 += sdamt * -1
                            End If
                        ElseIf mcode = 16 Then
                            If sdamt < 0 Then
                                r재고자산 -= sdamt * -1
                            End If
                        End If
                    Case 10  '받을어음
                        ' Ignored when svFACC_JEGO is 3. Account 209 falls by the magnitude of
                        ' sdamt either way (300 or -300 both lower it by 300), and 51 rises by the
                        ' magnitude.
                        If svFACC_JEGO <> 3 Then
                            If mcode = 209 Then
                                If sdamt > 0 Then
                                    r재고자산 -= sdamt
                                Else
                                    r재고자산 += sdamt
                                End If
                            ElseIf mcode = 51 Then
                                If sdamt > 0 Then
                                    r재고자산 += sdamt
                                Else
                                    r재고자산 -= sdamt
                                End If

                            End If
                        End If

                    Case 17 And svFSONMAE = 1  '선납세금
                        ' With iamt 0 all of sdamt counts as net and there is no VAT part.
                        If (iamt = 0) Then
                            VATNET = sdamt
                            VATVAT = 0
                        Else
                            If sdamt = 0 Then
                                VATPOS = 0
                            Else
                                ' VATPOS is the share iamt / sdamt rounded to two places, or 0
                                ' when sdamt is 0, which avoids a division by zero.
                                VATPOS = ROUND(iamt / sdamt, 2)
                            End If
                            ' The unit net is dcamt divided by 1.1, reduced by VATPOS and
                            ' truncated by Int. Net is that unit times amt, and VAT is a tenth of
                            ' net. Example: sdamt 1000, iamt 200, dcamt 1100, amt 3 give VATPOS
                            ' 0.2, VATSUP 800, VATNET 2400, VATVAT 240.
                            VATSUP = ROUND(dcamt / 1.1 * (1 - VATPOS), 4)
                            VATSUP = Int(VATSUP)
                            VATNET = VATSUP * amt
                            VATVAT = VATNET * 0.1
                        End If
                        If (mcode = 172) Then
                            r재고자산 += VATNET
                        ElseIf (mcode = 138) Then
                            r재고자산 += VATVAT
                        ElseIf (mcode = 16) Then
                            r재고자산 += VATNET + VATVAT
                        End If
                    Case 18 And svFSONMAE = 1
                        If (iamt = 0) Then
                            VATNET = sdamt
                            VATVAT = 0
                        Else
                            If sdamt = 0 Then
                                VATPOS = 0
                            Else
                                VATPOS = ROUND(iamt / sdamt, 2)
                            End If
                            VATSUP = ROUND(dcamt / 1.1 * (1 - VATPOS), 4)
                            VATSUP = Int(VATSUP)
                            VATNET = VATSUP * amt
                            VATVAT = VATNET * 0.1

                        End If

                        ' Same amounts as kind 17, with every account moved in the opposite
                        ' direction.
                        If mcode = 172 Then
                            r재고자산 -= VATNET
                        ElseIf mcode = 138 Then
                            r재고자산 -= VATVAT
                        ElseIf mcode = 16 Then
                            r재고자산 -= VATNET + VATVAT
                        End If
                    Case 19 And Not svFSONMAE = 1  '외상매출금대체
                        ' Net is sdamt less iamt; 1000 and 200 give 800. The same amount is added
                        ' to 172 or to 16.
                        VATNET = sdamt - iamt

                        If mcode = 172 Then
                            r재고자산 += VATNET
                        ElseIf mcode = 16 Then
                            r재고자산 += VATNET
                        End If
                End Select

            Next
            ' Reset before printing. bvr and bvs later take the opening balance for debit-side and
            ' other accounts and appear in the last row. bvt/bvu are printed per date and bvv/bvw
            ' per month, each zeroed after printing.
            bvr = 0
            bvs = 0
            bvt = 0 '총계정금액

            bvu = 0 '총계정금액

            bvv = 0 '종계정금액

            bvw = 0 '종계정금액


            ' The date of the current daily group. It stays empty until the first printed entry.
            Dim recentacc As String = ""
            ' Clears any rows left in the grid so the ledger starts from an empty sheet.
            prt.fpS.RowCount = 0
            Dim beforeJEACC As String
            If fposition = -1 Then
                ' With no entries in the period, the closing month label comes from MDAY1.
                beforeJEACC = drLEFT(MDAY1, 5)
                With prt.fpS
                    .RowCount += 1
                    계정원장출력행 = .RowCount - 1
                    .Cells(계정원장출력행, prt.pos("일자", True)).Text = "*** "
                    ' A debit-side account shows the opening balance in the 월/일 columns; other
                    ' accounts use 차변/대변잔액. 계정원장잔액 starts from this balance and becomes the running
                    ' balance.
                    If isCHA(mcode) Then
                        계정원장잔액 = r재고자산
                        bvr = 계정원장잔액
                        .Cells(계정원장출력행, prt.pos("월", True)).Text = TRG(계정원장잔액, xxPICGUM, "         **전   기   이   월**")
                        .Cells(계정원장출력행, prt.pos("일", True)).Text = TRG(계정원장잔액, xxPICGUM, "*******")
                    Else
                        계정원장잔액 = r재고자산
                        bvs = 계정원장잔액
                        .Cells(계정원장출력행, prt.pos("차변", True)).Text = TRG(계정원장잔액, xxPICGUM, "         **전   기   이   월**")
                        .Cells(계정원장출력행, prt.pos("대변잔액", True)).Text = TRG(계정원장잔액, xxPICGUM, "****************")
                    End If
                End With
            Else
                ' Printing pass, from the first entry in the period to the end of the list.
                For i = fposition To 읽은전표.Count - 1
                    bdate = 읽은전표(i)(0)
                    gubn = 읽은전표(i)(1)
                    bvk = 읽은전표(i)(2)
                    buseo = 읽은전표(i)(3)
                    jangbu = 읽은전표(i)(4)
                    bvo = 읽은전표(i)(5)
                    bvp = 읽은전표(i)(6)
                    amt = 읽은전표(i)(7)
                    dcamt = 읽은전표(i)(8)
                    sdamt = 읽은전표(i)(9)
                    iamt = 읽은전표(i)(10)
                    docnum = 읽은전표(i)(11)
                    code = 읽은전표(i)(12)

                    ' The brought-forward row is written once, before the first printed entry.
                    ' beforeJEACC is set from that entry's date, so the first entry never triggers
                    ' a month break.
                    If i = fposition Then
                        beforeJEACC = drLEFT(bdate, 5)
                        With prt.fpS
                            .RowCount += 1
                            계정원장출력행 = .RowCount - 1
                            .Cells(계정원장출력행, prt.pos("일자", True)).Text = "*** "
                            If isCHA(mcode) Then
                                계정원장잔액 = r재고자산
                                bvr = 계정원장잔액
                                .Cells(계정원장출력행, prt.pos("월", True)).Text = TRG(계정원장잔액, xxPICGUM, "         **전   기   이   월**")
                                .Cells(계정원장출력행, prt.pos("일", True)).Text = TRG(계정원장잔액, xxPICGUM, "*******")
                            Else
                                계정원장잔액 = r재고자산
                                bvs = 계정원장잔액
                                .Cells(계정원장출력행, prt.pos("차변", True)).Text = TRG(계정원장잔액, xxPICGUM, "         **전   기   이   월**")
                                .Cells(계정원장출력행, prt.pos("대변잔액", True)).Text = TRG(계정원장잔액, xxPICGUM, "****************")
                            End If
                        End With
                    End If
                    ' Daily totals are printed only when rd총계정 is checked.
                    If rd총계정.Checked = True Then
                        If EMPTY(recentacc) = True Then
                            recentacc = bdate
                        End If

                        ' On a date change, a row for the previous date shows bvt, bvu and 계정원장잔액.
                        ' 계정원장잔액 does not yet include the current entry, which is applied further
                        ' down, so it is the balance at the end of the previous date. The row is
                        ' skipped when both totals are zero, but the totals are still reset.
                        If recentacc <> bdate Then
                            If bvt <> 0 Or bvu <> 0 Then
                                With prt.fpS
                                    .RowCount += 1
                                    계정원장출력행 = .RowCount - 1

                                    .Cells(계정원장출력행, prt.pos("일자", True)).Text = YEAR4(recentacc)
                                    .Cells(계정원장출력행, prt.pos("적요", True)).Text = "총   계 "
                                    .Cells(계정원장출력행, prt.pos("차변잔액", True)).Text = TRG(bvt, xxPICGUM)
                                    .Cells(계정원장출력행, prt.pos("대변잔액", True)).Text = TRG(bvu, xxPICGUM)
                                    .Cells(계정원장출력행, prt.pos("금액2", True)).Text = TRG(계정원장잔액, xxPICGUM)
                                End With
                            End If

                            bvt = 0
                            bvu = 0

                            recentacc = bdate
                        End If
                    End If


                    ' A month break happens when the first five characters of the date change. It
                    ' prints a subtotal row with a top border from bvv and bvw, then resets them.
                    If beforeJEACC <> drLEFT(bdate, 5) Then
                        With prt.fpS
                            .RowCount += 1
                            계정원장출력행 = .RowCount - 1
                            .Cells(계정원장출력행, 0, 계정원장출력행, prt.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
                            .Cells(계정원장출력행, prt.pos("일자", True)).Text = "      " & YEAR4(beforeJEACC)
                            .Cells(계정원장출력행, prt.pos("차변", True)).Text = TRG(bvv, xxPICGUM)
                            .Cells(계정원장출력행, prt.pos("대변잔액", True)).Text = TRG(bvw, xxPICGUM)
                            bvv = 0 '종계정금액

                            bvw = 0 '종계정금액

                            beforeJEACC = drLEFT(bdate, 5)


                            ' Leaves an empty row before the next month's entries.
                            .RowCount += 1

                        End With
                    End If

                    ' Same account derivation as in the opening pass, including the fallback to 1.
                    If amt >= 10 And amt <= x계정최대인덱스 And ASCAN(New Integer() {6, 12, 34, 21}, gubn) > -1 Or dcamt >= 10 And dcamt <= x계정최대인덱스 And ASCAN(New Integer() {5, 7, 8, 11, 20, 35}, gubn) > -1 Or ((gubn = 7 Or gubn = 8) And dcamt > 0) Then
                        If (ASCAN(New Integer() {5, 7, 8, 11, 20, 35}, gubn) > -1) Then
                            acc = dcamt
                        Else
                            acc = amt
                        End If
                        acc = IIf(acc < 10 Or acc > x계정최대인덱스, 1, acc)
                    Else
                        acc = bvk
                        acc = IIf(acc >= 1 And acc <= GURARR.GetUpperBound(0), acc, 1)

                    End If
                    ' Each branch changes 계정원장잔액 exactly as the opening pass changes r재고자산 and passes
                    ' the amount to FCEACC with a first argument of 1 or 2. Where an amount can be
                    ' negative, its magnitude is passed with the other first argument.
                    Select Case gubn
                        Case 1
                            If svFJEJO = 1 Then
                                If code = 1 Then
                                    jcode = 175
                                Else
                                    jcode = 172
                                End If
                            Else
                                jcode = 172
                            End If
                            If mcode = jcode Then
                                계정원장잔액 += sdamt
                                FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                            ElseIf mcode = 138 And iamt <> 0 Then  '판매현금액
                                계정원장잔액 += iamt
                                FCEACC(2, bdate, gubn, amt, dcamt, iamt, docnum)
                            End If

                        Case 2
                            If svFACC_JEGO <> 3 And svFJEJO = 1 Then
                                If code >= 2 And code <= 5 Then
                                    jcode = code + 40
                                Else
                                    jcode = 193
                                End If
                            Else
                                jcode = 193
                            End If
                            If mcode = jcode Then
                                계정원장잔액 += sdamt  '대변이므로
                                FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                            ElseIf mcode = 56 And iamt <> 0 Then  '비지정입금누계
                                계정원장잔액 += iamt
                                FCEACC(1, bdate, gubn, amt, dcamt, iamt, docnum)
                            End If
                        Case 3, 24
                            If svFJEJO = 1 Then
                                If code = 1 Then
                                    jcode = 175
                                Else
                                    jcode = 172
                                End If
                            Else
                                jcode = 172
                            End If
                            If mcode = jcode Then
                                계정원장잔액 += sdamt
                                FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                            ElseIf mcode = 16 Then
                                계정원장잔액 += sdamt + iamt
                                FCEACC(1, bdate, gubn, amt, dcamt, sdamt + iamt, docnum)
                            ElseIf mcode = 138 And iamt <> 0 Then  '판매현금액
                                계정원장잔액 += iamt
                                FCEACC(2, bdate, gubn, amt, dcamt, iamt, docnum)
                            End If
                        Case 4, 16, 22, 26

                            If svFACC_JEGO <> 3 And svFJEJO = 1 Then
                                If code >= 2 And code <= 5 Then
                                    jcode = code + 40
                                Else
                                    jcode = 193
                                End If
                            Else
                                jcode = 193
                            End If
                            If mcode = jcode Then
                                계정원장잔액 += sdamt
                                FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                            ElseIf mcode = 126 Then
                                계정원장잔액 += sdamt + iamt
                                FCEACC(2, bdate, gubn, amt, dcamt, sdamt + iamt, docnum)
                            ElseIf mcode = 56 And iamt <> 0 Then  '비지정입금누계
                                계정원장잔액 += iamt
                                FCEACC(1, bdate, gubn, amt, dcamt, iamt, docnum)

                            End If


                        Case 5, 21, 35
                            If mcode = acc Then
                                If isCHA(acc) Then
                                    계정원장잔액 -= sdamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                Else
                                    계정원장잔액 += sdamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                End If
                            ElseIf mcode = 16 And acc >= 1 And acc <= 9 Then  '외상매출금
                                계정원장잔액 -= sdamt
                                ' A negative sdamt still goes through 계정원장잔액 -= sdamt, so the balance
                                ' rises. FCEACC gets the positive magnitude with 1 instead of 2.
                                If sdamt > 0 Then
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                Else
                                    FCEACC(1, bdate, gubn, amt, dcamt, sdamt * -1, docnum)
                                End If
                            End If
                        Case 11
                            If mcode = acc Then
                                If isCHA(acc) Then
                                    계정원장잔액 -= sdamt + iamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                Else
                                    계정원장잔액 += sdamt + iamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                End If
                            ElseIf mcode = 16 And acc >= 1 And acc <= 9 Then  '외상매출금
                                ' The balance moves by sdamt plus iamt, but only sdamt, or its
                                ' magnitude, is passed to FCEACC.
                                계정원장잔액 -= sdamt + iamt
                                If sdamt > 0 Then
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                Else
                                    FCEACC(1, bdate, gubn, amt, dcamt, sdamt * -1, docnum)
                                End If
                            End If
                        Case 6, 12, 20, 34, 36
                            If mcode = acc Then
                                If (isCHA(acc)) Then
                                    계정원장잔액 += sdamt
                                    FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                                Else
                                    계정원장잔액 -= sdamt
                                    FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                                End If
                            ElseIf mcode = 126 And acc >= 1 And acc <= 9 Then
                                계정원장잔액 -= sdamt
                                ' The mirror of kinds 5 and 35: positive sdamt goes with 1,
                                ' negative with 2 and its magnitude.
                                If sdamt > 0 Then
                                    FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                                Else
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt * -1, docnum)
                                End If
                            End If
                        Case 7
                            If mcode = BI계정변환(Convert.ToInt32(amt), False) Then
                                계정원장잔액 += sdamt
                                FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                            ElseIf mcode = 56 And iamt <> 0 Then  '비지정입금액
                                계정원장잔액 += iamt
                                FCEACC(1, bdate, gubn, amt, dcamt, iamt, docnum)
                            ElseIf mcode = acc Then
                                If isCHA(acc) Then
                                    계정원장잔액 -= sdamt + iamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                Else
                                    계정원장잔액 += sdamt + iamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                End If
                            End If
                        Case 8
                            If mcode = BI계정변환(Convert.ToInt32(amt), False) Then
                                계정원장잔액 += sdamt
                                FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                            ElseIf mcode = 56 And iamt <> 0 Then  '비지정입금액
                                계정원장잔액 += iamt
                                FCEACC(1, bdate, gubn, amt, dcamt, iamt, docnum)
                            ElseIf mcode = 132 And acc <= 9 And buseo > 0 Then  '은행
                                계정원장잔액 += sdamt + iamt
                                FCEACC(2, bdate, gubn, amt, dcamt, sdamt + iamt, docnum)
                            ElseIf mcode = acc Then
                                If isCHA(acc) Then
                                    계정원장잔액 -= sdamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                    ' For a debit-side account the iamt part goes through a second
                                    ' FCEACC call with amt -56, after the sdamt call. The total
                                    ' change is still sdamt plus iamt, as in the opening pass.
                                    If iamt <> 0 Then
                                        계정원장잔액 -= iamt
                                        FCEACC(2, bdate, gubn, -56, dcamt, iamt, docnum)
                                    End If
                                Else
                                    계정원장잔액 += sdamt + iamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt + iamt, docnum)
                                End If

                            End If

                        Case 9
                            ' Same sign split as in the opening pass. FCEACC always receives a
                            ' positive amount.
                            If mcode = 186 Then
                                If sdamt > 0 Then
                                    계정원장잔액 += sdamt
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                End If
                            ElseIf mcode = 126 Then
                                If sdamt > 0 Then
                                    계정원장잔액 -= sdamt
                                    FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                                End If
                            ElseIf mcode = 330 Then
                                If sdamt < 0 Then
                                    계정원장잔액 += sdamt * -1
                                    FCEACC(1, bdate, gubn, amt, dcamt, sdamt * -1, docnum)
                                End If
                            ElseIf mcode = 16 Then
                                If sdamt < 0 Then
                                    계정원장잔액 -= sdamt * -1
                                    FCEACC(2, bdate, gubn, amt, dcamt, sdamt * -1, docnum)
                                End If
                            End If
                        Case 10
                            ' The 209/51 rule from the opening pass. Negative sdamt is passed as
                            ' its magnitude with the other first argument.
                            If svFACC_JEGO <> 3 Then
                                If mcode = 209 Then
                                    If sdamt > 0 Then
                                        계정원장잔액 -= sdamt

                                        FCEACC(2, bdate, gubn, amt, dcamt, sdamt, docnum)
                                    Else
                                        계정원장잔액 += sdamt
                                        FCEACC(1, bdate, gubn, amt, dcamt, sdamt * -1, docnum)
                                    End If
                                ElseIf mcode = 51 Then
                                    If sdamt > 0 Then
                                        계정원장잔액 += sdamt

                                        FCEACC(1, bdate, gubn, amt, dcamt, sdamt, docnum)
                                    Else
                                        계정원장잔액 -= sdamt
                                        FCEACC(2, bdate, gubn, amt, dcamt, sdamt * -1, docnum)
                                    End If

                                End If
                            End If

                        Case 17 And svFSONMAE = 1  '선납세금
                            ' Same net/VAT calculation as in the opening pass, so both passes give
                            ' identical amounts for an entry.
                            If (iamt = 0) Then
                                VATNET = sdamt
                                VATVAT = 0
                            Else
                                If sdamt = 0 Then
                                    VATPOS = 0
                                Else
                                    VATPOS = ROUND(iamt / sdamt, 2)
                                End If

                                VATSUP = ROUND(dcamt / 1.1 * (1 - VATPOS), 4)
                                VATSUP = Int(VATSUP)
                                VATNET = VATSUP * amt
                                VATVAT = VATNET * 0.1
                            End If
                            If (mcode = 172) Then
                                계정원장잔액 += VATNET
                                FCEACC(2, bdate, gubn, amt, dcamt, VATNET, docnum)
                            ElseIf (mcode = 138) Then
                                계정원장잔액 += VATVAT
                                FCEACC(2, bdate, gubn, amt, dcamt, VATVAT, docnum)
                            ElseIf (mcode = 16) Then
                                계정원장잔액 += VATNET + VATVAT
                                FCEACC(1, bdate, gubn, amt, dcamt, VATNET + VATVAT, docnum)
                            End If
                        Case 18 And svFSONMAE = 1
                            If (iamt = 0) Then
                                VATNET = sdamt
                                VATVAT = 0
                            Else
                                If sdamt = 0 Then
                                    VATPOS = 0
                                Else
                                    VATPOS = ROUND(iamt / sdamt, 2)
                                End If
                                VATSUP = ROUND(dcamt / 1.1 * (1 - VATPOS), 4)
                                VATSUP = Int(VATSUP)
                                VATNET = VATSUP * amt
                                VATVAT = VATNET * 0.1

                            End If

                            If mcode = 172 Then
                                계정원장잔액 -= VATNET
                                FCEACC(1, bdate, gubn, amt, dcamt, VATNET, docnum)
                            ElseIf mcode = 138 Then
                                계정원장잔액 -= VATVAT
                                FCEACC(1, bdate, gubn, amt, dcamt, VATVAT, docnum)
                            ElseIf mcode = 16 Then
                                계정원장잔액 -= VATNET + VATVAT
                                FCEACC(2, bdate, gubn, amt, dcamt, VATNET + VATVAT, docnum)
                            End If

                        Case 19 And Not svFSONMAE = 1 '외상매출금대체
                            ' Net is sdamt less iamt, added to 172 with 2 or to 16 with 1.
                            VATNET = sdamt - iamt
                            If mcode = 172 Then
                                계정원장잔액 += VATNET
                                FCEACC(2, bdate, gubn, amt, dcamt, VATNET, docnum)
                            ElseIf mcode = 16 Then
                                계정원장잔액 += VATNET
                                FCEACC(1, bdate, gubn, amt, dcamt, VATNET, docnum)

                            End If
                    End Select

                Next
            End If

            ' The last daily group has no following date change, so its total row is written here.
            If rd총계정.Checked = True And (bvt <> 0 Or bvu <> 0) Then
                With prt.fpS
                    .RowCount += 1
                    계정원장출력행 = .RowCount - 1

                    .Cells(계정원장출력행, prt.pos("일자", True)).Text = YEAR4(recentacc)
                    .Cells(계정원장출력행, prt.pos("적요", True)).Text = "총   계 "
                    .Cells(계정원장출력행, prt.pos("차변잔액", True)).Text = TRG(bvt, xxPICGUM)
                    .Cells(계정원장출력행, prt.pos("대변잔액", True)).Text = TRG(bvu, xxPICGUM)
                    .Cells(계정원장출력행, prt.pos("금액2", True)).Text = TRG(계정원장잔액, xxPICGUM)

                End With
            End If

            ' Closing rows: the subtotal for the last month still held in beforeJEACC, then a
            ' starred row with the opening balance kept in bvr or bvs.
            With prt.fpS
                .RowCount += 1
                계정원장출력행 = .RowCount - 1
                .Cells(계정원장출력행, 0, 계정원장출력행, prt.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
                .Cells(계정원장출력행, prt.pos("일자", True)).Text = "      " & YEAR4(beforeJEACC)
                .Cells(계정원장출력행, prt.pos("차변", True)).Text = TRG(bvv, xxPICGUM)
                .Cells(계정원장출력행, prt.pos("대변잔액", True)).Text = TRG(bvw, xxPICGUM)
                .RowCount += 1
                계정원장출력행 = .RowCount - 1
                .Cells(계정원장출력행, 0, 계정원장출력행, prt.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
                .Cells(계정원장출력행, prt.pos("일자", True)).Text = "********  " & YEAR4(beforeJEACC)
                .Cells(계정원장출력행, prt.pos("차변", True)).Text = TRG(bvr, xxPICGUM)
                .Cells(계정원장출력행, prt.pos("대변잔액", True)).Text = TRG(bvs, xxPICGUM)
                ' When rd현금품목 is checked, the two amount columns are relabelled in the header.
                If (rd현금품목.Checked = True) Then
                    .ColumnHeader.Cells(0, prt.pos("차변", True)).Text = "판매"
                    .ColumnHeader.Cells(0, prt.pos("대변잔액", True)).Text = "판매잔액"

                End If
            End With

            Me.Cursor = Cursors.Arrow
            ' When the MULTI FORM setting is 0, the preview opens as an MDI child of n메인폼;
            ' otherwise it is shown as its own window.
            If cfg숫자("MULTI FORM", "USE", "") = 0 Then
                prt.MdiParent = n메인폼
            End If
            prt.Show()
        End If
    End Sub
#End Region
End Class
