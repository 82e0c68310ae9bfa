Partial Public Class C카드단말기
    ''' <summary>
    ''' Builds a held-order slip as a list of text lines in strbufTmp and sends it to the card
    ''' terminal's printer; nothing happens unless en("1524") is true. Lines are added in print
    ''' order: the date and slip-number header, the supplier block, column headings, one entry per
    ''' _Dt row with a positive 개별주문수주번호, then totals and a footer. While the rows are walked, the
    ''' subtotal, VAT, tax-free and taxable sums build up and later feed the VAT breakdown and the
    ''' grand total. Seller names come from suju_k rows loaded once before the item loop and looked
    ''' up by order number. The finished lines are joined into one buffer, with separators every 51
    ''' lines, and passed to KReqPrint or epReqPrint depending on the reissue flag and a config
    ''' value.
    ''' </summary>
    Sub KICC2015수주보류전표인쇄()
        If en("1524") Then
            ' The terminal DLL download runs first, on every call, before any slip text is built.
            Call KiccDLL.카드단말기Dll다운로드()
            Dim tmp As String = SetInfo.SujuName & en("PT08.006")
            Dim strbufTmp As New ArrayList
            ' This first entry only reserves index 0; the send step later overwrites strbufTmp(0)
            ' with the custom header.
            strbufTmp.Add(en("PT08.201"))
            Dim strCustomInfo1 As String

            Dim strData As String
            Dim strCode As String
            Dim nCount As Integer = 0
            Dim 금액소계 As Decimal = 0
            Dim 부가세 As Decimal = 0
            Dim 면세TotalAmt As Decimal = 0
            Dim 과세TotalAmt As Decimal = 0
            Dim p판매처 As DataTable = Nothing


            '----------------------------------------------------------------
            '-- 2.7 거래번호 표시
            tmp = en("PT08.007") & util.prtASPACE(util.YEAR4(mDate) & en("PT08.008") & util.YOIL(util.CTOD(mDate), False) & en("PT08.009"), 24, en("PT08.202")) & _
                util.prtRSPACE(util.STRZERO(mJunNo, 4) & en("PT08.010") & util.TIME(False, True), 24) & en("PT08.011")
            strbufTmp.Add(tmp)
            '----------------------------------------------------------------
            '-- 2.14 주문정보 인쇄
            tmp = en("PT08.012") & util.REPL(en("PT08.003"), 48) & en("PT08.013")
            strbufTmp.Add(tmp)
            tmp = en("PT08.014") & VatUtil.sv공급자대체(en("PT08.016"), "", "", False, 0) & en("PT08.015")
            strbufTmp.Add(tmp)
            tmp = en("PT08.017") & VatUtil.sv공급자대체(en("PT08.018"), "", "", False, 0) & en("PT08.203") & VatUtil.sv공급자대체(en("PT08.204"), "", "", False, 0) & en("PT08.015")
            strbufTmp.Add(tmp)
            tmp = en("PT08.019") & VatUtil.sv공급자대체(en("PT08.020"), "", "", False, 0) & en("PT08.015")
            strbufTmp.Add(tmp)
            tmp = en("PT08.021") & VatUtil.sv공급자대체(en("PT08.022"), "", "", False, 0) & en("PT08.015")
            strbufTmp.Add(tmp)
            If util.drAT(en("PT08.024"), p판매처Name, False) > 0 Or util.drAT(en("PT08.025"), p판매처Name, False) > 0 Then
                '개별인경우 공급자 전화번호 인쇄하지않는다.
            Else
                tmp = en("PT08.027") & p판매처Name & en("PT08.028")
                strbufTmp.Add(tmp)
            End If

            tmp = en("PT08.029") & util.REPL(en("PT08.030"), 48) & en("PT08.031")

            strbufTmp.Add(tmp)


            tmp = en("PT08.075") & util.prtASPACE(en("PT08.205"), 40, en("PT08.076")) & en("PT08.015")
            strbufTmp.Add(tmp)
            '----------------------------------------------------------------
            '-- 2.15 주문 목록
            strCode = ""

            Dim sFstName As String = ""
            Dim strKesData As String = ""
            Dim str품명 As String = ""
            Dim str수량 As String = ""
            Dim str단가 As String = ""
            Dim str금액 As String = ""


            ' The config number is mapped to a Boolean: 0 gives False (itemised printing), and any
            ' other value gives True (a one-entry summary after the loop).
            Dim b공급자용인쇄 As Boolean = util.BooIF(util.cfg숫자(en("PT08.206"), en("PT09.038"), "") = 0, False, True)

            '정상 거래( paper reserved )

            '~~ 일반인 경우 소비자 인쇄 Head 추가 [2011-08-29]
            '                 접수일자에 개별일경우 주문목록 인쇄한다.
            '               20130809 금액인 경우 배달완료이며 품목별인쇄 하지 않는다.
            If Not b공급자용인쇄 AndAlso _Dt.Rows.Count > 0 AndAlso util.cfg숫자(en("PT08.207"), en("PT08.079"), "") = 1 Then
                ' The positive order numbers are gathered into an IN list, so a single query
                ' fetches every seller instead of one query per row.
                Dim s개별주문수주번호 As String = ""
                For dx As Integer = 0 To _Dt.Rows.Count - 1
                    Dim j개별주문수주번호 As Integer = _Dt.Rows(dx)("개별주문수주번호")
                    If j개별주문수주번호 > 0 Then s개별주문수주번호 &= j개별주문수주번호 & ","
                Next

                If s개별주문수주번호 <> "" Then
                    ' drLEFT drops the trailing comma, for example "12,15," becomes "(12,15)".
                    s개별주문수주번호 = "(" & util.drLEFT(s개별주문수주번호, s개별주문수주번호.Length - 1) & ")"
                    Dim cnDp As New OleDb.OleDbConnection(config.ConnStr)
                    Dim daDp As New OleDb.OleDbDataAdapter("SELECT * FROM suju_k where suju_no in " & s개별주문수주번호, cnDp)
                    p판매처 = New DataTable
                    daDp.Fill(p판매처)
                    p판매처.DefaultView.Sort = "suju_no"
                End If

                ' The column widths 13+9+11+15 add up to 48, the width of the rule lines made by
                ' REPL(..., 48), with a 3-space margin on each side.
                tmp = "   "
                tmp &= util.prtRSPACE(en("PT08.045"), 13)
                tmp &= util.prtRSPACE(en("PT08.073"), 9)
                tmp &= util.prtRSPACE(en("PT08.047"), 11)
                tmp &= util.prtRSPACE(en("PT08.048"), 15)
                tmp &= "   "
                strbufTmp.Add(tmp)
            Else
                ' The no-seller layout keeps the same 48-character total (20+13+15).
                tmp = "   "
                tmp &= util.prtRSPACE(en("PT08.040"), 20)
                tmp &= util.prtRSPACE(en("PT08.042"), 13)
                tmp &= util.prtRSPACE(en("PT08.043"), 15)
                tmp &= "   "
                strbufTmp.Add(tmp)
            End If


            tmp = en("PT08.074") & util.REPL(en("PT08.003"), 48) & en("PT08.051")
            strbufTmp.Add(tmp)

            For dx As Integer = 0 To _Dt.Rows.Count - 1
                Dim j개별주문수주번호 As Integer = _Dt.Rows(dx)("개별주문수주번호")
                Dim j개별주문합계금액 As Decimal = _Dt.Rows(dx)("개별주문합계금액")
                Dim j개별주문과세여부 As Integer = _Dt.Rows(dx)("개별주문과세여부")

                ' Rows whose order number is 0 or less are skipped entirely, so they add nothing
                ' to nCount or to any total.
                If j개별주문수주번호 > 0 Then
                    nCount += 1
                    금액소계 += _Dt.Rows(dx)(en("PT08.058"))
                    부가세 += _Dt.Rows(dx)(en("PT08.059"))

                    '20150318 [면세/과세] 카드금액 Total 한다.(이유는 면세비율 환급시 면세금액 산출위해)
                    If j개별주문과세여부 = 0 Then '면세
                        면세TotalAmt += j개별주문합계금액
                    ElseIf j개별주문과세여부 = 1 Then '과세
                        과세TotalAmt += j개별주문합계금액
                    End If

                    ' These four are reset for each row, so a blank price or amount never carries
                    ' over from the previous item.
                    str품명 = ""
                    str수량 = ""
                    str단가 = ""
                    str금액 = ""

                    ' When the property read through CallByName on column PT08.060 is empty, one
                    ' column is used as the name; otherwise two columns are joined with a
                    ' separator.
                    If CallByName(_Dt.Rows(dx)(en("PT08.060")), en("PT08.208"), CallType.Get) = "" Then
                        str품명 = _Dt.Rows(dx)(en("PT08.061"))
                    Else
                        str품명 = _Dt.Rows(dx)(en("PT08.063")) + en("PT08.064") + _Dt.Rows(dx)(en("PT08.062"))
                    End If

                    If j개별주문과세여부 = 1 Then      '[과세]
                        str품명 = en("PT08.066") & str품명
                    End If

                    ' The first counted item's name is kept for the summary line, which reads as
                    ' "first item plus N more" when several orders are present.
                    If nCount = 1 Then
                        sFstName = str품명
                    End If

                    str수량 = util.TRA(_Dt.Rows(dx)(en("PT08.067")), config.xxPICEA, en("PT08.209"), -1, -1)
                    If config.cfgDANGA_PR = 0 Then
                        str단가 = util.TRA(_Dt.Rows(dx)(en("PT08.068")), config.xxPICPR, en("PT08.210"), -1, -1)
                        str금액 = util.TRG(_Dt.Rows(dx)(en("PT08.069")), config.xxPICGUM, en("PT08.211"))
                    End If



                    If Not b공급자용인쇄 Then
                        tmp = en("PT08.029") & str품명 & en("PT08.031")
                        strbufTmp.Add(tmp)
                        If util.cfg숫자(en("PT08.212"), en("PT08.079"), "") = 1 Then
                            ' Find returns -1 when the order number has no suju_k row, and the
                            ' seller column is then printed blank.
                            Dim nX As Integer = p판매처.DefaultView.Find(j개별주문수주번호) '개별,판매처명
                            If nX > -1 Then
                                strKesData = p판매처.DefaultView(nX)("판매처Name")
                            Else
                                strKesData = ""
                            End If



                            tmp = "   "
                            tmp &= util.prtRSPACE(strKesData, 13)
                            tmp &= util.prtRSPACE(str수량, 9)
                            tmp &= util.prtRSPACE(str단가, 11)
                            tmp &= util.prtRSPACE(str금액, 15)
                            tmp &= en("PT08.051")
                            strbufTmp.Add(tmp)
                        Else
                            tmp = "   "
                            tmp &= util.prtRSPACE(str수량, 20)
                            tmp &= util.prtRSPACE(str단가, 13)
                            tmp &= util.prtRSPACE(str금액, 15)
                            tmp &= en("PT08.051")
                            strbufTmp.Add(tmp)
                        End If
                    End If
                End If
            Next
            Dim strXXX As String = ""
            ' Totals and the footer rule are added only when at least one row was counted.
            If nCount > 0 Then

                If b공급자용인쇄 Then       '-- 소비자 인쇄시 첫번째 상품명 표시
                    If nCount = 1 Then
                        tmp = en("PT08.080") & str품명 & en("PT08.031")
                        strbufTmp.Add(tmp)
                        tmp = "   "
                        tmp &= util.prtRSPACE(str수량, 20)
                        tmp &= util.prtRSPACE(str단가, 13)
                        tmp &= util.prtRSPACE(str금액, 15)
                        tmp &= en("PT08.051")
                        strbufTmp.Add(tmp)
                    Else
                        '-- 첨부가 존재한다
                        tmp = en("PT08.082") & sFstName & en("PT08.018") & (nCount - 1) & en("PT08.067")
                        strbufTmp.Add(tmp)
                        tmp = "   "
                        tmp &= util.prtRSPACE(util.TRA(금액소계, config.xxPICEA, en("PT08.213"), -1, -1), 20)
                        tmp &= util.prtRSPACE("", 13)
                        tmp &= util.prtRSPACE(util.TRA(면세TotalAmt + 과세TotalAmt, config.xxPICGUM, en("PT08.214"), -1, -1), 15)
                        tmp &= en("PT08.051")
                        strbufTmp.Add(tmp)
                    End If
                End If

                tmp = en("PT08.086") & util.REPL(en("PT08.003"), 48) & en("PT08.051")
                strbufTmp.Add(tmp)

                Dim str세액 As Decimal = 부가세
                '[V.A.T별도과세]
                Dim 과세금액Tmp As Decimal
                ' With cfgPOSVAT = 1, the tax is split out of 과세TotalAmt as if it included 10%:
                ' 11000 becomes 10000 with a tax of 1000. The sum 10000 + 1000 then still matches
                ' the original 11000 in the grand total.
                If config.cfgPOSVAT = 1 Then
                    과세금액Tmp = util.ROUND(CDbl(과세TotalAmt) / 1.1, 0)
                    str세액 = 과세TotalAmt - 과세금액Tmp
                    과세TotalAmt = 과세금액Tmp
                    tmp = en("PT08.089") & util.TRA(면세TotalAmt, config.xxPICGUM, en("PT08.215"), -1, -1) & en("PT08.090")
                    strbufTmp.Add(tmp)
                    tmp = en("PT08.091") & util.TRA(과세TotalAmt, config.xxPICGUM, en("PT08.216"), -1, -1) & en("PT08.090")
                    strbufTmp.Add(tmp)
                    tmp = en("PT08.092") & util.TRA(str세액, config.xxPICGUM, en("PT08.217"), -1, -1) & en("PT08.093")
                    strbufTmp.Add(tmp)
                ElseIf config.cfgPOSVAT = 2 Or (config.cfgPOSVAT = 3 And 부가세 <> 0) Then
                    tmp = en("PT08.097") & util.TRA(면세TotalAmt, config.xxPICGUM, en("PT08.218"), -1, -1) & en("PT08.098")
                    strbufTmp.Add(tmp)
                    tmp = en("PT08.099") & util.TRA(과세TotalAmt, config.xxPICGUM, en("PT08.219"), -1, -1) & en("PT08.098")
                    strbufTmp.Add(tmp)
                    tmp = en("PT08.100") & util.TRA(부가세, config.xxPICGUM, en("PT08.220"), -1, -1) & en("PT08.101")
                    strbufTmp.Add(tmp)
                End If

                If config.cfgDANGA_PR = 0 Then
                    ' str세액 equals 부가세 unless the cfgPOSVAT = 1 split replaced it, so the total is
                    ' the two bases plus whichever tax was used.
                    strXXX = util.TRA(면세TotalAmt + 과세TotalAmt + str세액, config.xxPICGUM, en("PT08.221"), -1, -1)
                End If

                ' Both total-line layouts add up to 48 characters (13+9+11+15 and 11+9+13+15),
                ' matching the item columns chosen above.
                If Not b공급자용인쇄 AndAlso util.cfg숫자(en("PT08.222"), en("PT08.103"), "") = 1 Then
                    tmp = "   "
                    tmp &= util.prtASPACE(en("PT08.104"), 13, en("PT08.223"))
                    tmp &= util.prtRSPACE(util.TRA(금액소계, config.xxPICEA, en("PT08.224"), -1, -1), 9)
                    tmp &= util.prtRSPACE("", 11)
                    tmp &= util.prtRSPACE(strXXX, 15)
                    tmp &= en("PT08.109")
                    strbufTmp.Add(tmp)
                Else
                    tmp = "   "
                    tmp &= util.prtASPACE("", 11, en("PT08.225"))
                    tmp &= util.prtRSPACE(util.TRA(금액소계, config.xxPICEA, en("PT08.226"), -1, -1), 9)
                    tmp &= util.prtRSPACE("", 13)
                    tmp &= util.prtRSPACE(strXXX, 15)
                    tmp &= en("PT08.109")
                    strbufTmp.Add(tmp)
                End If
            End If

            Dim strPara As String = ""
            If False And util.cfg숫자(en("PT08.227"), en("PT08.117"), "") = 1 Then
                strPara = en("PT08.118")
            Else
                If util.cfg숫자(en("PT08.228"), en("PT08.121"), "") < 1 Then
                    strPara = en("PT08.122")
                End If
            End If

            ' This suffix is appended whatever the config branch above set strPara to.
            If isDR_POS Then
                strPara &= en("PT08.126")
            End If


            tmp = en("PT08.128") & util.REPL(en("PT08.003"), 48) & en("PT08.129")
            strbufTmp.Add(tmp)

            ' strPara is padded into the left 24 characters and the second text into the right 24,
            ' filling the 48-character width.
            tmp = en("PT08.113") & util.prtASPACE(strPara, 24, en("PT08.229")) & util.prtRSPACE(en("PT08.230"), 24) & en("PT08.015")
            strbufTmp.Add(tmp)

            ' The extra line is printed only when some taxable amount was accumulated.
            If 과세TotalAmt <> 0 Then
                tmp = en("PT08.135")
                strbufTmp.Add(tmp)
            End If

            '----------------------------------------------------------------
            '-- 2.17 보안인증서 인쇄
            Dim strBottom As String = ""

            strCustomInfo1 = ""
            strCustomInfo1 += en("PT08.136")
            strCustomInfo1 += en("PT08.137")
            strCustomInfo1 += en("PT08.138")
            strCustomInfo1 += en("PT08.139")

            Dim iResult As Integer = -1, sTran As String, iTranDate As String
            sTran = en("PT08.140") : iTranDate = en("PT08.141")

            strData = en("PT08.142")
            If util.cfgRead(en("PT08.856"), "", "").Trim.Length > 0 Then
                ' This replaces the placeholder stored at index 0 during setup, so the custom
                ' header always prints first.
                strbufTmp(0) = strCustomInfo1 & en("PT08.857") & util.cfgRead(en("PT08.861"), "", "").Trim & en("PT08.135")
            Else
                strbufTmp(0) = strCustomInfo1 & en("PT08.136")
            End If

            Dim nCnt As Integer = 0
            Dim sSendBuf As String = ""
            Const MaxItem As Integer = 50

            ' All lines are joined into one buffer. After every 51 lines (nCnt > 50), two
            ' separators are appended and the count restarts. With 120 lines, breaks follow
            ' indexes 50 and 101, and the closing text follows index 119.
            For dx As Integer = 0 To strbufTmp.Count - 1
                sSendBuf &= strbufTmp(dx)
                nCnt += 1
                If nCnt > MaxItem Or dx = strbufTmp.Count - 1 Then
                    If dx = strbufTmp.Count - 1 Then
                        sSendBuf = sSendBuf & strBottom
                        sSendBuf &= en("PT08.145")
                    Else
                        sSendBuf &= en("PT08.146")
                        sSendBuf &= en("PT08.147")
                        nCnt = 0
                    End If
                End If
            Next

            ' The check here uses p공급자용인쇄, a member separate from the local b공급자용인쇄, and appends a
            ' further block after the main text.
            If p공급자용인쇄 = 1 Then
                sSendBuf &= en("PT08.152")
                sSendBuf = sSendBuf + strBottom
                sSendBuf &= en("PT08.153")
            End If


            ' This 4096-byte array is passed only on the KReqPrint paths.
            Dim arf As Byte() = New Byte(4095) {}
            Dim str1 As String, _str2 As String, str3 As String

            If is카드영수증재발행 Then
                If util.cfg숫자(en("PT08.231"), en("PT08.157"), "") = 2 Then
                    ' When the config value is 2, two pairs of tokens are swapped with STRT before
                    ' KReqPrint. The normal path repeats this with its own pairs.
                    sSendBuf = util.STRT(sSendBuf, en("PT08.232"), en("PT08.233"))
                    sSendBuf = util.STRT(sSendBuf, en("PT08.234"), en("PT08.235"))
                    str1 = "" : _str2 = "" : str3 = ""
                    iResult = KiccDLL.KReqPrint(sSendBuf, str1, _str2, str3, arf)
                Else
                    ' epReqPrint receives the length measured by prtLEN together with the buffer.
                    ' The reissue path passes empty strings where the normal path passes iTranDate
                    ' and strData.
                    Dim iLen As Integer = util.prtLEN(sSendBuf)
                    str3 = "" : _str2 = "" : iResult = KiccDLL.epReqPrint(sSendBuf, iLen, sTran, str3, _str2)
                End If
            Else
                If util.cfg숫자(en("PT08.236"), en("PT08.158"), "") = 2 Then
                    sSendBuf = util.STRT(sSendBuf, en("PT08.237"), en("PT08.238"))
                    sSendBuf = util.STRT(sSendBuf, en("PT08.239"), en("PT08.240"))
                    str3 = "" : _str2 = "" : str1 = ""
                    iResult = KiccDLL.KReqPrint(sSendBuf, str3, _str2, str1, arf)
                Else
                    iResult = KiccDLL.epReqPrint(sSendBuf, util.prtLEN(sSendBuf), sTran, iTranDate, strData)
                End If
            End If

        End If

    End Sub
End Class
