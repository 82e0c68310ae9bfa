Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

#Region "프로시자 업무구현"
    ''' <summary>
    ''' Recomputes every row of frm출력.fpS in place: derived quantities, optional valuation, weight
    ''' and box conversions and copied display columns are all written back as cell text, located by
    ''' header name through frm출력.pos(..., True).
    ''' </summary>
    Private Sub F행재계산(ByVal a As System.Data.OleDb.OleDbConnection)

        ' Declared once outside the loop, so each local keeps its value from the previous row
        ' unless a branch below assigns it again.
        Dim dayOutWeight As Decimal, dayOutBox As Decimal, wipWeight As Decimal, wipBox As Decimal, weightFactor As Decimal

        Dim row As Integer, linkCode As Integer
        Dim endStock As Decimal, dayQty As Decimal, dayQtyWeight As Decimal, dayQtyBox As Decimal, totalWipAmount As Decimal, prevQty As Decimal, prevQtyWeight As Decimal, prevQtyBox As Decimal, amount As Decimal, prevDefect As Decimal, difference As Decimal
        Dim prevWipAmount As Decimal, dayWipAmount As Decimal
        Dim currentWeight As Decimal, currentBox As Decimal

        ' With RowCount zero the loop body never runs and no cell is touched.
        For row = 0 To frm출력.fpS.RowCount - 1
            ' n진행바 is only incremented here, never reset, so it keeps counting across calls.
            n진행바 += 1

            Call subg_피변수값읽(row) : Call subg_월단위읽(row)
            '-- 관리코드출력 체크시
            If ck관리코드출력.Checked = True Then
                frm출력.fpS.Cells(row, frm출력.pos("품목관리코드", True)).Text = frm출력.fpS.Cells(row, frm출력.pos("관리코드", True)).Text
            Else
                ' CDec throws on blank or non-numeric 관리규격 text, which ends the whole loop at this
                ' row.
                frm출력.fpS.Cells(row, frm출력.pos("규격", True)).Text = util.drSTR(CDec(frm출력.fpS.Cells(row, frm출력.pos("관리규격", True)).Text), 7)
            End If
            ' A zero or negative d현재고 gives 0 instead of a difference; for example d현재고=100,
            ' abmz=20, abnx=5 gives 75.
            If d현재고 > 0 Then
                endStock = d현재고 - abmz - abnx
            Else
                endStock = 0
            End If
            ' Subtracts the same d전도 - d미가공 term that is shown as 기출고수량 below; d전공재고=50, d당일출고=10,
            ' d전도=8, d미가공=3 gives 35, and d전공재고 <= 0 gives 0.
            If d전공재고 > 0 Then
                prevDefect = d전공재고 - d당일출고 - (d전도 - d미가공)
            Else
                prevDefect = 0
            End If

            ' 순번 is one-based, so grid row 0 shows 1.
            frm출력.fpS.Cells(row, frm출력.pos("순번", True)).Text = CStr(row + 1)
            ' Quantity cells are formatted by util.TRA with the config.xxPICEA picture and their
            ' own column name.
            frm출력.fpS.Cells(row, frm출력.pos("작업분장", True)).Text = util.TRA(abmd, config.xxPICEA, "작업분장", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("전공수량", True)).Text = util.TRA(d전공수량, config.xxPICEA, "전공수량", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("당일출고", True)).Text = util.TRA(d당일출고, config.xxPICEA, "당일출고", -1, -1)
            ' 당일입고 is the sum of the two values written separately to 대체입고 and 공량입고 on the next
            ' two lines.
            frm출력.fpS.Cells(row, frm출력.pos("당일입고", True)).Text = util.TRA(abns + d공량입고, config.xxPICEA, "당일입고", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("대체입고", True)).Text = util.TRA(abns, config.xxPICEA, "대체입고", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("공량입고", True)).Text = util.TRA(d공량입고, config.xxPICEA, "공량입고", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("가감", True)).Text = util.TRA(abnw + abnx, config.xxPICEA, "가감", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("전도", True)).Text = util.TRA(d전도, config.xxPICEA, "전도", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("미가공", True)).Text = util.TRA(d미가공, config.xxPICEA, "미가공", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("기출고수량", True)).Text = util.TRA(d전도 - d미가공, config.xxPICEA, "기출고수량", -1, -1)
            ' When cfgFWORK is 20, d작업재공량 is replaced before 작업재공량 is written, so that cell,
            ' 작업재공량UNIT, 재공단가, wipWeight and wipBox below all use the new value.
            If config.cfgFWORK = 20 Then
                d작업재공량 = MainUt.nJI_UP(abmd, abme, "작업재공량01")
            End If
            frm출력.fpS.Cells(row, frm출력.pos("작업재공량", True)).Text = util.TRA(d작업재공량, config.xxPICEA, "작업재공량", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("금가공", True)).Text = util.TRA(d금가공, config.xxPICEA, "금가공", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("현재고", True)).Text = util.TRA(d현재고, config.xxPICEA, "현재고", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("기말재고", True)).Text = util.TRA(endStock, config.xxPICEA, "기말재고", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("전공재고", True)).Text = util.TRA(d전공재고, config.xxPICEA, "전공재고", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("전공불량", True)).Text = util.TRA(prevDefect, config.xxPICEA, "전공불량", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("불량", True)).Text = util.TRA(d불량, config.xxPICEA, "불량", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("수량", True)).Text = util.TRA(abnd, config.xxPICEA, "수량", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("관리계", True)).Text = util.TRA(abne, config.xxPICEA, "관리계", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("합계", True)).Text = util.TRA(abnf, config.xxPICEA, "합계", -1, -1)
            ' 차이 is written only when d불량 exceeds d금가공 (d불량=12, d금가공=9 gives 3); otherwise the
            ' cell keeps whatever text it already had.
            difference = d불량 - d금가공
            If difference > 0 Then
                frm출력.fpS.Cells(row, frm출력.pos("차이", True)).Text = util.TRA(difference, config.xxPICEA, "차이", -1, -1)
            End If
            ' CInt of an empty cell value gives 0, while non-numeric text throws.
            linkCode = CInt(frm출력.fpS.Cells(row, frm출력.pos("품목연결코드", True)).Value)
            ' Valuation is computed only with the checkbox on; mode 36 takes field differences,
            ' and every other mode asks SUNIB.SUNIBF with linkCode, using abmd for the previous
            ' amount and the possibly replaced d작업재공량 for the day amount.
            If ck재고금액평가.Checked = True Then
                If config.cfgFWORK = 36 Then
                    prevWipAmount = abng - abnh
                    dayWipAmount = abnk - abnl
                Else
                    prevWipAmount = SUNIB.SUNIBF(o수불계산, linkCode, ablo, abmd, 2)
                    dayWipAmount = SUNIB.SUNIBF(o수불계산, linkCode, ablp, d작업재공량, 1)
                End If
            End If
            ' Outside mode 20 both totals are plain sums: d전공수량=10, abnw=2, abnx=1, d미가공=3 gives
            ' prevQty 16, and d당일출고=4, d전도=5, abns=6, d공량입고=1 gives dayQty 16.
            If config.cfgFWORK = 20 Then
                prevQty = MainUt.nJI_UP(d전공수량, d미가공, "전도-01")
                dayQty = MainUt.nJI_UP(d당일출고, d전도, "당일입고-01")
                dayQty = MainUt.nJI_UP(dayQty, abns + d공량입고, "공량입고-01")
            Else
                prevQty = d전공수량 + abnw + abnx + d미가공
                dayQty = d당일출고 + d전도 + abns + d공량입고
            End If
            ' Both operands of Or are evaluated; either an unchecked box or abmt of 0 forces the
            ' total to 0.
            If ck재고금액평가.Checked = False Or abmt = 0 Then
                totalWipAmount = 0
            Else
                ' abmt=1000, prevWipAmount=300, d가감금액=50, dayWipAmount=200 gives 1000 - (350 - 200)
                ' = 850.
                totalWipAmount = (abmt) - ((prevWipAmount + d가감금액) - dayWipAmount)
            End If
            ' Only when abod is exactly 1 is abob taken off abmt.
            If abod = 1 Then
                amount = abmt - abob
            Else
                amount = abmt
            End If
            ' These two cells receive the quantities prevQty and dayQty with the quantity picture,
            ' while the money cells below use util.TRG with config.xxPICGUM.
            frm출력.fpS.Cells(row, frm출력.pos("전공금액", True)).Text = util.TRA(prevQty, config.xxPICEA, "전공금액", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("당일금액", True)).Text = util.TRA(dayQty, config.xxPICEA, "당일금액", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("대체금액", True)).Text = util.TRG((dayWipAmount - prevWipAmount), config.xxPICGUM, "대체금액")
            frm출력.fpS.Cells(row, frm출력.pos("금액", True)).Text = util.TRG(amount, config.xxPICGUM, "금액")
            frm출력.fpS.Cells(row, frm출력.pos("가감금액", True)).Text = util.TRG(d가감금액, config.xxPICGUM, "가감금액")

            ' With valuation off, the four valuation cells are blanked so that values from an
            ' earlier run do not remain.
            If ck재고금액평가.Checked = False Then
                frm출력.fpS.Cells(row, frm출력.pos("재공단가", True)).Text = ""
                frm출력.fpS.Cells(row, frm출력.pos("전공재공금액", True)).Text = ""
                frm출력.fpS.Cells(row, frm출력.pos("당일재공금액", True)).Text = ""
                frm출력.fpS.Cells(row, frm출력.pos("합계재공금액", True)).Text = ""
            Else
                ' The guard keeps Decimal division from throwing on a zero d작업재공량, and then the cell
                ' is left untouched; dayWipAmount=200 with d작업재공량=40 gives 5.
                If d작업재공량 <> 0 Then
                    frm출력.fpS.Cells(row, frm출력.pos("재공단가", True)).Text = util.TRA((dayWipAmount / d작업재공량), config.xxPICEA, "재공단가", -1, -1)
                End If
                frm출력.fpS.Cells(row, frm출력.pos("전공재공금액", True)).Text = util.TRG(prevWipAmount, config.xxPICGUM, "전공재공금액")
                frm출력.fpS.Cells(row, frm출력.pos("당일재공금액", True)).Text = util.TRG(dayWipAmount, config.xxPICGUM, "당일재공금액")
                frm출력.fpS.Cells(row, frm출력.pos("합계재공금액", True)).Text = util.TRG(totalWipAmount, config.xxPICGUM, "합계재공금액")
            End If

            weightFactor = CDec(util.drVAL(c단위중량, True))
            ' A weight unit in c단위중량 containing KG in any letter case uses the factor as is; any
            ' other unit divides by 1000, so factor 250 with abmd=8 gives 2.
            If util.drAT("KG", c단위중량.ToUpper, False) > 0 Then
                dayOutWeight = abmd * weightFactor
                prevQtyWeight = prevQty * weightFactor
                dayQtyWeight = dayQty * weightFactor
                currentWeight = abme * weightFactor
                wipWeight = d작업재공량 * weightFactor
            Else
                dayOutWeight = abmd * weightFactor / 1000
                prevQtyWeight = prevQty * weightFactor / 1000
                dayQtyWeight = dayQty * weightFactor / 1000
                currentWeight = abme * weightFactor / 1000
                wipWeight = d작업재공량 * weightFactor / 1000
            End If
            ' Box counts need a positive d박스입수 (abmd=24, d박스입수=6 gives 4); otherwise all five are
            ' zero.
            If d박스입수 > 0 Then
                dayOutBox = abmd / d박스입수
                prevQtyBox = prevQty / d박스입수
                dayQtyBox = dayQty / d박스입수
                currentBox = abme / d박스입수
                wipBox = d작업재공량 / d박스입수
            Else
                dayOutBox = 0 : prevQtyBox = 0 : dayQtyBox = 0 : currentBox = 0 : wipBox = 0
            End If
            ' Parses back the 전공수량 text written earlier, so that cell must already hold
            ' convertible text at this point.
            frm출력.fpS.Cells(row, frm출력.pos("전공수량_", True)).Text = util.TRA(CDec(frm출력.fpS.Cells(row, frm출력.pos("전공수량", True)).Text), config.xxPICEA, "전공수량_", -1, -1)
            ' Weight cells use the literal KG picture and box cells use config.xxPIC박스; 당일입고_ pair
            ' takes prevQty, 전도_ pair takes dayQty and 전도__-01/-02 take abme.
            frm출력.fpS.Cells(row, frm출력.pos("당일출고_", True)).Text = util.TRA(dayOutWeight, "KG", "당일출고_", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("당일출고__", True)).Text = util.TRA(dayOutBox, config.xxPIC박스, "당일출고__", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("당일입고_", True)).Text = util.TRA(prevQtyWeight, "KG", "당일입고_", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("당일입고__", True)).Text = util.TRA(prevQtyBox, config.xxPIC박스, "당일입고__", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("전도_", True)).Text = util.TRA(dayQtyWeight, "KG", "전도_", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("전도__", True)).Text = util.TRA(dayQtyBox, config.xxPIC박스, "전도__", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("전도__-01", True)).Text = util.TRA(currentWeight, "KG", "전도__-01", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("전도__-02", True)).Text = util.TRA(currentBox, config.xxPIC박스, "전도__-02", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("재공량_", True)).Text = util.TRA(wipWeight, "KG", "재공량_", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("재공량__", True)).Text = util.TRA(wipBox, config.xxPIC박스, "재공량__", -1, -1)
            ' The 부적합 columns are filled only when cfgFJUNINP5 is 5, all with the box picture; the
            ' 부적합이동 cell passes the name 부적합이동수량 to util.TRA.
            If config.cfgFJUNINP5 = 5 Then
                frm출력.fpS.Cells(row, frm출력.pos("부적합수량", True)).Text = util.TRA(d부적합수량, config.xxPIC박스, "부적합수량", -1, -1)
                frm출력.fpS.Cells(row, frm출력.pos("부적합분류", True)).Text = util.TRA(d부적합분류, config.xxPIC박스, "부적합분류", -1, -1)
                frm출력.fpS.Cells(row, frm출력.pos("부적합현재고", True)).Text = util.TRA(d부적합현재고, config.xxPIC박스, "부적합현재고", -1, -1)
                frm출력.fpS.Cells(row, frm출력.pos("부적합이동", True)).Text = util.TRA(d부적합이동수량, config.xxPIC박스, "부적합이동수량", -1, -1)
                frm출력.fpS.Cells(row, frm출력.pos("부적합폐기수량", True)).Text = util.TRA(d부적합폐기수량, config.xxPIC박스, "부적합폐기수량", -1, -1)
            End If
            ' 불량금액 adds d가감금액 and d회수금액, and 폐기전재고금액 below adds abmt and d회출고금액.
            frm출력.fpS.Cells(row, frm출력.pos("불량금액", True)).Text = util.TRG(d가감금액 + d회수금액, config.xxPICGUM, "불량금액")
            frm출력.fpS.Cells(row, frm출력.pos("당일출고금액", True)).Text = util.TRA(d당일출고, config.xxPICEA, "당일출고금액", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("회수금액", True)).Text = util.TRG(d회수금액, config.xxPICGUM, "회수금액")
            frm출력.fpS.Cells(row, frm출력.pos("폐기전재고금액", True)).Text = util.TRG(abmt + d회출고금액, config.xxPICGUM, "폐기전재고금액")
            frm출력.fpS.Cells(row, frm출력.pos("기출고수량금액", True)).Text = util.TRA(d미가공, config.xxPICEA, "기출고수량금액", -1, -1)
            frm출력.fpS.Cells(row, frm출력.pos("회출고금액", True)).Text = util.TRG(d회출고금액, config.xxPICGUM, "회출고금액")
            frm출력.fpS.Cells(row, frm출력.pos("불량단위중량", True)).Text = frm출력.fpS.Cells(row, frm출력.pos("단위중량", True)).Text
            frm출력.fpS.Cells(row, frm출력.pos("불량표준사이즈", True)).Text = frm출력.fpS.Cells(row, frm출력.pos("표준사이즈", True)).Text
            ' 회수_KG is filled only when util.cfg숫자 returns 0, and it parses the box text written
            ' to 전도__-02 above.
            If util.cfg숫자("KGUnit", "BOX", "") = 0 Then
                frm출력.fpS.Cells(row, frm출력.pos("회수_KG", True)).Text = util.TRG(CDec(frm출력.fpS.Cells(row, frm출력.pos("전도__-02", True)).Text), config.xxPICPR, "회수_KG")
            End If
            ' These re-parse text written a few lines earlier into 전도_, 전도__, 재공량_ and 재공량__, so
            ' those writes must stay above and must produce convertible text.
            frm출력.fpS.Cells(row, frm출력.pos("전도_KG", True)).Text = util.TRG(CDec(frm출력.fpS.Cells(row, frm출력.pos("전도_", True)).Text), config.xxPICPR, "전도_KG")
            frm출력.fpS.Cells(row, frm출력.pos("전도_BOX", True)).Text = util.TRG(CDec(frm출력.fpS.Cells(row, frm출력.pos("전도__", True)).Text), config.xxPICPR, "전도_BOX")
            frm출력.fpS.Cells(row, frm출력.pos("재공량_KG", True)).Text = util.TRG(CDec(frm출력.fpS.Cells(row, frm출력.pos("재공량_", True)).Text), config.xxPICPR, "재공량_KG")
            frm출력.fpS.Cells(row, frm출력.pos("재공량_BOX", True)).Text = util.TRG(CDec(frm출력.fpS.Cells(row, frm출력.pos("재공량__", True)).Text), config.xxPICPR, "재공량_BOX")
            ' The UNIT columns copy the already formatted text, so they match their source cells
            ' exactly.
            frm출력.fpS.Cells(row, frm출력.pos("작업재공량UNIT", True)).Text = frm출력.fpS.Cells(row, frm출력.pos("작업재공량", True)).Text
            frm출력.fpS.Cells(row, frm출력.pos("금가공UNIT", True)).Text = frm출력.fpS.Cells(row, frm출력.pos("금가공", True)).Text
            frm출력.fpS.Cells(row, frm출력.pos("현재고UNIT", True)).Text = frm출력.fpS.Cells(row, frm출력.pos("현재고", True)).Text
            ' CInt on the 품목구분 cell value throws on non-numeric content before ItemUT.ITEMKIND is
            ' called.
            frm출력.fpS.Cells(row, frm출력.pos("품목구분어", True)).Text = ItemUT.ITEMKIND(CInt(frm출력.fpS.Cells(row, frm출력.pos("품목구분", True)).Value))
        Next

    End Sub
#End Region

End Class
