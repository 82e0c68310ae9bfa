Partial Module MainUt

    Public Function SUN_SUB(ByVal dv입출고 As DataView, ByVal MJEGO As Decimal, ByVal IWOLPRICE As Decimal, ByVal MDATE As String, ByVal MNO As Integer, ByVal MITEMCODE As Integer, ByVal MEA As Decimal, ByVal Mautokey As Integer) As Decimal
        Dim i As Integer, j As Integer, MJEGO2 As Decimal, MPRICE As Decimal
        Dim MAX1 As Integer = -1
        For i = 0 To dv입출고.Count - 1
            Dim WAutoKey As Integer = dv입출고.Item(i).Item("AutoKey")
            Dim MD As String = dv입출고.Item(i).Item("INJUIL")
            Dim MN As Integer = dv입출고.Item(i).Item("INJUNO")
            Dim [GET] As Integer = dv입출고.Item(i).Item("GETCODE")
            Dim MQTY As Decimal = dv입출고.Item(i).Item("QTY")
            If WAutoKey = Mautokey Then
                MAX1 = i
                Exit For
            End If
            If ASCAN(New Integer() {1, 3, 19, 22, 98, 99}, [GET]) > -1 Then
                MJEGO -= MQTY
            End If
            If ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, [GET]) > -1 Then
                MJEGO += MQTY
            End If
        Next
        Dim MD2 As String = MDATE
        Dim PAVG As Decimal, MO As Integer
        ' When svFWONGA2 is 4, the result is an unweighted average of PRICE over the qualifying
        ' rows before the target row. Each row counts once whatever its quantity, and the loop
        ' never exits early. For example, MJEGO 5 with earlier rows of 3 at 100 and 4 at 200 gives
        ' MJEGO2 of 2 and then -2, so the result is (100+200)/2 = 150.
        If svFWONGA2 = 4 Then
            '일발출구매일기준당월평균가 (입고에 근거로 함)
            MO = 0
            MJEGO2 = MJEGO : Dim IsFABS As Boolean = False
            ' MAX1 is -1 when no row has AutoKey equal to Mautokey, so this loop and the other
            ' backward loops then run zero times.
            For i = MAX1 - 1 To 0 Step -1
                Dim MD As String = dv입출고.Item(i).Item("INJUIL")
                Dim [GET] As Integer = dv입출고.Item(i).Item("GETCODE")
                Dim MQTY As Decimal = dv입출고.Item(i).Item("QTY")
                MPRICE = dv입출고.Item(i).Item("PRICE")
                ' A row qualifies when its code is in the first list with a negative quantity, or
                ' in the second list with a positive quantity. Because MJEGO2 -= MQTY, a negative
                ' row raises MJEGO2 rather than lowering it.
                If (ASCAN(New Integer() {1, 3, 19, 22}, [GET]) > -1 And MQTY < 0) Or _
                   ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, [GET]) > -1 And MQTY > 0 Then
                    MD2 = MD
                    MJEGO2 -= MQTY
                    If MJEGO2 = 0 Then
                        PAVG += MPRICE : IsFABS = True : MO += 1
                    ElseIf MJEGO2 < 0 Then
                        PAVG += MPRICE : IsFABS = True : MO += 1
                    Else
                        PAVG += MPRICE : MO += 1
                    End If
                End If
            Next
            ' IWOLPRICE joins the average as one extra price only if MJEGO2 never reached zero or
            ' below. With a single earlier row of 3 at 100 and MJEGO 5, the result is
            ' (100+IWOLPRICE)/2.
            If Not IsFABS Then PAVG += IWOLPRICE : MO += 1
            If MO = 0 Then SUN_SUB = 0 : Exit Function
            SUN_SUB = ABS(PAVG / MO) : Exit Function
        End If

        ' AL collects cost layers of {quantity, price, key}, newest first, walking back from the
        ' target row until MJEGO units are covered. The key is filled only for layers taken from
        ' first-list rows with a negative quantity. When MJEGO is zero or negative, no layers are
        ' built.
        Dim IsBAN As Boolean = False, IsIPGO As Boolean = False, AL As New ArrayList
        ' When the DR_BALJU setting is 12, rows with a zero price are skipped through the jump to
        ' A2.
        Dim M수량 As Decimal = MJEGO, IS구매처입고 As Boolean = (cfg숫자("DR_BALJU", "ING", "") = 12)
        For i = MAX1 - 1 To 0 Step -1
            If M수량 > 0 Then
                Dim MD As String = dv입출고.Item(i).Item("INJUIL")
                Dim MN As Integer = dv입출고.Item(i).Item("INJUNO") + 1000000
                Dim [GET] As Integer = dv입출고.Item(i).Item("GETCODE")
                Dim MQTY As Decimal = dv입출고.Item(i).Item("QTY")
                MPRICE = dv입출고.Item(i).Item("PRICE")
                If IS구매처입고 And MPRICE = 0 Then GoTo A2
                If ASCAN(New Integer() {1, 3, 19, 22}, [GET]) > -1 And MQTY < 0 Or _
                   ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, [GET]) > -1 And MQTY > 0 Then
                    MD2 = MD
                    If ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, [GET]) > -1 Then
                        IsBAN = False
                    Else
                        IsBAN = True
                        IsIPGO = True
                    End If
                    Dim MQ As Decimal = 0
                    If ASCAN(New Integer() {1, 3, 19, 22}, [GET]) > -1 And MQTY < 0 Then MQ = ABS(MQTY) Else MQ = MQTY
                    ' For example, M수량 10 with rows of 6 at 100 and then 8 at 120 adds {6,100},
                    ' leaving 4, then adds {4,120} and stops.
                    If MQ >= M수량 Then
                        If IsBAN Then
                            AL.Add(New Object() {M수량, ABS(MPRICE), MD & drSTR(MN, 4)})
                        Else
                            AL.Add(New Object() {M수량, ABS(MPRICE), ""})
                        End If
                        M수량 = 0 : Exit For
                    Else
                        M수량 -= MQ
                        If IsBAN Then
                            AL.Add(New Object() {MQ, ABS(MPRICE), MD & drSTR(MN, 4)})
                        Else
                            AL.Add(New Object() {MQ, ABS(MPRICE), ""})
                        End If
                    End If
                End If
