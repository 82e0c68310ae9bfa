Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts grid row a as voucher b over connection c. It reads the row's cells and looks up
    ''' client and item attributes. It then fills one parameterized insert according to the 대입적요
    ''' cell and executes it. Next it finds the matching card record by approval data and amount and
    ''' writes the voucher link back into it. It can also record a card-ledger entry, and it opens
    ''' the voucher sheet when the last row of the run is reached.
    ''' </summary>
    Private Sub zvw(ByVal a As String, ByVal b As Integer, ByVal c As OleDb.OleDbConnection, ByVal d As OleDb.OleDbCommand)

        ' Returns before any grid read or database write when encr.G(11848) is True, so no
        ' voucher, card link or ledger entry is made for the row.
        If encr.G(11848) = True Then Exit Sub

        Dim 날짜 As String = fpS.Cells(a, pos(encr.L(2171578), True, True)).Text
        Dim 금액 As Integer, 전표번호 As String, 부가세 As Decimal
        Dim 카드번호 As String, 거래처 As String
        Dim 거래처코드 As Integer, 거래처구분 As Integer
        Dim 부서 As String, 부서코드 As Integer
        Dim 적요 As String
        Dim 공급가 As Decimal
        Dim 변경공급가 As Decimal
        Dim 상호 As String

        Dim 구매거래처유형 As String

        Dim s구매거래처 As String

        Dim 이용구분 As String, 수수료율 As String, 수수료 As Integer
        Dim 승인번호 As String, 승인일자 As String

        Dim 대입적요 As String

        Dim 영업코드 As Integer

        Dim dt As DataTable
        Dim da As OleDb.OleDbDataAdapter
        Dim dr As DataRow

        Dim cb As OleDb.OleDbCommandBuilder

        Dim s_Auto As Integer

        Dim 통장적요 As String

        Dim s_1, s_2, s_3, s_4 As String

        Dim 여부 As String

        ' The radio button chooses which columns supply the amount and client name. The fee is
        ' read from the grid only in this mode; otherwise 수수료 keeps its Integer default of 0, so
        ' every later "금액 - 수수료" yields the full amount.
        If rb여신.Checked = True Then
            금액 = drVAL(fpS.Cells(a, pos(encr.L(2171588), True, True)).Text, True)
            거래처 = fpS.Cells(a, pos(encr.L(2171600), True, True)).Text
            수수료 = drVAL(fpS.Cells(a, pos(encr.L(2171610), True, True)).Text, True)
        Else
            금액 = drVAL(fpS.Cells(a, pos(encr.L(2171620), True, True)).Text, True)
            거래처 = fpS.Cells(a, pos(encr.L(2171632), True, True)).Text
        End If

        카드번호 = SUBS(fpS.Cells(a, pos(encr.L(2171644), True, True)).Text, 0, 10)
        상호 = Replace(SUBS(fpS.Cells(a, pos(encr.L(2171656), True, True)).Text, 3, 8), encr.L(2171668), encr.L(2171674), 1,
                        -1,
                        vbBinaryCompare)

        거래처코드 = drVAL(fpS.Cells(a, gs_sigabunho).Text, True)
        부서코드 = drVAL(fpS.Cells(a, gs_gb).Text, True)

        부서 = fpS.Cells(a, pos(encr.L(2171680), True, True)).Text
        적요 = fpS.Cells(a, pos(encr.L(2171692), True, True)).Text
        대입적요 = fpS.Cells(a, pos(encr.L(2171704), True, True)).Text
        이용구분 = fpS.Cells(a, pos(encr.L(2171716), True, True)).Text

        ' Client attributes are read only for a nonzero client code. With code 0 these strings
        ' stay Nothing, and the fee logic below checks 거래처코드 before comparing 구매거래처유형.
        If 거래처코드 <> 0 Then
            거래처구분 = GuraeReadFast(c, encr.L(2171728), 거래처코드, False, False).ToString
            구매거래처유형 = GuraeReadFast(c, encr.L(2171740), 거래처코드, False, False).ToString
            ' s구매거래처 is consumed only by the last slot of the card-ledger array.
            s구매거래처 = GuraeReadFast(c, encr.L(2171750), 거래처코드, False, False).ToString
        End If

        수수료율 = cfgRead(encr.L(2171762), "", "")

        ' 여부 is read only for a nonzero item code, and it is compared later only under the same
        ' condition.
        If 부서코드 <> 0 Then
            여부 = ItemReadFast(c, encr.L(2171776), 부서코드, False, False).ToString
        End If


        ' When this cell is empty, the form-level counters are reset. Because 영업코드 takes num제네릭4_1
        ' below, the sales code then becomes 0 unless the TIOSHEET lookup replaces it.
        If fpS.Cells(a, pos(encr.L(2171786), True, True)).Text = "" Then
            num제네릭4_2 = ""
            num제네릭4_1 = 0
        End If

        ' s_3 is spliced into the command text, so the SQL varies with the first two characters of
        ' 상호.
        s_3 = encr.L(2171798) & drLEFT(상호, 2)

        Dim csql As String

        ' A fresh command is created from c, so the command object passed in as d is not used.
        d = c.CreateCommand

        d.Parameters.Clear()

        ' OLE DB text commands bind parameters by position, so these seventeen must stay in the
        ' order of the placeholders in csql; the names only let later lines look them up.
        d.Parameters.Add(encr.L(2171806), OleDb.OleDbType.Integer)
        d.Parameters.Add(encr.L(2171818), OleDb.OleDbType.Integer)
        d.Parameters.Add(encr.L(2171836), OleDb.OleDbType.VarWChar, 8)
        d.Parameters.Add(encr.L(2171852), OleDb.OleDbType.Integer)
        d.Parameters.Add(encr.L(2171874), OleDb.OleDbType.Integer)
        d.Parameters.Add(encr.L(2171888), OleDb.OleDbType.Integer)
        d.Parameters.Add(encr.L(2171902), OleDb.OleDbType.VarWChar, 255)
        d.Parameters.Add(encr.L(2171916), OleDb.OleDbType.Decimal)
        d.Parameters.Add(encr.L(2171932), OleDb.OleDbType.Decimal)
        d.Parameters.Add(encr.L(2171942), OleDb.OleDbType.Decimal)
        d.Parameters.Add(encr.L(2171954), OleDb.OleDbType.Decimal)
        d.Parameters.Add(encr.L(2171966), OleDb.OleDbType.Integer)
        d.Parameters.Add(encr.L(2171976), OleDb.OleDbType.Integer)
        d.Parameters.Add(encr.L(2171994), OleDb.OleDbType.Decimal)
        d.Parameters.Add(encr.L(2172006), OleDb.OleDbType.Integer)
        d.Parameters.Add(encr.L(2172022), OleDb.OleDbType.VarWChar, 255)
        d.Parameters.Add(encr.L(2172038), OleDb.OleDbType.VarWChar, 255)

        csql = encr.L(2172054) & s_3 & encr.L(2172082)

        d.CommandText = csql

        영업코드 = config.cfg영업고정코드
        영업코드 = num제네릭4_1

        ' Only these two 대입적요 values take the path that computes supply amount, VAT and fee. Every
        ' other value fills only the shared header fields.
        If 대입적요 = encr.L(2172360) Or 대입적요 = encr.L(2172368) Then


            d.Parameters(encr.L(2172376)).Value = b
            d.Parameters(encr.L(2172388)).Value = num제네릭4
            d.Parameters(encr.L(2172406)).Value = 상호
            d.Parameters(encr.L(2172422)).Value = 부서코드
            d.Parameters(encr.L(2172444)).Value = 거래처코드

            ' Writes 3 in credit mode and 4 otherwise.
            If rb여신.Checked = True Then
                d.Parameters(encr.L(2172458)).Value = 3
            Else
                d.Parameters(encr.L(2172472)).Value = 4
            End If


            If chk한전표.Checked = False Then
                d.Parameters(encr.L(2172486)).Value = 거래처
            Else
                d.Parameters(encr.L(2172500)).Value = 거래처
            End If

            ' When cfgFJUNINP17 is 2, the sales code is replaced by the employee fixed to this
            ' client, but only if F사원고정처리 reports success; otherwise num제네릭4_1 stays.
            If config.cfgFJUNINP17 = 2 Then
                Dim tix9 As New TIOSHEET
                tix9.mCust = 거래처코드
                If tix9.F사원고정처리(c) Then
                    영업코드 = tix9.mSa
                End If
                tix9.Dispose()
            End If

            Dim 수수료율2 As Decimal = 1

            ' The rate comes from configuration through CDec, which throws InvalidCastException
            ' when the stored value is empty or not numeric.
            Dim 수수료2 As Decimal

            수수료2 = CDec(수수료율)

            ' The rate is forced to 0 for purchase type 1 or item flag 1 or 3. Example: 금액 11000
            ' at rate 0.1 gives 공급가 11000/1.1 = 10000; at rate 0 it gives 11000.
            If 거래처코드 <> 0 Then
                If 구매거래처유형 = 1 Then
                    수수료2 = 0
                End If
            End If

            If 부서코드 <> 0 Then
                If 여부 = 1 Or 여부 = 3 Then
                    수수료2 = 0
                End If
            End If

            공급가 = 금액 / (1 + 수수료2)

            변경공급가 = 공급가

            ' VAT is 10% of supply only when the rate is nonzero. Otherwise 부가세 keeps its Decimal
            ' default of 0, which also holds on the non-computing path and flows into the ledger.
            If 수수료2 <> 0 Then
                부가세 = 변경공급가 * 0.1
            End If

            Dim s_수수료 As Decimal

            If 거래처코드 <> 0 Then
                ' Purchase type 3 or cfgFJUN_GUM 5 adds VAT into this amount, for example 10000 +
                ' 1000 = 11000. Otherwise the amount is supply alone, as it always is when no
                ' client code is set.
                If 구매거래처유형 = 3 Or config.cfgFJUN_GUM = 5 Then
                    s_수수료 = 공급가 + 부가세
                Else
                    s_수수료 = 공급가
                End If
            Else
                s_수수료 = 공급가
            End If

            ' For 금액 -11000 at rate 0.1, 공급가 is -10000, so these lines write -1 and 10000, while
            ' the supply parameter receives -10000.
            If 금액 < 0 Then
                d.Parameters(encr.L(2172514)).Value = 수수료율2 * -1
                d.Parameters(encr.L(2172524)).Value = s_수수료 * -1
            Else
                d.Parameters(encr.L(2172540)).Value = 수수료율2
                d.Parameters(encr.L(2172550)).Value = s_수수료
            End If

            d.Parameters(encr.L(2172566)).Value = 변경공급가
            d.Parameters(encr.L(2172578)).Value = 부가세
            d.Parameters(encr.L(2172590)).Value = 영업코드
            d.Parameters(encr.L(2172600)).Value = 0
            d.Parameters(encr.L(2172618)).Value = 0
            d.Parameters(encr.L(2172630)).Value = 0

            ' The info field is built from an empty decoded state, stamped with the current
            ' TimeStamp, and its encoded form is stored in the parameter.
            Dim ics_bigo As New IL91_BIGO2
            ics_bigo = New IL91_BIGO2()

            ics_bigo.Decoding("")

            ics_bigo.TimeStamp = TimeStamp()

            d.Parameters(encr.L(2172646)).Value = ics_bigo.Encoding()
            d.Parameters(encr.L(2172662)).Value = ""

            ' This branch executes the insert only on the call where bln최초처리 is still True, and
            ' only for a positive item code. The flag is cleared either way, so later calls on
            ' this path never execute here.
            If bln최초처리 = True Then
                If 부서코드 > 0 Then
                    d.ExecuteNonQuery()
                End If

                bln최초처리 = False

            End If

        Else



            d.Parameters(encr.L(2172678)).Value = b
            d.Parameters(encr.L(2172690)).Value = num제네릭4
            d.Parameters(encr.L(2172708)).Value = 상호

            ' The row's client code is used in credit mode or for one 대입적요 value; otherwise the
            ' form's 기본거래처코드 is used.
            If rb여신.Checked = True Then
                d.Parameters(encr.L(2172724)).Value = 거래처코드
            ElseIf 대입적요 = encr.L(2172738) Then
                d.Parameters(encr.L(2172750)).Value = 거래처코드
            Else
                d.Parameters(encr.L(2172764)).Value = 기본거래처코드
            End If

            If config.cfgFJUNINP17 = 2 Then
                Dim tix9 As New TIOSHEET
                tix9.mCust = 거래처코드
                If tix9.F사원고정처리(c) Then
                    영업코드 = tix9.mSa
                End If
                tix9.Dispose()
            End If

            d.Parameters(encr.L(2172778)).Value = 영업코드
            d.Parameters(encr.L(2172788)).Value = 0
            d.Parameters(encr.L(2172800)).Value = 0

            Dim ics_bigo As New IL91_BIGO2
            ics_bigo = New IL91_BIGO2()

            ics_bigo.Decoding("")

            ics_bigo.TimeStamp = TimeStamp()

            d.Parameters(encr.L(2172816)).Value = ics_bigo.Encoding()
            d.Parameters(encr.L(2172832)).Value = ""

        End If

        ' The bank memo is a fixed prefix plus the usage type, or empty when the row has none.
        If 이용구분 = "" Then
            통장적요 = ""
        Else
            통장적요 = encr.L(2172848) & 이용구분

        End If

        ' The line counter advances only for rows with a positive item code; rows with code 0
        ' leave num제네릭4 unchanged.
        If 부서코드 > 0 Then

            num제네릭4 = num제네릭4 + 1

            d.Parameters(encr.L(2172858)).Value = num제네릭4

        End If


        ' Each case fills the remaining fields and executes the insert. When 대입적요 matches no case,
        ' nothing is executed here, but the card-record update below still runs.
        Select Case 대입적요
            Case encr.L(2172876)
                s_Auto = drVAL(fpS.Cells(a, gs_autono).Text, True)

                d.Parameters(encr.L(2172884)).Value = 0
                d.Parameters(encr.L(2172906)).Value = xKIND.대입
                d.Parameters(encr.L(2172920)).Value = 33

                d.Parameters(encr.L(2172930)).Value = 16
                d.Parameters(encr.L(2172946)).Value = s_Auto
                d.Parameters(encr.L(2172964)).Value = 통장적요

                ' When checked, the amount is split into a net part and a fee: 금액 100000 with 수수료
                ' 1500 gives 98500 and 1500. When unchecked, the full amount is written with a fee
                ' of 0.
                If chk수수료반영여부.Checked = True Then
                    d.Parameters(encr.L(2172978)).Value = 금액 - 수수료
                    d.Parameters(encr.L(2172990)).Value = 수수료
                Else
                    d.Parameters(encr.L(2173002)).Value = 금액
                    d.Parameters(encr.L(2173014)).Value = 0
                End If

                d.ExecuteNonQuery()

            ' Uses the fixed value 126 together with the form's default account and client,
            ' whatever the row holds.
            Case encr.L(2173026)

                d.Parameters(encr.L(2173034)).Value = 0
                d.Parameters(encr.L(2173056)).Value = xKIND.대체
                d.Parameters(encr.L(2173070)).Value = 126
                d.Parameters(encr.L(2173080)).Value = 기본계정코드
                d.Parameters(encr.L(2173096)).Value = 기본거래처코드
                d.Parameters(encr.L(2173114)).Value = 금액
                d.Parameters(encr.L(2173126)).Value = 0
                d.Parameters(encr.L(2173138)).Value = 통장적요

                d.ExecuteNonQuery()

            ' The 적요 cell text is turned into a number through drVAL and written in place of a
            ' fixed value.
            Case encr.L(2173152)
                d.Parameters(encr.L(2173164)).Value = 0
                d.Parameters(encr.L(2173186)).Value = xKIND.대비

                d.Parameters(encr.L(2173200)).Value = drVAL(적요, True)
                d.Parameters(encr.L(2173210)).Value = 기본계정코드
                d.Parameters(encr.L(2173226)).Value = 기본거래처코드
                d.Parameters(encr.L(2173244)).Value = 금액
                d.Parameters(encr.L(2173256)).Value = 0
                d.Parameters(encr.L(2173268)).Value = 통장적요

                d.ExecuteNonQuery()


            ' In credit mode this case posts like the first case, with the fee split and the
            ' autono cell. Otherwise it posts like the 대체 case but takes its code from 적요.
            Case encr.L(2173282)

                If rb여신.Checked = True Then
                    d.Parameters(encr.L(2173294)).Value = 0
                    d.Parameters(encr.L(2173316)).Value = xKIND.대입
                    d.Parameters(encr.L(2173330)).Value = 33

                    d.Parameters(encr.L(2173340)).Value = drVAL(적요, True)

                    d.Parameters(encr.L(2173356)).Value = drVAL(fpS.Cells(a, gs_autono).Text, True)

                    d.Parameters(encr.L(2173374)).Value = 통장적요

                    If chk수수료반영여부.Checked = True Then
                        d.Parameters(encr.L(2173388)).Value = 금액 - 수수료
                        d.Parameters(encr.L(2173400)).Value = 수수료
                    Else
                        d.Parameters(encr.L(2173412)).Value = 금액
                        d.Parameters(encr.L(2173424)).Value = 0
                    End If

                    d.ExecuteNonQuery()

                Else


                    d.Parameters(encr.L(2173436)).Value = 0
                    d.Parameters(encr.L(2173458)).Value = xKIND.대체

                    d.Parameters(encr.L(2173472)).Value = drVAL(적요, True)
                    d.Parameters(encr.L(2173482)).Value = 기본계정코드
                    d.Parameters(encr.L(2173498)).Value = 기본거래처코드
                    d.Parameters(encr.L(2173516)).Value = 금액
                    d.Parameters(encr.L(2173528)).Value = 0
                    d.Parameters(encr.L(2173540)).Value = 통장적요

                    d.ExecuteNonQuery()

                End If

        End Select

        Dim 전회잔액 As String, 일일증감액 As String
        Dim 거래처명 As String, 품목명 As String
        Dim 카드명 As String, 카드사명 As String
        Dim s_tag As String

        승인번호 = fpS.Cells(a, pos(encr.L(2173554), True, True)).Text
        승인일자 = fpS.Cells(a, pos(encr.L(2173566), True, True)).Text

        ' Single quotes are doubled because the values are concatenated into the SQL. At most the
        ' first 10 characters of the approval date text are used.
        If rb여신.Checked = True Then
            csql = encr.L(2173578) & 카드구분코드 & encr.L(2173664) & 승인번호.Replace("'", "''") & encr.L(2173698) & Microsoft.VisualBasic.Left(승인일자, 10).Replace("'", "''") & encr.L(2173738) & drVAL(CStr(금액), True) & ""
        Else
            카드명 = After(cb카드명.Text, encr.L(2173772))
            csql = encr.L(2173780) & 카드구분코드 & encr.L(2173864) & 승인번호.Replace("'", "''") & encr.L(2173898) & 카드명.Replace("'", "''") & encr.L(2173938) & drVAL(CStr(금액), True) & ""
        End If

        카드번호 = 카드번호.Replace(encr.L(2173972), "")

        ' The command builder lets da.Update generate the UPDATE for the changed row, which
        ' requires the select to return key columns.
        da = New OleDb.OleDbDataAdapter(csql, c)
        cb = New OleDb.OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt)

        거래처명 = fpS.Cells(a, gs_guraename).Text
        품목명 = fpS.Cells(a, gs_gbname).Text
        ' These are the raw texts of the code cells, appended to the record memo.
        s_1 = fpS.Cells(a, gs_sigabunho).Text
        s_2 = fpS.Cells(a, gs_gb).Text
        전회잔액 = fpS.Cells(a, pos(encr.L(2173978), True, True)).Text
        일일증감액 = fpS.Cells(a, pos(encr.L(2173986), True, True)).Text

        ' These are filled only in credit mode; otherwise they stay Nothing and add nothing to the
        ' memo.
        If rb여신.Checked = True Then
            s_4 = fpS.Cells(a, gs_autoname).Text
            s_tag = fpS.Cells(a, gs_autono).Text
        End If

        ' The item name is blanked when the item code is 0, so the memo carries no name for such
        ' rows.
        If 부서코드 = 0 Then
            품목명 = ""
        End If

        ' Only the first matching card record is linked. When none match, nothing is written back
        ' and the grid cell is not marked.
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            dr(encr.L(2173998)) = b
            dr(encr.L(2174018)) = 상호 & encr.L(2174032) & DTOC(config.x가상시계, False, 0) & encr.L(2174038) & Format(config.x가상시계, encr.L(2174044)) &
                encr.L(2174064) & 거래처명 & encr.L(2174070) & 품목명 & encr.L(2174076) & 금액 &
                encr.L(2174082) & 일일증감액 & encr.L(2174088) & 전회잔액 & encr.L(2174094) & 부서 &
                encr.L(2174100) & s_1 & encr.L(2174106) & s_2 & encr.L(2174112) & 대입적요 &
                encr.L(2174118) & s_4 & encr.L(2174124) & s_tag
            ' After the save, the grid shows b in the normal text color, and the voucher number is
            ' taken from the saved row for display.
            da.Update(dt)
            fpS.Cells(a, pos(encr.L(2174130), True, True)).Text = CStr(b)
            fpS.Cells(a, pos(encr.L(2174138), True, True)).ForeColor = SystemColors.ControlText
            전표번호 = CStr(dr(encr.L(2174146)))
            전표번호표시(fpS, a, 전표번호)
            dr = Nothing
        End If

        '카드대장
        If chk카드대장.Checked = True Then
            ' Twelve slots, upper bound 11, whose meaning is fixed by position for 카드대장기록. 공급가 and
            ' 부가세 are 0 for rows that skipped the computing branch.
            Dim 대장(11) As String
            If rb여신.Checked = True Then
                대장(0) = 대입적요
                대장(1) = encr.L(2174160) & 상호
                대장(2) = CStr(b)
                대장(3) = CStr(거래처코드)
                대장(4) = fpS.Cells(a, gs_guraename).Text
                대장(5) = fpS.Cells(a, pos(encr.L(2174168), True, True)).Text
                대장(6) = drVAL(CStr(공급가), True).ToString
                대장(7) = fpS.Cells(a, pos(encr.L(2174180), True, True)).Text
                대장(8) = drVAL(CStr(금액), True).ToString
                대장(9) = drVAL(CStr(부가세), True).ToString
                대장(10) = fpS.Cells(a, pos(encr.L(2174192), True, True)).Text
                대장(11) = s구매거래처
            Else
                카드사명 = CStr(get카드사명())
                대장(0) = 대입적요
                대장(1) = encr.L(2174202) & 상호
                대장(2) = CStr(b)
                대장(3) = CStr(거래처코드)
                대장(4) = fpS.Cells(a, gs_guraename).Text
                대장(5) = After(cb카드명.Text, encr.L(2174210)).Replace(encr.L(2174218), "")
                대장(6) = drVAL(CStr(공급가), True).ToString
                대장(7) = fpS.Cells(a, pos(encr.L(2174224), True, True)).Text
                대장(8) = drVAL(CStr(금액), True).ToString
                대장(9) = drVAL(CStr(부가세), True).ToString
                대장(10) = 카드사명
                대장(11) = s구매거래처
            End If
            카드대장기록(대장)
        End If

        Dim tios As TIOSHEET

        ' In this mode the voucher sheet opens only while bln스킵 is True and this call handles the
        ' last row. The early exit means the block below never runs.
        If chk한전표.Checked = True Then


            If bln스킵 = True Then

                If n처리건수 = n전체건수 Then
                    ' A single-row run opens the voucher sheet modally on b and clears bln스킵; a
                    ' multi-row run only shows a message with the total count.
                    If n처리건수 = 1 Then

                        tios = New TIOSHEET(상호, b)

                        tios.ShowDialog()
                        tios.Dispose()
                        bln스킵 = False

                    Else

                        MsgBox(n전체건수.ToString & encr.L(2174236))

                    End If

                End If

            End If

            Exit Sub
        End If

        ' This is the same end-of-run check without the bln스킵 condition: one row opens the sheet,
        ' while several rows report the count.
        If n처리건수 = n전체건수 Then

            If n처리건수 = 1 Then
                Dim tiox As New TIOSHEET(상호, b)
                tiox.ShowDialog()
                tiox.Dispose()
                bln스킵 = False
            Else

                MsgBox(n전체건수.ToString & encr.L(2174272))

            End If
        End If

    End Sub


End Class
