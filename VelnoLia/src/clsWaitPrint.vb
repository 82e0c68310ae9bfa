Public Class clsWaitPrint
#Region "Members"

    '파라메터
    Dim mPrintTable As DataTable

#End Region

#Region "Constructors"

    Public Sub New(ByVal dt As DataTable)

        ' Keeps the caller's table. PrintWait2MiniPrt reads every row, and row 0 alone supplies
        ' the header values, so the table needs at least one row.
        mPrintTable = dt

    End Sub

#End Region

#Region "Deconstructors"
#End Region

#Region "Properties"
#End Region

#Region "Methods"
#Region "Public"

    ''' <summary>
    ''' Prints one slip, or two when the keep-copy setting is on. It then optionally opens the
    ''' drawer and closes the port, and all output goes through the one clsMiniPrinter created here.
    ''' </summary>
    Public Sub PrintWait2MiniPrt()

        ' With no port configured, nothing is opened or printed and the drawer stays shut.
        If SetInfo.PrtPort = "" Then
            Return
        End If

        Dim i As Integer '루프

        Dim tachaDan As Integer '테이블마다 다른 차수 요청받음
        Dim Jungbok As String

        Dim prt As New clsMiniPrinter()
        Dim j As Integer
        Dim totGongGa As Decimal = 0
        Dim totVat As Decimal = 0
        Dim totVat과세 As Decimal = 0
        Dim totVat면세 As Decimal = 0
        Dim totAmt As Decimal = 0
        Dim totJaego As Decimal = 0
        Dim tmp As Integer
        Dim SbTmp As String
        Dim SbTmp2 As String
        Dim kindOfOut As String

        SbTmp2 = ""
        SbTmp = ""
        kindOfOut = "ZZ"

        Dim PrtCount As Integer = 1

        ' A second pass prints the keep copy, which the j = 1 check below marks with its subtitle.
        If SetInfo.SujuPrintKeep = True Then
            PrtCount = 2
        Else
            PrtCount = 1
        End If


        '영수증 프린터용 포트로 오픈
        If prt.OpenPrt Then
            ' Runs only after OpenPrt reports success; when it fails, every copy and the drawer
            ' step are skipped.
            prt.InitPrt()

            '한장씩 찍기	

            tachaDan = mPrintTable.Rows(0)("TachaDan")

            ' Each pass rebuilds the slip from mPrintTable, so both copies show the same lines and totals.
            For j = 0 To PrtCount - 1


                ' Running totals are cleared per copy so the second copy does not add onto the
                ' first one's figures.
                totVat = 0
                totVat과세 = 0
                totVat면세 = 0
                totAmt = 0
                totJaego = 0
                Jungbok = ""

                ' Title, supplier block and column headings appear only when row 0 is of the
                ' sales-order kind; row 0 alone decides this.
                If mPrintTable.Rows(0)("KindOfJunpo") = clsSetInfo.eKindOfJunpo.수주전표 Then
                    Jungbok = SetInfo.SujuName & "전표"
                    prt.PrintLine_Center(Jungbok, clsMiniPrinter.FontSize.DoubleWIdthHeightSize)

                    If j = 1 Then
                        '2번째 프린트인경우
                        prt.PrintLine_Center("내용보관용", clsMiniPrinter.FontSize.NormalSize)

                    End If

                    prt.LineFeeds(2)

                    '수요처가 우리처가 아닐때만 출력해 줘야징..

                    If mPrintTable.Rows(0)("SomaeCode") <> SetInfo.SomaeCode Then

                        ''출고처 바와 수요처 바 구분하기
                        prt.DoubleHeightSize()
                        ' The shipper name is printed tall with an arrow after it, only when the
                        ' order's SomaeCode differs from our own.
                        prt.Print(mPrintTable.Rows(0)("ChulgoName"))
                        prt.NormalSize()
                        prt.PrintLine("      ====>")
                        prt.LineFeeds(1)

                    End If

                    ' 공급자 정보
                    prt.PrintLine("사업자 : " & VatUtil.sv공급자대체("VAT_TITLE_SAUP", "", "", False, 0))
                    prt.PrintLine("대  표 : " & VatUtil.sv공급자대체("VAT_TITLE_CHIEF", "", "", False, 0))
                    prt.PrintLine("상  호 : " & VatUtil.sv공급자대체("VAT_TITLE_COMPANY", "", "", False, 0))
                    prt.PrintLine("주  소 : " & VatUtil.sv공급자대체("VAT_TITLE_ADDR", "", "", False, 0))
                    prt.PrintLine("전화번호 : " & VatUtil.sv공급자대체("VAT_TITLE_TEL", "", "", False, 0).Trim)
                    prt.LineFeeds(1)

                    prt.PrintLine(SetInfo.SujuName & "번호  " & mPrintTable.Rows(0)("YYYYMMDDHHMI") & "   " & CStr(mPrintTable.Rows(0)("JunpoDate")) & "", 40, 1)

                    prt.PrintHLine()

                    ' Column widths 15+8+6+11 add up to the 40-column line used throughout; a
                    ' third argument of 1 right-aligns the text.
                    prt.Print("품명", 15, 0)
                    prt.Print("수량", 8, 1)
                    prt.Print("단가", 6, 1)
                    prt.PrintLine("금액", 11, 1)

                    prt.PrintHLine()
                End If

                Dim rowJ As Integer

                ' Every row is scanned, but only rows of the sales-order kind that share row 0's
                ' TachaDan are printed.
                For rowJ = 0 To mPrintTable.Rows.Count() - 1 ' 첫번째로우의 내역수(차수별)만큼

                    If mPrintTable.Rows(rowJ)("TachaDan") = tachaDan AndAlso mPrintTable.Rows(rowJ)("KindOfJunpo") = clsSetInfo.eKindOfJunpo.수주전표 Then '해당차수 2건

                        '''''''거래 종류

                        If IsDBNull(mPrintTable.Rows(rowJ)("KindOfGR")) Then
                            kindOfOut = "ZZ"

                        Else

                            ' KindOfGR 0 is a sale and 1 a return. A null gives "ZZ", which takes
                            ' the return branch below.
                            If mPrintTable.Rows(rowJ)("KindOfGR") = 0 Then

                                kindOfOut = "거래"

                            ElseIf mPrintTable.Rows(rowJ)("KindOfGR") = 1 Then
                                kindOfOut = "반품"

                            End If

                        End If

                        If kindOfOut = "거래" Then
                            ' The prefix marks sales and returns on the slip; the return prefix
                            ' has one space after the marker.
                            SbTmp2 = "거>" & mPrintTable.Rows(rowJ)("JepumName")
                        Else
                            SbTmp2 = "반>" & util.SPACE(1) & mPrintTable.Rows(rowJ)("JepumName")
                        End If


                        ' Rows on the free unit code show UnitName1; other rows show UnitName only
                        ' when it is not blank.
                        If mPrintTable.Rows(rowJ)("UnitCode") = SetInfo.FreeCode Then

                            If Not IsDBNull(mPrintTable.Rows(rowJ)("UnitName1")) Then
                                SbTmp2 += "/" & mPrintTable.Rows(rowJ)("UnitName1")
                            End If

                        Else
                            If Not IsDBNull(mPrintTable.Rows(rowJ)("UnitName")) Then

                                If mPrintTable.Rows(rowJ)("UnitName").ToString.Trim <> "" Then
                                    SbTmp2 += "/" & mPrintTable.Rows(rowJ)("UnitName")
                                End If

                            End If

                        End If

                        ' Reset per row so a spec does not carry over to a row without one.
                        SbTmp = ""
                        If Not IsDBNull(mPrintTable.Rows(rowJ)("JepumSpec")) Then

                            If mPrintTable.Rows(rowJ)("JepumSpec").ToString.Trim <> "" Then
                                SbTmp = "(" & mPrintTable.Rows(rowJ)("JepumSpec") & ")"

                            End If
                        End If

                        ' Name and unit go on the left in 32 columns, and the bracketed spec is
                        ' right-aligned in the last 8.
                        prt.Print(SbTmp2, 32, 0)
                        prt.PrintLine(SbTmp, 8, 1)

                        If Not IsDBNull(mPrintTable.Rows(rowJ)("Jaego")) Then

                            If mPrintTable.Rows(rowJ)("Jaego").ToString.Trim <> "" Then
                                prt.Print(CStr(mPrintTable.Rows(rowJ)("Jaego")), 15, 0)
                            Else
                                prt.Print(util.SPACE(1), 15, 0)
                            End If

                        Else
                            prt.Print(util.SPACE(1), 15, 0)
                        End If


                        ' The second line of a row holds quantity and unit price, right-aligned
                        ' after the 15-column first field.
                        prt.Print(NumStr(mPrintTable.Rows(rowJ)("JepumSu")), 8, 1)
                        prt.Print(NumStr(mPrintTable.Rows(rowJ)("JepumDanGa")), 6, 1)
                        totGongGa = totGongGa + mPrintTable.Rows(rowJ)("JepumGongGa")


                        ' Example: a sale row with amount 1000 and VAT 100 prints 1100. It adds
                        ' 1100 to totVat과세, 100 to totVat면세 and 1000 to totAmt.
                        If kindOfOut = "거래" Then
                            prt.PrintLine(NumStr(mPrintTable.Rows(rowJ)("JepumTotAmount") + mPrintTable.Rows(rowJ)("JepumTotVat")), 11, 1)

                            totVat과세 = totVat과세 + (mPrintTable.Rows(rowJ)("JepumTotAmount") + mPrintTable.Rows(rowJ)("JepumTotVat"))

                            totVat면세 = totVat면세 + mPrintTable.Rows(rowJ)("JepumTotVat")
                            totAmt = totAmt + mPrintTable.Rows(rowJ)("JepumTotAmount")

                        Else

                            kindOfOut = "반품"
                            ' Return rows print JepumTotAdc and add it to totJaego instead, so a
                            ' row with -500 lowers the final amount by 500.
                            prt.PrintLine(NumStr(mPrintTable.Rows(rowJ)("JepumTotAdc")), 11, 1)

                            totJaego = totJaego + mPrintTable.Rows(rowJ)("JepumTotAdc")


                        End If

                    End If

                Next


                ' The tax lines appear only when PrtVatCalc is on; the grand total below prints
                ' either way.
                If SetInfo.PrtVatCalc = True Then
                    Dim vRslt As clsDbDrCalcGongGaVat

                    ' 과세면 아무것도 안찍음
                    vRslt = New clsDbDrCalcGongGaVat(totVat과세, 1, SetInfo.VatRatio, SetInfo.Round, clsSetInfo.eGuraeVat.부가세포함가2) ''''주의- 부가세포함가로 사용 다른것은 사용불가!!

                    ' With DoVat off, clsDbDrCalcGongGaVat splits totVat과세 into supply value and
                    ' VAT, and both are printed unless the total is zero.
                    If SetInfo.DoVat = False Then ' 부과세면 아무것도 찍지 않는다

                        If Not totVat과세 = 0 Then '과세액이 0 과세일경우 출력하지않음 
                            prt.Print("* 과세금액:", 15, 0)
                            prt.PrintLine(NumStr(vRslt.GongGa) & "원", 25, 1)
                            prt.Print("* 부가세 :", 15, 0)
                            prt.PrintLine(NumStr(vRslt.Vat) & "원", 25, 1)

                        End If

                    Else ' DoVat=True'

                        ' With DoVat on, the zero-rate line needs both totAmt and totVat면세 to be
                        ' nonzero, while the exempt line needs only totVat면세.
                        If (Not totAmt = 0) And (Not totVat면세 = 0) Then

                            prt.Print("* 영세율", 15, 0)
                            prt.PrintLine(NumStr(totAmt) & "원", 25, 1)
                        End If


                        If Not totVat면세 = 0 Then
                            prt.Print("* 면세", 15, 0)
                            prt.PrintLine(NumStr(totVat면세) & "원", 25, 1)
                        End If

                    End If


                    ' The return sum is printed only when it is nonzero.
                    If Not totJaego = 0 Then
                        prt.Print("* 재고잔액:", 15, 0)
                        prt.PrintLine(NumStr(totJaego) & "개", 25, 1)
                    End If

                End If

                prt.PrintLine(" ", 40, 1)

                prt.DoubleHeightSize()
                prt.Print(SetInfo.SujuName & "금액:", 15, 0)
                ' The grand total is sale totals plus return totals; with the example rows above,
                ' 1100 + (-500) prints 600.
                prt.PrintLine(NumStr(totVat과세 + totJaego) & "원", 25, 1)
                prt.NormalSize()
                prt.PrintHLine()

                ' The date comes from config.x가상시계 and is followed by the station name; ddd adds
                ' the weekday name in the current culture.
                prt.PrintLine_Center("≫" & Format(config.x가상시계, "yyyy년 MM월 dd일 ddd ") & "/" & SetInfo.PosName & "≪", clsMiniPrinter.FontSize.NormalSize)

                prt.PrintHLine()

                ''''''''''''''''''''강제로 전표 미리 찍기
                If j = 0 Then
                    ' Only the first copy carries the waiting-print marker and the extra feed.
                    prt.PrintLine(SetInfo.SujuName & "전표[대기출력]")

                    prt.LineFeeds(3)
                    prt.PrintHLine()
                End If

                prt.PrintLine(" MS-SpreadViewer  Version-" & SetInfo.Version, 40, 1)

                prt.LineFeeds(5)
                ' Feeds five lines so the text clears the cutter, then partially cuts each copy.
                prt.CutPaperPartial()    '용지커터

            Next

            ''''''''''서랍
            If SetInfo.UseDrawer = True Then
                ' The drawer opens once after all copies, not once per copy.
                prt.OpenDrawer()
            End If

            ' Closes the port opened above; this runs only when opening succeeded.
            prt.PrtClose()
        End If

    End Sub

#End Region

#Region "Protected"
#End Region

#Region "Private"
#End Region

#End Region
End Class
