Option Strict Off
Option Explicit On 

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Timers
Imports FarPoint.Win
Imports System

''' <summary>
''' Prints one receipt to the small receipt printer from the rows of a DataTable. The constructor
''' keeps the table, and PrintReciept2MiniPrt reads header fields from its first row and scans every
''' row for item and payment lines. For each copy, the method chooses a sale or payment header from
''' the first row's Sdiv. It then loops over the rows whose drnum or pnum equals the first row's
''' gumyuk_giji, printing item lines and adding up per-copy totals. Those totals then drive the
''' summary, payment breakdown, balance, footer, barcode and memo sections. The cash drawer and
''' printer close are handled once, after all copies.
''' </summary>
Public Class clsRecieptPrint
    ''' <summary>
    ''' Every row is scanned for lines. Header fields (Sdiv, drnum, pnum, sdate, gumyuk_giji,
    ''' suname, drno, sudate, sayu) always come from Rows(0), so the table must hold at least one
    ''' row before printing.
    ''' </summary>
    Dim kim As DataTable


    ''' <summary>
    ''' Keeps a reference to the caller's table without checking it; printing reads from it later.
    ''' </summary>
    Public Sub New(ByVal dt As DataTable)
        '배열을 클레스로 이전

        kim = dt
    End Sub

    ''' <summary>
    ''' Nothing is printed when no port is configured or when OpenPrt fails; in both cases the
    ''' drawer is left alone too.
    ''' </summary>
    Public Sub PrintReciept2MiniPrt()

        ' An empty port setting means no receipt printer, so the method leaves before a
        ' clsMiniPrinter is even created.
        If modCommon.SetInfo.PrtPort = "" Then
            Exit Sub
        End If


        Dim mp As New clsMiniPrinter

        Dim cnt As Decimal, i As Integer
        Dim kindOfjunpo As String, ikchul As Integer
        Dim giji, paperkeep As Integer
        Dim UpCharge, ReturnJe, Vat As Decimal
        Dim FreeService As String
        Dim itemText As String
        Dim memo As String

        Dim gumyuk_card As Decimal
        Dim card_name, card_han_name As String
        Dim gumyuk_hyunkum As Decimal
        Dim gumyuk_daeche As Decimal
        Dim gumyuk_yein, gumyuk_Vat As Decimal
        Dim gumyuk_FreeSvc As Decimal
        Dim gumyuk_Bonsa As Decimal


        Dim gumyuk_last_Money As Decimal

        gumyuk_card = 0
        gumyuk_hyunkum = 0
        gumyuk_daeche = 0
        gumyuk_yein = 0
        gumyuk_Vat = 0
        gumyuk_FreeSvc = 0
        ReturnJe = 0
        UpCharge = 0
        Vat = 0
        gumyuk_Bonsa = 0
        cnt = 0


        card_name = ""
        card_han_name = ""
        itemText = ""
        FreeService = ""
        kindOfjunpo = ""
        ' paperkeep is the number of copies; ikchul runs 0..paperkeep-1, so with PrtKeep the loop
        ' prints copy 0 and copy 1.
        paperkeep = 1 '기본은 한번만 출력

        '영수증 지에 출력 2011.05.17
        If modCommon.SetInfo.PrtKeep Then
            paperkeep = 2
        Else
            paperkeep = 1
        End If


        ' Prior balance; it stays 0 unless PrtJan is on, and then it is fetched once for all
        ' copies.
        Dim pPreAmount As Decimal

        pPreAmount = 0

        ' All printing, the drawer kick and the close happen only inside this branch.
        If mp.OpenPrt = True Then
            mp.InitPrt()

            '2012.09.13 - 전월금액
            If SetInfo.PrtJan = True Then
                With New clsDbDrJunJan
                    ' The balance is looked up with the first row's drnum, pnum and sdate, so both
                    ' copies show the same figure.
                    pPreAmount = .CalcJunJan(kim.Rows(0)("drnum"), kim.Rows(0)("pnum"), kim.Rows(0)("sdate"), False)
                End With
            End If

            ' giji selects which rows belong to this receipt: a row is printed when its drnum or
            ' its pnum equals this value.
            giji = kim.Rows(0)("gumyuk_giji")

            For ikchul = 0 To paperkeep - 1

                If kim.Rows.Count = 0 Then Exit For


                ' Totals are reset at the start of each copy; without this, the second copy would
                ' show doubled sums.
                cnt = 0
                gumyuk_card = 0
                gumyuk_hyunkum = 0
                gumyuk_daeche = 0
                gumyuk_yein = 0
                gumyuk_Vat = 0
                gumyuk_FreeSvc = 0
                gumyuk_Bonsa = 0
                ReturnJe = 0
                UpCharge = 0
                Vat = 0
                gumyuk_last_Money = 0


                ' memo marks the header chosen below: "0" for the sale kinds, "1" for the payment
                ' kinds. For any other Sdiv it stays "", so no header is printed, but the sale
                ' summary block still runs because that block tests memo <> "1".
                memo = ""

                ' Sale header: title, customer, supplier details, then column headings in widths
                ' 15+8+6+11 = 40, the same line width as the 40-column lines elsewhere.
                If kim.Rows(0)("Sdiv") = clsSetInfo.eKindOfJunpo.현금매출 Or _
                   kim.Rows(0)("Sdiv") = clsSetInfo.eKindOfJunpo.외상매출 Or _
                   kim.Rows(0)("Sdiv") = clsSetInfo.eKindOfJunpo.지점외출 Then

                    memo = "0"

                    mp.PrintLine_Center(SetInfo.RecieptTitle, clsMiniPrinter.FontSize.DoubleWIdthHeightSize) '제목
                    ' Only the second pass gets this label under the title.
                    If ikchul = 1 Then
                        mp.PrintLine_Center("(고객보관용)", clsMiniPrinter.FontSize.NormalSize) '제목
                    End If
                    mp.LineFeeds(2)

                    '2004. 12. 5 수령일자 프린트
                    If kim.Rows(0)("sayu") <> SetInfo.SomaeCode Then
                        mp.DoubleHeightSize()
                        mp.Print(kim.Rows(0)("sayu"))
                        mp.NormalSize()
                        mp.PrintLine("님")
                        mp.LineFeeds(1)
                    End If


                    ' Supplier details come from VatUtil.sv공급자대체, with one key per field.
                    mp.PrintLine("사업자번호 : " + VatUtil.sv공급자대체("주_사업자번호", "", "", False, 0)) '사업번호
                    mp.PrintLine("상      호 : " + VatUtil.sv공급자대체("주_상호", "", "", False, 0)) '상호
                    mp.PrintLine("주      소 : " + VatUtil.sv공급자대체("주_주소", "", "", False, 0)) '주소
                    mp.PrintLine("대  표  자 : " + VatUtil.sv공급자대체("주_대표자", "", "", False, 0)) '대표자
                    mp.PrintLine("상 담 원 : " + VatUtil.sv공급자대체("주_상담원", "", "", False, 0).Trim()) '상담원
                    mp.LineFeeds(1)
                    mp.PrintLine("[" & kim.Rows(0).Item("suname") & "] (" & CType(kim.Rows(0).Item("drno"), String) & ")", 40, clsMiniPrinter.ePrintAlign.Center)
                    mp.PrintHLine()

                    mp.Print("품  목", 15, clsMiniPrinter.ePrintAlign.Left)     '품목명
                    mp.Print("수량", 8, clsMiniPrinter.ePrintAlign.Center) '수량
                    mp.Print("단가", 6, clsMiniPrinter.ePrintAlign.Center) '단가
                    mp.PrintLine("금액", 11, clsMiniPrinter.ePrintAlign.Center) '금액
                    mp.PrintHLine()

                ElseIf kim.Rows(0)("Sdiv") = clsSetInfo.eKindOfJunpo.현금입금 Or _
                       kim.Rows(0)("Sdiv") = clsSetInfo.eKindOfJunpo.대체입금 Or _
                       kim.Rows(0)("Sdiv") = clsSetInfo.eKindOfJunpo.지점수금 Then

                    memo = "1"

                    ' Payment header: no item column headings, because payment rows print no item
                    ' lines.
                    mp.PrintLine_Center("영 수 증", clsMiniPrinter.FontSize.DoubleWIdthHeightSize)
                    mp.LineFeeds(2)

                    mp.DoubleHeightSize()

                    mp.Print(kim.Rows(0).Item("suname")) '합수금환자명
                    mp.NormalSize()
                    mp.PrintLine("님 입금")
                    mp.LineFeeds(1)

                    mp.PrintLine("사업자번호 : " + VatUtil.sv공급자대체("주_사업자번호", "", "", False, 0)) '사업번호
                    mp.PrintLine("상      호 : " + VatUtil.sv공급자대체("주_상호", "", "", False, 0)) '상호
                    mp.PrintLine("주      소 : " + VatUtil.sv공급자대체("주_주소", "", "", False, 0)) '주소
                    mp.PrintLine("대  표  자 : " + VatUtil.sv공급자대체("주_대표자", "", "", False, 0)) '대표자

                    mp.PrintLine("상 담 원 : " + VatUtil.sv공급자대체("주_상담원", "", "", False, 0).Trim)

                    mp.LineFeeds(1)
                    mp.PrintLine("[" & kim.Rows(0).Item("suname") & "] (" & CType(kim.Rows(0).Item("drno"), String) & ")", 40, clsMiniPrinter.ePrintAlign.Center)
                    mp.PrintHLine()

                End If


                ' A single pass over all rows prints the item lines and fills the totals used by
                ' every later section.
                For i = 0 To kim.Rows.Count - 1

                    If kim.Rows(i)("drnum") = giji Or kim.Rows(i)("pnum") = giji Then

                        If kim.Rows(i)("Sdiv") = clsSetInfo.eKindOfJunpo.현금매출 Or _
                           kim.Rows(i)("Sdiv") = clsSetInfo.eKindOfJunpo.외상매출 Or _
                           kim.Rows(i)("Sdiv") = clsSetInfo.eKindOfJunpo.지점외출 Then

                            ' A Show value of DBNull or 0 gives kind "0" with a blank prefix, and
                            ' 1 gives kind "1" with a "*" prefix. Any other value keeps the kind
                            ' set by the previous row.
                            If IsDBNull(kim.Rows(i)("Show")) Then
                                kindOfjunpo = "0"
                            ElseIf kim.Rows(i)("Show") = 0 Then
                                kindOfjunpo = "0" '보류
                            ElseIf kim.Rows(i)("Show") = 1 Then
                                kindOfjunpo = "1"

                            End If

                            If kindOfjunpo = "0" Then
                                itemText = " " & kim.Rows(i)("pname")
                            ElseIf kindOfjunpo = "1" Then
                                itemText = "*" & kim.Rows(i)("pname")
                            End If

                            ' For the FreeCode item, bigo is appended after "+" whenever it is not
                            ' DBNull. For other items, " / " and bigo are added only when bigo is
                            ' non-blank.
                            If kim.Rows(i)("pcode") = SetInfo.FreeCode Then
                                If Not IsDBNull(kim.Rows(i)("bigo")) Then
                                    itemText = itemText + ("+" & kim.Rows(i)("bigo"))
                                End If
                            ElseIf Not IsDBNull(kim.Rows(i)("bigo")) AndAlso kim.Rows(i)("bigo").ToString().Trim() <> "" Then
                                itemText = itemText + (" / " & kim.Rows(i)("bigo"))
                            End If

                            ' The unit is shown in parentheses in an 8-column field after the
                            ' 32-column item text.
                            If Not IsDBNull(kim.Rows(i)("unit")) AndAlso kim.Rows(i)("unit").ToString().Trim() <> "" Then
                                FreeService = "(" & kim.Rows(i)("unit") & ")"
                            Else
                                FreeService = ""
                            End If

                            mp.Print(itemText, 32, clsMiniPrinter.ePrintAlign.Left)
                            mp.PrintLine(FreeService, 8, clsMiniPrinter.ePrintAlign.Center)

                            ' The spec goes in the first 15 columns of the second line, so that
                            ' quantity and price line up under their headings.
                            If Not IsDBNull(kim.Rows(i)("spec")) Then
                                If kim.Rows(i)("spec").ToString().Trim() <> "" Then
                                    mp.Print(CType(kim.Rows(i)("spec"), String), 15, clsMiniPrinter.ePrintAlign.Left)
                                Else
                                    mp.Print(util.SPACE(1), 15, clsMiniPrinter.ePrintAlign.Left)
                                End If
                            Else
                                mp.Print(util.SPACE(1), 15, clsMiniPrinter.ePrintAlign.Left)
                            End If

                            mp.Print(NumStr(kim.Rows(i)("qty")), 8, clsMiniPrinter.ePrintAlign.Center)
                            mp.Print(NumStr(kim.Rows(i)("danga")), 6, clsMiniPrinter.ePrintAlign.Center)
                            ' cnt sums qty over every matching sale row of both kinds. It becomes
                            ' the quantity in the total line.
                            cnt = cnt + kim.Rows(i)("qty")

                            ' Kind "0" prints sub_total+vat and adds it to UpCharge, adding vat to
                            ' Vat and Discount to gumyuk_FreeSvc. Kind "1" prints only sub_total
                            ' and adds it to ReturnJe. Example: sub_total 10000 and vat 1000 on
                            ' kind "0" prints 11,000 and adds 11000 to UpCharge.
                            If kindOfjunpo = "0" Then
                                mp.PrintLine(NumStr(kim.Rows(i)("sub_total") + kim.Rows(i)("vat")), 11, clsMiniPrinter.ePrintAlign.Center)
                                UpCharge = UpCharge + (kim.Rows(i)("sub_total") + kim.Rows(i)("vat"))
                                Vat = Vat + kim.Rows(i)("vat")
                                gumyuk_FreeSvc = gumyuk_FreeSvc + kim.Rows(i)("Discount")

                            Else
                                kindOfjunpo = "1"
                                mp.PrintLine(NumStr(kim.Rows(i)("sub_total")), 11, clsMiniPrinter.ePrintAlign.Center)
                                ReturnJe = ReturnJe + kim.Rows(i)("sub_total")

                            End If

                            ' Only 현금매출 rows count as paid on the spot. Their sub_total+vat also
                            ' goes into gumyuk_hyunkum, so they net to zero in the balance below.
                            If kim.Rows(i)("Sdiv") = clsSetInfo.eKindOfJunpo.현금매출 Then
                                gumyuk_hyunkum = gumyuk_hyunkum + (kim.Rows(i)("sub_total") + kim.Rows(i)("vat"))
                            End If

                        ElseIf kim.Rows(i)("Sdiv") = clsSetInfo.eKindOfJunpo.현금입금 Or _
                               kim.Rows(i)("Sdiv") = clsSetInfo.eKindOfJunpo.지점수금 Then

                            ' For 현금입금 and 지점수금, stcost and vat are summed only when they are
                            ' non-null and numeric. This keeps a blank column from failing the
                            ' conversion.
                            gumyuk_hyunkum = gumyuk_hyunkum + kim.Rows(i)("hyunkum")
                            '양도액
                            If IsDBNull(kim.Rows(i)("stcost")) = False And IsNumeric(kim.Rows(i)("stcost")) Then
                                gumyuk_Bonsa = gumyuk_Bonsa + CDec(kim.Rows(i)("stcost"))
                            End If

                            If IsDBNull(kim.Rows(i)("vat")) = False And IsNumeric(kim.Rows(i)("vat")) Then
                                gumyuk_Vat = gumyuk_Vat + CDec(kim.Rows(i)("vat"))
                            End If

                        ElseIf kim.Rows(i)("Sdiv") = clsSetInfo.eKindOfJunpo.대체입금 Then

                            ' For 대체입금, moge splits the amount daeche+last_daeche into 보통예금
                            ' (gumyuk_daeche) or 받을카드 (gumyuk_card); any other moge is ignored.
                            ' The name fields keep the moge of the last matching row.
                            If kim.Rows(i)("moge") = clsSetInfo.eGaeJong.보통예금 Then

                                gumyuk_daeche = gumyuk_daeche + (kim.Rows(i)("daeche") + kim.Rows(i)("last_daeche"))

                                card_name = kim.Rows(i)("moge")
                            ElseIf kim.Rows(i)("moge") = clsSetInfo.eGaeJong.받을카드 Then

                                gumyuk_card = gumyuk_card + (kim.Rows(i)("daeche") + kim.Rows(i)("last_daeche"))

                                card_han_name = kim.Rows(i)("moge")

                            End If

                        End If

                    End If

                Next


                ' Sale summary: quantity in 14 columns (8+6), so it sits under the qty and price
                ' headings, and the amount in 11 columns.
                If memo <> "1" Then
                    mp.PrintHLine()
                    mp.Print("합  계", 15, clsMiniPrinter.ePrintAlign.Left)
                    mp.Print(NumStr(cnt), 14, clsMiniPrinter.ePrintAlign.Center)
                    mp.PrintLine(NumStr(UpCharge + ReturnJe), 11, clsMiniPrinter.ePrintAlign.Center)

                    mp.PrintHLine()


                    mp.PrintLine_Center("---<구매금액>---", clsMiniPrinter.FontSize.NormalSize)
                    mp.LineFeeds(1)

                    If SetInfo.PrtVatCalc = True Then
                        ' The VAT split is computed from UpCharge alone, using VatRatio and Round;
                        ' ReturnJe rows stay out of it.
                        With New clsDbDrCalcGongGaVat(UpCharge, 1, SetInfo.VatRatio, SetInfo.Round, SetInfo.PrtVatCalc)
                            ' With DoVat, the .GongGa and .Vat values of the split are printed
                            ' when UpCharge is nonzero. Without it, the raw Discount and vat sums
                            ' gathered in the row loop are printed instead.
                            If SetInfo.DoVat = True Then
                                If UpCharge <> 0 Then
                                    mp.Print("(   VAT 포함   )", 15, clsMiniPrinter.ePrintAlign.Left)
                                    mp.PrintLine(NumStr(.GongGa) + "원", 25, clsMiniPrinter.ePrintAlign.Center)

                                    mp.Print("(   ( 부 가 세 )   )", 15, clsMiniPrinter.ePrintAlign.Left)
                                    mp.PrintLine(NumStr(.Vat) + "원", 25, clsMiniPrinter.ePrintAlign.Center)
                                End If
                            Else
                                If gumyuk_FreeSvc <> 0 And Vat <> 0 Then
                                    mp.Print("(       합 계  )", 15, clsMiniPrinter.ePrintAlign.Left)
                                    mp.PrintLine(NumStr(gumyuk_FreeSvc) + "원", 25, clsMiniPrinter.ePrintAlign.Center)
                                End If

                                If Vat <> 0 Then
                                    mp.Print("(       입 금  )", 15, clsMiniPrinter.ePrintAlign.Left)
                                    mp.PrintLine(NumStr(Vat) + "원", 25, clsMiniPrinter.ePrintAlign.Center)

                                End If
                            End If

                            ' ReturnJe has its own line, since it is left out of the split above.
                            If ReturnJe <> 0 Then
                                mp.Print("(       총 액  )", 15, clsMiniPrinter.ePrintAlign.Left)
                                mp.PrintLine(NumStr(ReturnJe) + "원", 25, clsMiniPrinter.ePrintAlign.Center)
                            End If

                            mp.PrintLine("                                        ", 40, clsMiniPrinter.ePrintAlign.Center)
                        End With

                    End If


                    ' The grand total is UpCharge+ReturnJe in double height, which matches the
                    ' amount in the total line above.
                    mp.DoubleHeightSize()
                    mp.Print("총 구매/수금액  :", 15, clsMiniPrinter.ePrintAlign.Left)

                    mp.PrintLine(NumStr(UpCharge + ReturnJe) + "원", 25, clsMiniPrinter.ePrintAlign.Center)

                    mp.NormalSize()
                End If

                If memo = "1" Then
                    mp.PrintLine("    ---< 입 금 내 역 > ---    ")
                    mp.DoubleHeightWidthSize()
                    ' The amount received is cash + card + transfer. Example: 50000 cash and 20000
                    ' by card prints 70,000원.
                    mp.PrintLine("\ " + NumStr(gumyuk_hyunkum + gumyuk_card + gumyuk_daeche) + "원", 20, clsMiniPrinter.ePrintAlign.Center)
                    mp.NormalSize()

                End If
                mp.LineFeeds(1)
                ' This is what the receipt leaves unpaid: the sale total minus all payments.
                ' Example: a 30000 credit sale with no payment gives 30000, while an 11000 cash
                ' sale gives 11000-11000 = 0.
                gumyuk_last_Money = (UpCharge + ReturnJe) - gumyuk_hyunkum - gumyuk_card - gumyuk_daeche

                '영수증 양식 전월금액 고정 표시

                If SetInfo.PrtIpgumList = True Then
                    If SetInfo.PrtJan = True And pPreAmount <> 0 Then
                        mp.Print("전월금액", 15, clsMiniPrinter.ePrintAlign.Left)
                        mp.PrintLine(NumStr(pPreAmount) + "원", 25, clsMiniPrinter.ePrintAlign.Center)
                    End If

                    ' When cash is nonzero and the vat sum is nonzero, the stcost sum and the vat
                    ' sum are shown. When the vat sum is zero, the plain cash sum is shown
                    ' instead.
                    If (gumyuk_hyunkum) <> 0 Then
                        If gumyuk_Vat <> 0 Then
                            If gumyuk_Bonsa <> 0 Then
                                mp.Print("양도액  :  ", 15, clsMiniPrinter.ePrintAlign.Left)
                                mp.PrintLine(NumStr(gumyuk_Bonsa) + "원", 25, clsMiniPrinter.ePrintAlign.Center)
                            End If
                            If gumyuk_Vat <> 0 Then
                                mp.Print("입금액  :  ", 15, clsMiniPrinter.ePrintAlign.Left)
                                mp.PrintLine(NumStr(gumyuk_Vat) + "원", 25, clsMiniPrinter.ePrintAlign.Center)
                            End If
                        Else
                            mp.Print("입금액  :  ", 15, clsMiniPrinter.ePrintAlign.Left)
                            mp.PrintLine(NumStr(gumyuk_hyunkum) + "원", 25, clsMiniPrinter.ePrintAlign.Center)
                        End If
                    End If

                    ' Card and transfer lines use widths 11+15+14 = 40, with the moge kept from
                    ' the row loop as the name.
                    If gumyuk_card <> 0 Then
                        mp.Print("카드)", 11, clsMiniPrinter.ePrintAlign.Left) '
                        mp.Print(util.SPACE(1) + card_han_name, 15, clsMiniPrinter.ePrintAlign.Left)
                        mp.PrintLine(NumStr(gumyuk_card) + "원", 14, clsMiniPrinter.ePrintAlign.Center)
                    End If

                    If gumyuk_daeche <> 0 Then
                        mp.Print("현 금)", 11, clsMiniPrinter.ePrintAlign.Left) '
                        mp.Print(util.SPACE(1) + card_name, 15, clsMiniPrinter.ePrintAlign.Left)
                        mp.PrintLine(NumStr(gumyuk_daeche) + "원", 14, clsMiniPrinter.ePrintAlign.Center)

                    End If


                    '정보 추가 _ 잔액
                    If SetInfo.PrtJan = True And (pPreAmount <> 0 Or gumyuk_last_Money <> 0) Then

                        mp.Print("잔액", 15, clsMiniPrinter.ePrintAlign.Left)

                        mp.PrintLine(IIf(pPreAmount + gumyuk_last_Money = 0, "완납", NumStr(pPreAmount + gumyuk_last_Money) + "원"), 25, clsMiniPrinter.ePrintAlign.Center)

                    End If
                End If


                If memo = "1" Then
                    mp.LineFeeds(1)
                    ' The 완납 notice appears only on payment receipts.
                    mp.PrintLine("완납되었습니다.(VAT포함)", 40, clsMiniPrinter.ePrintAlign.Center)
                End If
                mp.PrintHLine()
                ' The staff name is read from the column named by SawonTitleName in the first row.
                mp.PrintLine_Center("수납자 : " + config.x가상시계.ToString() & " (" & kim.Rows(0).Item(SetInfo.SawonTitleName) & ")", clsMiniPrinter.FontSize.NormalSize)

                mp.PrintHLine()

                ' Payment receipts label the second copy, and sale receipts label the first copy.
                If ikchul = 1 And memo = "1" Then
                    mp.PrintLine("(고객확인용)") '제목
                    mp.LineFeeds(3)
                    mp.PrintHLine()
                End If
                If ikchul = 0 And memo = "0" Then
                    mp.PrintLine("(고객보관용)") '제목
                    mp.LineFeeds(3)
                    mp.PrintHLine()
                End If

                '메모
                If SetInfo.PrtMemo = True And ikchul = 0 Then
                    mp.PrintLine(SetInfo.MiniMemo)
                    mp.PrintHLine()
                End If


                mp.PrintLine("등록VER" + SetInfo.Version, 40, clsMiniPrinter.ePrintAlign.Center)

                ' The barcode payload is drno followed by sudate in MMddhhmmss, where hh is the
                ' 12-hour hour. Example: drno 123 with 5 March 14:07:09 gives 1230305020709
                ' between the header and tail codes.
                mp.PrintLine(mp.BarCodeHeader & kim.Rows(0)("drno").ToSafeStrings("", "") & Format(kim.Rows(0)("sudate"), "MMddhhmmss") & mp.BarCodeTail)

                ' On the first copy only, the second memo is cut off as its own slip. Its
                ' placeholders are replaced with the barcode, times, date and printer size or cut
                ' control strings before printing.
                If SetInfo.PrtMemo2 = True And ikchul = 0 Then
                    mp.LineFeeds(5)
                    mp.CutPaperPartial()
                    Dim str As String = SetInfo.MiniMemo2
                    str = str.Replace("{bc}", mp.BarCodeHeader & kim.Rows(0)("drno").ToSafeStrings("", "") & Format(kim.Rows(0)("sudate"), "MMddhhmmss") & mp.BarCodeTail)
                    str = str.Replace("<시간>", kim.Rows(0)("drno").ToSafeStrings("", "") & Format(kim.Rows(0)!sudate, "HH시"))
                    str = str.Replace("<현금>", Format(config.x가상시계, "HH시mm분입실"))
                    str = str.Replace("<현금>", Format(config.x가상시계, "HH:mm완료"))
                    str = str.Replace("<날짜>", CType(kim.Rows(0)!sudate, String))
                    str = str.Replace("<파셜컴>", "" & mp.partialCutStr)
                    str = str.Replace("<2배폭>", mp.DoubleWidthStr)
                    str = str.Replace("<2배높이>", mp.DoubleHeightStr)
                    str = str.Replace("<2배>", mp.DoubleHeightWidthStr)
                    str = str.Replace("<일반>", mp.NormalSizeStr)
                    str = str.Replace("<담당자>", SetInfo.PosName)
                    str = str.Replace("<의사>", VatUtil.sv공급자대체("전무", "", "", False, 0))
                    mp.PrintLine(str)
                End If

                ' The feed moves the last line past the cutter before each copy's partial cut.
                mp.LineFeeds(5)
                mp.CutPaperPartial()

            Next

            ' The drawer opens once, after all copies, and then the port is closed.
            If SetInfo.UseDrawer Then
                mp.OpenDrawer()
            End If
            mp.PrtClose()
        End If

    End Sub

End Class
