Imports System.Data.OleDb

Partial Public Class frm최근거래가격표
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one row per (transaction type, 매입매출) pair, summing quantity, amount, quantity×price
    ''' and quantity×tax over every voucher in the configured year span up to mdate. It returns
    ''' Nothing when the query fails.
    ''' </summary>
    Public Function F복수품목용_일반_사원최종거래단가(ByVal conn As OleDbConnection, ByVal selITEM() As Integer, ByVal InWorkKind As Integer, ByVal mdate As String, ByVal cust As Integer, ByVal daeche As Integer) As DataTable
        Dim sSQL1, sSQL2 As String
        Dim i As Integer
        Const dn As String = ","
        sSQL1 = ""
        sSQL2 = ""
        ' Each item code is followed by dn, and the list is later cut one character short of its
        ' full length before it goes into IN( ).
        For i = 0 To selITEM.Length - 1 Step 1
            sSQL2 = sSQL2 & CStr(selITEM(i)) & dn
        Next i
        If cfgFJUNINP16A = 2 Then
            Dim s As String = drLEFT(sSQL2, sSQL2.Length - 1)
            sSQL1 = " FROM [거래처품목별단가설정] WHERE 품명코드 IN(" & s & ") "
            sSQL2 = " AND 품명코드 IN(SELECT 품명코드" & sSQL1 & ")"
        Else
            sSQL2 = " AND 품명코드 IN(" & drLEFT(sSQL2, sSQL2.Length - 1) & ")"
        End If
        ' i최신연도 is the last year searched and i최초연도 the first. With cfgPRICE_YEAR = 3 the span is
        ' i최신연도-2 through i최신연도. When the setting is 0 or less, i최초연도 keeps whatever value it had from
        ' an earlier call, and it is then raised to svSTARTYEAR if it is lower.
        i최신연도 = CTOD(mdate).Year
        If cfgPRICE_YEAR > 0 Then i최초연도 = i최신연도 - (cfgPRICE_YEAR) + 1
        If i최초연도 < svSTARTYEAR Then i최초연도 = svSTARTYEAR

        Dim sSQL3 As String
        sSQL3 = ""
        ' Only the first true branch applies. Once the item filter alone is chosen here, later
        ' customer or transaction-type restrictions are never added.
        If (cfgFJUNINP16 > 1) And (cfgFJUNINP16A = 1 Or cfgFJUNINP16A = 3 Or cfgFWORK = 38) Then
            sSQL3 = sSQL2
        ElseIf InWorkKind = 26 And cfgPRIC_MT_JI = 7 Then
            sSQL3 = sSQL2 & " AND 거래처 = " & CStr(cust) & " AND 매입매출 <> " & CStr(daeche) & " "
        ElseIf InWorkKind = 22 Or InWorkKind = 23 Or InWorkKind = 26 Or
            (InWorkKind = 19 And cfgFJUNINP10 = 2) Then
            ' For types 22, 23 and 26, and for type 19 when cfgFJUNINP10 = 2, rows are matched by
            ' transaction type and 매입매출 both equal to daeche, not by customer.
            sSQL3 = sSQL2 & " AND (((전표.거래형태) = " & CStr(daeche) & "))" & " AND ((매입매출)=" & CStr(daeche) & ")"
        Else
            sSQL3 = sSQL2 & " AND ((거래처) = " & CStr(cust) & ")" & " AND 매입매출 = " & CStr(cust) & " "
        End If
        sSQL1 = ""
        sSQL1 = UNION_ALL_전표(i최신연도, i최초연도, sSQL1, -1)
        ' DECODE takes 외화금액 when it is present and falls back to 금액 when it is null. 총액 and 세액 are
        ' quantity-weighted sums, so F최종단가선택 can divide them by 수량 to get a unit value.
        sSQL1 = "SELECT INTEGER(거래형태) AS 거래순번,전표.매입매출,sum(수량) as 수량,sum(DECODE(외화금액,null,금액,외화금액)) as 금액,sum(수량*단가) as 총액,sum(수량*세액) as 세액 FROM (" & sSQL1 & " ) 전표"
        ' Rows with 매입매출 = 99 are always left out. The single ? placeholder is bound to mdate
        ' below, so the search includes vouchers dated on mdate.
        sSQL1 = sSQL1 & " WHERE 매입매출<>99" & sSQL3 & " AND 전표일자 <= ?" & " GROUP BY INTEGER(거래형태),전표.매입매출"
        Dim dt As DataTable
        Dim da As OleDbDataAdapter
        Try
            da = New OleDbDataAdapter(sSQL1, conn)
            ' OleDb binds parameters by position, so the name is ignored. A null mdate is sent as
            ' an empty string.
            da.SelectCommand.Parameters.AddWithValue("@mdate", If(mdate, ""))
            dt = New DataTable
            da.Fill(dt)
        Catch ex As Exception
            ' Any failure in building or filling the adapter is swallowed, so callers must test
            ' the result for Nothing.
            Return Nothing
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' i거래유형 holds the current row's transaction type. i단가처리법 and ruh are only compared in F최종단가선택: i단가처리법 = 8
    ''' enables the fallbacks, and ruh picks which one runs.
    ''' </summary>
    Private i거래유형 As Integer
    ''' <summary>
    ''' Scans the aggregated rows in PRT order and takes the first row whose type fits KIND under
    ''' the configured rules. It then applies the price-grade and standard-price fallbacks and
    ''' always returns True.
    ''' </summary>
    Private Function F최종단가선택(ByVal conn As OleDbConnection, ByVal dtSource As DataTable) As Boolean
        Dim iPriceGrade, iQty As Integer, i As Integer, bFound As Boolean, bMatch As Boolean, drv As DataRowView
        Dim dt As DataTable
        dt = dtSource
        ' dt is the same object as dtSource, so this Sort and RowFilter stay on the caller's
        ' DefaultView after the method returns.
        If cfgFJUNINP16A = 2 Then
            Dim iif As String = ItemReadFast(conn, "품명코드", ITEMCODE, False, False)
            dt.DefaultView.Sort = "PRT" : dt.DefaultView.RowFilter = "품명코드 IN(" & iif & ")"
        Else
            dt.DefaultView.Sort = "PRT" : dt.DefaultView.RowFilter = "품명코드 = " & ITEMCODE
        End If
        For i = 0 To dt.DefaultView.Count - 1 Step 1
            drv = dt.DefaultView.Item(i) : i거래유형 = CInt(drv("거래순번"))
            If i거래유형 = 22 Or i거래유형 = 23 Then
                iQty = CInt(NullToNum(drv("수량")))
            Else
                iQty = CInt(NullToNum(drv("수량")))
            End If
            bMatch = False
            ' Each rule below can only set bMatch, never clear it. A row counts when KIND and its
            ' type i거래유형 fall in the same group for the active settings.
            If (KIND = 19) And (i거래유형 = 19) And (cfgFJUNINP10 = 2) Then bMatch = True
            If ASCAN(New Integer() {17, 18}, KIND) > -1 And ASCAN(New Integer() {17, 18}, i거래유형) > -1 And cfgPRIC_MT_JI = 7 Then bMatch = True
            If ASCAN(New Integer() {26}, KIND) > -1 And ASCAN(New Integer() {26}, i거래유형) > -1 And cfgPRIC_MT_JI = 7 Then bMatch = True
            If ASCAN(New Integer() {17, 18, 19}, KIND) > -1 And ASCAN(New Integer() {17, 18, 19}, i거래유형) > -1 And cfgFJUNINP10 <= 1 Then bMatch = True
            If cfgFWORK = 38 Then
                If ASCAN(New Integer() {2, 4, 13}, KIND) > -1 Then bMatch = True : GoTo EndIf1
            End If
            ' When this setting is 1, the sales group 2, 4, 15, 16, 23 also accepts type 14 rows.
            ' Without it, type 13 joins that group instead.
            If cfg숫자("거래처미등록시단가지정가능", "너치나시", "") = 1 Then
                If ASCAN(New Integer() {2, 4, 15, 16, 23}, KIND) > -1 And ASCAN(New Integer() {2, 4, 15, 16, 23}, i거래유형) > -1 Then
                    bMatch = True : GoTo EndIf1
                Else
                    If cfg숫자("거래처미등록시단가지정가능", "너치나시", "") = 1 Then
                        If ASCAN(New Integer() {2, 4, 15, 16, 23}, KIND) > -1 Then
                            If ASCAN(New Integer() {2, 4, 14, 15, 16, 23}, i거래유형) > -1 Then
                                bMatch = True : GoTo EndIf1
                            End If
                        End If
                    End If
                    If ASCAN(New Integer() {13}, KIND) > -1 And ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, i거래유형) > -1 Then
                        bMatch = True : GoTo EndIf1
                    End If
                    If cfg숫자("거래처미등록시단가지정가능", "너치나시", "") <> 1 Then GoTo EndIf1
                    If ASCAN(New Integer() {10, 27}, KIND) > -1 And ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, i거래유형) > -1 Then
                        bMatch = True : GoTo EndIf1
                    End If
                End If
            Else
                If ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, KIND) > -1 And ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, i거래유형) > -1 Then
                    bMatch = True : GoTo EndIf1
                Else
                    If (cfg숫자("거래처미등록시단가지정가능", "너치나시", "") = 1 AndAlso ASCAN(New Integer() {2, 4, 15, 16, 23}, KIND) > -1) And ASCAN(New Integer() {2, 4, 14, 13, 15, 16, 23}, i거래유형) > -1 Then
                        bMatch = True
                    ElseIf cfg숫자("거래처미등록시단가지정가능", "너치나시", "") = 1 Then
                        If ASCAN(New Integer() {10, 27}, KIND) > -1 And ASCAN(New Integer() {2, 4, 13, 15, 16, 23}, i거래유형) > -1 Then
                            bMatch = True
                        End If
                    End If
                End If

            End If
