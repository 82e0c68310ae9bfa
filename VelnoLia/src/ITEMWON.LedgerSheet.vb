Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports VB = Microsoft.VisualBasic

Partial Public Class ITEMWON
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rebuilds the sheet from the SC* arrays. It writes one header row with the opening balances,
    ''' then one row per array element, and the element's kind in curBJ decides which running
    ''' balances and totals move. It ends with a totals row and optional summary rows. It reads and
    ''' changes class fields (balQty1, balQty2, balQty3, balAmt, sumAmt, kindTotal, costBalance,
    ''' saleCostSum, buyQtySum, buyCostSum, dcCostSum) and never resets them, so whatever they hold
    ''' on entry is the starting point. nItem is used only for the ItemRead lookups in the footer
    ''' rows.
    ''' </summary>
    Private Sub FillLedgerSheet(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal nItem As Integer)

        ' d7단가 is declared outside the loop, so it keeps its value from one row to the next; every
        ' branch that uses it for a row assigns it before writing it.
        Dim d7단가Per, d7단가 As Decimal
        Dim xxEMSG As String
        Dim 반품비율 As Decimal
        ' nCNT is the shared index into all the SC* arrays and starts at 0.
        Dim nCNT As Integer
        Dim 판매단가 As Decimal
        Dim 판매Sx4 As String
        Dim 판매금액, 외화금액 As Decimal
        Dim Z13비고 As String
        ' nIDX holds the number parsed out of curRE for rows of kind 99 or 98; zero or less means
        ' no lookup is made.
        Dim nIDX As Integer
        Dim Z7에누리 As Decimal

        ' The whole fill runs only when this check returns True; otherwise the method returns
        ' without touching the sheet, its rows or any balance field.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11516) = True Then

            ' Moves input focus to tb품명 before the grid is refilled.
            tb품명.Focus()
            ' Clearing every row makes each call rebuild the grid from scratch, and it also makes
            ' the header test below true on the first pass of the loop.
            sheet.RowCount = 0
            Dim nROW, nPOS1, nPOS2 As Integer
            Dim 합계비고 As String
            Do While True
                '데이타가 없으면 헤드 KEY등록한후
                If sheet.RowCount = 0 Then
                    ' Every new row is added the same way: raise RowCount by one, then take
                    ' RowCount - 1 as the index of the row just added.
                    sheet.RowCount = sheet.RowCount + 1
                    nROW = sheet.RowCount - 1
                    ' Cells are located by colMap.pos from a looked-up column key, not by a fixed
                    ' column index; the same pattern addresses every cell in this method.
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105024), True)).Text = headTitle
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105032), True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105040)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105048), True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105056)
                    ' The opening row shows balQty1, balAmt and balQty2 as they stand before any
                    ' transaction is applied. util.TRA renders each decimal as text with the
                    ' config.xxPICEA picture, and the same call shapes every quantity and amount
                    ' cell below.
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105072), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105080), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105086), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105098), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105104), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105112), -1, -1)
                    ' The balQty3 column is filled only when config.cfgFWORK is not 31. Every
                    ' transaction branch repeats this test, but the footer writes balQty3 without
                    ' it.
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105118), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105128), -1, -1)
                    End If
                End If
                ' Only SCMT's bound is checked. An SCMT with no elements has an upper bound of -1,
                ' so the loop stops at once and leaves just the header before the footer rows.
                If nCNT > SCMT.GetUpperBound(0) Then
                    Exit Do
                End If

                ' Copies element nCNT of each parallel array into the cur* fields that the
                ' branches below read. Every one of these arrays must have at least as many
                ' elements as SCMT, because none of their bounds is checked.
                curMT = SCMT(nCNT)
                curMD = SCMD(nCNT)
                curMA = SCMA(nCNT)
                curBX2 = SCBX2(nCNT)
                curBX3 = SCBX3(nCNT)
                curMB = SCMB(nCNT)
                curRE = SCRE(nCNT)
                curBJ = SCBJ(nCNT)
                curDS = SCDS(nCNT)
                curAMT = SCAMT(nCNT)
                curEX1 = SCEX1(nCNT)
                curPANA = SCPANA(nCNT)
                curPANB = SCPANB(nCNT)
                curBN = SCBN(nCNT)

                ' Each transaction gets its own row whatever its kind, even if no branch below
                ' matches it.
                sheet.RowCount = sheet.RowCount + 1
                nROW = sheet.RowCount - 1
                ' curBN is written before the kind test, so every ledger row carries it.
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105134), True)).Text = CStr(curBN)
                '에누리,가산세 때문에 아래 코드 만듬. (누적에누리와 합계가 틀어지는 것 수정함...)
                '==================================================================================

                If curBJ = 99 Or curBJ = 98 And Not (curBX3 <> 0 AndAlso g지점 = curBX3) Then
                    ' In the test above, And binds tighter than Or. A kind-99 row therefore always
                    ' enters here, and the g지점 exclusion applies only to kind 98. An excluded
                    ' kind-98 row matches none of the later branches, so it moves no balance or
                    ' total but still gets its text in the 99/98 display block further down.
                    kindTotal(7) = kindTotal(7) + curDS
                    ' When curBX3 is zero or positive, the ItemRead id is parsed out of curRE.
                    ' When curBX3 is negative, its absolute value is used directly as the id, for
                    ' example -12 reads entry 12.
                    If curBX3 >= 0 Then
                        ' drAT returns the position of each delimiter in curRE. Both must be found
                        ' (greater than 0), and the second must come after the first.
                        nPOS1 = util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105146), curRE, False)
                        nPOS2 = util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105152), curRE, False)
                        If nPOS1 > 0 AndAlso nPOS2 > nPOS1 Then
                            ' SUBS takes the characters strictly between the two delimiters. For
                            ' example, nPOS1 = 4 and nPOS2 = 8 give SUBS(curRE, 5, 3), which is
                            ' characters 5 to 7. The result is then read as a number.
                            nIDX = CInt(util.drVAL진짜숫자(util.SUBS(curRE, nPOS1 + 1, nPOS2 - nPOS1 - 1)))
                            If nIDX > 0 Then
                                ' The remark joins two ItemRead fields for the same nIDX with a
                                ' looked-up separator between them.
                                Z13비고 = ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105158), nIDX, False, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105170) + ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105176), nIDX, False, False)
                            Else
                                ' A parsed number of zero or less gives an empty remark instead of
                                ' an item lookup.
                                Z13비고 = ""
                            End If
                        Else
                            ' A missing delimiter, or delimiters in the wrong order, also leave
                            ' the remark empty.
                            Z13비고 = ""
                        End If
                    Else
                        Z13비고 = ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105186), CInt(util.ABS(curBX3)), False, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105198) + ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105204), CInt(util.ABS(curBX3)), False, False)
                    End If
                    ' Kind 99 draws down balQty1 and kind 98 draws down balQty2. Both reduce
                    ' balAmt by curAMT while still adding curAMT to sumAmt.
                    If curBJ = 99 Then
                        balQty1 = balQty1 - curDS
                    Else
                        balQty2 = balQty2 - curDS
                    End If
                    balAmt = balAmt - curAMT
                    sumAmt = sumAmt + curAMT
                    ' The remark cell is left-aligned and spans five columns from its start.
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105214), True)).Text = Z13비고
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105222), True)).HorizontalAlignment = CellHorizontalAlignment.Left
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105230), True)).ColumnSpan = 5
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105238), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105246), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105252), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105260), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105266), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105278), -1, -1)
                    ' This column shows curPANA negated, passed through util.TRG with two
                    ' looked-up format strings.
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105284), True)).Text = util.TRG(-(curPANA), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105292), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105322))
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105328), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105336), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105342), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105350), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105356), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105366), -1, -1)
                    End If

                ElseIf util.ASCAN(New Integer() {1, 3, 19, 22}, curBJ) > -1 And curDS >= 0 Then
                    ' The ASCAN test above finds curBJ in {1, 3, 19, 22}, where any index above -1
                    ' means it was found. A non-negative curDS is added to kindTotal(1). Kinds 1
                    ' and 3 draw down balQty1, and kinds 19 and 22 draw down balQty2.
                    kindTotal(1) = kindTotal(1) + curDS
                    Select Case curBJ
                        Case 1, 3
                            balQty1 = balQty1 - util.ABS(curDS)
                        Case Else
                            balQty2 = balQty2 - util.ABS(curDS)
                    End Select
                    ' balAmt falls by curAMT while sumAmt rises by it, the same as for kinds 99
                    ' and 98.
                    balAmt = balAmt - curAMT
                    sumAmt = sumAmt + curAMT
                    ' Kind 19 uses the plain difference, for example curPANA 1000 and curPANB 100
                    ' give 900. The other kinds in this group use MainUt.PANVAT of the same pair.
                    If curBJ = 19 Then
                        d7단가 = curPANA - curPANB
                    Else
                        d7단가 = MainUt.PANVAT(curPANA, curPANB)
                    End If
                    ' saleCostSum grows only in this non-negative branch. It later becomes the
                    ' numerator of the 판매단가 average, whose divisor is kindTotal(1).
                    saleCostSum = saleCostSum + curPANA
                    costBalance = costBalance + d7단가
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105372), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105380), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105386), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105394), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105400), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105408), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105414), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105426), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105432), True)).Text = util.TRG(d7단가, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105440), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105470))
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105476), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105484), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105490), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105500), -1, -1)
                    End If
                ElseIf util.ASCAN(New Integer() {1, 3, 19, 22}, curBJ) > -1 And curDS < 0 Then
                    ' Same kind set with a negative curDS. The absolute quantity goes into
                    ' kindTotal(2), so kindTotal(1) and kindTotal(2) both stay non-negative.
                    kindTotal(2) = kindTotal(2) + util.ABS(curDS)
                    Select Case curBJ
                        Case 1, 3
                            '이거건당(거래구분확장)금액이 음수이면 현금에서 차감
                            If config.svBANIB <> 1 Then
                                ' For kinds 1 and 3 the quantity is added back only when
                                ' config.svBANIB is not 1. When config.cfgFWORK is 31 it goes to
                                ' balQty3 instead of balQty1.
                                If config.cfgFWORK = 31 Then
                                    balQty3 = balQty3 + util.ABS(curDS)
                                Else
                                    balQty1 = balQty1 + util.ABS(curDS)
                                End If
                            End If
                        ' Kinds 19 and 22 always add the absolute quantity back to balQty2,
                        ' whatever svBANIB holds.
                        Case Else
                            balQty2 = balQty2 + util.ABS(curDS)
                    End Select
                    ' balAmt still falls by curAMT here, so the amount side follows the sign of
                    ' curAMT rather than the sign of curDS.
                    balAmt = balAmt - curAMT
                    sumAmt = sumAmt + curAMT
                    If curBJ = 19 Then
                        d7단가 = curPANA - curPANB
                    Else
                        d7단가 = MainUt.PANVAT(curPANA, curPANB)
                    End If
                    ' Unlike the non-negative branch, saleCostSum is left alone here, so negative
                    ' rows never enter the 판매단가 average.
                    costBalance = costBalance + d7단가
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105506), True)).Text = util.TRA(util.ABS(curDS), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105514), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105520), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105528), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105534), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105542), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105548), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105560), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105566), True)).Text = util.TRG(d7단가, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105574), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105604))
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105610), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105618), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105624), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105634), -1, -1)
                    End If
                ElseIf (curBJ = 2 Or curBJ = 4) And curDS >= 0 _
                    Or curBJ = 18 Or curBJ = 23 Then

                    ' And binds tighter than Or in the test above, so kinds 18 and 23 enter here
                    ' whatever the sign of curDS, while kinds 2 and 4 need curDS >= 0. All of them
                    ' add curDS to kindTotal(3).
                    kindTotal(3) = kindTotal(3) + curDS
                    ' Kind 18 only moves quantity from balQty2 to balQty1, for example curDS 5
                    ' gives balQty1 +5 and balQty2 -5. It changes neither balAmt nor costBalance.
                    If curBJ = 18 Then
                        balQty1 = balQty1 + curDS
                        balQty2 = balQty2 - curDS
                        d7단가 = curPANA - curPANB
                    ElseIf curBJ = 23 Then
                        ' Kind 23 raises balQty2 and balAmt and lowers costBalance, but it does
                        ' not feed the buy averages.
                        balQty2 = balQty2 + curDS
                        balAmt = balAmt + curAMT
                        d7단가 = MainUt.PANVAT(curPANA, curPANB)
                        costBalance = costBalance - d7단가
                    Else
                        ' Only kinds 2 and 4 feed buyQtySum and buyCostSum, which later give the
                        ' average cost 외화금액 in the summary rows.
                        balQty1 = balQty1 + curDS
                        balAmt = balAmt + curAMT
                        d7단가 = MainUt.PANVAT(curPANA, curPANB)
                        buyQtySum = buyQtySum + curDS
                        buyCostSum = buyCostSum + d7단가
                        costBalance = costBalance - d7단가
                    End If
                    sumAmt = sumAmt + curAMT
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105640), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105648), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105654), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105662), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105668), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105680), -1, -1)
                    ' The cost column shows d7단가 negated for this group.
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105686), True)).Text = util.TRG(-(d7단가), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105694), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105724))
                    ' curDS is written to two columns, matching the two footer cells that both
                    ' show kindTotal(3).
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105730), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105738), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105744), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105752), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105758), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105766), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105772), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105782), -1, -1)
                    End If

                ElseIf (curBJ = 2 Or curBJ = 4) And curDS < 0 _
                    Or curBJ = 17 Then
                    ' Kind 17 enters whatever the sign of curDS, and kinds 2 and 4 only with a
                    ' negative curDS. For kind 17, curDS 5 gives balQty1 -5 and balQty2 +5, the
                    ' reverse of kind 18. The signed curDS goes into kindTotal(4).
                    If curBJ = 17 Then
                        balQty1 = balQty1 - curDS
                        balQty2 = balQty2 + curDS
                        kindTotal(4) = kindTotal(4) + curDS
                        d7단가 = curPANA - curPANB
                    Else
                        ' For kinds 2 and 4 the absolute quantity leaves balQty1 and goes into
                        ' kindTotal(4). balAmt is raised by curAMT as it is.
                        balQty1 = balQty1 - util.ABS(curDS)
                        balAmt = balAmt + curAMT
                        kindTotal(4) = kindTotal(4) + util.ABS(curDS)
                        d7단가 = MainUt.PANVAT(curPANA, curPANB)
                        costBalance = costBalance - d7단가
                    End If
                    sumAmt = sumAmt + curAMT
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105788), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105796), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105802), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105810), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105816), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105828), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105834), True)).Text = util.TRG(-(d7단가), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105842), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105872))
                    ' As with kindTotal(3), curDS fills two columns, matching the two footer cells
                    ' for kindTotal(4).
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105878), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105886), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105892), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105900), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105906), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105914), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105920), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105930), -1, -1)
                    End If
                ElseIf curBJ = 20 Then
                    ' Kind 20 always adds curDS to kindTotal(6) and curAMT to sumAmt. balQty2 and
                    ' balAmt move only when curBX3 equals g지점.
                    kindTotal(6) = kindTotal(6) + curDS
                    d7단가 = curPANA + curPANB
                    If g지점 = curBX3 Then
                        balQty2 = balQty2 + curDS
                        balAmt = balAmt + curAMT
                    End If
                    sumAmt = sumAmt + curAMT
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105936), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105944), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105950), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105958), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105964), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105976), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105982), True)).Text = util.TRG(d7단가, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2105990), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106020))
                    ' The quantity cell is filled when curBX3 matches g지점 or when g지점 is 0. So
                    ' with g지점 0 and a nonzero curBX3, the quantity shows while balQty2 stays
                    ' unchanged.
                    If g지점 = curBX3 Or g지점 = 0 Then sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106026), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106034), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106040), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106048), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106054), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106064), -1, -1)
                    End If
                ElseIf curBJ = 26 Then
                    ' Kind 26 takes quantity off balQty2 and amount off balAmt when curBX2 matches
                    ' g지점, and puts quantity back when curBX3 matches. If both match, balQty2
                    ' nets to zero but balAmt still falls by curAMT.
                    d7단가 = curPANA - curPANB
                    If g지점 = curBX2 Then
                        balQty2 = balQty2 - curDS
                        balAmt = balAmt - curAMT
                    End If
                    sumAmt = sumAmt + curAMT
                    If g지점 = curBX3 Then balQty2 = balQty2 + curDS
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106070), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106078), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106084), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106092), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106098), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106110), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106116), True)).Text = util.TRG(d7단가, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106124), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106154))
                    ' With g지점 0 both sides are counted. curDS 3, for example, adds 3 to
                    ' kindTotal(4) here and 3 to kindTotal(3) below.
                    If g지점 = curBX2 Or g지점 = 0 Then
                        kindTotal(4) = kindTotal(4) + curDS
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106160), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106168), -1, -1)
                    End If
                    If g지점 = curBX3 Or g지점 = 0 Then
                        kindTotal(3) = kindTotal(3) + curDS
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106174), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106182), -1, -1)
                    End If
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106188), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106196), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106202), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106212), -1, -1)
                    End If
                ElseIf curBJ = 15 Then
                    ' Kind 15 raises balQty1 and balAmt and adds curPANA + curPANB into dcCostSum.
                    ' dcCostSum is the numerator of the Z7에누리 average.
                    balQty1 = balQty1 + curDS
                    balAmt = balAmt + curAMT
                    sumAmt = sumAmt + curAMT
                    ' Kind 15 quantities go to kindTotal(5), while kind 16 below uses
                    ' kindTotal(6); both slots form the divisor of Z7에누리.
                    kindTotal(5) = kindTotal(5) + curDS
                    d7단가 = curPANA + curPANB
                    dcCostSum = dcCostSum + d7단가
                    costBalance = costBalance - d7단가
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106218), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106226), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106232), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106240), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106246), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106258), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106264), True)).Text = util.TRG(-(d7단가), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106272), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106302))
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106308), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106316), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106322), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106330), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106336), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106346), -1, -1)
                    End If
                ElseIf curBJ = 16 Then
                    ' Kind 16 repeats kind 15's balance and cost updates exactly; only the
                    ' kindTotal slot differs.
                    balQty1 = balQty1 + curDS
                    balAmt = balAmt + curAMT
                    sumAmt = sumAmt + curAMT
                    kindTotal(6) = kindTotal(6) + curDS '실제
                    d7단가 = curPANA + curPANB
                    dcCostSum = dcCostSum + d7단가
                    costBalance = costBalance - d7단가
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106352), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106360), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106366), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106374), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106380), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106392), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106398), True)).Text = util.TRG(-(d7단가), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106406), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106436))
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106442), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106450), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106456), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106464), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106470), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106480), -1, -1)
                    End If
                ElseIf curBJ = 10 Or curBJ = 27 Then
                    ' Kinds 10 and 27 add curPANA alone to costBalance, the opposite direction
                    ' from the purchase-side kinds. Kind 10 raises balQty1 and kind 27 raises
                    ' balQty2.
                    kindTotal(8) = kindTotal(8) + curDS
                    d7단가 = curPANA
                    costBalance = costBalance + d7단가
                    If curBJ = 10 Then balQty1 = balQty1 + curDS Else balQty2 = balQty2 + curDS
                    balAmt = balAmt + curAMT
                    sumAmt = sumAmt + curAMT
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106486), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106494), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106500), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106508), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106514), True)).Text = util.TRA(curAMT, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106522), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106528), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106540), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106546), True)).Text = util.TRG(d7단가, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106554), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106584))
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106590), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106598), -1, -1)
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106604), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106614), -1, -1)
                    End If
                ElseIf curBJ = 24 And n출력양식 = 5 Then
                    ' Kind 24 is handled only when n출력양식 is 5. It touches balQty3 and
                    ' kindTotal(9), never balAmt or sumAmt. Its sign flips with config.cfgFWORK:
                    ' subtracted when it is 31, added otherwise.
                    kindTotal(9) = kindTotal(9) + curDS
                    d7단가 = curPANA - curPANB
                    If config.cfgFWORK = 31 Then
                        balQty3 = balQty3 - curDS
                    Else
                        balQty3 = balQty3 + curDS
                    End If
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106620), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106628), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106634), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106644), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106650), True)).Text = util.TRG(d7단가, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106658), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106688))
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106694), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106704), -1, -1)
                    End If
                ElseIf curBJ = 25 And n출력양식 = 5 Then
                    ' Kind 25 is also handled only when n출력양식 is 5. It always subtracts from
                    ' balQty3 and counts in kindTotal(10). With any other n출력양식, kinds 24 and
                    ' 25 match no branch.
                    kindTotal(10) = kindTotal(10) + curDS
                    d7단가 = curPANA - curPANB
                    balQty3 = balQty3 - curDS
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106710), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106718), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106724), True)).Text = util.TRA(curDS, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106734), -1, -1)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106740), True)).Text = util.TRG(d7단가, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106748), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106778))
                    If config.cfgFWORK <> 31 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106784), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106794), -1, -1)
                    End If
                End If
                ' The prefix is reset for each row and built from the trimmed curMB only when
                ' curBX3 is positive. It is used only for rows outside kinds 99 and 98.
                xxEMSG = ""
                If curBX3 > 0 Then
                    xxEMSG = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106800) + util.TRIM(curMB) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106806)
                End If
                ' When ck단가 is checked, curEX1 is rendered with the config.xxPICPR picture.
                ' Otherwise the cell gets a run of spaces as long as that picture string.
                If ck단가.Checked = True Then
                    판매Sx4 = util.TRA(curEX1, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106812), -1, -1)
                Else
                    판매Sx4 = util.SPACE(util.LEN(config.xxPICPR))
                End If
                ' Rows of kind 99 or 98 show the trimmed curRE with no prefix. Kind 99 gets one
                ' fixed label, and kind 98 gets another label plus curMD.
                If curBJ = 99 Or curBJ = 98 Then
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106818), True)).Text = curMT
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106826), True)).Text = 판매Sx4
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106834), True)).Text = curRE.Trim
                    If curBJ = 99 Then
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106842), True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106850)
                    Else
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106858), True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106866)
                        sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106874), True)).Text = curMD
                    End If
                Else
                    ' All other rows show the kind's text from MainUt.KSTR2(curBJ, 0), then curMD,
                    ' curMA, and the curMB prefix ahead of curRE.
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106884), True)).Text = curMT
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106892), True)).Text = MainUt.KSTR2(curBJ, 0)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106900), True)).Text = curMD
                    sheet.Cells(nROW, colMap.pos(config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106910)), True)).Text = curMA
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106918), True)).Text = xxEMSG + curRE
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106926), True)).Text = 판매Sx4
                End If
                ' When ck계정색상표시 is checked, MainUt.xKindColor(curBJ) supplies a pair: element 0 is
                ' the back colour and element 1 is the fore colour. Otherwise the cell is set to
                ' white on black.
                If ck계정색상표시.Checked = True Then
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106934), True)).BackColor = MainUt.xKindColor(curBJ)(0)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106942), True)).ForeColor = MainUt.xKindColor(curBJ)(1)
                Else
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106950), True)).BackColor = System.Drawing.Color.White
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106958), True)).ForeColor = System.Drawing.Color.Black
                End If
                ' curMA is written here for every row, including kinds 99 and 98, which skip the
                ' earlier curMA cell.
                sheet.Cells(nROW, colMap.pos(config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106966)), True)).Text = curMA
                ' These arrays are read by the same nCNT index and copied as they stand, so each
                ' must be at least as long as SCMT.
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106974), True)).Text = SCEX2(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2106992), True)).Text = SCEX3(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107008), True)).Text = SCEX4(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107022), True)).Text = SCAVAT(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107038), True)).Text = SCLINK(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107054), True)).Text = SCBT4(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107070), True)).Text = SCBT7(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107084), True)).Text = SCBT8(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107096), True)).Text = SCNOT(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107110), True)).Text = SCAX2(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107124), True)).Text = SCAX1(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107140), True)).Text = SCPWR(nCNT)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107156), True)).Text = SCOPR(nCNT)
                ' The loop advances one element per pass, and only the bound check at its top ends
                ' it.
                nCNT = nCNT + 1
            Loop
            '인쇄구분별 합계
            sheet.RowCount = sheet.RowCount + 1
            ' The totals row follows the last ledger row. The border spans from column 0 to the
            ' last column, setting it off from the rows above.
            nROW = sheet.RowCount - 1
            sheet.Cells(nROW, 0, nROW, sheet.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, True, False, False)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107168), True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107176)
            ' costBalance is the net of the per-row d7단가 values: sales and kinds 10 and 27 add,
            ' while purchases, kinds 15 and 16, kind 23 and the negative kinds 2 and 4 subtract.
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107188), True)).Text = util.TRG(costBalance, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107196), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107226))
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107232), True)).Text = util.TRA(kindTotal(1), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107240), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107246), True)).Text = util.TRA(kindTotal(2), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107254), -1, -1)
            ' kindTotal(3) and kindTotal(4) each appear in two columns, mirroring the paired
            ' quantity cells written on their rows.
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107260), True)).Text = util.TRA(kindTotal(3), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107268), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107274), True)).Text = util.TRA(kindTotal(3), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107282), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107288), True)).Text = util.TRA(kindTotal(4), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107296), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107302), True)).Text = util.TRA(kindTotal(4), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107310), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107316), True)).Text = util.TRA(kindTotal(5), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107324), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107330), True)).Text = util.TRA(kindTotal(6), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107338), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107344), True)).Text = util.TRA(kindTotal(7), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107352), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107358), True)).Text = util.TRA(kindTotal(8), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107366), -1, -1)
            ' The closing balQty1 and balQty2 are the running balances after the last row, so they
            ' equal the balance cells of that row when it wrote them.
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107372), True)).Text = util.TRA(balQty1, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107380), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107386), True)).Text = util.TRA(balQty2, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107394), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107400), True)).Text = util.TRA(kindTotal(9), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107410), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107416), True)).Text = util.TRA(kindTotal(10), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107426), -1, -1)
            ' balQty3 is written here whatever config.cfgFWORK holds, unlike the per-row balQty3
            ' cells.
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107432), True)).Text = util.TRA(balQty3, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107442), -1, -1)
            ' sumAmt is the plain sum of curAMT over every row that added to it, whatever
            ' direction that row moved balAmt.
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107448), True)).Text = util.TRA(sumAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107456), -1, -1)
            sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107462), True)).Text = util.TRA(balAmt, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107474), -1, -1)
            '----------------------------------------------------------------------------'
            If ck단가.Checked = True Then
                ' With ck단가 checked, one extra row shows a looked-up label and an ItemRead value
                ' for nItem. The value is converted with CDec and rendered with config.xxPICPR,
                ' and the cell spans all columns.
                sheet.RowCount = sheet.RowCount + 1
                nROW = sheet.RowCount - 1
                sheet.Cells(nROW, 0, nROW, sheet.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, True, False, False)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107480), True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107488) + util.TRA(CDec(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107502), nItem, True, False)), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107514), -1, -1)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107520), True)).ColumnSpan = sheet.Columns.Count
            End If
            합계비고 = ""
            ' The average and valuation rows appear only when this util.cfg숫자 setting equals 2.
            If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107528), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107548), "") = 2 Then

                ' 외화금액 is the average purchase cost from kinds 2 and 4, for example buyCostSum
                ' 12000 over buyQtySum 4 gives 3000. With no such purchases it falls back to an
                ' ItemRead value for nItem and adds no text, but the valuation below still uses
                ' it.
                If buyQtySum > 0 Then
                    외화금액 = buyCostSum / buyQtySum
                    합계비고 = 합계비고 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107554) + util.TRA(외화금액, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107570), -1, -1)
                Else
                    외화금액 = CDec(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107576), nItem, True, False))
                End If
                ' The guard skips the division when no non-negative sale quantity was counted. For
                ' example, saleCostSum 5000 over kindTotal(1) 2 gives 2500.
                If kindTotal(1) > 0 Then
                    판매단가 = saleCostSum / kindTotal(1)
                    합계비고 = 합계비고 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107588) + util.TRA(판매단가, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107608), -1, -1)
                End If
                If (kindTotal(5) + kindTotal(6)) > 0 Then
                    ' dcCostSum comes only from kinds 15 and 16, but the divisor also takes in
                    ' kind-20 quantities through kindTotal(6). For example, dcCostSum 600 over
                    ' kindTotal(5) 2 and kindTotal(6) 1 gives 200.
                    Z7에누리 = dcCostSum / (kindTotal(5) + kindTotal(6))
                    합계비고 = 합계비고 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107614) + util.TRA(Z7에누리, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107634), -1, -1)
                End If
                ' This row is added only if at least one of the three averages contributed text.
                If 합계비고 <> "" Then
                    '에누리와 단가(외화,원화,부가세)를 찍는다.
                    sheet.RowCount = sheet.RowCount + 1
                    nROW = sheet.RowCount - 1
                    sheet.Cells(nROW, 0, nROW, sheet.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, True, False, False)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107640), True)).Text = 합계비고
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107648), True)).ColumnSpan = sheet.Columns.Count
                End If
                판매금액 = 외화금액 * balQty1
                합계비고 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107656) + util.TRA(판매금액, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107676), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107702), -1, -1)
                ' Both closing stock figures are valued at 외화금액. For example, 3000 with balQty1 10
                ' gives 판매금액 30000, and the same rate times balQty2 gives d7단가Per.
                d7단가Per = 외화금액 * balQty2
                합계비고 = 합계비고 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107708) + util.TRA(d7단가Per, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107732), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107758), -1, -1)
                ' The 반품비율 part is appended only when config.svFJEGO is nonzero.
                If config.svFJEGO <> 0 Then
                    합계비고 = 합계비고 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107764) + util.TRA(반품비율, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107784), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107810), -1, -1)
                End If
                If 합계비고 <> "" Then
                    '비율부가세와 반품비율을 찍는다.
                    sheet.RowCount = sheet.RowCount + 1
                    nROW = sheet.RowCount - 1
                    sheet.Cells(nROW, 0, nROW, sheet.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, True, False, False)
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107816), True)).Text = 합계비고
                    sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107824), True)).ColumnSpan = sheet.Columns.Count
                End If
            End If
            '  ----------------------------------------------------------------------------'
            합계비고 = ""
            ' n출력양식 picks one fixed trailing note: cases 2, 3 and 4 each use a different
            ' looked-up text, while 1, 5 and any other value leave it empty.
            Select Case n출력양식
                Case 1
                Case 2
                    합계비고 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107832)

                Case 3
                    합계비고 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2107978)
                Case 4 : 합계비고 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2108160)
                Case 5
            End Select
            ' The note row, spanning all columns, is added only when a note was chosen, so
            ' n출력양식 1 or 5 ends the grid at the rows above.
            If 합계비고 <> "" Then
                sheet.RowCount = sheet.RowCount + 1
                nROW = sheet.RowCount - 1
                sheet.Cells(nROW, 0, nROW, sheet.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, True, False, False)
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2108378), True)).Text = 합계비고
                sheet.Cells(nROW, colMap.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2108386), True)).ColumnSpan = sheet.Columns.Count
            End If


        End If

    End Sub
End Class
