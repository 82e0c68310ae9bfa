Partial Public Class frm최근거래가격표
    Inherits System.Windows.Forms.Form

#Region "단가찾기"
    ''' <summary>
    ''' Works out ret_price for ITEMCODE by the rule number in i단가처리법, reading the item through cn2 and
    ''' the customer from CUST, or from DAECHE on the matching document kinds. It may also set
    ''' ret_bigo. It returns False only under rule 15 when both CUST and DAECHE are zero. Rules 8
    ''' and 23, and any i단가처리법 outside 1 to 26, leave ret_price as the caller set it and still return
    ''' True.
    ''' </summary>
    Private Function F출고단가(ByVal cn2 As System.Data.OleDb.OleDbConnection) As Boolean

        Dim d, e, buf_rv_price2 As Decimal
        Dim s2, SU7, sGCODE As String
        Dim da2 As System.Data.OleDb.OleDbDataAdapter
        Dim tb2 As System.Data.DataTable

        ' Rules 1-4, 11-12 and 16-20 share one formula: a per-rule price tier column is read into
        ' buf_rv_price2, then marked up by ruk percent.
        Select Case i단가처리법
            Case 1 To 4, 11 To 12, 16 To 20
                Select Case i단가처리법
                    Case 1
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "C1출고단가", ITEMCODE, False, False))
                    Case 2
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "D출고단가", ITEMCODE, False, False))
                    Case 3
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "F출고단가", ITEMCODE, False, False))
                    Case 4
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "G출고단가", ITEMCODE, False, False))
                    Case 11
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "J출고단가", ITEMCODE, False, False))
                    Case 12
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "K출고단가", ITEMCODE, False, False))
                    Case 16
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "P출고단가", ITEMCODE, False, False))
                    Case 17
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "Q출고단가", ITEMCODE, False, False))
                    Case 18
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "R출고단가", ITEMCODE, False, False))
                    Case 19
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "S출고단가", ITEMCODE, False, False))
                    Case 20
                        buf_rv_price2 = CDec(ItemUT.ItemReadFast(cn2, "T출고단가", ITEMCODE, False, False))
                End Select
                ' ruk is a percentage markup, so a tier price of 1000 with ruk = 10 gives 1000 *
                ' 1.1 = 1100, and a negative ruk gives a markdown.
                ret_price = buf_rv_price2 * (1 + ruk / 100)
            Case 5
                ' Rules 5 to 7 start from the ret_price already set before this call, not from a
                ' database read: 5 scales it by ruk percent, 6 adds ruk, and 7 replaces it with
                ' ruk.
                ret_price = ret_price * (1 + ruk / 100)
            Case 6
                ret_price = ret_price + ruk
            Case 7
                ret_price = ruk
            Case 8
            Case 9
                ' HAL_PR is read as a percent discount off the in-house purchase price: 자사매입가 1000
                ' with HAL_PR 20 gives 1000 * 0.8 = 800.
                buf_rv_price2 = HAL_PR(cn2, ITEMCODE)
                ret_price = CDec(ItemUT.ItemReadFast(cn2, "자사매입가", ITEMCODE, False, False) * (1 - (buf_rv_price2 / 100)))

            Case 10
                ' d is the customer's CUSTOM multiplier on the chosen sales price tier. With no
                ' customer it is 1, which leaves the tier price unchanged.
                If CUST > 0 Then
                    ' And binds tighter than Or, so DAECHE is used for KIND 22, or for KIND 19
                    ' when cfgFJUNINP10 is 2, and in both cases only when DAECHE is positive. The
                    ' same test picks the code in the later rules.
                    If (KIND = 22 Or KIND = 19 And config.cfgFJUNINP10 = 2) And DAECHE > 0 Then
                        d = CDec(DBUtil.GuraeReadFast(cn2, "CUSTOM", DAECHE, False, False))
                    Else
                        d = CDec(DBUtil.GuraeReadFast(cn2, "CUSTOM", CUST, False, False))
                    End If
                Else
                    d = 1
                End If
                ' rui chooses the sales price tier 판매단가1 to 판매단가5, and any other value falls back
                ' to 판매단가0. For example, 판매단가2 = 5000 with d = 0.9 gives 4500.
                Select Case rui
                    Case 1
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "판매단가1", ITEMCODE, False, False) * d)
                    Case 2
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "판매단가2", ITEMCODE, False, False) * d)
                    Case 3
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "판매단가3", ITEMCODE, False, False) * d)
                    Case 4
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "판매단가4", ITEMCODE, False, False) * d)
                    Case 5
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "판매단가5", ITEMCODE, False, False) * d)
                    Case Else
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "판매단가0", ITEMCODE, False, False) * d)
                End Select
            Case 13
                ret_price = CDec(ItemUT.ItemReadFast(cn2, "마지막가격", ITEMCODE, False, False))
            Case 14
                ' Takes the first stored customer/item price row in SERL order. Rule 15 repeats
                ' this lookup.
                s2 = "SELECT 단가,M_MEMO FROM JAIGO WHERE ITEMCODE=? AND GCODE = ? ORDER BY SERL"
                If (KIND = 22 Or KIND = 19 And config.cfgFJUNINP10 = 2) And DAECHE > 0 Then
                    ' The code is sent with a trailing space, so it matches only GCODE values
                    ' stored in that same form.
                    sGCODE = "" & DAECHE & " "
                Else
                    sGCODE = "" & CUST & " "
                End If
                da2 = New System.Data.OleDb.OleDbDataAdapter(s2, cn2)
                da2.SelectCommand.Parameters.AddWithValue("@ITEMCODE", "" & ITEMCODE)
                da2.SelectCommand.Parameters.AddWithValue("@GCODE", sGCODE)
                tb2 = New System.Data.DataTable
                da2.Fill(tb2)
                ' A missing row or a stored price of zero both count as no stored price and fall
                ' through to the ruj fallback.
                If tb2.Rows.Count > 0 AndAlso tb2.Rows(0)("단가") <> 0 Then
                    ret_price = tb2.Rows(0)("단가")
                    ' The row's memo is copied into ret_bigo only when cfgFJUNINP12 is 7.
                    ' Otherwise ret_bigo keeps its earlier value.
                    If config.cfgFJUNINP12 = 7 Then
                        ret_bigo = util.NullToStr(tb2.Rows(0)("M_MEMO"))
                    End If
                Else
                    ' ruj picks the fallback source: last price, supplier prices 1-5, in-house
                    ' purchase price or 매입단가처리. Values with no case here, such as 7, yield 0.
                    Select Case ruj
                        Case 1
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "마지막가격", ITEMCODE, False, False))
                        Case 2
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가1", ITEMCODE, False, False))
                        Case 3
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가2", ITEMCODE, False, False))
                        Case 4
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가3", ITEMCODE, False, False))
                        Case 5
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가4", ITEMCODE, False, False))
                        Case 6
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가5", ITEMCODE, False, False))
                        Case 8
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "자사매입가", ITEMCODE, False, False))
                        Case 9
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입단가처리", ITEMCODE, False, False))
                        Case Else
                            ret_price = 0
                    End Select
                End If
            Case 15
                ' With neither a customer nor DAECHE this rule cannot look anything up, so it
                ' zeroes the price and reports failure.
                If (CUST = 0) And (DAECHE = 0) Then ret_price = 0 : Return False
                Dim RV_사용, RV_값 As Integer, PERSNT As Decimal
                ' rtt records whether a stored customer price was found. While it is False, the
                ' RV값 fallback and the PERSNT discount run.
                rtt = False

                If (KIND = 22 Or KIND = 19 And config.cfgFJUNINP10 = 2) And DAECHE > 0 Then
                    ' RV사용, RV값 and PERSNT all come from the same account, DAECHE or CUST, as the
                    ' price lookup below, so the settings and the stored prices always match.
                    RV_사용 = CInt(DBUtil.GuraeReadFast(cn2, "RV사용", DAECHE, True, False))         '임시사용(구분)
                    RV_값 = CInt(DBUtil.GuraeReadFast(cn2, "RV값", DAECHE, False, False))         '임시사용(구분)
                    PERSNT = CDec(DBUtil.GuraeReadFast(cn2, "PERSNT", DAECHE, False, False))
                Else
                    RV_사용 = CInt(DBUtil.GuraeReadFast(cn2, "RV사용", CUST, True, False))         '임시사용(구분)
                    RV_값 = CInt(DBUtil.GuraeReadFast(cn2, "RV값", CUST, False, False))         '임시사용(구분)
                    PERSNT = CDec(DBUtil.GuraeReadFast(cn2, "PERSNT", CUST, False, False))
                End If

                ' Stored customer prices are looked up only when RV사용 is 1. Any other value goes
                ' straight to the RV값 source.
                If RV_사용 = 1 Then
                    s2 = "SELECT 단가,M_MEMO,미사용품목 FROM JAIGO WHERE ITEMCODE=? AND GCODE = ? ORDER BY SERL"
                    If (KIND = 22 Or KIND = 19 And config.cfgFJUNINP10 = 2) And DAECHE > 0 Then
                        sGCODE = "" & DAECHE & " "
                    Else
                        sGCODE = "" & CUST & " "
                    End If
                    da2 = New System.Data.OleDb.OleDbDataAdapter(s2, cn2)
                    da2.SelectCommand.Parameters.AddWithValue("@ITEMCODE", "" & ITEMCODE)
                    da2.SelectCommand.Parameters.AddWithValue("@GCODE", sGCODE)
                    tb2 = New System.Data.DataTable
                    da2.Fill(tb2)

                    If tb2.Rows.Count > 0 Then
                        ' The stored price is taken only when the first row's 미사용품목 value is
                        ' nonzero. Otherwise rtt stays False and the fallback runs.
                        If tb2.Rows(0)("미사용품목") <> 0 Then
                            ret_price = tb2.Rows(0)("단가")
                            If config.cfgFJUNINP12 = 7 Then
                                ret_bigo = util.NullToStr(tb2.Rows(0)("M_MEMO"))
                            End If
                            SU7 = ""
                            rtt = True
                        End If
                    End If

                End If

                If rtt = False Then
                    ' RV값 names the fallback source and SU7 records its column name. Values 1-11
                    ' read one item column each.
                    Select Case RV_값

                        Case 1
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "마지막가격", ITEMCODE, False, False))
                            SU7 = "마지막가격"
                        Case 2
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가1", ITEMCODE, False, False))
                            SU7 = "매입처단가1"
                        Case 3
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가2", ITEMCODE, False, False))
                            SU7 = "매입처단가2"
                        Case 4
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가3", ITEMCODE, False, False))
                            SU7 = "매입처단가3"
                        Case 5
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가4", ITEMCODE, False, False))
                            SU7 = "매입처단가4"
                        Case 6
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입처단가5", ITEMCODE, False, False))
                            SU7 = "매입처단가5"
                        Case 7
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "특판매입가", ITEMCODE, False, False))
                            SU7 = "특판매입가"
                        Case 8
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "자사매입가", ITEMCODE, False, False))
                            SU7 = "자사매입가"
                        Case 9
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "매입단가처리", ITEMCODE, False, False))
                            SU7 = "매입단가처리"
                        Case 10
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False))
                            SU7 = ""
                        Case 11
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False))
                            SU7 = ""
                        ' RV값 12 to 25 pass the item's stored text to F출고JS변환값 with RV값 as the
                        ' selector.
                        Case 12 To 25
                            Dim s출고JS As String = CStr(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False))
                            ret_price = MainUt.F출고JS변환값(s출고JS, RV_값)
                            ' The label letter is derived from RV값: 12 gives Chr(73 - 12 + 12 + 1)
                            ' = Chr(74) = "J", and 25 gives Chr(87) = "W".
                            SU7 = "" & Chr(73 + RV_값 - 12 + 1)
                        Case Else
                            ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False))
                            SU7 = ""
                    End Select

                    ' PERSNT is a fraction, not a percentage: 0.05 turns 1000 into 950. It applies
                    ' only to fallback prices, never to a stored customer price.
                    If PERSNT <> 0 Then
                        ret_price = ret_price * (1 - PERSNT)
                    End If
                End If
            Case 21
                If (KIND = 22 Or KIND = 19 And config.cfgFJUNINP10 = 2) And DAECHE > 0 Then
                    ' The query text is built from an item-level value followed by the account
                    ' code, so its content depends on what is stored for the item.
                    s2 = CStr("" & ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) & "" & DAECHE & "")
                Else
                    s2 = CStr("" & ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) & "" & CUST & "")
                End If
                da2 = New System.Data.OleDb.OleDbDataAdapter(s2, cn2)
                tb2 = New System.Data.DataTable
                da2.Fill(tb2)
                ' The first row's value is a percent discount: e = 10 gives 90% of the item price.
                ' With no row, the item price is used undiscounted.
                If tb2.Rows.Count > 0 Then
                    e = CDec(tb2.Rows(0)(""))
                    ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) * (1 - (e / 100)))
                Else
                    ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False))
                End If
            Case 22
                buf_rv_price2 = 0
                ' The price is replaced only outside menu-window mode and when DATAREAD숫자 returns
                ' True. The value left in buf_rv_price2 is then read as a percentage, so 80 gives
                ' 80% of the item price. Otherwise ret_price is left unchanged.
                If Not is메뉴창띄우기 AndAlso util.DATAREAD숫자("" & util.TRA(CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False)), config.xxPICPR, "", -1, -1) & "", buf_rv_price2, "") Then
                    ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) * buf_rv_price2 / 100)
                End If
            Case 23
            Case 24
                ' Rule 24 passes only CUST to the special-price lookup and never DAECHE, unlike
                ' the other customer rules.
                ret_price = MainUt.p24거래처_품목별특별단가(cn2, CUST, ITEMCODE)
            Case 25
                If (KIND = 22 Or KIND = 19 And config.cfgFJUNINP10 = 2) And DAECHE > 0 Then
                    s2 = CStr("" & ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) & "" & DAECHE & "")
                Else
                    s2 = CStr("" & ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) & "" & CUST & "")
                End If
                da2 = New System.Data.OleDb.OleDbDataAdapter(s2, cn2)
                tb2 = New System.Data.DataTable
                da2.Fill(tb2)
                ' Takes the first row's value directly as the price. No row gives 0 rather than a
                ' fallback, unlike rule 21.
                If tb2.Rows.Count > 0 Then
                    ret_price = CDec(tb2.Rows(0)(""))
                Else
                    ret_price = 0
                End If
            Case 26
                ' F출고JS변환값 with selector 26 yields a fraction used as a discount: 0.1 gives 90% of
                ' the item price.
                buf_rv_price2 = MainUt.F출고JS변환값(CStr(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False)), 26)
                ' Every rui branch applies the same (1 - buf_rv_price2) factor to an item column
                ' read.
                Select Case rui
                    Case 1
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) * (1 - buf_rv_price2))
                    Case 2
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) * (1 - buf_rv_price2))
                    Case 3
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) * (1 - buf_rv_price2))
                    Case 4
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) * (1 - buf_rv_price2))
                    Case 5
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) * (1 - buf_rv_price2))
                    Case Else
                        ret_price = CDec(ItemUT.ItemReadFast(cn2, "", ITEMCODE, False, False) * (1 - buf_rv_price2))
                End Select
        End Select

        ' Every path except the early exit in rule 15 reaches here, including rules that leave
        ' ret_price untouched.
        Return True

    End Function
#End Region

End Class