' Every GoTo lands here, so the purchase-group rules below are still evaluated for the row.
EndIf1:

            If cfg숫자("거래처미등록시단가지정가능", "너치나시", "") = 1 Then
                If ASCAN(New Integer() {1, 3, 22, 14}, KIND) > -1 And ASCAN(New Integer() {1, 3, 22, 14}, i거래유형) > -1 Then
                    bMatch = True
                Else
                    If ASCAN(New Integer() {21}, KIND) > -1 And ASCAN(New Integer() {1, 3, 22, 14, 21}, i거래유형) > -1 Then
                        bMatch = True
                    End If
                End If
            Else
                If ASCAN(New Integer() {1, 3, 22, 14, 21}, KIND) > -1 And ASCAN(New Integer() {1, 3, 22, 14, 21}, i거래유형) > -1 Then
                    bMatch = True
                End If
            End If

            If bMatch Then
                bFound = True
                ret_ea = CDec(drv("수량"))
                ' When cfgFJUN_GUM = 4 with iQty 0, or when iQty is 2, the price includes tax: 총액
                ' 1000, 세액 100 and 수량 10 give (1000+100)/10 = 110, and rts is 0.
                If ((cfgFJUN_GUM = 4 And iQty = 0) Or iQty = 2) AndAlso drv("수량") <> 0 Then
                    ret_price = CDec((drv("총액") + drv("세액")) / drv("수량"))
                    rts = 0.0#
                Else
                    ' In every other case the summed 총액 is divided by 수량 when 수량 is not
                    ' zero.
                    If drv("수량") <> 0 Then
                        ret_price = CDec(drv("총액") / drv("수량"))
                    Else
                        ret_price = CDec(drv("총액"))
                    End If
                    ' With cfgFVATREAD = 2, 총액 1000 and 세액 100 give rts = 0.1. A zero 총액 is
                    ' skipped to avoid dividing by zero.
                    If cfgFVATREAD = 2 AndAlso drv("총액") <> 0 Then
                        rts = CDec(drv("세액") / drv("총액"))
                    Else
                        rts = 0.0#
                    End If
                End If
                ' A matched row priced at zero does not stop the scan, so the next row in PRT
                ' order is tried.
                If ret_price <> 0 Then is조기종료 = True : Exit For
            End If
            drv = Nothing
        Next i
        ' The customer price-grade fallback only runs when no row produced a price and ruh = 2.
        ' Cases 1, 3 and 4 leave ret_price at 0.
        If (i단가처리법 = 8) And (ret_price = 0) And ((CUST > 0) Or (DAECHE > 0)) Then
            Select Case ruh
                Case 4
                Case 1
                Case 2
                    bFound = True
                    If (KIND = 2 Or KIND = 4 Or KIND = 23) Then
                        ret_price = CType(ItemReadFast(conn, "판매단가", ITEMCODE, False, False), Decimal)
                    Else
                        ' For KIND 22 with DAECHE = 0, the ElseIf below is taken and the grade is
                        ' read from CUST. If neither sets it, iPriceGrade stays 0 and the item's
                        ' 출력단가 is used.
                        If (KIND = 22 Or (KIND = 19 And cfgFJUNINP10 = 2)) And DAECHE > 0 Then
                            iPriceGrade = GuraeReadFast(conn, "출력단가", DAECHE, False, False)
                        ElseIf Not (KIND = 2 Or KIND = 4 Or KIND = 23) Then
                            iPriceGrade = GuraeReadFast(conn, "출력단가", CUST, False, False)
                        End If
                        Select Case iPriceGrade
                            Case 1
                                ret_price = CType(ItemReadFast(conn, "단가1", ITEMCODE, False, False), Decimal)
                            Case 2
                                ret_price = CType(ItemReadFast(conn, "단가2", ITEMCODE, False, False), Decimal)
                            Case 3
                                ret_price = CType(ItemReadFast(conn, "단가3", ITEMCODE, False, False), Decimal)
                            Case 4
                                ret_price = CType(ItemReadFast(conn, "단가4", ITEMCODE, False, False), Decimal)
                            Case 5
                                ret_price = CType(ItemReadFast(conn, "단가5", ITEMCODE, False, False), Decimal)
                            Case 6
                                ret_price = CType(ItemReadFast(conn, "단가6", ITEMCODE, False, False), Decimal)
                            Case 7
                                ret_price = CType(ItemReadFast(conn, "판매단가", ITEMCODE, False, False), Decimal)
                            Case 8
                                ret_price = CType(ItemReadFast(conn, "첨가율1", ITEMCODE, False, False), Decimal)
                            Case 9
                                ret_price = CType(ItemReadFast(conn, "첨가율2", ITEMCODE, False, False), Decimal)
                            Case 10
                                ret_price = CType(ItemReadFast(conn, "첨가율3", ITEMCODE, False, False), Decimal)
                            Case 11
                                ret_price = CType(ItemReadFast(conn, "첨가율4", ITEMCODE, False, False), Decimal)
                            ' Grades 12 to 25 are passed with the item's 변환계수 to F출고JS변환값 rather
                            ' than read from a price column.
                            Case 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25
                                Dim iif As String = ItemReadFast(conn, "변환계수", ITEMCODE, False, False)
                                ret_price = F출고JS변환값(iif, iPriceGrade)
                            Case Else
                                ret_price = CType(ItemReadFast(conn, "출력단가", ITEMCODE, False, False), Decimal)
                        End Select
                    End If
                Case 3
            End Select
        End If
        ' This fallback does not set bFound, so the rule below can still reset its price to zero.
        If (i단가처리법 = 8) And (ret_price = 0) And ((KIND = 15 Or KIND = 16 Or KIND = 20)) Then
            Select Case ruh
                Case 1
                Case Else
                    ret_price = CType(ItemReadFast(conn, "출력단가", ITEMCODE, False, False), Decimal)
            End Select
        End If
        ' When no row matched and i단가처리법 is 8 or 23, any price from the line-211 fallback is cleared.
        ' The ruh = 2 fallback survives because it sets bFound.
        If Not bFound AndAlso cfg숫자("거래처미등록시단가지정가능", "너치나시", "") = 1 AndAlso (i단가처리법 = 8 Or i단가처리법 = 23) Then
            ret_price = 0.0#
        End If
        ' The result is only passed back through ret_ea, ret_price, rts and is조기종료.
        Return True
    End Function
End Class
