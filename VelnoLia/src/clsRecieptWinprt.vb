Imports System.Drawing.Printing


''' <summary>
''' Lays out one slip from a DataTable onto a small receipt printer, using fixed column widths that
''' add up to 40 characters per line.
''' </summary>
Public Class clsRecieptWinprt
    ''' <summary>
    ''' Rows of the slip. Row 0 supplies the header fields (GubunA, BogyunjaCode, JupoNoA,
    ''' JupoDateNoA, Worker), and every row supplies one line item or payment entry, chosen by its
    ''' Gubun column.
    ''' </summary>
    Private m_dt As DataTable               '출력정보
    ''' <summary>
    ''' Printer helper that receives every Print, PrintLine and rule call, so output order follows
    ''' the call order in PrintReciept2MiniPrt.
    ''' </summary>
    Private m_clsMiniPrt As clsMiniPrtWin
    Private m_g As System.Drawing.Graphics

    ''' <summary>
    ''' Page event arguments kept from the constructor, together with their Graphics object in m_g.
    ''' </summary>
    Private m_e As System.Drawing.Printing.PrintPageEventArgs


    ''' <summary>
    ''' Only stores the table and the page event arguments; nothing is printed until
    ''' PrintReciept2MiniPrt is called.
    ''' </summary>
    Public Sub New(ByVal dt As DataTable, ByVal e As PrintPageEventArgs)
        m_dt = dt
        m_g = e.Graphics
        m_e = e

    End Sub


    ''' <summary>
    ''' Prints the header, the item or payment rows, then the totals and footer in one pass. The
    ''' table must have at least one row, because Rows(0) is read unconditionally.
    ''' </summary>
    Public Sub PrintReciept2MiniPrt()
        Dim strMemo As String
        Dim i As Integer
        Dim str품명 As String, strMokJeok As String, sumPumMok As Decimal
        Dim sumPum As Decimal, sumPumminusDC As Decimal, sumDC As Decimal, sumTot As Decimal, nPrint As Integer, nPrintNo As Integer
        Dim suIpGum As Decimal, sumChulGum As Decimal, sumMiSu As Decimal
        Dim StrVatGubun As String

        ' All running totals start at zero so that a slip without matching rows prints zero
        ' totals, and the lines guarded by "<> 0" are skipped.
        sumPum = 0
        sumPumminusDC = 0
        sumDC = 0
        sumTot = 0
        suIpGum = 0
        sumMiSu = 0
        str품명 = ""
        strMokJeok = ""
        StrVatGubun = ""


        ' Printing one copy or two depends on the PrtKeep setting.
        nPrint = 1
        If modCommon.SetInfo.PrtKeep Then
            nPrint = 2
        Else
            nPrint = 1
        End If


        ' strMemo records which slip kind the header branch chose, and later decides which totals
        ' and signature block are printed. If GubunA matches neither branch, it stays empty and
        ' the slip gets the sales-style totals with no header.
        strMemo = ""


        ' The slip kind comes only from GubunA in the first row. Each row's own Gubun later
        ' decides how that row is totalled.
        If m_dt.Rows(0).Item("GubunA") = clsDr.eKindOfJunpo.현금매출 Or m_dt.Rows(0).Item("GubunA") = clsDr.eKindOfJunpo.외상매출 Then
            strMemo = "매출전표"

            m_clsMiniPrt.PrintLine_Center("매출 전표", clsMiniPrtWin.FontSize.DoubleWIdthHeightSize)
            ' The extra caption appears only when nPrintNo is 1. The same flag later picks the
            ' signature block and the memo.
            If nPrintNo = 1 Then  '고객증본찍을때
                m_clsMiniPrt.PrintLine_Center("(고객관리용)", clsMiniPrtWin.FontSize.NormalSize)
            End If

            m_clsMiniPrt.NextLine(2)

            ' The BogyunjaCode and unit caption are printed only when the code differs from the
            ' configured SomaeCode.
            If m_dt.Rows(0).Item("BogyunjaCode") <> modCommon.SetInfo.SomaeCode Then
                m_clsMiniPrt.Print(CType(m_dt.Rows(0).Item("BogyunjaCode"), String))
                m_clsMiniPrt.PrintLine("  " & "단위:원")
                m_clsMiniPrt.NextLine(1)
            End If

            '상호   
            m_clsMiniPrt.PrintLine("상    호 : " & VatUtil.sv공급자대체("{상호}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("대표자 : " & VatUtil.sv공급자대체("{대표자}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("주    소 : " & VatUtil.sv공급자대체("{주소}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("TEL      : " & VatUtil.sv공급자대체("{TEL}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("FAX     : " & VatUtil.sv공급자대체("{FAX}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("사업자등록번호 :" & VatUtil.sv공급자대체("{사업자등록번호}", "", "", False, 0).Trim)
            m_clsMiniPrt.NextLine(1)
            '전표번호
            m_clsMiniPrt.PrintLine("전표번호 : " & m_dt.Rows(0).Item("JupoNoA") & "-" & CType(m_dt.Rows(0).Item("JupoDateNoA"), String) & "", 40, clsMiniPrtWin.ePrintAlign.CenterAlign)

            m_clsMiniPrt.PrintHLine()
            ' Column headings use widths 15, 8, 6 and 11, which total 40, so they line up with the
            ' two-line item layout printed in the loop below.
            m_clsMiniPrt.Print("품       명", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
            m_clsMiniPrt.Print("수량", 8, clsMiniPrtWin.ePrintAlign.CenterAlign)
            m_clsMiniPrt.Print("단가", 6, clsMiniPrtWin.ePrintAlign.CenterAlign)
            m_clsMiniPrt.PrintLine("금액", 11, clsMiniPrtWin.ePrintAlign.CenterAlign)
            m_clsMiniPrt.PrintHLine()
        ElseIf m_dt.Rows(0).Item("GubunA") = clsDr.eKindOfJunpo.현금입금 Or m_dt.Rows(0).Item("GubunA") = clsDr.eKindOfJunpo.대체입금 Then
            strMemo = "입금전표"

            m_clsMiniPrt.PrintLine_Center("입금전표", clsMiniPrtWin.FontSize.DoubleWIdthHeightSize)

            m_clsMiniPrt.NextLine(2)

            If m_dt.Rows(0).Item("BogyunjaCode") <> modCommon.SetInfo.SomaeCode Then
                m_clsMiniPrt.Print(CType(m_dt.Rows(0).Item("BogyunjaCode"), String))
                m_clsMiniPrt.PrintLine("  " & "단위:원")
                m_clsMiniPrt.NextLine(1)
            End If

            '상호   
            m_clsMiniPrt.PrintLine("상    호 : " & VatUtil.sv공급자대체("{상호}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("대표자 : " & VatUtil.sv공급자대체("{대표자}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("주    소 : " & VatUtil.sv공급자대체("{주소}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("TEL      : " & VatUtil.sv공급자대체("{TEL}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("FAX     : " & VatUtil.sv공급자대체("{FAX}", "", "", False, 0))
            m_clsMiniPrt.PrintLine("사업자등록번호 :" & VatUtil.sv공급자대체("{사업자등록번호}", "", "", False, 0).Trim)
            m_clsMiniPrt.NextLine(1)

            '전표번호
            m_clsMiniPrt.PrintLine("전표번호 : " & m_dt.Rows(0).Item("JupoNoA") & "-" & CType(m_dt.Rows(0).Item("JupoDateNoA"), String) & "", 40, clsMiniPrtWin.ePrintAlign.CenterAlign)

            m_clsMiniPrt.PrintHLine()
        End If


        ' Every row is visited once. Sales rows print two lines and add to the item totals, while
        ' deposit rows only add to the payment totals.
        For i = 0 To m_dt.Rows.Count - 1
            If m_dt.Rows(i).Item("Gubun") = clsDr.eKindOfJunpo.현금매출 Or m_dt.Rows(i).Item("Gubun") = clsDr.eKindOfJunpo.외상매출 Then
                ' A MokGubun value other than null, 0 or 1 leaves StrVatGubun as it was for the
                ' previous row.
                If IsDBNull(m_dt.Rows(i).Item("MokGubun")) Then
                    StrVatGubun = "품명"
                ElseIf m_dt.Rows(i).Item("MokGubun") = 0 Then
                    StrVatGubun = "면세품명"
                ElseIf m_dt.Rows(i).Item("MokGubun") = 1 Then
                    StrVatGubun = "과세품명"
                End If

                ' Each known classification rebuilds str품명 from this row's MokMyung.
                If StrVatGubun = "품명" Then
                    str품명 = "품명 " & m_dt.Rows(i).Item("MokMyung")
                ElseIf StrVatGubun = "면세품명" Then
                    str품명 = "면세" & util.SPACE(1) & m_dt.Rows(i).Item("MokMyung")
                ElseIf StrVatGubun = "과세품명" Then
                    str품명 = "과세" & util.SPACE(1) & m_dt.Rows(i).Item("MokMyung")
                End If

                ' Standard and Amount are appended only when they are non-null and not blank after
                ' trimming. strMokJeok is cleared for each row.
                If Not IsDBNull(m_dt.Rows(i).Item("Standard")) Then
                    If m_dt.Rows(i).Item("Standard").ToString.Trim <> "" Then
                        str품명 += " " & m_dt.Rows(i).Item("Standard")
                    End If
                End If

                strMokJeok = ""
                If Not IsDBNull(m_dt.Rows(i).Item("Amount")) Then
                    If m_dt.Rows(i).Item("Amount").ToString.Trim <> "" Then
                        strMokJeok = "  " & m_dt.Rows(i).Item("Amount") & ""
                    End If
                End If
                ' The first item line gives 32 characters to the name text and 8 to the Amount
                ' text, 40 in all.
                m_clsMiniPrt.Print(str품명, 32, clsMiniPrtWin.ePrintAlign.LeftAlign)
                m_clsMiniPrt.PrintLine(strMokJeok, 8, clsMiniPrtWin.ePrintAlign.CenterAlign)
                ' When Suryang is null or blank, an empty quantity cell keeps the price and
                ' amount cells in their columns.
                If Not IsDBNull(m_dt.Rows(i).Item("Suryang")) Then
                    '-> 수량
                    If m_dt.Rows(i).Item("Suryang").ToString.Trim <> "" Then
                        m_clsMiniPrt.Print(CType(m_dt.Rows(i).Item("Suryang"), String), 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
                    Else
                        m_clsMiniPrt.Print(util.SPACE(1), 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
                    End If
                Else
                    m_clsMiniPrt.Print(util.SPACE(1), 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
                End If


                ' Danga, MiSu and ChulGum go through CDec, so a null in any of them on a sales row
                ' raises an exception.
                m_clsMiniPrt.Print(NumStr(CDec(m_dt.Rows(i).Item("Danga"))), 8, clsMiniPrtWin.ePrintAlign.CenterAlign)

                m_clsMiniPrt.Print(NumStr(CDec(m_dt.Rows(i).Item("MiSu"))), 6, clsMiniPrtWin.ePrintAlign.CenterAlign)

                ' For plain "품명" rows, the printed amount is ChulGum + MiSu, and sumPum adds the
                ' same amount. Example: Danga 10000, MiSu 1000 and ChulGum 9000 print 10,000 and
                ' add 10000 to sumPum, 9000 to sumPumminusDC and 1000 to sumDC.
                If StrVatGubun = "품명" Then
                    m_clsMiniPrt.PrintLine(NumStr(CDec(m_dt.Rows(i).Item("ChulGum") + m_dt.Rows(i).Item("MiSu"))), 11, clsMiniPrtWin.ePrintAlign.CenterAlign)
                    sumPum += m_dt.Rows(i).Item("ChulGum") + m_dt.Rows(i).Item("MiSu")
                    sumPumminusDC += m_dt.Rows(i).Item("ChulGum")
                    sumDC += m_dt.Rows(i).Item("MiSu")
                Else
                    ' Other classifications add ChulGum to sumPumMok instead, then reset
                    ' StrVatGubun so that a following row with an unmatched MokGubun is treated as
                    ' "품명".
                    m_clsMiniPrt.PrintLine(NumStr(CDec(m_dt.Rows(i).Item("ChulGum"))), 11, clsMiniPrtWin.ePrintAlign.CenterAlign)
                    sumPumMok += m_dt.Rows(i).Item("ChulGum")
                    StrVatGubun = "품명"
                End If

                ' Only 현금매출 rows carry cash received into suIpGum. 외상매출 rows add nothing to the
                ' payment totals.
                If m_dt.Rows(i).Item("Gubun") = clsDr.eKindOfJunpo.현금매출 Then
                    suIpGum += m_dt.Rows(i).Item("ipGum")
                End If

            ElseIf m_dt.Rows(i).Item("Gubun") = clsDr.eKindOfJunpo.현금입금 Then
                suIpGum += m_dt.Rows(i).Item("ipGum")
            ElseIf m_dt.Rows(i).Item("Gubun") = clsDr.eKindOfJunpo.대체입금 Then
                ' Only 대체입금 rows whose ID is 12 or 33 contribute, each to its own total. Other IDs
                ' add nothing.
                If m_dt.Rows(i).Item("ID") = 12 Then
                    sumChulGum += m_dt.Rows(i).Item("CoopCash") + m_dt.Rows(i).Item("CoopCard")
                ElseIf m_dt.Rows(i).Item("ID") = 33 Then
                    sumMiSu += m_dt.Rows(i).Item("SellCash") + m_dt.Rows(i).Item("SellCard")
                End If
            End If
        Next i

        ' The totals block applies to every slip kind except 입금전표.
        If strMemo <> "입금전표" Then

            m_clsMiniPrt.PrintHLine()
            m_clsMiniPrt.PrintLine_Center("결            제", clsMiniPrtWin.FontSize.NormalSize)

            m_clsMiniPrt.NextLine(1)
            '공급가 금액
            If modCommon.SetInfo.PrtVatCalc Then

                ' The tax breakdown appears only when PrtVatCalc is on. Otherwise only the grand
                ' total line follows.
                Dim clsGG As New clsCalcGongGaVat(sumPum, 1, modCommon.SetInfo.VatRatio, modCommon.SetInfo.Round, modCommon.SetInfo.PrtVatCalc)

                If modCommon.SetInfo.DoVat Then
                    If sumPum <> 0 Then
                        m_clsMiniPrt.Print("   공급가 금액", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
                        m_clsMiniPrt.PrintLine(" 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
                        m_clsMiniPrt.Print("   부가가치세", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
                        m_clsMiniPrt.PrintLine(" 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
                    End If
                Else
                    ' The line with sumDC is printed only when both sumDC and sumPumminusDC are
                    ' non-zero.
                    If sumDC <> 0 And sumPumminusDC <> 0 Then
                        m_clsMiniPrt.Print("   과세금액", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
                        m_clsMiniPrt.PrintLine(NumStr(sumDC) & " 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
                    End If
                    If sumPumminusDC <> 0 Then
                        m_clsMiniPrt.Print("   비과세금액", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
                        m_clsMiniPrt.PrintLine(NumStr(sumPumminusDC) & " 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
                    End If

                End If
                ' sumPumMok collects the ChulGum of rows not classified as "품명".
                If sumPumMok <> 0 Then
                    m_clsMiniPrt.Print("   D C", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
                    m_clsMiniPrt.PrintLine(NumStr(sumPumMok) & " 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
                End If
                m_clsMiniPrt.PrintLine("--------------------------------------------------------", 40, clsMiniPrtWin.ePrintAlign.CenterAlign)
            End If

            ' The grand total is sumPum + sumPumMok, the same base from which sumTot is derived
            ' below.
            m_clsMiniPrt.Print("총    금  액", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
            m_clsMiniPrt.PrintLine(NumStr(sumPum + sumPumMok) & " 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
            m_clsMiniPrt.NormalSize()
        End If

        If strMemo = "입금전표" Then
            m_clsMiniPrt.PrintLine("--------------------------------------------------------------------")
            ' The deposit total is the sum of all three payment accumulators. Example: suIpGum
            ' 5000, sumMiSu 0 and sumChulGum 3000 print 8,000.
            m_clsMiniPrt.PrintLine("입금합계:" & NumStr(CDec(suIpGum + sumMiSu + sumChulGum)) & " 원", 20, clsMiniPrtWin.ePrintAlign.CenterAlign)
            m_clsMiniPrt.NormalSize()

        End If

        m_clsMiniPrt.NextLine(1)
        ' Each payment line is printed only when its total is non-zero, so a slip with no payments
        ' shows none of them.
        If CDec(suIpGum) <> 0 Then
            m_clsMiniPrt.Print("   현금결제", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
            m_clsMiniPrt.PrintLine(NumStr(CDec(suIpGum)) & " 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
        End If
        If CDec(sumMiSu) <> 0 Then
            m_clsMiniPrt.Print("   D C   금  액", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
            m_clsMiniPrt.PrintLine(NumStr(CDec(sumMiSu)) & " 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
        End If
        If CDec(sumChulGum) <> 0 Then
            m_clsMiniPrt.Print("   대체결제", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
            m_clsMiniPrt.PrintLine(NumStr(CDec(sumChulGum)) & " 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
        End If
        ' The outstanding balance is the total less all payments. Example: sumPum 11000, sumPumMok
        ' 0 and cash 5000 give 6000. A negative result is printed as it stands.
        sumTot = sumPum + sumPumMok - suIpGum - sumMiSu - sumChulGum

        ' Deposit slips never show the balance line, even though sumTot is computed for them too.
        If strMemo <> "입금전표" And sumTot <> 0 Then
            m_clsMiniPrt.Print("   후 불 금 액", 15, clsMiniPrtWin.ePrintAlign.LeftAlign)
            m_clsMiniPrt.PrintLine(NumStr(sumTot) & " 원", 25, clsMiniPrtWin.ePrintAlign.CenterAlign)
        End If

        If strMemo = "매출전표" Then
            m_clsMiniPrt.NextLine(1)
            m_clsMiniPrt.PrintLine("--------------------------------------------------------", 40, clsMiniPrtWin.ePrintAlign.CenterAlign)
        End If

        m_clsMiniPrt.PrintHLine()

        ' Today carries a midnight time part, so ToString prints the date with 00:00:00 in the
        ' current culture's format.
        m_clsMiniPrt.PrintLine_Center("출 력 일 자 : " & Today.ToString & "   " & m_dt.Rows(0).Item("Worker") & "", clsMiniPrtWin.FontSize.NormalSize)
        m_clsMiniPrt.PrintHLine()
        ' The signature block depends on both the slip kind and nPrintNo: sales slips need 1,
        ' deposit slips need 0.
        If nPrintNo = 1 And strMemo = "매출전표" Then
            m_clsMiniPrt.PrintLine("고객서명")
            m_clsMiniPrt.NextLine(3)
            m_clsMiniPrt.PrintHLine()
        End If
        If nPrintNo = 0 And strMemo = "입금전표" Then
            m_clsMiniPrt.PrintLine("거래처서명")
            m_clsMiniPrt.NextLine(3)
            m_clsMiniPrt.PrintHLine()
        End If
        ' The memo text from settings is added only when PrtMemo is on and nPrintNo is 0.
        If modCommon.SetInfo.PrtMemo And nPrintNo = 0 Then
            m_clsMiniPrt.PrintMemo(modCommon.SetInfo.MiniMemo)
            m_clsMiniPrt.PrintHLine()
        End If

        ' The closing notice is printed on every slip, and the final line feeds advance the paper
        ' past the printed text.
        m_clsMiniPrt.PrintLine("카드결제(회원관리)등 단순 포인트관리로서 세금계산서나 기타 사업자에 대한 증빙으로 사용 못함", 40, clsMiniPrtWin.ePrintAlign.CenterAlign)
        m_clsMiniPrt.NextLine(5)
    End Sub


End Class
