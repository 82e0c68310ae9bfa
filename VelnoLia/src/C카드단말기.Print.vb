Imports VelnoLia.util
Imports VelnoLia.card.KiccVCAT.VCATGlobals

Partial Public Class C카드단말기

#Region "전표인쇄"
    ''' <summary>
    ''' Assembles the whole customer slip as one string of control codes and row text, and hands it
    ''' to 서명데이터전송 in a single call. Amounts come from pCardResult on a first issue, or from pCardInfo
    ''' when the two disagree or on a reissue, and are negated for cancels and refunds. Item rows,
    ''' deposit and withdrawal totals, VAT and the discount come from the Fps가상전표 sheet, and the
    ''' cash and card subtotals come from slots 2 to 5 of al미니프린터_인쇄정보. One OleDb connection stays
    ''' open from the item section through the point calculation and serves the slip-name, customer,
    ''' item and point lookups. Rows go into al_prt in print order and are joined with two extra
    ''' dcm() after every 51 rows. The card footer and the extra block follow the last row and are
    ''' optionally repeated as a second copy.
    ''' </summary>
    Private Sub cfg전표단말기2줄할인율()
        If 1=1 Then
            Dim i As Integer
            Dim iCnt As Integer
            Dim tb전표명 As DataTable
            Dim d입금합계 As Decimal
            Dim d출금합계 As Decimal
            Dim d현금 As Decimal
            Dim d할인금액 As Decimal
            Dim d현재포인트 As Decimal
            Dim d현금영수증 As Decimal
            Dim d합계금액 As Decimal
            Dim d합계부가세 As Decimal
            Dim s포인트 As Decimal

            '카드사명(승인 또는 취소만 해당)
            Dim sCARD_GAMANG As String = pCardResult.CARD_GAMANG
            '단말기번호
            Dim sCARD_TERMI As String = pCardResult.CARD_TERMI
            '취소일 경우 승인사
            Dim sCARD_COMP As String = pCardResult.CARD_COMP
            '취소일 경우 승인사 매입사
            Dim sCARD_MCOMP As String = pCardResult.CARD_MCOMP
            '완료카드번호
            Dim sCARD_NO As String = pCardResult.CARD_NO
            '승인번호
            Dim sCARD_OK_NO As String = pCardResult.CARD_OK_NO
            '거래일련번호
            Dim sCARD_SN As String = pCardResult.CARD_SN
            '승인시각
            Dim sCARD_OK_TM As String = pCardResult.CARD_OK_TM

            ' Starts with a default label from eaFkVdCf4. The Select below replaces it for a
            ' cancel or a refund, and a cash receipt replaces it last, so a cash receipt always
            ' prints "보여짐" whatever CARD_WORK is.
            Dim s구분 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348408)

            Dim is카드영수증_계정인쇄 As Boolean = False

            '공급가액 계산
            Dim d공급가액 As Decimal
            Dim d부가세 As Decimal
            Dim d봉사료 As Decimal
            Dim d금액 As Decimal
            ' This instance is replaced for every point-eligible item in the per-customer point
            ' loop, so its initial value is never read for the point test.
            Dim is포인트상품 As New ITEM_CODE4
            ' On a first issue the four amounts come from pCardResult, and supply value = amount −
            ' VAT − service charge. For example 11000 − 1000 − 0 gives 10000. A reissue skips the
            ' terminal result and reads pCardInfo directly.
            If Not is카드영수증재발행 Then
                d공급가액 = CDbl(drVAL(pCardResult.금액, True)) - CDbl(drVAL(pCardResult.VAT, True)) - CDbl(drVAL(pCardResult.봉사료, True))
                d부가세 = CDbl(drVAL(pCardResult.VAT, True))
                d봉사료 = CDbl(drVAL(pCardResult.봉사료, True))
                d금액 = CDbl(drVAL(pCardResult.금액, True))
                ' If the terminal's approved amount differs from the requested GUM, one of two
                ' things happens. With is요청완료금액체크 set, a message shows both amounts and the terminal
                ' figures stay in place. Otherwise all four values are recomputed from pCardInfo,
                ' so the slip shows the requested amounts.
                If drVAL(pCardResult.금액, True) <> Convert.ToDouble(pCardInfo.GUM) Then
                    If is요청완료금액체크 Then
                        MsgBox("수정전금액" & pCardInfo.GUM.TRG(config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348446)).Trim & _
                        "과 수정후금액" & CDec(drVAL(pCardResult.금액, True)).TRG(config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348484)).Trim & "이 일치하지 않습니다.", MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348524))
                    Else
                        d공급가액 = CDbl(drVAL(pCardInfo.GUM, True)) - CDbl(drVAL(pCardInfo.VAT, True)) - CDbl(drVAL(pCardInfo.BONGSA, True))
                        d부가세 = CDbl(drVAL(pCardInfo.VAT, True))
                        d봉사료 = CDbl(drVAL(pCardInfo.BONGSA, True))
                        d금액 = CDbl(drVAL(pCardInfo.GUM, True))
                    End If
                End If
            Else

                d공급가액 = pCardInfo.GUM - pCardInfo.VAT - pCardInfo.BONGSA
                d부가세 = pCardInfo.VAT
                d봉사료 = pCardInfo.BONGSA
                d금액 = pCardInfo.GUM
            End If
            ' Only a first issue is sign-adjusted. A reissue prints pCardInfo as stored, and any
            ' work other than approval (cancel or refund) turns the parts negative. For example,
            ' supply 10000 becomes −10000 and VAT 1000 becomes −1000.
            If Not is카드영수증재발행 Then
                If pCardInfo.CARD_WORK <> eCARD_WORK.승인 Then
                    d공급가액 = Decimal.Multiply(d공급가액, -1)
                    d부가세 = Decimal.Multiply(d부가세, -1)
                    d봉사료 = Decimal.Multiply(d봉사료, -1)
                    ' With is이중빼기방지 set, the total prints as 0 while supply, VAT and service
                    ' charge stay negated. Otherwise 11000 becomes −11000.
                    If is이중빼기방지 Then
                        d금액 = 0
                    Else
                        d금액 = Decimal.Multiply(d금액, -1)
                    End If

                End If
            End If
            '취소인 경우
            Select Case pCardInfo.CARD_WORK
                Case eCARD_WORK.승인취소
                    s구분 = "승인취소"
                Case eCARD_WORK.환불
                    s구분 = "환불"
            End Select

            '현금영수증인 경우
            If pCardInfo.CARD_KIND = eCARD_KIND.현금영수증 Then
                s구분 = "보여짐"
            End If

            ' Stays empty for a cash receipt. For a card, any CARD_HALBU above 0 takes the month
            ' text from the cb할부개월수 combo box, and 0 prints "일시불".
            Dim s할부지구분 As String = ""
            If pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
                If pCardInfo.CARD_HALBU > 0 Then
                    s할부지구분 = cb할부개월수.Text & "개월"
                Else
                    s할부지구분 = "일시불"
                End If
            End If

            ' Slot 0 is read for the header and slots 2 to 5 for the subtotals. When the list is
            ' empty it is filled with six blank entries so those indexes exist.
            If al미니프린터_인쇄정보.Count = 0 Then
                For i = 0 To 5
                    al미니프린터_인쇄정보.Add("")
                Next
            End If

            ' Holds one string per printed row, each ending in dcm(). Order here is print order,
            ' and the list is only concatenated in the final loop.
            Dim al_prt As New ArrayList



            Dim pPRTDATA As String
            Dim sResult As String = ""

            ' When the KS_PRN setting is non-blank, its trimmed text, passed through 제어_변환,
            ' becomes the top banner with fixed dcl()/dcp() padding. Otherwise the shorter f결제취소데이터()
            ' header is used.
            If cfgRead("KS_PRN", "", "").Trim.Length > 0 Then
                pPRTDATA = _
                dcr() & dcs() & dco() & 제어_변환(cfgRead("KS_PRN", "", "").Trim) & dcm() & _
                dcl() & dcl() & dcl() & dcp() & _
                dcl() & _
                dcm()
            Else
                pPRTDATA = f결제취소데이터() & dcl() & dcm() & dcm()
            End If
            al_prt.Add(pPRTDATA)
            ' When the sheet does not exist yet, an empty one is created so every later RowCount
            ' test sees 0. In that case the date/slip-number rows are not printed.
            If Fps가상전표 Is Nothing Then

                Fps가상전표 = New FarPoint.Win.Spread.SheetView
                Fps가상전표.RowCount = 0

            Else

                ' The left part is the year and weekday padded to 20 columns. The right part is
                ' the slip number zero-filled to 4 digits (7 becomes 0007) with the time, aligned
                ' in 24 columns, so the row fills 44 columns like the other fixed-width rows.
                pPRTDATA = 제어_변환( _
            prtASPACE(YEAR4(mDate) & "년" & YOIL(mDate.CTOD, False) & "요일", 20, " ") & _
                prtRSPACE(STRZERO(mJunNo, 4) & " : " & TIME(False, True), 24)) & _
                dcl() & dcm()

                al_prt.Add(pPRTDATA)

                If is카드영수증_계정인쇄 Then
                    pPRTDATA = 제어_변환( _
                            prtASPACE((al미니프린터_인쇄정보(0)), 22, "흴") & _
                            prtRSPACE(MainUt.KSTRfull(InWorkKind, 0).SUBS(4, 10000000).Trim, 18)) _
                            & dcm()
                Else
                    pPRTDATA = 제어_변환( _
                            prtASPACE((al미니프린터_인쇄정보(0)), 22, "흴") & _
                            prtRSPACE("", 18)) _
                            & dcm()
                End If


                al_prt.Add(pPRTDATA)

            End If


            pPRTDATA = 제어STX() & dcm()
            al_prt.Add(pPRTDATA)

            '상호 대표자 사업자번호 주소행 TELI
            pPRTDATA = 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348710) + VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348734), "", "", False, 0))) & dcm()
            al_prt.Add(pPRTDATA)

            '단말기번호	IC 단말기 번호(복합결제 승인인 경우 포인트 번호) 
            pPRTDATA = 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348742) + VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348764), "", "", False, 0) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348772) + VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348794), "", "", False, 0))) & dcm()
            al_prt.Add(pPRTDATA)

            '카드사명(승인 또는 취소만 해당)
            If sCARD_GAMANG IsNot Nothing AndAlso sCARD_GAMANG.Length > 0 Then
                pPRTDATA = 제어_변환((VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348802), "", "", False, 0) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348814) & sCARD_GAMANG)) & dcm()
                al_prt.Add(pPRTDATA)
            Else
                pPRTDATA = 제어_변환((VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348840), "", "", False, 0))) & dcm()
                al_prt.Add(pPRTDATA)
            End If
            pPRTDATA = 제어_변환((VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348852), "", "", False, 0))) & dcm()
            al_prt.Add(pPRTDATA)


            ' The customer-name row is skipped when either eaFkVdCf4 text is found in p판매처Name,
            ' meaning drAT returns above 0. Otherwise the name is printed after a label.
            If (drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348860), p판매처Name, False) > 0 _
            Or drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348870), p판매처Name, False) > 0) Then
            Else
                pPRTDATA = 제어_변환( _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348884) & p판매처Name) & _
                dcm()
                al_prt.Add(pPRTDATA)
            End If


            pPRTDATA = 제어STX() & dcm()
            al_prt.Add(pPRTDATA)


            pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348902).prtASPACE(36, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348932))) & dcm()
            al_prt.Add(pPRTDATA)

            Dim s품명A As String = ""
            Dim ss전표명 As String = ""
            Dim s전표명 As String = ""
            Dim s전표번호명 As String = ""
            Dim s전표1 As String = ""
            Dim s전표2 As String = ""
            Dim s품명1 As String = ""
            ' Any nonzero value of this setting selects the vertical (summary) layout. In that
            ' layout the item loop prints nothing per item, and a summary is printed after the
            ' loop.
            Dim is세로모양 As Boolean = BooIF(cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348938), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348962), "") = 0, False, True)
            ' This connection is used by the slip-name query, the customer and item reads, and
            ' 포인트관리.F포인트재계산. It is closed only after the point section, so every lookup must stay
            ' above that Close.
            Dim conTran As New OleDb.OleDbConnection(config.ConnStr)
            conTran.Open()
            Try
            Dim s전표번호 As Integer
            ' The numbered-column layout needs all of these: the horizontal layout, at least one
            ' sheet row, and the setting equal to 1. Only in this case is tb전표명 loaded and the
            ' 9/9/11/15 column header used instead of 16/13/15. Both headers total 44 columns.
            If Not is세로모양 AndAlso Not Fps가상전표 Is Nothing AndAlso Fps가상전표.RowCount > 0 AndAlso cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348968), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348992), "") = 1 Then

                '한줄 직렬 전표번호
                Dim 전표 As String = ""
                ' Collects every positive item number into one delimited list. Zero and negative
                ' numbers are left out.
                For i = 0 To Fps가상전표.RowCount - 1
                    s전표번호 = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(348998), True, True)).Value
                    If s전표번호 > 0 Then
                        전표 &= s전표번호 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349010)
                    End If
                Next
                ' drLEFT drops the trailing delimiter before the list is wrapped with the query
                ' text. For example, "3,5," becomes "3,5" (delimiter shown as a comma only for
                ' illustration).
                If 전표 <> "" Then
                    전표 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349016) & 전표.drLEFT(전표.Length - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349036)
                    '한줄 직렬 전표명 확인
                    Dim adp전표명 As New OleDb.OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349042) & 전표, conTran)
                    tb전표명 = New DataTable
                    adp전표명.Fill(tb전표명)
                    ' A Sort must be set on the DefaultView before DefaultView.Find can be used in
                    ' the item loop. Find searches the sort key.
                    tb전표명.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349114)
                End If
                pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349126).prtRSPACE(9) & prtRSPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349134), 9) & prtRSPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349142), 11) & prtRSPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349150), 15)) & _
                dcm()
                al_prt.Add(pPRTDATA)
            Else
                pPRTDATA = 제어_변환( _
                prtRSPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349158), 16) & _
                prtRSPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349166), 13) & _
                prtRSPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349174), 15)) & _
                dcm()
                al_prt.Add(pPRTDATA)
            End If


            pPRTDATA = 제어STX() & dcm()
            al_prt.Add(pPRTDATA)

            Dim s전표A As String


            ' Only rows with a positive item number are counted and printed. Their quantity and
            ' VAT columns add to d합계금액 and d합계부가세.
            If Not Fps가상전표 Is Nothing AndAlso Fps가상전표.RowCount > 0 Then

                For i = 0 To Fps가상전표.RowCount - 1

                    s전표번호 = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349182), True, True)).Value

                    Dim s금액 As Decimal = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349194), True, True)).Value

                    Dim s부가세금액 As Decimal = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349204), True, True)).Value

                    Dim s입출금 As Integer = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349214), True, True)).Value

                    If s전표번호 > 0 Then
                        iCnt += 1
                        d합계금액 += Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349228), True, True)).Value
                        d합계부가세 += Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349236), True, True)).Value

                        ' A direction of 0 adds the amount to deposits and 1 to withdrawals. Any
                        ' other value still counts toward quantity and VAT, but toward neither
                        ' money total.
                        If s입출금 = 0 Then
                            d입금합계 += s금액
                        ElseIf s입출금 = 1 Then
                            d출금합계 += s금액
                        End If

                        '전표내용
                        s전표명 = ""
                        s전표1 = ""
                        s전표2 = ""
                        s품명1 = ""
                        ' When this setting is 0, the extra text from one column is appended after
                        ' the name and then trimmed at the end. Any other value appends nothing.
                        If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349246), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349270), "") = 0 Then
                            s전표A = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349276), True, True)).Text
                        Else
                            s전표A = ""
                        End If
                        ' A blank second name column gives a one-part name. Otherwise the two name
                        ' columns are joined with a separator.
                        If Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349284), True, True)).Text.Trim = "" Then
                            s전표명 = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349292), True, True)).Text & (ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349300) & s전표A).TrimEnd
                        Else
                            s전표명 = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349306), True, True)).Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349314) & Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349320), True, True)).Text & (ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349328) & s전표A).TrimEnd
                        End If

                        ' Withdrawal rows get a prefix so they are told apart from deposits on
                        ' paper.
                        If s입출금 = 1 Then s전표명 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349334) & s전표명
                        ' The first counted item's name is kept for the vertical layout's "first
                        ' item plus N more" summary row.
                        If iCnt = 1 Then ss전표명 = s전표명
                        s전표1 = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349340), True, True)).Text

                        ' With cfgDANGA_PR not 0, the unit-price and amount columns stay empty on
                        ' every row. The grand total s전체 also stays empty.
                        If config.cfgDANGA_PR = 0 Then
                            s전표2 = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349348), True, True)).Text
                            '--------------------------합계금액-----------------------------------
                            If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349356), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349380), "") = 0 Then
                                ' When the setting is 0, the amount column is amount plus VAT, for
                                ' example 10000 + 1000 = 11000 formatted with xxPICGUM. Otherwise
                                ' a sheet column is printed as text.
                                s품명1 = (s금액 + s부가세금액).TRG(config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349386))
                            Else
                                s품명1 = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349392), True, True)).Text
                            End If
                            '--------------------------------------------------------------------------
                        End If
                        ' Item 91 is never printed as a row. Its two columns are summed and
                        ' negated into d할인금액: 3000 and 300 add −3300, while −3000 and −300 add
                        ' 3300.
                        If s전표번호 = 91 Then
                            d할인금액 += (drVAL(Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349400), True, True)).Text, True) + _
                                drVAL(Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349408), True, True)).Text, True)) * -1.0
                        Else
                            ' Per-item rows appear only in the horizontal layout. The vertical
                            ' layout prints its summary after the loop.
                            If Not is세로모양 Then
                                '-----------------------------전표명----------------------------------
                                pPRTDATA = 제어_변환(s전표명) & dcm()
                                al_prt.Add(pPRTDATA)
                                If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349418), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349442), "") = 1 Then
                                    ' Find returns −1 when the item number is not in the loaded
                                    ' table, and the name column then prints blank.
                                    Dim iR As Integer = tb전표명.DefaultView.Find(s전표번호)
                                    If iR > -1 Then
                                        s전표번호명 = tb전표명.DefaultView(iR).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349448))
                                    Else
                                        s전표번호명 = ""
                                    End If
                                    '-----------------------------계정과목(중분류)----------------------------------
                                    pPRTDATA = 제어_변환(s전표번호명.prtRSPACE(9) & _
                                         s전표1.prtRSPACE(9) & _
                                         s전표2.prtRSPACE(11) & _
                                         s품명1.prtRSPACE(15) _
                                         ) & dcm()
                                    al_prt.Add(pPRTDATA)
                                Else
                                    '-----------------------------계정과목(중분류)하위----------------------------------
                                    pPRTDATA = 제어_변환(s전표1.prtRSPACE(16) & _
                                       s전표2.prtRSPACE(13) & _
                                       s품명1.prtRSPACE(15) _
                                       ) & dcm()
                                    al_prt.Add(pPRTDATA)
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            Dim s전체 As String = ""

            ' Totals and summary print only when at least one item row was counted. With no items,
            ' the slip goes straight to the subtotal and point sections.
            If iCnt > 0 Then
                If is세로모양 Then
                    ' With a single item, its own name and value row are printed. With more, the
                    ' first name plus the count of the others is printed: 3 items shows iCnt − 1 =
                    ' 2. A row with total quantity and deposit+withdrawal sum follows.
                    If iCnt = 1 Then
                        pPRTDATA = 제어_변환(s전표명) & dcm()
                        al_prt.Add(pPRTDATA)
                        pPRTDATA = 제어_변환(s전표1.prtRSPACE(16) & s전표2.prtRSPACE(13) & s품명1.prtRSPACE(15)) & dcm()
                        al_prt.Add(pPRTDATA)
                    Else
                        pPRTDATA = 제어_변환(ss전표명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349462) & (iCnt - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349470)) & dcm()
                        al_prt.Add(pPRTDATA)
                        pPRTDATA = _
                        제어_변환(prtRSPACE(TRA(d합계금액, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349476), -1, -1), 16) & _
                        prtRSPACE("", 13) & _
                        prtRSPACE(TRA(d입금합계 + d출금합계, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349482), -1, -1), 15)) & dcm()
                        al_prt.Add(pPRTDATA)
                    End If
                End If
                pPRTDATA = 제어STX() & dcm()
                al_prt.Add(pPRTDATA)

                ' By default the VAT figure is the sheet's VAT sum. cfgPOSVAT = 1 replaces it with
                ' a figure taken out of the deposit total.
                Dim d공합 As Decimal = d합계부가세
                ' Splits the deposit total as if it includes 10% VAT. For example 11000 / 1.1 =
                ' 10000 after ROUND, VAT is 11000 − 10000 = 1000, and the deposit line then shows
                ' 10000.
                If config.cfgPOSVAT = 1 Then
                    Dim d라인 As Decimal = ROUND(d입금합계 / 1.1, 0)
                    d공합 = d입금합계 - d라인
                    d입금합계 = d라인
                    pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349488) & TRA(d입금합계, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349506), -1, -1)) & dcm()
                    al_prt.Add(pPRTDATA)
                    pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349512) & TRA(d출금합계, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349530), -1, -1)) & dcm()
                    al_prt.Add(pPRTDATA)
                    pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349536) & TRA(d공합, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349556), -1, -1)) & dcm()
                    al_prt.Add(pPRTDATA)
                Else
                    ' Mode 2 always prints deposit, withdrawal and VAT. Mode 3 prints them only
                    ' when the VAT sum is nonzero, and any other mode prints none of the three.
                    If config.cfgPOSVAT = 2 Or (config.cfgPOSVAT = 3 And d합계부가세 <> 0) Then
                        pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349562) & TRA(d입금합계, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349580), -1, -1)) & dcm()
                        al_prt.Add(pPRTDATA)
                        pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349586) & TRA(d출금합계, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349604), -1, -1)) & dcm()
                        al_prt.Add(pPRTDATA)
                        pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349610) & TRA(d합계부가세, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349630), -1, -1)) & dcm()
                        al_prt.Add(pPRTDATA)
                    End If
                End If
                ' The grand total is deposits + withdrawals + d공합. In mode 1 this re-adds the VAT
                ' split off above: 10000 + 0 + 1000 = 11000.
                If config.cfgDANGA_PR = 0 Then
                    s전체 = TRA(d입금합계 + d출금합계 + d공합, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349636), -1, -1)
                End If

                ' Both branches print the same quantity and total columns. Only the label text
                ' differs, chosen by layout and setting.
                If Not is세로모양 AndAlso cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349642), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349666), "") = 1 Then
                    pPRTDATA = 제어_변환(prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349672), 11, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349694)) & _
                    prtRSPACE(TRA(d합계금액, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349700), -1, -1), 9) & _
                    prtRSPACE("", 9) & _
                    prtRSPACE(s전체, 15)) & dcm()
                    al_prt.Add(pPRTDATA)
                Else
                    pPRTDATA = 제어_변환(prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349706), 11, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349728)) & _
                  prtRSPACE(TRA(d합계금액, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349734), -1, -1), 9) & _
                  prtRSPACE("", 9) & _
                    prtRSPACE(s전체, 15)) & dcm()
                    al_prt.Add(pPRTDATA)
                End If
            End If

            ' The cash/card subtotal block prints only when four conditions hold: the slip is not
            ' composite-only, the work kind is nWL or xSK_, cfgFPJAN is 1, and the previous totals
            ' are in slots 2 to 5.
            If is복합결재승인only = False Then
                If InWorkKind = wkd.nWL Or InWorkKind = wkd.xSK_ Then
                    If config.cfgFPJAN = 1 Then

                        pPRTDATA = 제어STX() & dcm()
                        al_prt.Add(pPRTDATA)


                        Dim d합계 As Decimal
                        d합계 = CDbl(drVAL(al미니프린터_인쇄정보(2), True))
                        d현금영수증 = CDbl(drVAL(al미니프린터_인쇄정보(3), True))
                        d현금 = CDbl(drVAL(al미니프린터_인쇄정보(4), True))
                        Dim d비카드 As Decimal = CDbl(drVAL(al미니프린터_인쇄정보(5), True))

                        ' A reissue or isDR_POS leaves the stored subtotals unchanged.
                        If is카드영수증재발행 OrElse isDR_POS Then
                            If is현금영수증 Then
                                d현금영수증 = d현금영수증
                            Else
                                d현금 = d현금
                            End If
                        Else
                            ' On a first issue, the pre-edit amount and VAT are replaced by the
                            ' new amount in whichever bucket this payment belongs to. For example
                            ' 30000 − 10000 − 1000 + 12000 = 31000.
                            If is현금영수증 Then
                                d현금영수증 = (d현금영수증 - gum수정전 - vat수정전) + d금액
                            Else
                                d현금 = (d현금 - gum수정전 - vat수정전) + d금액
                            End If
                        End If

                        ' A cancelled approval contributes nothing, so both cash buckets print 0.
                        If pCardInfo.CARD_WORK = eCARD_WORK.승인취소 Then
                            d현금영수증 = 0
                            d현금 = 0
                        End If

                        ' The non-card figure is recomputed from the parts, and the stored slot 5
                        ' value is replaced. For example, total 50000 − cash receipt 10000 − cash
                        ' 20000 + grand total 5000 gives 25000. s전체 is parsed back from its
                        ' formatted text.
                        d비카드 = (d합계 - d현금영수증 - d현금) + CDbl(drVAL(s전체, True))

                        ' The total row and, further down, the non-card row print only when the
                        ' customer field read through GuraeReadFast is 0. The cash-receipt and
                        ' cash rows always print here.
                        If DBUtil.GuraeReadFast(conTran, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349740), p판매처, False, False) = 0 Then
                            pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349758) & _
                            TRG(d합계, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349778)).prtRSPACE(LEN(config.xxPICGUM))) & dcm()
                            al_prt.Add(pPRTDATA)
                        End If

                        pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349784) & _
                        TRG(d현금영수증, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349802)).prtRSPACE(LEN(config.xxPICGUM))) & dcm()
                        al_prt.Add(pPRTDATA)

                        pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349808) & _
                        TRG(d현금, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349824)).prtRSPACE(LEN(config.xxPICGUM))) & dcm()
                        al_prt.Add(pPRTDATA)

                        If DBUtil.GuraeReadFast(conTran, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349830), p판매처, False, False) = 0 Then
                            pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349848) & _
                            TRG(d비카드, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349870)).prtRSPACE(LEN(config.xxPICGUM))) & dcm()
                            al_prt.Add(pPRTDATA)
                        End If


                    End If
                End If
            End If


            ' A setting of 1 skips the point recalculation, the point computation and the point
            ' rows entirely.
            Dim is포인트카드복합결제제외 As Boolean
            is포인트카드복합결제제외 = BooIF(cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349876), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349900), "") = 1, True, False)

            If is포인트카드복합결제제외 = False Then

                ' Point balances are recalculated for p판매처 on the open connection, and the current
                ' balance is read back as text from the tb현재포인트 control.
                Dim op As New 포인트관리
                op.p거래처코드 = p판매처

                op.F포인트재계산(conTran)

                d현재포인트 = drVAL(op.tb현재포인트.Text, True)

                Dim 포인트총금액 As Decimal
                Dim 현금영수증 As Decimal
                Dim 카드Or포인트 As Decimal
                If Not Fps가상전표 Is Nothing AndAlso Fps가상전표.RowCount > 0 Then
                    Dim d포인트거래처율 As Decimal = DBUtil.GuraeReadFast(conTran, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349906), p판매처, False, False)
                    ' In per-customer mode, points accrue only with a positive customer rate. The
                    ' sum covers point-flagged items other than 0 and 91. Items in x특수목적_매출할인품목코드
                    ' add one column and others add the product of two columns, and the sum is
                    ' multiplied by the rate. For example 20000 × 0.01 gives 200.
                    If Not SetInfo Is Nothing AndAlso SetInfo.포인트_거래처별 Then
                        If d포인트거래처율 > 0 Then
                            For i = 0 To Fps가상전표.RowCount - 1
                                Dim iItem As Integer = Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349924), True, True)).Value
                                If iItem > 0 AndAlso iItem <> 91 Then
                                    is포인트상품 = New ITEM_CODE4
                                    is포인트상품.Decoding(ItemUT.ItemReadFast(conTran, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349936), iItem, False, False))
                                    If is포인트상품.is포인트 Then

                                        If Array.IndexOf(config.x특수목적_매출할인품목코드, iItem) > -1 Then
                                            포인트총금액 = 포인트총금액 + drVAL(Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349950), True, True)).Text, True)
                                        Else
                                            포인트총금액 = 포인트총금액 + (drVAL(Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349958), True, True)).Text, True) * drVAL(Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349966), True, True)).Text, True))
                                        End If
                                    End If
                                End If
                            Next
                            s포인트 = 포인트총금액 * d포인트거래처율
                        End If
                    Else
                        ' Otherwise the amount column is summed by kind: 입금 rows use the 현금비카드
                        ' rate and 대입 rows use the 카드 rate. For example, 20000 × 0.01 + 10000 ×
                        ' 0.02 gives 400.
                        For i = 0 To Fps가상전표.RowCount - 1

                            Select Case Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349974), True, True)).Value
                                Case config.xKIND.입금
                                    현금영수증 += Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349986), True, True)).Value
                                Case config.xKIND.대입
                                    카드Or포인트 += Fps가상전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(349996), True, True)).Value
                            End Select
                        Next
                        If Not SetInfo Is Nothing Then
                            If Not (현금영수증 = 0) Or Not (카드Or포인트 = 0) Then
                                s포인트 = (카드Or포인트 * drVAL(SetInfo.포인트_카드, True)) + (현금영수증 * drVAL(SetInfo.포인트_현금비카드, True))
                            Else
                                ' When both kind sums are 0, points fall back to d현금 and d현금영수증
                                ' from the subtotal block. These stay 0 unless that block ran.
                                s포인트 = (d현금 * drVAL(SetInfo.포인트_카드, True)) + (d현금영수증 * drVAL(SetInfo.포인트_현금비카드, True))
                            End If
                            ' A negative customer rate suppresses points in this mode regardless
                            ' of the sums.
                            If d포인트거래처율 < 0 Then
                                s포인트 = 0
                            End If
                        End If
                    End If
                End If
            End If

            ' Every database read is above this line. The connection is not used after it.
            conTran.Close()

            If is포인트카드복합결제제외 = False Then
                ' The point rows print only when the discount, the new points or the current
                ' balance is nonzero.
                If Not d할인금액 = 0 Or Not s포인트 = 0 Or Not d현재포인트 = 0 Then

                    pPRTDATA = 제어STX() & dcm()
                    al_prt.Add(pPRTDATA)
                    ' With is포인트누적표시, the balance prints as read. Otherwise the expected balance
                    ' is printed as current − discount + new. For example 1000 − 500 + 200 gives
                    ' 700.
                    If is포인트누적표시 Then
                        pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350006) & d할인금액.TRG(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350022), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350040)).Trim & _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350046) & s포인트.TRG(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350060), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350078)).Trim & _
                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350084) & d현재포인트.TRG(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350098), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350120)).Trim) & dcm()
                    Else
                        pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350126) & d할인금액.TRG(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350142), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350160)).Trim & _
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350166) & s포인트.TRG(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350180), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350198)).Trim & _
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350204) & (d현재포인트 - d할인금액 + s포인트).TRG(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350218), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350240)).Trim) & dcm()
                    End If

                    al_prt.Add(pPRTDATA)
                End If
            End If

            ' The store footer lines print only when cfgKSINIT is at least 1, and any of the three
            ' that is empty is skipped.
            If config.cfgKSINIT >= 1 Then

                pPRTDATA = 제어STX() & dcm()
                al_prt.Add(pPRTDATA)
                If config.cfgFCOMPB1 <> "" Then
                    pPRTDATA = 제어_변환(config.cfgFCOMPB1) & dcm()
                    al_prt.Add(pPRTDATA)
                End If
                If config.cfgFCOMPB2 <> "" Then
                    pPRTDATA = 제어_변환(config.cfgFCOMPB2) & dcm()
                    al_prt.Add(pPRTDATA)
                End If
                If config.cfgFCOMPB3 <> "" Then
                    pPRTDATA = 제어_변환(config.cfgFCOMPB3) & dcm()
                    al_prt.Add(pPRTDATA)
                End If


            End If

            Dim 전표출력명칭 As String = ""
            If 0 = 1 And cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350246), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350266), "") = 1 Then
                전표출력명칭 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350272)
            Else
                ' A setting of 1 or more leaves the copy title empty. Otherwise the title comes
                ' from eaFkVdCf4, and isDR_POS appends a further text to it.
                If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350294), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350312), "") >= 1 Then
                    '고객용
                Else
                    전표출력명칭 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350318)
                End If
            End If
            If isDR_POS Then
                전표출력명칭 &= ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350386)
            End If

            pPRTDATA = 제어STX() & dcm()
            al_prt.Add(pPRTDATA)
            ' The title is padded to 20 columns and the right-hand text to 24, matching the
            ' 44-column width used above.
            pPRTDATA = 제어_변환(prtASPACE(전표출력명칭, 20, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350404)) & _
            prtRSPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350410), 24)) & dcm()
            al_prt.Add(pPRTDATA)

            ' The extra line appears only when some withdrawal amount was totalled.
            If d출금합계 <> 0 Then
                pPRTDATA = 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350428)) & dcm()
                al_prt.Add(pPRTDATA)
            End If


            Dim 고정1 As String = ""
            Dim 부가정보 As String = ""

            ' When this setting is 0, the extra block carries dcu(128, …) built from the formatted
            ' date and the 4-digit slip number. This block is appended after the card footer on
            ' each copy.
            If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350462), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350486), "") = 0 Then
                부가정보 &= dcm()
                부가정보 &= dcu(128, (STRT(mDate, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350492), "") & STRZERO(mJunNo, 4))) & dcl() & dcm()
                부가정보 &= dcm()
            End If
            '푸터
            If sCARD_NO <> "" AndAlso sCARD_OK_NO <> "" Then

                고정1 &= dcm()
                고정1 &= dcm()
                '첫번째 라인
                고정1 &= dcr() & dco() & 제어_변환(s구분) & dcl() & dcl() & dcl() & dcm()
                '한줄띄운다.
                고정1 &= dcl() & dcm()

                '두번째 라인
                고정1 &= dcr() & _
                    제어_변환(sCARD_COMP) & dcl() & dcl() & dcl() & dcm()
                '한줄띄운다.
                고정1 &= dcl() & dcm()

                '카드번호	
                고정1 &= 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350498) & sCARD_NO)) & dcm()


                '카드매입사	
                고정1 &= 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350518) & sCARD_MCOMP)) & dcm()


                '승인사	
                고정1 &= 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350540) & sCARD_GAMANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350558) & sCARD_TERMI)) & dcm()


                '승인번호	
                고정1 &= 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350576) & sCARD_OK_NO)) & dcm()


                '승인시각	
                고정1 &= 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350596) & sCARD_OK_TM)) & dcm()

                '할부지구분 
                고정1 &= 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350616) & s할부지구분)) & dcm()


                '공급가액	부가세  봉사료 금액
                고정1 &= 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350636)) & dcr() & _
                제어_변환(TRG(d공급가액, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350656))) & dcl() & 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350662)) & dcm()
                고정1 &= 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350668)) & dcr() & _
                제어_변환(TRG(d부가세, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350690))) & dcl() & 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350696)) & dcm()
                고정1 &= 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350702)) & dcr() & _
                제어_변환(TRG(d봉사료, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350724))) & dcl() & 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350730)) & dcm()
                고정1 &= 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350736)) & dcr() & _
                제어_변환(TRG(d금액, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350760))) & dcl() & 제어_변환(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350766)) & dcl() & dcm()


                ' The lookup line is added only on a first issue of a card slip. A setting of 2
                ' adds dct(approval number) only above 50000, so exactly 50000 gets none. Any
                ' other setting always adds it.
                If is카드영수증재발행 = False AndAlso pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
                    '조회기관	
                    고정1 &= dcm()
                    고정1 &= 제어_변환((ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350772))) & dcm()
                    If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350786), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(350804), "") = 2 Then
                        If pCardInfo.GUM > 50000 Then
                            고정1 &= dct(sCARD_OK_NO) & dcl() & dcm()
                        End If
                    Else
                        고정1 &= dct(sCARD_OK_NO) & dcl() & dcm()
                    End If
                    고정1 &= dcm()
                Else
                    고정1 &= dcm()
                End If
            End If

            Dim objHED As String = ""
            objHED &= dcm()
            objHED &= dcm()
            objHED &= dcm()
            objHED &= dcm()

            Dim s한줄 As String = ""
            Dim i줄수 As Integer = 0
            s한줄 = ""
            ' After every 51 rows (the counter exceeds 50) two dcm() are inserted and the counter
            ' restarts. The final row instead receives the card footer, the extra block and dcn().
            Dim i최대라인 As Integer = 50
            '상단 및 품목 합치기
            For i = 0 To al_prt.Count - 1
                s한줄 = s한줄 & al_prt(i)
                i줄수 += 1
                If i줄수 > i최대라인 Or i = al_prt.Count - 1 Then
                    If i = al_prt.Count - 1 Then
                        s한줄 &= 고정1
                        s한줄 &= 부가정보
                        s한줄 &= dcn()
                    Else
                        s한줄 &= dcm()
                        s한줄 &= dcm()
                        i줄수 = 0
                    End If
                End If
            Next

            ' When p공급자용인쇄 is 1 and a card footer exists, a second copy is appended. It repeats
            ' only the footer and extra block, not the header or item rows.
            If p공급자용인쇄 = 1 And 고정1 <> "" Then
                s한줄 = s한줄 & dcl() & dcm()
                s한줄 &= 고정1
                s한줄 &= 부가정보
                s한줄 &= dcn()
            End If
            ' The entire slip, with both copies when present, goes to 서명데이터전송 as one string.
            서명데이터전송(s한줄)
            Finally
                conTran.Close()
            End Try
        End If
    End Sub

#End Region

End Class