A2:
            End If
        Next
        ' Units not covered by any earlier row are priced at IWOLPRICE.
        If M수량 > 0 Then AL.Add(New Object() {M수량, IWOLPRICE, ""})

        ' Layers that carry a key are repriced with the latest positive second-list row whose date
        ' plus number string sorts below that key, or with IWOLPRICE if none exists. The RowFilter
        ' set here stays on dv입출고, including for the later loop and for the caller after return.
        If IsIPGO And svBANIB_SUN = 0 Then
            For i = 0 To AL.Count - 1
                If AL.Item(i)(2) <> "" Then
                    dv입출고.RowFilter = "ITEMCODE=" & MITEMCODE
                    Dim ISFIX As Boolean = False
                    For j = dv입출고.Count - 1 To 0 Step -1
                        Dim MD As String = dv입출고.Item(j).Item("INJUIL")
                        Dim MN As Integer = dv입출고.Item(j).Item("INJUNO") + 1000000
                        Dim [GET] As Integer = dv입출고.Item(j).Item("GETCODE")
                        Dim MQTY As Decimal = dv입출고.Item(j).Item("QTY")
                        MPRICE = dv입출고.Item(j).Item("PRICE")
                        If ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, [GET]) > -1 And MQTY > 0 And MD & drSTR(MN, 4) < AL.Item(i)(2) Then
                            ISFIX = True : Exit For
                        End If
                    Next
                    If ISFIX Then
                        AL.Item(i)(1) = MPRICE
                    Else
                        AL.Item(i)(1) = IWOLPRICE
                    End If
                End If
            Next
        End If

        ' When svFWONGA2 is 3, MEA units are priced from the oldest layer at the end of AL. With
        ' MEA 5 and AL of [{6,100},{4,120}], this gives 4×120 + 1×100 = 580, and 580/5 = 116.
        If svFWONGA2 = 3 Then
            '이동평균법
            Dim 기초수량 = MEA
            For i = AL.Count - 1 To 0 Step -1
                If 기초수량 = AL.Item(i)(0) Then
                    PAVG += AL.Item(i)(0) * AL.Item(i)(1)
                    기초수량 = 0 : Exit For
                ElseIf 기초수량 > AL.Item(i)(0) Then
                    PAVG += AL.Item(i)(0) * AL.Item(i)(1)
                    기초수량 -= AL.Item(i)(0)
                Else
                    If 기초수량 < AL.Item(i)(0) Then
                        PAVG += 기초수량 * AL.Item(i)(1) : 기초수량 = 0 : Exit For
                    End If
                End If
            Next

            ' Units of MEA beyond all layers are priced at the most recent second-list row dated
            ' before MDATE plus MNO, or at IWOLPRICE. This comparison uses INJUNO without the
            ' added 1000000.
            If 기초수량 > 0 Then
                Dim IsFIX As Boolean = False
                For i = dv입출고.Count - 1 To 0 Step -1
                    Dim MD As String = dv입출고.Item(i).Item("INJUIL")
                    Dim MN As Integer = dv입출고.Item(i).Item("INJUNO")
                    Dim [GET] As Integer = dv입출고.Item(i).Item("GETCODE")
                    Dim MQTY As Decimal = dv입출고.Item(i).Item("QTY")
                    MPRICE = dv입출고.Item(i).Item("PRICE")
                    If ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, [GET]) > -1 And MD + drSTR(MN, 4) < MDATE + drSTR(MNO, 4) Then
                        IsFIX = True : Exit For
                    End If
                Next
                Dim MP2 As Decimal
                If IsFIX Then MP2 = MPRICE Else MP2 = IWOLPRICE
                PAVG += 기초수량 * MP2
            End If

            If MEA = 0 Then SUN_SUB = 0 : Exit Function
            SUN_SUB = PAVG / MEA : Exit Function
        End If

        ' In the default case, the result is the quantity-weighted average over all layers. With
        ' the layers above, (600+480)/10 = 108. Zero MJEGO returns 0.
        PAVG = 0
        For i = 0 To AL.Count - 1
            PAVG += AL.Item(i)(0) * AL.Item(i)(1)
        Next
        If MJEGO = 0 Then SUN_SUB = 0 : Exit Function
        SUN_SUB = PAVG / MJEGO : Exit Function

    End Function
    ''' <summary>
    ''' Returns one balance per entry of al거래처, in the same order. Each balance is the
    ''' carried-forward opening amount plus the signed DAECHAF and DAECHAF2 totals of the matching
    ''' slip rows. Both ByRef lists are always replaced with new lists of the same length.
    ''' </summary>
    Public Function CUSTJAN_DATE_DV(ByVal dv전표번호순 As DataView, ByVal dv거래처이월 As DataView, ByVal MDATE As String, _
                                ByVal al거래처 As ArrayList, Optional ByVal MNO As Integer = -1, _
                                Optional ByRef al거래처입금 As ArrayList = Nothing, Optional ByRef al거래처출금 As ArrayList = Nothing, _
                                Optional ByVal is시작잔액 As Boolean = False) As ArrayList
        Dim MON As Integer = CTOD(YEAR4(MDATE)).Year
        ' MMON is the month of MDATE minus one, so only the monthly carry-forward columns before
        ' that month are added, and none are added for January.
        Dim MMON As Integer = CTOD(YEAR4(MDATE)).Month - 1
        Dim AL As New ArrayList
        al거래처입금 = New ArrayList : al거래처출금 = New ArrayList
        Dim i As Integer, j As Integer, MC As Integer, MSUM As Decimal, MMM As Decimal, MFIND As Integer
        For i = 0 To al거래처.Count - 1
            AL.Add(0) : al거래처입금.Add(0) : al거래처출금.Add(0)
        Next
        For i = 0 To al거래처.Count - 1
            MSUM = 0
            MC = al거래처.Item(i)
            ' DataView.Find searches on the view's Sort key, so dv거래처이월 must be sorted by customer
            ' code before this call.
            MFIND = dv거래처이월.Find(MC)
            If MFIND > -1 Then
                AL(i) = dv거래처이월.Item(MFIND).Item("전월수량")
                For j = 1 To MMON
                    AL.Item(i) += dv거래처이월.Item(MFIND).Item("이월수량" & STRZERO(j, 2))
                Next
            End If
            If is시작잔액 Then
                ' Type D rows must share MDATE's first five characters and fall before MDATE when
                ' is시작잔액 is set, or up to MDATE otherwise. Type M rows with ACCREDIT equal to the
                ' customer are taken at any date. The filter remains on dv전표번호순 after return.
                dv전표번호순.RowFilter = "(ACTYPE='D' And SUBSTRING(MDATE,1,5)='" & drLEFT(MDATE, 5) & "' And MDATE<'" & MDATE & "' And ACCODE='" & MC & "')" & _
                " OR (ACTYPE='M' And (ACCREDIT='" & MC & "'))"
            Else
                dv전표번호순.RowFilter = "(ACTYPE='D' And SUBSTRING(MDATE,1,5)='" & drLEFT(MDATE, 5) & "' And MDATE<='" & MDATE & "' And ACCODE='" & MC & "')" & _
                " OR (ACTYPE='M' And (ACCREDIT='" & MC & "'))"
            End If
            For j = 0 To dv전표번호순.Count - 1
                With dv전표번호순.Item(j)
                    If MNO > -1 Then
                        ' Exit For skips every remaining row in the view order, not just this one.
                        If .Item("MDATE") >= MDATE AndAlso .Item("MNO") > MNO Then Exit For
                    End If
                    MMM = 0
                    ' A row whose ACCODE and ACCODE2 both equal the customer contributes both
                    ' amounts.
                    If MC = .Item("ACCODE") Then MMM += DAECHAF(.Item("MNO"), .Item("INJUNO"), .Item("VAT1"), .Item("VAT2"))
                    If MC = .Item("ACCODE2") Then MMM += DAECHAF2(.Item("MNO"), .Item("VAT21"), .Item("VAT22"))
                    If .Item("MDATE") = MDATE Then
                        ' Same-day positive amounts are added to al거래처출금, and negative ones are
                        ' added to al거래처입금 as positive values. Zero falls into the 입금 branch and
                        ' adds nothing.
                        If MMM > 0 Then
                            al거래처출금(i) += MMM
                        Else
                            al거래처입금(i) += MMM * -1
                        End If
                    End If
                    MSUM += MMM
                End With
            Next
            AL.Item(i) += MSUM
        Next
        CUSTJAN_DATE_DV = AL
    End Function

End Module
